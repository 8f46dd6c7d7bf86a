' Builds the current league when the screen first appears, closing it if the build fails, and then
' lists every entrant with their total entries. It also rebuilds each entrant's list of league
' classes from the league's competitions. Double-clicking a row opens the amend screen for that
' entrant, and the list is refilled afterwards. Option Compare Text makes string comparisons here,
' such as the class-name match, case-insensitive.
Option Compare Text
Public Class frmLeagueEntrants
    Private Sub frmLeagueValidate_shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Cursor = Cursors.WaitCursor
        ' If the build fails, the cursor is restored and the form closes without filling the list
        ' or class lists.
        If Not currLeague.buildLeague() Then
            Me.Cursor = Cursors.Default
            Me.Close()
            Exit Sub
        End If
        Me.Cursor = Cursors.Default
        ToolTip.SetToolTip(lsvEntrants, "Double-click on a entrant's entry to amend their details")
        setEntrantList()
        makeLeagueClassLists()
    End Sub
    Private Sub makeLeagueClassLists()
        'start
        For Each lc In currLeague.LeagueCompList
            For Each lcc In lc.LeagueClassList
                For Each lce In lcc.LeagueCompEntrantList
                    lce.findLeagueEntrant.leagueClassList.Clear()
                Next
            Next
        Next
        'end
        For Each lcomp In currLeague.LeagueCompList
            For Each lcc In lcomp.LeagueClassList
                For Each lce In lcc.LeagueCompEntrantList
                    With lce.findLeagueEntrant
                        ' Class names are matched case-insensitively, so an entrant in "Colour" in
                        ' two competitions gets the class once, keeping the first class object
                        ' found.
                        If .leagueClassList.Find(Function(lc) lc.Name = lcc.Name) Is Nothing Then
                            .leagueClassList.Add(lcc)
                        End If
                    End With
                Next
            Next
        Next
    End Sub
    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        Me.Close()
    End Sub

    Private Sub lsvEntrants_DoubleClick(sender As Object, e As EventArgs) Handles lsvEntrants.DoubleClick
        ' Opened once the double-click is over: under Mono the list keeps the mouse until its
        ' handler returns, and the clicks on the entrant's screen would go to the list.
        If lsvEntrants.SelectedIndices.Count > 0 Then BeginInvoke(New MethodInvoker(AddressOf amendEntrant))
    End Sub

    Private Sub amendEntrant()
        If lsvEntrants.SelectedIndices.Count > 0 Then
            Dim frmLe As New frmAmendEntrant
            With frmLe
                ' The row index maps straight into LeagueEntrantList because setEntrantList adds
                ' one row per entrant in the list's sorted order.
                .entrant = currLeague.LeagueEntrantList(lsvEntrants.SelectedIndices.Item(0))
                showForm(frmLe, True)
            End With
            ' The list is refilled once the amend screen returns, so changed names are re-sorted
            ' and shown.
            setEntrantList()
        End If
    End Sub
    Private Sub setEntrantList()
        Try
            ' The form stays disabled while rows are rebuilt, and Finally resizes and re-enables
            ' it even if an exception is rethrown.
            Me.Enabled = False
            lsvEntrants.Items.Clear()
            ' The sort comes before filling, so row positions match list positions.
            currLeague.LeagueEntrantList.Sort()
            For Each le In currLeague.LeagueEntrantList
                With lsvEntrants.Items.Add(le.LastName)
                    .SubItems.Add(le.FirstName)
                    .SubItems.Add(CStr(le.totalEntries))
                End With
            Next
        Catch ex As Exception
            Throw
        Finally
            resizeToList(Me, 0)
            Me.Enabled = True
        End Try
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub
End Class

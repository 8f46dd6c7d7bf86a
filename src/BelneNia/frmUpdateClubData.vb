' Maintains the shared clubList of clubs, or of schools when currComp.IsSchool. On Shown, school
' mode switches the wording in lit and the label and imports schools, then the list box is filled.
' Selecting an entry sets the shared currClub and enables Update and Remove. Add, Update and
' double-clicks all open frmUpdateClub through updateClub, and the list is rebuilt after each
' change. Finish exports the list. Option Compare Text makes the name comparisons below
' case-insensitive.
Option Compare Text

Public Class frmUpdateClubData

    ''' <summary>
    ''' lit is put into prompts and tooltips, so it must be set before setToolTips first runs.
    ''' </summary>
    Dim lit As String = "club" ' default

    Private Sub frmUpdateClubData_shown(sender As Object, e As EventArgs) Handles Me.Shown

        If currComp.IsSchool Then
            lit = "school"
            lblClubs.Text = "Schools"
            ' Schools are imported before buildClubsList so that the first listing includes them.
            importSchools()
        End If

        buildClubsList()
    End Sub

    Private Sub lstClubs_DoubleClick(sender As Object, e As EventArgs) Handles lstClubs.DoubleClick
        ' The selection handler runs first so that currClub holds the clicked entry before the
        ' edit form opens.
        lstClubs_SelectedIndexChanged(sender, e)
        cmdUpdate_Click(sender, e)
    End Sub

    Private Sub lstClubs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstClubs.SelectedIndexChanged
        ' Empty text means nothing is selected, so Update and Remove are disabled.
        If Not lstClubs.Text = "" Then
            currClub = modClubMembers.findClubByName(lstClubs.Text)
            setEnabled(True)
        Else
            setEnabled(False)
        End If
    End Sub

    Private Sub setEnabled(tf As Boolean)
        cmdUpdate.Enabled = tf
        cmdRemove.Enabled = tf
        ' Tooltips are reset on every call because their wording depends on whether Update is
        ' enabled.
        setToolTips()
    End Sub

    Private Sub cmdReplace_Click(sender As Object, e As EventArgs) Handles cmdReplace.Click
        Dim csvI As New clsCSVimporter("")
        ' A cancelled importer changes nothing. Otherwise the existing list is cleared before
        ' reading, so a file with no rows leaves it empty.
        If Not csvI.cancel Then
            CommunityList(0).ClubList.Clear()
            Me.Cursor = Cursors.WaitCursor

            If csvI.canRead Then
                ' The question is asked only when at least one line can be read. Answering Yes
                ' reads the first line and discards it.
                Dim ans = MsgBox("Does your file have a header line?", vbYesNo, appTitle)
                If ans = vbYes Then
                    csvI.read()
                End If
            End If

            While csvI.canRead
                csvI.read()
                Application.DoEvents()
                Dim club As New clsClub(Nothing)
                ' Only the first column is used, and every imported club gets optClubHomeCountry.
                club.Name = csvI.elems(0)
                club.Country = optClubHomeCountry
                CommunityList(0).ClubList.Add(club)
            End While

            csvI = Nothing

            buildClubsList()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' Clearing the shared currClub before opening the same dialog that Update uses is what
        ' separates adding from editing.
        currClub = Nothing
        updateClub()
    End Sub

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        updateClub()
    End Sub

    Private Sub lblClubs_DoubleClick(sender As Object, e As EventArgs) Handles lblClubs.DoubleClick
        updateClub()
    End Sub

    Private Sub updateClub()
        showForm(New frmUpdateClub(), True)

        buildClubsList()
    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click

        If MsgBox("Are you sure you want to remove " & lstClubs.Text & " from the list of " & lit & "s?", vbYesNo, appTitle) = vbYes Then

            ' Only the first matching name is removed. Exit For also stops the loop before
            ' RemoveAt shifts the remaining indexes.
            For i As Integer = 0 To clubList.Count - 1
                If clubList(i).Name = lstClubs.Text Then
                    clubList.RemoveAt(i)
                    Exit For
                End If
            Next
            buildClubsList()
        End If
    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        If currComp.IsSchool Then
            exportSchools()
        Else
            exportClubs()  ' update local storage
        End If
        Me.Close()
    End Sub

    Private Sub buildClubsList()
        Try
            ' Finally re-enables the form and disables Update and Remove, because clearing the
            ' items drops any selection.
            Me.Enabled = False

            lstClubs.Items.Clear()
            For Each cl As clsClub In clubList
                ' Entries named "" or "None" (in any case) stay in clubList but are not listed.
                Select Case cl.Name
                    Case "", "None"
                        ' skip
                    Case Else
                        lstClubs.Items.Add(cl.Name)
                End Select

            Next

            resizeToList(Me, Me.MinimumSize.Height)
        Catch ex As Exception
            Throw
        Finally
            Me.Enabled = True
            setEnabled(False)
        End Try
    End Sub

    Private Sub setToolTips()

        With ToolTip
            .SetToolTip(Me.cmdReplace, "Replace all " & lit & "s using a list in a txt or csv file")
            .SetToolTip(Me.lstClubs, "Double-click an entry to edit it")
            .SetToolTip(Me.lblClubs, "Double-click an entry to edit it")
            .SetToolTip(Me.cmdAdd, "Add a new " & lit & " to the list")

            ' Enabled buttons get instructions, and disabled ones get a description of what they
            ' would do.
            If cmdUpdate.Enabled Then
                .SetToolTip(Me.cmdUpdate, "Select a " & lit & " and click here to update its details")
                .SetToolTip(Me.cmdRemove, "Select a " & lit & " and click here to remove them from the " & lit & " list")
            Else
                .SetToolTip(Me.cmdUpdate, "Allows you to update the selected " & lit & "'s details")
                .SetToolTip(Me.cmdRemove, "Removes the selected " & lit & " from the " & lit & "s list")
            End If
        End With
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub
End Class

' Lets the user tick rounds whose entries should be dropped from preselection for a chosen medium
' and class, or restore them all. When the form is shown, the medium list is filled. Picking a
' medium fills the class list, and picking a class builds one grid row per round. Apply and
' Include All then walk currEntrantList and set PreSelected on the matching entries. Option
' Compare Text makes every name and "All" comparison here case-insensitive.
Option Compare Text
Public Class frmExcludeEntries
    Private Sub frmExcludeEntries_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call setTooltips()

        ' Only media with at least one class allowing more than one entry are listed, since rounds
        ' only matter there.
        For Each m In currComp.MediumList
            Dim moreThanOne = False
            For Each c In m.ClassList
                If c.MaxEntries > 1 Then moreThanOne = True
            Next

            If moreThanOne Then cboMedium.Items.Add(m.Name)
        Next


        ' "All" is added only when three or more media are listed.
        If cboMedium.Items.Count > 2 Then cboMedium.Items.Insert(0, "All")

        ' Attached after filling, so setting SelectedIndex below is what first fills the class
        ' list.
        AddHandler cboMedium.SelectedIndexChanged, AddressOf cboMedium_SelectedIndexChanged
        If cboMedium.Items.Count > 0 Then cboMedium.SelectedIndex = 0


    End Sub

    Private Sub cboMedium_SelectedIndexChanged(sender As Object, e As EventArgs)
        cboClass.Items.Clear()
        If cboMedium.SelectedItem = "All" Then
            cboClass.Items.Add("All")
        Else
            currMedium = currComp.findMedium(cboMedium.SelectedItem)


            ' Detached here so that the AddHandler below leaves a single handler for a medium.
            RemoveHandler cboClass.SelectedIndexChanged, AddressOf cboClass_SelectedIndexChanged
            For Each c In currMedium.ClassList
                If c.MaxEntries > 1 Then cboClass.Items.Add(c.Name)
            Next

            If cboClass.Items.Count > 2 Then cboClass.Items.Insert(0, "All")
        End If
        AddHandler cboClass.SelectedIndexChanged, AddressOf cboClass_SelectedIndexChanged
        ' Selecting index 0 fires the class handler, which rebuilds the grid.
        cboClass.SelectedIndex = 0

    End Sub

    Private Sub cboClass_SelectedIndexChanged(sender As Object, e As EventArgs)
        dgvExclude.Rows.Clear()

        Dim maxRound = 0
        ' For "All", the grid gets as many rows as the largest MaxEntries among the classes of the
        ' selected media; classes allowing 2 and 4 entries give 4 rows.
        If cboClass.SelectedItem = "All" Then
            For Each m In currComp.MediumList
                If cboMedium.SelectedItem = "All" Or cboMedium.SelectedItem = m.Name Then
                    For Each c In m.ClassList
                        If c.MaxEntries > maxRound Then maxRound = c.MaxEntries
                    Next
                End If
            Next
        Else

            currClass = currMedium.findClass(cboClass.SelectedItem)
            maxRound = currClass.MaxEntries
        End If

        For i = 1 To maxRound
            ' Row index i stands for round i+1, and excludeRounds relies on that mapping.
            dgvExclude.Rows.Add("Round " & i)
        Next

        Call resizeToList(Me, 0)

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        Dim counter = 0

        ' Column 1 holds the tick; ticked rounds are counted so that excluding every round can be
        ' refused, so 3 rows all ticked gives counter 3 and no change.
        For i = 0 To dgvExclude.Rows.Count - 1
            Dim row = dgvExclude.Rows(i).Cells(1).Value
            If row = True Then counter += 1
        Next

        If counter = dgvExclude.Rows.Count Then
            MsgBox("You must leave at least one round", , appTitle)
            Exit Sub
        End If
        Call excludeRounds(True)
        Me.Close()

    End Sub

    Private Sub cmdIncudeAll_Click(sender As Object, e As EventArgs) Handles cmdIncudeAll.Click
        For i = 0 To dgvExclude.Rows.Count - 1
            dgvExclude.Rows(i).Cells(1).Value = False
        Next
        ' Unlike Apply, this changes the entries at once and keeps the form open.
        Call excludeRounds(False)

    End Sub

    ''' <summary>
    ''' Entrants' media and classes are matched against the combo selections by name. When
    ''' excluding, only entries in ticked rounds are cleared and entries in other rounds keep their
    ''' current PreSelected value. Otherwise every matched entry is preselected again.
    ''' </summary>
    Private Sub excludeRounds(ByVal [exclude] As Boolean)
        For Each e In currEntrantList
            For Each m In e.MediumList
                If cboMedium.SelectedItem = "All" Or cboMedium.SelectedItem = m.Name Then

                    For Each c In m.ClassList
                        If cboClass.SelectedItem = "All" Or cboClass.SelectedItem = c.Name Then


                            For Each entry In c.EntryList
                                If [exclude] Then


                                    For i = 0 To dgvExclude.Rows.Count - 1
                                        ' For example, an entry in round 2 is checked against grid
                                        ' row 1.
                                        If entry.Round = i + 1 Then
                                            If dgvExclude.Rows(i).Cells(1).Value = True Then entry.PreSelected = False
                                        End If

                                    Next
                                Else
                                    entry.PreSelected = True
                                End If


                            Next
                        End If
                    Next
                End If
            Next

        Next
    End Sub
    Private Sub setTooltips()
        With ToolTip
            .SetToolTip(dgvExclude, "Tick a round to exlude all the entries for that round from the selected class or classes")
            .SetToolTip(lblIncludeAll, "Click to re-instate all the entries in the selected class or classes")
        End With
    End Sub

    Private Sub lnkShowAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkShowAbout.LinkClicked
        Call showAbout("")
    End Sub

End Class

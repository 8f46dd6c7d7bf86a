' Shows a dialog for viewing and editing selection criteria, with one tab per selection type. On
' load it builds the tabs, finds or creates each tab's selection-type object in currSpec, opens
' the first tab that already holds criteria, and lists that tab's criteria in the grid. The
' selected tab's object is kept in the shared currUPEselType, which add, update and remove change
' before showTab redraws the grid. Option Compare Text makes the name comparisons below ignore
' case.
Option Compare Text

Public Class frmSelection
    Private Sub frmSelection_Load(sender As Object, e As EventArgs) Handles Me.Load

        tcSelection.TabPages.Clear()

        ' Only the codes S, P and G add a leading tab; any other DataType starts with CompMedium.
        Select Case currSpec.DataType
            Case "S"
                makeTabPage("Club/School")
            Case "P"
                makeTabPage("Package")
            Case "G"
                makeTabPage("Group")
        End Select

        ' These tabs are looked up by their own names but take their element dictionaries from the
        ' Medium and Class types.
        makeTabPage("CompMedium", "Medium")
        makeTabPage("CompClass", "Class")
        makeTabPage("Entrant")
        makeTabPage("Medium")
        makeTabPage("Class")
        makeTabPage("Entry")

        ' Stays at 0 when no tab has criteria; e.g. with no Package criteria but two CompMedium
        ' ones, index 1 is chosen.
        Dim selectedIndex As Integer = 0
        For i = 0 To tcSelection.TabPages.Count - 1
            With CType(tcSelection.TabPages(i).Tag, clsUPESelType)
                If .UPESelectionList.Count > 0 Then
                    selectedIndex = i
                    Exit For
                End If
            End With
        Next
        tcSelection.SelectTab(selectedIndex)
        currUPEselType = CType(tcSelection.TabPages(selectedIndex).Tag, clsUPESelType)
        showTab()

        ' The handler is attached only after the first tab is picked, so SelectTab during load
        ' does not run a second showTab.
        AddHandler tcSelection.SelectedIndexChanged, AddressOf tcSelection_TabIndexChanged

        clsPackage.setSortKey({modPCS_Literals.cskName})
        clsEntrant.setSortKey({modPCS_Literals.cskName})
    End Sub
    Private Sub makeTabPage(name As String, Optional type As String = "")
        Dim thisTabPage As New TabPage
        thisTabPage.Text = name
        If type = "" Then type = thisTabPage.Text
        ' A selection type with the same name is reused, so criteria saved in currSpec reappear on
        ' their tab.
        thisTabPage.Tag = currSpec.UPESelTypeList.Find(Function(u) u.Name = thisTabPage.Text)
        If thisTabPage.Tag Is Nothing Then
            thisTabPage.Tag = New clsUPESelType(currSpec)
            With CType(thisTabPage.Tag, clsUPESelType)
                .Name = thisTabPage.Text
                .Type = type
                .dict = getElemDictionary(type)
                ' New types are added to currSpec, so an empty tab is kept in the spec.
                currSpec.UPESelTypeList.Add(CType(thisTabPage.Tag, clsUPESelType))
            End With
        End If
        setTPfont(thisTabPage, CType(thisTabPage.Tag, clsUPESelType).UPESelectionList.Count > 0)
        tcSelection.Controls.Add(thisTabPage)
    End Sub

    Private Sub frmSpec_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        resizeToList(Me, MinimumSize.Height)
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both buttons only close the form, because every change is made directly to currSpec's lists
    ''' as it happens.
    ''' </summary>
    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        Me.Close()
    End Sub

    Private Sub tcSelection_TabIndexChanged(sender As Object, e As EventArgs)
        currUPEselType = CType(tcSelection.SelectedTab.Tag, clsUPESelType)
        ' A grid row picked on the earlier tab does not belong to this tab, so Update and Remove
        ' are hidden.
        cmdRemove.Visible = False
        cmdUpdate.Visible = cmdRemove.Visible
        showTab()

    End Sub
    Private Sub showTab()
        dgvSpec.Rows.Clear()

        For Each thisUPEselection As clsUPESelection In currUPEselType.UPESelectionList
            ' A criterion whose field is not in the tab's dictionary is not listed. Choosing
            ' Cancel in the prompt leaves the loop and skips the font and resize steps.
            If currUPEselType IsNot Nothing AndAlso fieldExists(thisUPEselection.Name, currUPEselType.dict) Then
                Dim thisCriterion As String = CStr(thisUPEselection.criterion)
                ' Only the first listed criterion loses its first three characters and is then
                ' trimmed. For example, "xyz Name" would be shown as "Name".
                If dgvSpec.Rows.Count = 0 Then thisCriterion = thisCriterion.Substring(3).Trim
                Dim rowID As Integer = dgvSpec.Rows.Add({thisCriterion})
                ' The tag keeps the selection object, so Update and Remove can reach it through
                ' SelectedRows(0).
                dgvSpec.Rows(rowID).Tag = thisUPEselection
            Else
                If MsgBox("Selection field " & thisUPEselection.Name & " is not supported for " & tcSelection.SelectedTab.Text, vbOKCancel, appTitle) = vbCancel Then Exit Sub
            End If
        Next
        setTPfont(tcSelection.SelectedTab, CType(tcSelection.SelectedTab.Tag, clsUPESelType).UPESelectionList.Count > 0)
        resizeToList(Me, 0)
    End Sub

    Private Sub dgvSpec_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpec.CellContentClick
        ' Header clicks have a RowIndex of -1 and leave the buttons as they were.
        If e.RowIndex > -1 Then
            cmdRemove.Visible = e.RowIndex > -1
            cmdUpdate.Visible = cmdRemove.Visible
        End If
    End Sub


    Private Sub lnkAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAbout.LinkClicked
        showAbout("")
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Using frA As New frmAddUpdateUPESelection
            If frA.ShowDialog <> DialogResult.Cancel Then
                ' The new selection goes to the type of the tab that is currently shown.
                currUPEselType.UPESelectionList.Add(frA.selection)
                showTab()
                resizeToList(Me, 0)
            End If
        End Using
    End Sub

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        Using frA As frmAddUpdateUPESelection = New frmAddUpdateUPESelection
            frA.selection = CType(dgvSpec.SelectedRows(0).Tag, clsUPESelection)
            ' Nothing is written back here. The redraw shows whatever the form left in the object
            ' it was given.
            If frA.ShowDialog = DialogResult.Cancel Then Exit Sub
        End Using
        showTab()
        cmdRemove.Visible = False
        cmdUpdate.Visible = cmdRemove.Visible
    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        ' The selection is removed by reference, using the object taken from the row's tag.
        currUPEselType.UPESelectionList.Remove(CType(dgvSpec.SelectedRows(0).Tag, clsUPESelection))
        cmdRemove.Visible = False
        cmdUpdate.Visible = cmdRemove.Visible
        showTab()
    End Sub

End Class

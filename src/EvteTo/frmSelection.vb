' Lets the user build selection criteria for several selection types and then runs an export
' through clsExcelExport. On load the form looks up the spec's element types by name and builds
' one tab per selection type, reusing an entry from currSpec.UPESelTypeList or creating and
' registering one. Each tab's Tag holds its clsUPESelType, currUPEselType follows the selected
' tab, and showTab refills the grid from that type's selection list. Add, update and remove change
' that list and then redraw. Option Compare Text makes every string comparison here
' case-insensitive, so "competition" matches "Competition".
Option Compare Text

Imports System.IO

Public Class frmSelection

    Private Sub frmSelection_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Find returns Nothing when no element type has the given name.
        uetCompetiton = currSpec.UEElemTypeList.Find(Function(u) u.Name = "Competition")
        uetClubSchool = currSpec.UEElemTypeList.Find(Function(u) u.Name = "Club/School")
        uetPackage = currSpec.UEElemTypeList.Find(Function(u) u.Name = "Package")
        uetGroup = currSpec.UEElemTypeList.Find(Function(u) u.Name = "Group")
        uetMedium = currSpec.UEElemTypeList.Find(Function(u) u.Name = "Medium")
        uetClass = currSpec.UEElemTypeList.Find(Function(u) u.Name = "Class")
        uetEntrant = currSpec.UEElemTypeList.Find(Function(u) u.Name = "Entrant")
        uetEntry = currSpec.UEElemTypeList.Find(Function(u) u.Name = "Entry")

        ' Tabs are cleared so that only the tabs built below appear.
        tcSelection.TabPages.Clear()

        ' At most one of the Club/School, Package or Group tabs is added; any other DataType adds
        ' none of them.
        Select Case currSpec.DataType
            Case "S"
                makeTabPage("Club/School")
            Case "P"
                makeTabPage("Package")
            Case "G"
                makeTabPage("Group")
        End Select

        ' These tabs use the Medium and Class element dictionaries but are stored as separate
        ' selection types under their own names.
        makeTabPage("CompMedium", "Medium")
        makeTabPage("CompClass", "Class")
        makeTabPage("Entrant")
        makeTabPage("Medium")
        makeTabPage("Class")
        makeTabPage("Entry")

        ' This runs after the tabs are built, so it also sees the selection types that makeTabPage
        ' created.
        setUES()

        ' Ind stays 0 when no tab has selections, so the first tab opens. Example: Group has none
        ' and CompMedium has two, so index 1 is chosen.
        Dim Ind As Integer = 0

        For i As Integer = 0 To tcSelection.TabPages.Count - 1
            If CType(tcSelection.TabPages(i).Tag, clsUPESelType).UPESelectionList.Count > 0 Then
                Ind = i
                Exit For
            End If
        Next i
        tcSelection.SelectTab(Ind)
        currUPEselType = CType(tcSelection.TabPages(Ind).Tag, clsUPESelType)
        showTab()
        ' The handler is attached only after the first SelectTab, so the initial selection does
        ' not run showTab a second time.
        AddHandler tcSelection.SelectedIndexChanged, AddressOf tcSelection_TabIndexChanged

        clsPackage.setSortKey(New Short() {cskName})
        clsEntrant.setSortKey(New Short() {cskName})

        ' The show-file option is offered only for output type "E".
        chkShowFile.Visible = CStr(currSpec.OutputType) = "E"
        chkShowFile.Checked = currSpec.ShowFile

    End Sub

    ''' <summary>
    ''' The name is both the tab text and the lookup key, and type defaults to that name. A new
    ''' selection type is added to currSpec.UPESelTypeList so that setUES and later lookups find it.
    ''' </summary>
    Private Sub makeTabPage(name As String, Optional type As String = "")

        Dim tpName As String = name
        If type = "" Then type = tpName
        Dim tp As New TabPage
        tp.Text = tpName
        tp.Tag = currSpec.UPESelTypeList.Find(Function(u) u.Name = tpName)

        If tp.Tag Is Nothing Then

            tp.Tag = New clsUPESelType(currSpec)
            With CType(tp.Tag, clsUPESelType)
                .Name = tpName
                .Type = type
                .dict = getElemDictionary(type)
            End With
            currSpec.UPESelTypeList.Add(CType(tp.Tag, clsUPESelType))
        End If
        ' Passes whether this selection type already has any selections.
        setTPfont(tp, CType(tp.Tag, clsUPESelType).UPESelectionList.Count > 0)
        tcSelection.Controls.Add(tp)

    End Sub

    Private Sub frmSpec_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Call resizeToList(Me, MinimumSize.Height)
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        Cursor = Cursors.WaitCursor

        ' The separator is a comma for output type "C" and a tab otherwise. The third argument is
        ' True for every output type except "E".
        ee = New clsExcelExport("", "", CStr(currSpec.OutputType) <> "E", CChar(IIf(CStr(currSpec.OutputType) = "C", ",", vbTab)), False)

        ' Output goes to the spec path when that directory exists, otherwise to "Exported".
        If Directory.Exists(currSpec.Path) Then
            ee.fileName = currSpec.Path
        Else
            ee.fileName = "Exported"
        End If

        ' The Finally block closes the exporter and restores the cursor even when export throws.
        ' In that case the exception skips saving ShowFile and closing the form.
        Try
            export()
        Finally
            ee.close("", False, False, False)
            ee.terminateExcel(chkShowFile.Checked)
            Cursor = Cursors.Default
        End Try
        currSpec.ShowFile = chkShowFile.Checked
        Close()

    End Sub

    Private Sub setUES()

        ' Find by Type returns the first selection type in the list with that Type.
        uesClubSchool = currSpec.UPESelTypeList.Find(Function(u) u.Type = "Club/School")
        uesPackage = currSpec.UPESelTypeList.Find(Function(u) u.Type = "Package")
        uesGroup = currSpec.UPESelTypeList.Find(Function(u) u.Type = "Group")
        uesMedium = currSpec.UPESelTypeList.Find(Function(u) u.Type = "Medium")
        uesClass = currSpec.UPESelTypeList.Find(Function(u) u.Type = "Class")
        uesEntrant = currSpec.UPESelTypeList.Find(Function(u) u.Type = "Entrant")
        uesEntry = currSpec.UPESelTypeList.Find(Function(u) u.Type = "Entry")
    End Sub

    Private Sub tcSelection_TabIndexChanged(sender As Object, e As EventArgs)
        currUPEselType = CType(tcSelection.SelectedTab.Tag, clsUPESelType)
        cmdRemove.Visible = False : cmdUpdate.Visible = cmdRemove.Visible
        showTab()
    End Sub

    Private Sub showTab()
        dgvSpec.Rows.Clear()
        For Each sel As clsUPESelection In currUPEselType.UPESelectionList
            If currUPEselType IsNot Nothing AndAlso fieldExists(sel.Name, currUPEselType.dict) Then
                Dim cri As String = CStr(sel.criterion)
                'take out 'and' and trim if first
                If dgvSpec.Rows.Count = 0 Then
                    cri = cri.Substring(3).Trim
                End If
                Dim ind As Integer = dgvSpec.Rows.Add(cri)
                dgvSpec.Rows(ind).Tag = sel
            Else
                ' Choosing Cancel stops filling the grid, so later selections are not listed and
                ' the tab font and resize steps are skipped.
                If MsgBox("Selection field " & sel.Name & " is not supported for " & tcSelection.SelectedTab.Text,
                          MsgBoxStyle.OkCancel, appTitle) = vbCancel Then Exit Sub
            End If
        Next
        setTPfont(tcSelection.SelectedTab, CType(tcSelection.SelectedTab.Tag, clsUPESelType).UPESelectionList.Count > 0)
        resizeToList(Me, 0)

    End Sub

    Private Sub dgvSpec_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpec.CellContentClick
        ' A RowIndex of -1 (a header click) leaves the buttons unchanged.
        If e.RowIndex > -1 Then cmdRemove.Visible = e.RowIndex > -1 : cmdUpdate.Visible = cmdRemove.Visible
    End Sub

    Private Sub lnkAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAbout.LinkClicked
        showAbout("")
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click

        Using add As New frmAddUpdateUPESelection

            ' Any result other than Cancel adds the dialog's selection to the current tab's list.
            If add.ShowDialog <> DialogResult.Cancel Then
                currUPEselType.UPESelectionList.Add(add.selection)
                showTab()
                resizeToList(Me, 0)
            End If
        End Using
    End Sub

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        Using update As New frmAddUpdateUPESelection
            ' The edit acts on the first selected row.
            update.selection = CType(dgvSpec.SelectedRows(0).Tag, clsUPESelection)
            If update.ShowDialog <> DialogResult.Cancel Then
                showTab()
                cmdRemove.Visible = False : cmdUpdate.Visible = cmdRemove.Visible
            End If
        End Using
    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        ' Removes the row's own selection object from the current selection type's list.
        currUPEselType.UPESelectionList.Remove(CType(dgvSpec.SelectedRows(0).Tag, clsUPESelection))
        cmdRemove.Visible = False : cmdUpdate.Visible = cmdRemove.Visible
        showTab()
    End Sub

    Private Sub export()

        Cursor = Cursors.WaitCursor

        ' Exports run in a fixed order: competition data, then headers, then lines.
        exportCompetitionData()

        exportHeaders()

        exportLines()
        Cursor = Cursors.Default
    End Sub

End Class

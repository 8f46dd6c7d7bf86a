' Edits one spec's per-element-type field layouts, with one tab per element type and a grid
' listing each field's start column. On load it clones every element type so Cancel can restore
' them, and it builds the tabs, creating and registering an empty type for any tab the spec lacks.
' Grid edits, adds, updates and removals change the live currSpec objects at once; Apply only
' copies the literal and zero-suppression settings. currUEelemType, shared with the dialogs and
' helpers, tracks the selected tab and must be set before showTab runs. Option Compare Text makes
' every string comparison here, such as names and "BO", case-insensitive.
Option Compare Text
Option Explicit On

Imports EvteTo.modCommon
Imports EvteTo.modFormControl
Imports EvteTo.modHelp
Imports EvteTo.modEvteTo
Imports EvteTo.modSupportedFields

Public Class frmSpec

    ''' <summary>
    ''' Deep copies of the spec's element types as they were when the form opened; Cancel puts these
    ''' back in place of the edited originals.
    ''' </summary>
    Private listOnEntry As List(Of clsUEElemType) = New List(Of clsUEElemType)

    Private Sub frmSpec_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Store the rest of the spec elements in case they cancel
        listOnEntry.Clear()
        With currSpec
            For Each elemType As clsUEElemType In .UEElemTypeList
                ' This runs before the tabs are built, so any empty types that makeTabPage
                ' registers below are absent from the snapshot and are dropped again on Cancel.
                listOnEntry.Add(elemType.clone(Nothing, True))
            Next
        End With 'currSpec

        With currSpec
            txtDefaultTrue.Text = .TrueLit
            txtDefaultFalse.Text = .FalseLit
            chkZeroSupp.Checked = .ZeroSupp
        End With 'currSpec

        'Make a tab for each element type
        Dim tabPageName As String
        tcSelection.TabPages.Clear()
        makeTabPage("Competition")
        ' Only one of these three tabs is added, chosen by the spec's data type; any other type
        ' gets none of them.
        Select Case currSpec.DataType
            Case "S"
                makeTabPage("Club/School")
            Case "P"
                makeTabPage("Package")
            Case "G"
                makeTabPage("Group")
            Case Else
                'do nothing
        End Select
        ' These tabs are named CompMedium and CompClass but use the Medium and Class field
        ' dictionaries.
        makeTabPage("CompMedium", "Medium")
        makeTabPage("CompClass", "Class")
        makeTabPage("Entrant")
        makeTabPage("Medium")
        makeTabPage("Class")
        makeTabPage("Entry")

        'Select the entry tab - the first tab - that has the same name as the first element's type.
        Dim initTab As Integer = 0
        For tabIndex As Integer = 0 To tcSelection.TabPages.Count - 1
            ' Tab text is compared with any asterisks stripped. When nothing matches, tab 0
            ' (Competition) stays selected.
            tabPageName = tcSelection.TabPages(tabIndex).Text.Replace("*", "")
            If currSpec.UEElemTypeList(0).Name = tabPageName Then
                initTab = tabIndex
                Exit For
            End If
        Next
        tcSelection.SelectTab(initTab)
        ' currUEelemType is set directly here because the tab-change handler is not attached yet.
        currUEelemType = CType(tcSelection.TabPages(initTab).Tag, clsUEElemType)

        'Show the spec
        showTab()
        'Add this handler only after the form is fully loaded and the page made
        AddHandler tcSelection.SelectedIndexChanged, AddressOf tcSelection_TabIndexChanged
    End Sub

    ''' <summary>
    ''' Finds the spec's element type whose name matches the tab text, or creates one and adds it to
    ''' the spec. The type is stored in the tab's Tag, which is where showTab and the tab-change
    ''' handler read it from.
    ''' </summary>
    Private Sub makeTabPage(ByVal name As String, Optional ByVal type As String = "")
        Dim tabPage As TabPage

        'if no type specification, type is the same as the name
        If type = "" Then
            type = name
        End If

        'make a suitable spec object with the appropriate unsupported types
        tabPage = New TabPage
        tabPage.Text = name
        tabPage.Tag = currSpec.UEElemTypeList.Find(Function(u As clsUEElemType) u.Name = name)
        If tabPage.Tag Is Nothing Then
            tabPage.Tag = New clsUEElemType(currSpec)
            With CType(tabPage.Tag, clsUEElemType)
                .Name = name
                .dict = getElemDictionary(type)
                currSpec.UEElemTypeList.Add(CType(tabPage.Tag, clsUEElemType))
            End With 'elemType
        End If
        ' The tab font reflects whether this type already has any fields.
        setTPfont(tabPage, CType(tabPage.Tag, clsUEElemType).UEelementList.Count > 0)

        'Add the tab
        tcSelection.Controls.Add(tabPage)

    End Sub

    Private Sub frmSpec_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        resizeToList(Me, MinimumSize.Height)
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        With currSpec.UEElemTypeList
            .Clear()
            ' The snapshot clones replace the edited objects, undoing every grid, add, update and
            ' remove change made since the form opened.
            For Each elemType As clsUEElemType In listOnEntry
                .Add(elemType)
            Next
        End With
        Me.Close()
    End Sub


    ''' <summary>
    ''' Element edits are already live, so only the three form-level settings need saving here.
    ''' </summary>
    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        With currSpec
            .TrueLit = txtDefaultTrue.Text
            .FalseLit = txtDefaultFalse.Text
            .ZeroSupp = chkZeroSupp.Checked
        End With
        Me.Close()
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Dim nextCol As Integer

        'Set up, then find the option for the new element
        Dim frmSpec As New frmAddElemSpec
        If frmSpec.ShowDialog = DialogResult.Cancel Then Return

        'Find the next default column
        nextCol = parseInt(txtFirstColumn.Text)
        For Each elem As clsUEelement In currUEelemType.UEelementList
            If elem.nextColumn >= nextCol Then
                nextCol = CInt(elem.nextColumn)
            End If
        Next
        frmSpec.elem.Column = nextCol

        'Redraw with the new element added
        showTab()

        'Fill in extras for boolean, Post and Address fields
        With currUEelemType
            ' Boolean fields and the Post and Address fields have extra settings, so the update
            ' dialog opens straight away for them.
            If .dict(frmSpec.elem.Name)("F"c, Nothing) = "BO" Or frmSpec.elem.Name = "Post" Or frmSpec.elem.Name = "Address" Then
                'Get specs for the element just added
                updateExtras(frmSpec.elem)
            End If
        End With 'currUEelemType

        'Set the form size
        resizeToList(Me, 0)
    End Sub

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        ' Acts on the first selected row. Both buttons are hidden afterwards, so another click in
        ' the field column is needed to show them again.
        updateExtras(CType(dgvSpec.SelectedRows(0).Tag(), clsUEelement))
        cmdRemove.Visible = False
        cmdUpdate.Visible = cmdRemove.Visible
    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        currUEelemType.UEelementList.Remove(CType(dgvSpec.SelectedRows(0).Tag(), clsUEelement))
        cmdRemove.Visible = False
        cmdUpdate.Visible = cmdRemove.Visible
        showTab()
    End Sub

    Private Sub updateExtras(ByVal elem As clsUEelement)
        Dim frmUpdSpec As New frmUpdateElemSpec
        frmUpdSpec.elem = elem
        frmUpdSpec.ShowDialog()
        showTab()
    End Sub

    Private Sub cmdResequence_Click(sender As Object, e As EventArgs) Handles cmdResequence.Click
        resequence()
    End Sub

    ''' <summary>
    ''' Sorts rows by their current column, then packs them from FirstColumn with each field
    ''' advancing by its width. For example, FirstColumn 1 with widths 3 and 2 gives columns 1 and
    ''' 4.
    ''' </summary>
    Private Sub resequence()
        'Sort by column number
        dgvSpec.Sort(dgvSpec.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        'Resequence
        Dim nextColumn As Integer = currUEelemType.FirstColumn
        For Each row As DataGridViewRow In dgvSpec.Rows
            ' Writing the cell raises CellValueChanged, which stores the cell value. The next
            ' line sets the same value directly.
            row.Cells(0).Value = nextColumn
            With CType(row.Tag, clsUEelement)
                .Column = nextColumn
                nextColumn += .Columns
            End With
        Next
    End Sub

    Private Sub tcSelection_TabIndexChanged(sender As Object, e As EventArgs)
        currUEelemType = CType(tcSelection.SelectedTab.Tag, clsUEElemType)
        showTab()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from currUEelemType. The value-changed handler is detached while rows are
    ''' added, so filling the cells does not write back into the elements.
    ''' </summary>
    Private Sub showTab()
        chkHeader.Checked = currUEelemType.ShowHeader
        RemoveHandler dgvSpec.CellValueChanged, AddressOf dgvSpec_CellValueChanged
        dgvSpec.Rows.Clear()
        For Each elem As clsUEelement In currUEelemType.UEelementList
            ' A field missing from the type's dictionary gets no row. Choosing Cancel in the
            ' message stops the listing, but the remaining fields stay in the list.
            If fieldExists(elem.Name, currUEelemType.dict) Then
                Dim rowN As Integer = dgvSpec.Rows.Add(New Object() {elem.Column, elem.Name})
                With dgvSpec.Rows(rowN)
                    .Tag = elem
                    ' Typing the cell as Integer lets the column sort numerically rather than as
                    ' text.
                    .Cells(0).ValueType = GetType(Integer)
                End With 'dgvSpec.Rows(rowN)
            Else
                If MsgBox("Spec field " & elem.Name & " is not supported for " & tcSelection.SelectedTab.Text,
                          MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then Exit For
            End If
        Next

        dgvSpec.Sort(dgvSpec.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        resizeToList(Me, 0)
        AddHandler dgvSpec.CellValueChanged, AddressOf dgvSpec_CellValueChanged

        'Set tab name fonts
        setTPfont(tcSelection.SelectedTab, CType(tcSelection.SelectedTab.Tag, clsUEElemType).UEelementList.Count > 0)
    End Sub

    ''' <summary>
    ''' Row Tag holds the element the row was built from, so the edited cell value goes straight
    ''' back into that element.
    ''' </summary>
    Private Sub dgvSpec_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
        Dim elem As clsUEelement = CType(dgvSpec.Rows(e.RowIndex).Tag, clsUEelement)
        ' The cell shows the absolute column, and Column is stored as that same absolute value.
        If elem IsNot Nothing Then elem.Column = CInt(dgvSpec.Rows(e.RowIndex).Cells("colColumn").Value)
    End Sub

    Private Sub dgvSpec_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpec.CellContentClick
        Dim fld As String

        ' Only clicks on a data row's field cell change the buttons. Update is offered only for
        ' fields that have extras.
        If e.RowIndex > -1 AndAlso e.ColumnIndex = dgvSpec.Columns("colField").Index Then

            cmdRemove.Visible = e.RowIndex > -1
            fld = CStr(dgvSpec.Rows(e.RowIndex).Cells("colField").Value)
            cmdUpdate.Visible = (currUEelemType.dict(fld)("F"c, Nothing) = "BO" Or fld = "Post" Or fld = "Address")
        End If
    End Sub

    Private Sub lnkAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAbout.LinkClicked
        showAbout("")
    End Sub

    ''' <summary>
    ''' Finds or creates and registers the named element type as currUEelemType. Unlike makeTabPage,
    ''' it always uses the name itself as the dictionary type.
    ''' </summary>
    Private Sub setCurrUEelemType(ByVal name As String)
        currUEelemType = currSpec.UEElemTypeList.Find(Function(u As clsUEElemType) u.Name = name)
        If currUEelemType Is Nothing Then
            'This element type has no current spec so create it
            currUEelemType = New clsUEElemType(currSpec)
            With currUEelemType
                .Name = name
                .dict = getElemDictionary(name)
                currSpec.UEElemTypeList.Add(currUEelemType)
            End With 'currUEelemType
        End If
    End Sub

    Private Sub txtFirstColumn_validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtFirstColumn.Validating
        ''Return the int that may have been supplied
        If isInvalid(txtFirstColumn.Text, "The First column", True, False, False, 1, 255, Nothing, Nothing, False, False, False, False, False, False) Then
            e.Cancel = True
            Exit Sub
        End If

        If Not currUEelemType Is Nothing Then
            currUEelemType.FirstColumn = parseInt(txtFirstColumn.Text)
        End If
        e.Cancel = False
        ' A changed first column renumbers every field of the current type from the new start.
        resequence()
    End Sub

    Private Sub chkHeader_CheckedChanged(sender As Object, e As EventArgs) Handles chkHeader.CheckedChanged
        ' The null check guards against the checkbox changing before a current type has been
        ' chosen.
        If Not currUEelemType Is Nothing Then currUEelemType.ShowHeader = chkHeader.Checked
    End Sub

End Class

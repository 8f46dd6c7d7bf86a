' Edits the component list of currSection in a grid and writes the changes back when the user
' finishes. When the form is shown, the list is sorted and each component becomes a row whose Tag
' holds that component. Add appends an untagged row and Remove deletes the selected one. The form
' and grid grow or shrink by one row height each time. Finish drops components that no longer have
' a row, copies every row into its component (creating new ones for untagged rows) and closes with
' OK. Text comparisons with = ignore case here.
Option Compare Text

Public Class frmModify

    Private Sub frmModify_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        setDgvComponent()
    End Sub

    ''' <summary>
    ''' Clicks on the header row have RowIndex -1 and are ignored.
    ''' </summary>
    Private Sub dgvElements_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvComponent.CellContentClick
        If e.RowIndex >= 0 Then
            dgvComponent.Rows(e.RowIndex).Selected = True
            cmdRemove.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Asks again while the name, without ".exe", matches an existing component's name. An empty
    ''' entry or Cancel returns without adding a row.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Dim newName As String = ""
        While True
            newName = InputBox("Enter the program name", "PhotoComp Launcher", "")
            If newName = "" Then
                Exit Sub
            ElseIf currSection.ComponentList.Find(Function(c) c.Name = newName.Replace(".exe", "")) IsNot Nothing Then
                Continue While
            Else
                With dgvComponent
                    newName = newName.Replace(".exe", "")
                    ' The new row has no Tag, so gatherDgvComponentRow creates its component on
                    ' Finish.
                    Dim row = .Rows(.Rows.Add)

                    setColourCombo(row)
                    ' Seq is read after the add, so the row count includes the new row: with three
                    ' rows already present, the new one gets 4.
                    row.Cells("colSeq").Value = .Rows.Count
                    row.Cells("colName").Value = newName
                    row.Cells("colDirectory").Value = currSection.Name
                    row.Cells("colProgramName").Value = newName & ".exe"
                    row.Cells("colIconColour").Value = "Grey"
                    row.Cells("colNotes").Value = ""

                    ' Matches the growth in showComponent and is reversed in cmdRemove_Click.
                    .Height += row.Height
                    Height += row.Height()
                End With
            End If
            Exit While
        End While

    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click

        For Each row As DataGridViewRow In dgvComponent.Rows
            If row.Selected = True Then
                dgvComponent.Rows.Remove(row)
                dgvComponent.Height -= row.Height()
                Height -= row.Height
                cmdRemove.Visible = False
                ' One row at most is selected, and the rows may not be walked on once one is gone.
                Exit For
            End If
        Next

    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        ' The components whose rows were removed leave the section.
        currSection.ComponentList.RemoveAll(Function(c) Not dgvComponent.Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Tag Is c))
        ' Tagged rows update their own component; untagged rows add a new one.
        For Each row As DataGridViewRow In dgvComponent.Rows
            gatherDgvComponentRow(row)
        Next
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub setDgvComponent()
        With dgvComponent
            .Rows.Clear()
            currSection.ComponentList.Sort()
            For Each Component In currSection.ComponentList
                showComponent(Component)
            Next
        End With
    End Sub

    Private Sub showComponent(Component As clsComponent, Optional row As DataGridViewRow = Nothing)
        With dgvComponent
            If row Is Nothing Then row = .Rows(.Rows.Add)
            With Component
                row.Cells(colName.Index).Value = .Name
                row.Cells(colSeq.Index).Value = .Seq
                setColourCombo(row, Component)
                row.Cells(colDirectory.Index).Value = .Directory
                row.Cells(colProgramName.Index).Value = .ProgramName
                ' Notes are stored with "|" as the line separator and shown with real line breaks;
                ' gatherDgvComponentRow reverses this.
                row.Cells(colNotes.Index).Value = .Notes.Replace("|", vbCrLf)
                row.Tag = Component
            End With
            .Height += row.Height
            Me.Height += row.Height
        End With
    End Sub

    ''' <summary>
    ''' row.Tag is an Object, so these assignments are late-bound onto the component.
    ''' </summary>
    Private Sub gatherDgvComponentRow(row As DataGridViewRow)
        If row.Tag Is Nothing Then
            row.Tag = New clsComponent(Nothing)
            currSection.ComponentList.Add(row.Tag)
        End If
        With row.Tag
            .Name = row.Cells(colName.Index).Value
            .Seq = parseInt(row.Cells(colSeq.Index).Value)
            .IconColour = row.Cells(colIconColour.Index).Value
            .directory = row.Cells(colDirectory.Index).Value
            .ProgramName = row.Cells(colProgramName.Index).Value
            .Notes = Convert.ToString(row.Cells(colNotes.Index).Value).Replace(vbCrLf, "|")
        End With
    End Sub

    ''' <summary>
    ''' Each call adds the full coloursList to the cell's items. The value is set only on a
    ''' case-insensitive match with the component's colour, so new rows stay unset until the caller
    ''' assigns one.
    ''' </summary>
    Private Sub setColourCombo(row As DataGridViewRow, Optional component As clsComponent = Nothing)
        For Each colourName In coloursList
            CType(row.Cells(colIconColour.Index), DataGridViewComboBoxCell).Items.Add(colourName)
            If component IsNot Nothing AndAlso colourName = component.IconColour Then row.Cells(colIconColour.Index).Value = colourName
        Next
    End Sub

End Class

Public Class frmSequence

  ' purpose:  load controls
  ' inputs:   standard
  ' returns:  none

  Private Sub frmSequence_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    For Each medium In currComp.MediumList
      For Each classification In medium.ClassList
        dgvSeq.Rows.Add(medium.Name, classification.Name, Not classification.ExhibitionSeqRandom, classification.ExhibitionSeqRandom)
      Next
    Next
  End Sub

  ' purpose:  resize form to fit the list
  ' inputs:   standard
  ' returns:  none

  Private Sub frmSequence_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
    resizeToList(Me, 0)
  End Sub

  ' purpose:  cancel editing (default)
  ' inputs:   standard
  ' returns:  none

  Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
    Close()
  End Sub

  ' purpose:   apply changes
  ' inputs:    standard
  ' returns:   none

  Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
    For Each row As DataGridViewRow In dgvSeq.Rows
      ' Rows hold only names, so the class is found again by medium name then class name.
      Dim comp As clsClass = currComp.findMedium(row.Cells("colMedium").Value).findClass(row.Cells("colClass").Value)
      comp.ExhibitionSeqRandom = row.Cells("colRandom").Value
      If comp.ExhibitionSeqRandom Then
        randomiseEntries(comp.compEntries)
      Else
        For Each entry In comp.compEntries
          entry.SeqNo = entry.ID
        Next
        ' The sort key is set on clsEntry itself, so it must come before the Sort.
        Call clsEntry.setSortKey({cskSeqNo})
        comp.compEntries.Sort()
      End If
      ' Every listed class is marked set, even if its choice was unchanged.
      comp.DisplaySequenceSet = True
    Next
    currComp.save()
    Me.Close()
  End Sub

  ' purpose:  check or uncheck cells
  ' inputs:   standard
  ' returns:  none

  Private Sub dgvSeq_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSeq.CellContentClick
    If e.RowIndex < 0 Then Exit Sub
    Dim thisCell As DataGridViewCell = dgvSeq.Rows(e.RowIndex).Cells(e.ColumnIndex)
    If e.ColumnIndex = dgvSeq.Columns("colEntry").Index Then
      ' Keeps Entry and Random as opposites, so each row always has exactly one order chosen.
      dgvSeq.Rows.Item(e.RowIndex).Cells("colRandom").Value = Not thisCell.Value
    ElseIf e.ColumnIndex = dgvSeq.Columns("colRandom").Index Then
      dgvSeq.Rows.Item(e.RowIndex).Cells("colEntry").Value = Not thisCell.Value
    End If
    thisCell.Selected = False
  End Sub

  ' purpose:  commit changes (e.g. if user selects cell and the clicks again without clicking anything else, value changes)
  ' inputs:   standard
  ' returns:  none

  Private Sub dgvSeq_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgvSeq.CurrentCellDirtyStateChanged
    ' Commits each checkbox toggle at once, so the click handler reads the new value rather than a
    ' pending edit.
    dgvSeq.CommitEdit(DataGridViewDataErrorContexts.Commit)
  End Sub


End Class

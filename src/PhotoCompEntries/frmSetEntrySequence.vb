Option Compare Text
Public Class frmSetEntrySequence
    '**
    '* formset sequence form
    '*
    '*   4th rewrite  8/22/18   11/7/18
    '*
    '**
    Private si As Integer = 0           'column index for sequence number
    Private _entries As List(Of clsEntry)
    Public WriteOnly Property entries As List(Of clsEntry)
        Set(value As List(Of clsEntry))
            _entries = value
        End Set
    End Property
    Private Sub frmSetSequence_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Enabled = False
            ' sortToSeq and the header click use si, so it must be set before the user can act.
            si = dgvEntries.Columns.Item("colSeq").Index
            'fill entrylist
            For Each entry In _entries
                Dim ndx As Integer = dgvEntries.Rows.Add
                With dgvEntries.Rows(ndx)
                    .Cells("colNdx").Value = ndx + 1
                    .Cells("colText").Value = entry.Text
                    .Cells("colPgr").Value = entry.entrant.ShortName
                    ' The entry is kept on the row so it can be found again after the rows are
                    ' sorted.
                    .Tag = entry
                End With
            Next
        Catch ex As Exception
            If ex.Message.StartsWith("No row can be added to a DataGridView") Then
                'exception raised if no entries added, dialogresult turns to cancel.
            Else
                Throw
            End If
        Finally
            ' Runs in Finally so the form is resized and enabled even when no rows were added.
            resizeToList(Me, 0)
            Enabled = True
        End Try
    End Sub
    Private Sub cmdClear_Click(sender As Object, e As EventArgs) Handles cmdClear.Click
        clear()
    End Sub
    Private Sub clear()
        For ndx As Integer = 0 To dgvEntries.Rows.Count - 1
            With dgvEntries.Rows(ndx)
                .Cells("colNdx").Value = ndx + 1
                .Cells("colSeq").Value = Nothing
            End With
        Next
    End Sub
    Private Sub dgvEntries_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEntries.CellContentClick
        '*use this routine to create sequence numbers when user clicks title in
        '*sequence number order, otherwise, user types in sequence number
        Dim lastr As Integer = 0
        With dgvEntries
            If e.ColumnIndex = .Columns("colText").Index AndAlso
                e.RowIndex > -1 AndAlso
                .Rows(e.RowIndex).Cells("colSeq").Value Is Nothing Then
                'find highest sequence number not zero 
                For Each datarow As DataGridViewRow In .Rows
                    If parseInt(datarow.Cells("colSeq").Value) > lastr Then lastr = parseInt(datarow.Cells("colSeq").Value)
                Next
                ' Only rows with an empty Seq are numbered, taking the highest existing number
                ' plus one.
                .Rows(e.RowIndex).Cells("colSeq").Value = lastr + 1
            End If
        End With
    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        '*only need sequence order, other fields are already in _entries
        sortToSeq()
        ' The caller's list is refilled in place, so it ends up in the new order.
        _entries.Clear()
        For Each datarow As DataGridViewRow In dgvEntries.Rows
            ' SeqNo is the row position after sorting, so typed numbers like 2, 5, 9 become 1, 2,
            ' 3.
            CType(datarow.Tag, clsEntry).SeqNo = datarow.Index + 1
            _entries.Add(datarow.Tag)
        Next
        Close()
    End Sub
    Private Sub dgvEntries_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvEntries.ColumnHeaderMouseClick
        'if user clicks on si, then clicking on column header sorts to sequence,
        'then clear.
        dgvEntries.EndEdit()
        If e.ColumnIndex = si Then sortToSeq()
        ' Clicking any header renumbers the first column to the current row order and empties
        ' every Seq cell.
        clear()
    End Sub
    Private Sub sortToSeq()
        '*rearrange seq no and sort to sequence
        Dim al As New List(Of Single)
        ' Positive typed numbers are kept; blank or zero cells get the lowest unused numbers in
        ' row order, e.g. typed 1 and 3 with two blanks gives 2 and 4.
        For Each row As DataGridViewRow In dgvEntries.Rows
            '*new list of sequence numbers list
            If parseInt(row.Cells(si).Value) > 0 Then al.Add(parseSng(row.Cells(si).Value))
        Next
        Dim x As Single = 1
        For Each row As DataGridViewRow In dgvEntries.Rows
            'this loop checks entries whose sequence numbers are not yet assigned
            If parseInt(row.Cells(si).Value) = 0 Then
                'if cell is empty, put in the next available sequence number not 
                'already filled
                While al.Contains(x) : x += 1 : End While
                row.Cells(si).Value = x
                x += 1
            End If
        Next
        'finally, sort into sequence
        dgvEntries.Sort(dgvEntries.Columns("colSeq"), System.ComponentModel.ListSortDirection.Ascending)
    End Sub
    Private Sub dgvEntries_SortCompare(sender As Object, e As DataGridViewSortCompareEventArgs) Handles dgvEntries.SortCompare
        ' Seq cells hold typed text or numbers, so they are compared as Single; sortToSeq fills
        ' every blank before sorting, so CSng always gets a value here.
        If e.Column.Name = "colSeq" Then
            e.SortResult = CSng(e.CellValue1).CompareTo(CSng(e.CellValue2))
        Else
            e.SortResult = e.CellValue1.compareto(e.CellValue2)
        End If
        e.Handled = True
    End Sub

End Class

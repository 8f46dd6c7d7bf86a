''' <summary>
''' Lets the user edit the file names and titles of the first class of the first entrant's first
''' medium, one grid row per entry. Shown fills the grid and the format button rewrites titles in
''' place. Apply rebuilds the entry list from the grid, and Cancel closes without changing it.
''' </summary>
Public Class frmEdit

    Private Sub frmEdit_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        For Each entry As clsEntry In currEntrantList.Item(0).MediumList.Item(0).ClassList(0).EntryList
            dgvEdit.Rows.Add(entry.ImageFileName, entry.Text)
        Next
        resizeToList(Me, 0)
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        Dim seqNo As Integer = 1
        Dim cellValue As Object
        ' Clearing first makes the grid the whole new entry list, so rows deleted in the grid
        ' vanish from the class.
        currEntrantList.Item(0).MediumList.Item(0).ClassList.Item(0).EntryList.Clear()
        For Each row As DataGridViewRow In dgvEdit.Rows
            Dim entry As New clsEntry(currEntrantList.Item(0).MediumList.Item(0).ClassList(0))
            Dim cls As clsClass = currEntrantList.Item(0).MediumList.Item(0).ClassList(0)
            cls.EntryList.Add(entry)
            cellValue = row.Cells("colImage").Value
            entry.ImageFileName = CType(cellValue, String)
            cellValue = row.Cells("colTitle").Value
            entry.Text = CType(cellValue, String)
            ' Numbers follow grid row order from 1, so three remaining rows get 1, 2 and 3 with no
            ' gaps left by deleted rows.
            entry.ID = seqNo
            entry.SeqNo = seqNo
            seqNo += 1
        Next
        Me.Close()
    End Sub

    Private Sub dgvEdit_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles dgvEdit.RowsRemoved
        ' Mono empties the grid while the closed form is disposed, when there is no form left to fit.
        If Not Disposing Then resizeToList(Me, 0)
    End Sub


    Private Sub cmdFormatTitles_Click(sender As Object, e As EventArgs) Handles cmdFormatTitles.Click
        For Each row As DataGridViewRow In dgvEdit.Rows
            Dim oldTitle As String = CType(row.Cells("colTitle").Value, String)
            ' Each title cell is overwritten with the formatted text, and nothing is kept until
            ' Apply copies the grid back.
            Dim formattedTitle = formatTitle(oldTitle, "EN", 999, 999)
            row.Cells("colTitle").Value = formattedTitle
        Next
    End Sub
End Class

' Edits the global clubList through a grid: each row's Tag holds its clsClub, and setRow redraws a
' row from that club. Adding and updating go through frmUpdateClub by way of the shared currClub.
' Only Apply writes back, replacing clubList's contents with the row tags in grid order; Cancel
' skips that, so clubs added here are not kept in clubList. Option Compare Text makes the award
' check case-insensitive.
Option Compare Text

Public Class frmUpdateClubs

    Private Sub frmUpdateClubs_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        For Each c In clubList
            Dim nrw = dgvClubs.Rows.Add
            setRow(dgvClubs.Rows(nrw), c)
            dgvClubs.Rows(nrw).Tag = c
        Next
        resizeToList(Me, 0)
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' frmUpdateClub works on currClub: Nothing adds a club, which it leaves in currClub.
        currClub = Nothing
        Dim frm As New frmUpdateClub
        If showForm(frm, True) <> DialogResult.Cancel Then
            Dim nrw = dgvClubs.Rows.Add
            ' The Tag takes the club that frmUpdateClub left in currClub, and setRow then reads it
            ' back from the Tag.
            dgvClubs.Rows(nrw).Tag = currClub
            setRow(dgvClubs.Rows(nrw), dgvClubs.Rows(nrw).Tag)
            resizeToList(Me, 0)
        End If
    End Sub

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        currClub = dgvClubs.SelectedRows(0).Tag
        Dim frm As New frmUpdateClub
        showForm(frm, True)
        ' Redraws the row whatever the dialog returned, from the same club object that was placed
        ' in currClub.
        setRow(dgvClubs.SelectedRows(0), dgvClubs.SelectedRows(0).Tag)
    End Sub

    Private Sub setRow(row As DataGridViewRow, club As clsClub)
        With row
            .Cells("colClub").Value = club.Name
            .Cells("colRep").Value = club.repShortName
            .Cells("colEmail").Value = club.RepEmail
            ' Shows Yes only when the club has a non-empty award.
            .Cells("colAward").Value = IIf(club.ClubAward <> "", "Yes", "")
        End With
    End Sub

    Private Sub dgvClubs_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvClubs.CellContentClick
        If e.RowIndex >= 0 Then cmdUpdate.Enabled = True
    End Sub

    Private Sub dgvClubs_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvClubs.CellContentDoubleClick
        ' Requires a selected row because cmdUpdate_Click reads SelectedRows(0).
        If e.RowIndex >= 0 AndAlso dgvClubs.SelectedRows.Count > 0 Then cmdUpdate_Click(sender, Nothing)
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        clubList.Clear()
        For Each r As DataGridViewRow In dgvClubs.Rows
            clubList.Add(r.Tag)
        Next
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class

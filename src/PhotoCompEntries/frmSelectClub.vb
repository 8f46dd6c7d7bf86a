Option Compare Text
''' <summary>
''' Chooses the club of the entrant that is current when the form opens (currEntrant): one from the
''' clubs list, or a new name, which is added to that list.
''' </summary>
Public Class frmSelectClub
    Private entrant As clsEntrant

    Private Sub frmSelectClub_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = appTitle & " - select a club"
        entrant = currEntrant
        If entrant IsNot Nothing Then lblCaption.Text = "Select or type the club of " & entrant.ShortName
        For Each c As clsClub In clubList
            cboClub.Items.Add(c.Name)
        Next
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        If cboClub.Text.Trim = "" Then Exit Sub
        If entrant IsNot Nothing Then
            ' getClub adds a club that is not yet on the list.
            entrant.ClubName = getClub(cboClub.Text.Trim).Name
        End If
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class

Option Compare Text

Public Class frmRemovePastEntrants

    'Stores reference to list of past entrants
    Private _pastEntrantList As List(Of clsEntrant)
    'Sets reference to list of past entrants
    WriteOnly Property pastEntrantList As List(Of clsEntrant)
        Set(value As List(Of clsEntrant))
            ' The caller's list is edited in place, so it must be set before Remove is clicked.
            _pastEntrantList = value
        End Set
    End Property

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        'Just close the form
        Me.Close()

    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click

        Dim sRemove() As String, i As Integer
        Dim lRemove As clsEntrant

        'Break out the email addresses to be removed from the multiline box into string array
        sRemove = txtRemove.Text.Replace(vbLf, "").Replace(vbTab, "").Split(New String() {vbCr}, StringSplitOptions.RemoveEmptyEntries)

        'Loop through the string array to remove entrants from the list
        For i = 0 To sRemove.Length - 1

            ' Option Compare Text makes the match below ignore case, and each line removes only
            ' the first matching entrant.
            Dim sEmail As String = sRemove(i).Trim

            'See if the passed email address exists in the list of past entrants
            lRemove = _pastEntrantList.Find(Function(tpe) tpe.Email = sEmail)

            'If we found it, remove it from the list
            If lRemove IsNot Nothing Then _pastEntrantList.Remove(lRemove)

        Next

        Me.Close()

    End Sub
End Class

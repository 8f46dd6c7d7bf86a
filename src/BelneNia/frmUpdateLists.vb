''' <summary>
''' Lets the user pick one of three lists: each button passes its index to endUp, which stores it,
''' returns OK and closes the dialog.
''' </summary>
Public Class frmUpdateLists

    Private _ID As String

    Public ReadOnly Property ID As String
        Get
            Return _ID
        End Get
    End Property

    Private Sub cmdPastEntrants_Click(sender As Object, e As EventArgs) Handles cmdPastEntrants.Click
        endUp(0)
    End Sub


    Private Sub cmdMembers_Click(sender As Object, e As EventArgs) Handles cmdMembers.Click
        endUp(1)
    End Sub

    Private Sub cmdClubs_Click(sender As Object, e As EventArgs) Handles cmdClubs.Click
        endUp(2)
    End Sub

    Private Sub endUp(pId As Integer)
        ' The index is stored as the text "0", "1" or "2", and ID stays Nothing if the form closes
        ' any other way.
        _ID = pId
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class

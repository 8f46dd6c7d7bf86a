''' <summary>
''' Lists undecoded file names that callers append one at a time through addFile, resizing the form
''' to fit after each addition; in debug mode the title shows the form name.
''' </summary>
Public Class frmUndecodedEntries

    Public WriteOnly Property addFile() As String
        Set
            lstUndecoded.Items.Add(Value)
            resizeToList(Me, 0)
        End Set
    End Property

    Private Sub frmUndecodedEntries_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = IIf(optDebug, Me.Name, My.Application.Info.Title)   'Test mode debug
    End Sub

    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        Me.Close()
    End Sub
End Class

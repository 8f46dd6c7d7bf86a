''' <summary>
''' Asked when an image's structured file name names another entrant than the one being edited:
''' Yes keeps the image for this entrant, No goes to the entrant the name gives, Cancel leaves the
''' image out.
''' </summary>
Public Class frmDecodedNameChange
    Private _newName As String = ""
    Public WriteOnly Property newName As String
        Set(value As String)
            _newName = value
        End Set
    End Property

    Private Sub frmDecodedNameChange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = appTitle
        lblMessage.Text = "The file name of this image gives the entrant as " & _newName &
            IIf(currEntrant Is Nothing, "", ", not " & currEntrant.ShortName) & "." & vbCrLf & vbCrLf &
            "Keep the image for this entrant, go to " & _newName & ", or leave the image out?"
    End Sub
End Class

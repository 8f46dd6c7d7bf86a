''' <summary>
''' Registers saveEntrantData with setPCSapplication, sets the title, then opens frmAction via
''' showFirstForm.
''' </summary>
Public Class frmPelraRio
    Private Sub frmPelraRio_load(sender As Object, e As EventArgs) Handles MyBase.Load
        setPCSapplication(AddressOf saveEntrantData, True, True, "")
        Me.Text = appTitle
        showFirstForm(Me, New frmAction, Nothing, Nothing)
        Me.Hide()
        MyBase.Show()
    End Sub
End Class

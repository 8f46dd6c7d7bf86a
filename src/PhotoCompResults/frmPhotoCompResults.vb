Public Class frmPhotoCompResults
    Private Sub frmPhotoCompResults_load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Registers saveEntrantData as the save-on-abort handler, reads the options and checks the
        ' licence before the first form opens.
        setPCSapplication(AddressOf saveEntrantData)
        Me.Text = appTitle
        ' This form only starts the application and holds the menu screen.
        showFirstForm(Me, New frmAction, Nothing, Nothing)
        Me.Hide()
        MyBase.Show()
    End Sub
End Class

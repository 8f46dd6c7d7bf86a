''' <summary>
''' Startup form that registers saveEntrantData with setPCSapplication, takes the application title,
''' opens frmAction first, and hides itself.
''' </summary>
Public Class frmPhotoCompPresenter
    Private Sub frmPhotoCompPresenter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        setPCSapplication(AddressOf saveEntrantData, True, True, "")


        Me.Text = appTitle
        showFirstForm(Me, New frmAction, Nothing, Nothing)
        Me.Hide()
        MyBase.Show()

    End Sub


End Class

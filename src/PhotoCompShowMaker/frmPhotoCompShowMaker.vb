''' <summary>
''' Startup form that registers saveEntrantData through setPCSapplication, sets its caption to the
''' application title, then opens frmAction through showFirstForm.
''' </summary>
Public Class frmPhotoCompShowMaker

    Private Sub frmPhotoCompShowMaker_Utility_load(sender As Object, e As EventArgs) Handles Me.Load
        setPCSapplication(AddressOf saveEntrantData, False, True, "")
        Me.Text = My.Application.Info.Title
        showFirstForm(Me, New frmAction, Nothing, Nothing)
        Hide()
        Show()
    End Sub
End Class

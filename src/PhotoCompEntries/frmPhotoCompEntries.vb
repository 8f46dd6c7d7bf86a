''' <summary>
''' Startup form: it registers the application with saveEntrantData as its save routine, then opens
''' frmAction as the first form.
''' </summary>
Public Class frmPhotoCompEntries
    Private Sub frmPhotoCompEntries_load(sender As Object, e As EventArgs) Handles MyBase.Load
        setPCSapplication(AddressOf saveEntrantData, True, True, "")
        Me.Text = appTitle
        showFirstForm(Me, New frmAction, Nothing, Nothing)
        Me.Hide()
        MyBase.Show()
    End Sub
End Class

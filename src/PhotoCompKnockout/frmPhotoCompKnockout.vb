''' <summary>
''' The knockout's start: the suite's launcher, which opens the control form (frmAction) inside
''' the program's window.
''' </summary>
Public Class frmPhotoCompKnockout
    Private Sub frmPhotoCompKnockout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        setPCSapplication(AddressOf saveEntrantData, True, True, "")
        Me.Text = appTitle
        showFirstForm(Me, New frmAction, Nothing, Nothing)
        Me.Hide()
        MyBase.Show()
    End Sub
End Class

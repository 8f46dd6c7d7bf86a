''' <summary>
''' Titles the form from the assembly info on load, makes the shared startup calls in order, then
''' passes a new frmAction to showFirstForm.
''' </summary>
Public Class frmPhotoCompMakeNext
    Private Sub frmPhotoComp_MakeNext_load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = My.Application.Info.Title

        ' AddressOf passes saveEntrantData as a delegate, so setApplication can call it later.
        Call setApplication("PCS", "PhotoComp", "", AddressOf saveEntrantData, False)
        Call checkRunningProcesses(appFamily, "")
        Call importPCSoptions(Nothing)

        Me.Hide()
        Show()
        Call showFirstForm(Me, New frmAction, Nothing, Nothing)
    End Sub
End Class

''' <summary>
''' On load, passes a delegate calling saveEntrantData into application setup, which imports
''' options, checks updates and running processes, then titles the form and shows frmAction first.
''' </summary>
Public Class frmPelleZa
    Private Sub frmPelleZa_load(sender As Object, e As EventArgs) Handles MyBase.Load
        setPCSapplication(Sub() saveEntrantData(Nothing, Nothing))
        Me.Text = appTitle
        showFirstForm(Me, New frmAction, Nothing, Nothing)
        Me.Hide() : Me.Show()
    End Sub
    Private Sub setPCSapplication(SOAR As saveOnAbortDelegate)
        setApplication("IXRORIO", "IXRORIO_Utility", 6230, SOAR, False)
        importPCSoptions(Nothing)
        checkForUpdates(False)
        checkRunningProcesses(appFamily, "")
    End Sub
End Class

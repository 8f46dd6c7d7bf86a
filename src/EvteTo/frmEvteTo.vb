''' <summary>
''' Registers the application with saveEntrantData as its save-on-abort handler, loads options,
''' checks for updates and running processes, then opens frmAction as the first form and hides
''' itself.
''' </summary>
Public Class frmEvteTo
    Private Sub frmEvteTo_load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setPCSapplication(AddressOf saveEntrantData)
        Me.Text = appTitle
        showFirstForm(Me, New frmAction, Nothing, Nothing)
        Me.Hide()
        MyBase.Show()
    End Sub

    Private Sub setPCSapplication(ByVal SOAR As saveOnAbortDelegate)
        setApplication("PCS", "PCS_Utility", 6230, SOAR, False)
        importPCSoptions(Nothing)
        checkForUpdates(False)
        checkRunningProcesses(appFamily, "")

    End Sub

End Class

' Shows a welcome page in an embedded browser, choosing the exhibition or competition page by
' application mode. Each change to the checkbox saves the user's choice about showing the page
' again and re-exports the machine-specific options. On closing, if no home club name has been
' set, it opens the organisation details form and its help page before the close goes ahead.
Option Compare Text

Imports System.IO

Public Class frmWelcome

    Private Sub frmWelcome_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Load correct welcome file by current application
        Dim wcmFile As String = IIf(appIsExhibition, "ExWelcome.htm", "CompWelcome.htm")

        ' The page is read from the BelneNia_Help folder under the program's startup folder.
        Dim wcmFileSpec As String = Path.Combine(Application.StartupPath, "BelneNia_Help\" & wcmFile)
        webWelcome.Navigate(wcmFileSpec)

        ToolTip.SetToolTip(cmdReturn, "Return to the main screen")
        ToolTip.SetToolTip(chkNoReshow, "You can reset this later on the ""Update options"" page")
    End Sub

    Private Sub chkNoReshow_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoReshow.CheckedChanged
        ' Writes on every toggle, so clearing the box restores "Y".
        writeAllText(appFamilyFolder("ShowWelcome.txt"), IIf(chkNoReshow.Checked, "N", "Y"), False)
        exportMachineSpecific_Options(appFamilyFolder("Machine-Specific_options.xml"))
    End Sub

    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        Me.Close()
    End Sub

    Private Sub frmWelcome_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'Squeeze input of an OrgName in first-time usage
        If optHomeClubName = "" Then
            Dim fOrg As New frmUpdateOrgDataPhotoComp
            Call showForm(fOrg, False)
            Call showAbout("OrganisationStartup.htm")

            ' This runs inside FormClosing, so the welcome form finishes closing only after this
            ' call returns.
            Call waitForFormComplete(fOrg)
        End If
    End Sub
End Class

' Dialog that chooses the FTP user ID the current competition uses. Load lists "Common settings"
' first, then each subfolder whose name starts with an underscore. OK copies the choice onto
' currComp.
Imports System.IO
Public Class frmOrgUpload
    Private Sub frmOrgUpload_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lblNarr.Text = Me.lblNarr.Text.Replace("%code", optPCSentryFTPUserID)
        Me.cboOrgs.Items.Add("Common settings")
        ' Each matching folder under the application group's local data folder becomes one list
        ' entry after the common entry.
        Dim dis As DirectoryInfo() = New DirectoryInfo(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), appGroup)).GetDirectories("_*")
        For Each di As DirectoryInfo In dis
            cboOrgs.Items.Add(di.Name)
        Next
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' With nothing picked, the competition's code stays as it was. The common settings hold
        ' the organisation's own code.
        If cboOrgs.SelectedIndex > -1 Then
            With currComp
                ' Index 0 is the "Common settings" entry added first in Load, so it takes the
                ' option user ID; any other entry supplies its folder name. The password is the
                ' option password either way.
                .PCSEntryFTPUserID = IIf(cboOrgs.SelectedIndex = 0, optPCSentryFTPUserID, cboOrgs.SelectedItem)
                .PCSEntryFTPPassword = optPCSentryFTPPassword
            End With
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class

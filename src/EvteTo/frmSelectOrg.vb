' Lets the user pick an organisation from radio buttons and, on Continue, swaps folders so the
' chosen organisation's data sits at the app family folder path. The current organisation is
' listed first and checked, followed by one button per appFamily_ folder in the common folder.
' Switching renames the active folder with the old ID as suffix, moves the chosen one into its
' place, then calls importPCSoptions.
Option Compare Text
Public Class frmSelectOrg
    Dim selectedOrg As String = ""
    Dim baseOrg As String = ""
    Dim pos As Integer = 8

    Private Sub frmSelectOrg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim directories As System.IO.DirectoryInfo()

        baseOrg = optOrgID
        selectedOrg = baseOrg

        Dim oRBtn As RadioButton = makeButton(optOrgID)
        oRBtn.Checked = True
        Me.Controls.Add(oRBtn)

        Dim DI As New System.IO.DirectoryInfo(appCommonFolder(""))
        directories = DI.GetDirectories(appFamily & "_*")

        For Each DIR As System.IO.DirectoryInfo In directories
            Dim orgID As String = DIR.Name.Replace(appFamily & "_", "")
            Me.Controls.Add(makeButton(orgID))
        Next
        Me.Height = Me.Height + (pos + 8)
    End Sub
    Private Function makeButton(orgID As String) As RadioButton
        Dim oRBtn As New RadioButton
        With oRBtn
            .Text = orgID
            .Name = "btn" & orgID
            .Top = pos
            .Left = 20
            .Width = Me.Width - 40
            .Height = 17
            .Visible = True
            ' pos is an Integer, so 17*1.5 = 25.5 is rounded on assignment. Starting at 8, the
            ' buttons sit at 8, 34, 60 and so on.
            pos += (.Height * 1.5)
        End With

        Return oRBtn
    End Function

    Private Sub cmdContinue_Click(sender As Object, e As EventArgs) Handles cmdContinue.Click
        Dim oControl As Object
        For Each oControl In Me.Controls
            If TypeOf oControl Is RadioButton Then
                If CType(oControl, RadioButton).Checked Then
                    selectedOrg = oControl.text
                End If
            End If
        Next
        If selectedOrg <> baseOrg Then
            Dim backupFolder As String = optDownloadBackupFolder
            ' The active folder is moved aside first because its path must be free before the
            ' chosen folder can move into it.
            FileIO.FileSystem.MoveDirectory(appFamilyFolder(""), appFamilyFolder("") & "_" & baseOrg)

            FileIO.FileSystem.MoveDirectory(appFamilyFolder("") & "_" & selectedOrg, appFamilyFolder(""))

            importPCSoptions(Nothing)
            ' The backup folder read before the switch is restored if the value after
            ' importPCSoptions names a folder that does not exist.
            If Not IO.Directory.Exists(optDownloadBackupFolder) Then
                optDownloadBackupFolder = backupFolder
            End If
        End If
        Me.Close()
    End Sub
End Class

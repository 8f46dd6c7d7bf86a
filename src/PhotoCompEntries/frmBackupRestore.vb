' Backs up and restores the application's option files, data libraries and text folders to and
' from a folder the user picks. The form opens on an action panel, and the Backup or Restore
' button swaps in the folder panel plus the matching backup or restore panel. Both paths go
' through getFamilyFolder, which resolves the subfolder named after appFamily. Family files go
' into that subfolder, and the shared Clubs and EmailSettings files go into its parent. Restore
' copies back only the ticked items, then reloads and re-saves the machine-specific options after
' checking their paths. Option Compare Text makes the folder-name tests case-insensitive, so a
' folder named "photex" matches "PhotEx".
Option Compare Text
Imports System.Reflection.Assembly
Imports System.IO
Imports Ookii.Dialogs
Imports Microsoft.VisualBasic.FileIO
Public Class frmBackupRestore

    Private Sub frmBackupRestore_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The form starts sized to the action panel alone; selectPanel resizes it once an action
        ' is chosen.
        resizeToForm(pnlAction.Width, pnlAction.Height, False)
    End Sub

    Private Sub cmdActionBackup_Click(sender As Object, e As EventArgs) Handles cmdActionBackup.Click
        exportPCSoptions(Nothing) 'just in case any are new or have changed
        selectPanel(True)
    End Sub

    Private Sub cmdActionRestore_Click(sender As Object, e As EventArgs) Handles cmdActionRestore.Click
        ' One checkbox serves both families: for PhotEx it restores Labels_Specification.xml,
        ' otherwise Leagues.xml.
        chkLabelLeague.Text = IIf(appFamily = "PhotEx", "Label specifications", "Leagues")
        lblFolder.Text = "Restore from"
        selectPanel(False)
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdActionCancel.Click, cmdRestCancel.Click, cmdBUcancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' bu is True for backup and False for restore. The select panel sits at the top, and the
    ''' backup and restore panels share the Top just below it with only one visible. The form height
    ''' is that Top plus the visible panel's height, for example 120 + 80 = 200. The folder box is
    ''' prefilled from the last backup location saved in the registry.
    ''' </summary>
    Private Sub selectPanel(ByVal bu As Boolean)
        chkResultsText.Visible = (appFamily = "PhotEx")
        pnlAction.Visible = False
        pnlSelect.Visible = True
        pnlBackup.Visible = bu
        pnlRestore.Visible = Not bu
        pnlSelect.Top = 0
        pnlBackup.Top = pnlSelect.Top + pnlSelect.Height
        pnlRestore.Top = pnlBackup.Top
        txtBUFolder.Text = GetSetting(appGroup, appFamily, "LastBackup")
        resizeToForm(pnlSelect.Width, IIf(bu, pnlBackup.Top + pnlBackup.Height, pnlRestore.Top + pnlRestore.Height), False)
    End Sub

    Private Sub cmdBackup_Click(sender As Object, e As EventArgs) Handles cmdBackup.Click
        Dim di As DirectoryInfo = getFamilyFolder()
        If Not di Is Nothing Then
            ' backupFile skips any file that does not exist yet, so a backup holds only the files
            ' this installation has actually created.
            backupFile(di, appFamilyFolder("Machine-Specific_options.xml"))
            backupFile(di, appFamilyFolder("Application-Specific_options.xml"))
            backupFile(di, appFamilyFolder("Presentation_options.xml"))
            backupFile(di, appFamilyFolder("Awards_Library.xml"))
            backupFile(di, appFamilyFolder("Members.xml"))
            ' The folders exist only once something was saved there; made empty, they are backed
            ' up as the subfolders that a restore looks for.
            FileSystem.CreateDirectory(appFamilyFolder("Templates"))
            FileSystem.CreateDirectory(appFamilyFolder("Email_Text"))
            ' The final True lets a repeat backup into the same folder overwrite earlier copies
            ' instead of failing.
            FileSystem.CopyDirectory(appFamilyFolder("Templates"), Path.Combine(di.FullName, "Templates"), True)
            FileSystem.CopyDirectory(appFamilyFolder("Email_Text"), Path.Combine(di.FullName, "Email_Text"), True)
            If appFamily = "PhotEx" Then
                backupFile(di, appFamilyFolder("Labels_Specification.xml"))
                FileSystem.CreateDirectory(appFamilyFolder("Results_Text"))
                FileSystem.CopyDirectory(appFamilyFolder("Results_Text"), Path.Combine(di.FullName, "Results_Text"), True)
            Else
                backupFile(di, appFamilyFolder("Leagues.xml"))
            End If
            ' The shared files go beside the family subfolder, not inside it, and restore reads
            ' them from the same parent, so both sides must use di.Parent.
            backupFile(di.Parent, appCommonFolder("Clubs.xml"))
            backupFile(di.Parent, appCommonFolder("EmailSettings.xml"))

            ' This stores the folder text as typed, not the resolved family subfolder;
            ' getFamilyFolder resolves it again on the next use.
            SaveSetting(appGroup, appFamily, "LastBackup", txtBUFolder.Text)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The copy keeps the source file name inside di and overwrites an existing file of that name.
    ''' </summary>
    Private Sub backupFile(ByVal di As DirectoryInfo, ByVal fPath As String)
        If FileSystem.FileExists(fPath) Then
            FileSystem.CopyFile(fPath, Path.Combine(di.FullName, Path.GetFileName(fPath)), True)
        End If
    End Sub

    Private Sub cmdRestore_Click(sender As Object, e As EventArgs) Handles cmdRestore.Click
        Dim di As DirectoryInfo = getFamilyFolder()
        If Not di Is Nothing Then
            restoreFile(chkApp, di, appFamilyFolder("Application-Specific_options.xml"))
            restoreFile(chkMachine, di, appFamilyFolder("Machine-Specific_options.xml"))
            restoreFile(chkPresent, di, appFamilyFolder("Presentation_options.xml"))
            restoreFile(chkAwards, di, appFamilyFolder("Awards_Library.xml"))
            restoreFile(chkMembers, di, appFamilyFolder("Members.xml"))
            ' Each folder restore needs both the tick and the folder in the backup; otherwise the
            ' current folder is left untouched.
            If chkTemplates.Checked AndAlso FileSystem.DirectoryExists(Path.Combine(di.FullName, "Templates")) Then FileSystem.CopyDirectory(Path.Combine(di.FullName, "Templates"), appFamilyFolder("Templates"), True)
            If appFamily = "PhotEx" Then
                restoreFile(chkLabelLeague, di, appFamilyFolder("Labels_Specification.xml"))
                If chkResultsText.Checked AndAlso FileSystem.DirectoryExists(Path.Combine(di.FullName, "Results_text")) Then FileSystem.CopyDirectory(Path.Combine(di.FullName, "Results_text"), appFamilyFolder("Results_text"), True)
            Else
                restoreFile(chkLabelLeague, di, appFamilyFolder("Leagues.xml"))
            End If
            restoreFile(chkClubs, di.Parent, appCommonFolder("Clubs.xml"))
            restoreFile(chkEmail, di.Parent, appCommonFolder("EmailSettings.xml"))
            ' The restored machine file is first loaded into the options so the checks below see
            ' its paths. Paths missing on this machine are then browsed for or cleared, and the
            ' result is written back. Without the final export, a corrected or cleared path would
            ' be lost and the stale one reloaded later.
            If chkMachine.Checked Then
                importMachineSpecific_Options(appFamilyFolder("Machine-Specific_options.xml"))
                checkLogo()
                checkShowLogo()
                checkRecovery()
                checkDownloadBackup()
                exportMachineSpecific_Options(appFamilyFolder("Machine-Specific_options.xml"))
            End If
            If chkEmailText.Checked AndAlso FileSystem.DirectoryExists(Path.Combine(di.FullName, "Email_Text")) Then FileSystem.CopyDirectory(Path.Combine(di.FullName, "Email_Text"), appFamilyFolder("Email_Text"), True)

            ' Retry, not OK, lets the caller tell a completed restore from a completed backup (OK)
            ' or a cancel.
            Me.DialogResult = System.Windows.Forms.DialogResult.Retry
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The source name is taken from the target path's file name, so backup and restore stay paired
    ''' by name. A file that is unticked, or absent from the backup, leaves the current file
    ''' unchanged.
    ''' </summary>
    Private Sub restoreFile(ByVal chk As CheckBox, ByVal di As DirectoryInfo, ByVal fPath As String)
        If chk.Checked AndAlso FileSystem.FileExists(Path.Combine(di.FullName, Path.GetFileName(fPath))) Then
            FileSystem.CopyFile(Path.Combine(di.FullName, Path.GetFileName(fPath)), fPath, True)
        End If
    End Sub

    ''' <summary>
    ''' An empty optClubLogo means no logo and is left alone. A missing file prompts the user: No
    ''' clears the option, and Yes calls getShowLogo, whose False result also clears it.
    ''' </summary>
    Private Sub checkLogo()
        'Club logo
        If optClubLogo <> "" Then
            If Not FileSystem.FileExists(optClubLogo) Then
                If MsgBox("The organisation's logo " & Path.GetFileName(optClubLogo) & " location " &
                            "does not exist on this machine - browse for it?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                    If Not getShowLogo(optClubLogo) Then
                        optClubLogo = ""
                    End If
                Else
                    optClubLogo = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as checkLogo, applied to the show logo.
    ''' </summary>
    Private Sub checkShowLogo()
        'Show logo
        If optClubShowLogo <> "" Then
            If Not FileSystem.FileExists(optClubShowLogo) Then
                If MsgBox("The organisation's show logo " & Path.GetFileName(optClubShowLogo) & " location " &
                            "does not exist on this machine - browse for it?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                    If Not getShowLogo(optClubShowLogo) Then
                        optClubShowLogo = ""
                    End If
                Else
                    optClubShowLogo = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty folder option is left alone. If the folder is missing, No clears the option and Yes
    ''' replaces it with the folder chosen through getFolder.
    ''' </summary>
    Private Sub checkDownloadBackup()
        If optDownloadBackupFolder <> "" Then
            If Not FileSystem.DirectoryExists(optDownloadBackupFolder) Then
                If MsgBox("The Download/Backup location - " & optDownloadBackupFolder & " - does not exist on this machine - select a different folder now?",
                          MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                    optDownloadBackupFolder = ""
                    optDownloadBackupFolder = getFolder("Locate or create the Download/Backup folder", True, "")
                Else
                    optDownloadBackupFolder = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as checkDownloadBackup, applied to the recovery folder.
    ''' </summary>
    Private Sub checkRecovery()
        If optRecoveryFolder <> "" Then
            If Not FileSystem.DirectoryExists(optRecoveryFolder) Then
                If MsgBox("The " & appFamily & "Presenter recovery folder - " &
                         optRecoveryFolder & " - does not exist on this machine - select a different folder now?",
                         MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                    optRecoveryFolder = getFolder("Locate or create the recovery folder", True, "")
                Else
                    optRecoveryFolder = ""
                End If
            End If
        End If
    End Sub

    Private Sub setToolTips()
        ToolTip.SetToolTip(lblFolder, "Browse for the folder " & IIf(pnlBackup.Visible, "in which to save", "from which to restore") & " the data")
        ToolTip.SetToolTip(lblRestore, "Tick the data you want to restore - see ""About this page"" for details")
    End Sub

    ''' <summary>
    ''' Returns Nothing on any failure, and both callers then do nothing and leave the form open.
    ''' For example, with "D:\Backups" and appFamily "PhotEx", the folder itself is used if it is
    ''' named PhotEx. Otherwise its first direct subfolder named PhotEx is used.
    ''' </summary>
    Private Function getFamilyFolder() As DirectoryInfo
        Dim isFamilyFolder As Boolean = False
        Dim di As DirectoryInfo
        If isInvalid(txtBUFolder.Text, "Backup folder path", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, True, False, False) Then
            Return Nothing
        End If
        If Not FileSystem.DirectoryExists(txtBUFolder.Text) Then
            MsgBox("The backup folder does not exist", , appTitle)
            Return Nothing
        Else
            di = New DirectoryInfo(txtBUFolder.Text)
            ' This name test is case-insensitive because of Option Compare Text.
            If di.Name = appFamily Then
                isFamilyFolder = True
            Else
                For Each dird As DirectoryInfo In di.GetDirectories
                    If dird.Name = appFamily Then
                        di = dird
                        isFamilyFolder = True
                        Exit For
                    End If
                Next
            End If
            If pnlBackup.Visible Then
                If Not isFamilyFolder Then
                    ' For a backup, a missing family subfolder is created, so a fresh folder
                    ' always gets one.
                    di = di.CreateSubdirectory(appFamily)
                End If
                ' Any existing subfolder or file counts as earlier data; OK overwrites it and
                ' Cancel abandons the backup.
                If di.GetDirectories.Length > 0 Or di.GetFiles.Length > 0 Then
                    If MsgBox("The backup folder already contains " & appFamily & " data - overwrite it?", MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then
                        Return Nothing
                    End If
                End If
            Else
                ' A restore needs a family folder holding at least one subfolder and at least one
                ' file. Otherwise it is reported as containing no data.
                If Not isFamilyFolder OrElse (di.GetDirectories.Length = 0 Or di.GetFiles.Length = 0) Then
                    MsgBox("The backup folder does not contain any " & appFamily & " data", , appTitle)
                    Return Nothing
                End If
            End If
        End If
        Return di
    End Function

    Private Sub cmdBrowse_Click(sender As Object, e As EventArgs) Handles cmdBrowse.Click
        ' Setting the text also updates the box's tooltip through TextChanged.
        txtBUFolder.Text = getFolder("Select or create a folder to hold the backup", True, "")
    End Sub

    Private Sub txtBUFolder_TextChanged(sender As Object, e As EventArgs) Handles txtBUFolder.TextChanged
        ' The tooltip shows the whole path, which may be too long to read in the box.
        ToolTip.SetToolTip(txtBUFolder, txtBUFolder.Text)
    End Sub

    Private Sub lnkShowAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkShowAbout.LinkClicked
        showAbout("")
    End Sub

End Class

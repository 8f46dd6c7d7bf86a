' Repoints a moved competition to its new location. The user picks a .pcss competition file, and
' the form rewrites the file's stored base folder to the folder the file now sits in. It applies
' the same rewrite to the machine-specific options file in the settings folder. It then checks
' each stored file and folder reference and asks the user to locate or drop any that no longer
' exist. Both files are held as whole strings in form fields, edited by plain text search on tags,
' and written back together at the end of the browse handler. Option Compare Text makes the =
' string tests here case-insensitive.
Option Compare Text
Public Class frmPCS_Relocator
    ''' <summary>
    ''' Whole text of the chosen competition file; every edit is made to this string, and it is
    ''' written back only after all checks pass.
    ''' </summary>
    Dim pcssText As String = ""
    Dim settingsPath As String = ""
    Dim MSOpath As String = ""
    ''' <summary>
    ''' Whole text of the machine-specific options file, edited the same way as pcssText.
    ''' </summary>
    Dim MSOText As String = ""
    ''' <summary>
    ''' Only checked for existence; its contents are neither read nor changed.
    ''' </summary>
    Dim EMOPath As String = ""
    ''' <summary>
    ''' Chooses the PhotEx or PhotoComp subfolder of the settings folder.
    ''' </summary>
    Dim isExhibition As Boolean = False
    Const appTitle As String = "PCS_Relocator"

    Private Sub frmPCS_Relocator_load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title
        lblVersion.Text = getApplicationVersion()
    End Sub

    Private Sub cmdBrowse_Click(sender As Object, e As EventArgs) Handles cmdBrowse.Click
        Dim BrowseDialog As New OpenFileDialog
        BrowseDialog.Filter = "*.pcss|*.pcss"
        BrowseDialog.Title = "Select the competition"
        Dim dlgResult As DialogResult = BrowseDialog.ShowDialog
        If dlgResult <> DialogResult.Cancel Then
            lblPCSS.Text = BrowseDialog.FileName
            ToolTip.SetToolTip(lblPCSS, lblPCSS.Text)
            txtMissingFiles.Text = ""

            pcssText = FileIO.FileSystem.ReadAllText(lblPCSS.Text)
            isExhibition = getElem(pcssText, "isExhibition") = "True"
            ' The competition is taken to sit two folders below the base. For example,
            ' D:\Comps\Spring\Spring.pcss gives "D:\Comps\", and a stored
            ' C:\Old\Spring\Spring.pcss gives "C:\Old\" (with the system's folder separator).
            Dim oldBase As String = IO.Path.GetDirectoryName(IO.Path.GetDirectoryName(lblPCSS.Text)) & IO.Path.DirectorySeparatorChar
            Dim newBase As String = IO.Path.GetDirectoryName(IO.Path.GetDirectoryName(getElem(pcssText, "CompFilePath"))) & IO.Path.DirectorySeparatorChar
            ' The substitution runs over the whole text, so every element holding a path under the
            ' stored base is rewritten at once; paths outside it are left for relocate to check.
            pcssText = pcssText.Replace(newBase, oldBase)
            ' checkSettings may change the Settings element of pcssText and may close the form; on
            ' False nothing is read or written.
            If checkSettings() Then
                MSOText = FileIO.FileSystem.ReadAllText(MSOpath)
                MSOText = MSOText.Replace(newBase, oldBase)
                relocate()
                ' Both files are overwritten only after the prompts in relocate have settled every
                ' reference.
                FileIO.FileSystem.WriteAllText(lblPCSS.Text, pcssText, False)
                FileIO.FileSystem.WriteAllText(MSOpath, MSOText, False)
            End If
            ' The box was cleared before processing, so it is still empty here only if no
            ' reference was dropped.
            If txtMissingFiles.Text = "" Then
                txtMissingFiles.Text = "Done"
            End If
            BrowseDialog = Nothing
        End If
    End Sub

    Private Function checkSettings() As Boolean
        ' Repeats until the options file exists or the user cancels. A new folder is asked for
        ' only when the settings folder itself is missing; choosing OK when just the file is
        ' missing re-checks the same folder.
        Do
            settingsPath = getElem(pcssText, "Settings")
            If settingsPath = "" Then
                settingsPath = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "PCS")
            End If
            If Not FileIO.FileSystem.DirectoryExists(settingsPath) Then
                Dim newPath As String = getFolder("Locate the Settings folder or Cancel to use default")
                If newPath <> "" Then
                    settingsPath = newPath
                    ' The chosen folder is stored in the competition text so it is saved with it;
                    ' Cancel falls back to the default folder and empties the element.
                    replaceElem(pcssText, "Settings", newPath)
                Else
                    settingsPath = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "PCS")
                    replaceElem(pcssText, "Settings", "")
                End If
            End If
            'Machine-Specific_options.xml
            MSOpath = IO.Path.Combine(settingsPath, IIf(isExhibition, "PhotEx", "PhotoComp") & "\Machine-Specific_options.xml")
            If Not (FileIO.FileSystem.FileExists(MSOpath)) Then
                If MsgBox("Machine-Specific_options.xml not found in " & settingsPath, MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then
                    ' Closing the form does not stop the caller; the False result is what keeps it
                    ' from writing files.
                    Me.Close()
                    Return False
                End If
            End If
        Loop Until FileIO.FileSystem.FileExists(MSOpath)

        EMOPath = IO.Path.Combine(settingsPath, IIf(isExhibition, "PhotEx", "PhotoComp") & "\EmailSettings.xml")
        ' A missing email settings file only warns; OK lets relocation continue.
        If Not (FileIO.FileSystem.FileExists(EMOPath)) Then
            If MsgBox("Email_options.xml not found in " & settingsPath, MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then
                Me.Close()
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Each check may open a dialog, so the prompts appear in this order. The first three are
    ''' folder references, and the club web logo is the only one taken from the competition file.
    ''' </summary>
    Private Sub relocate()
        checkFile(MSOText, "Download-Backup", "optDownloadBackupFolder", True)
        checkFile(MSOText, "Recovery Folder", "optRecoveryFolder", True)
        checkFile(MSOText, "HTML folder", "optHTMLFolder", True)
        checkFile(MSOText, "Honours list", "optHonoursList")
        checkFile(pcssText, "Club web logo", "ClubWebLogo")
        checkFile(MSOText, "Club logo", "optClubLogo")
        checkFile(MSOText, "Club show logo", "optClubShowLogo")
        checkFile(MSOText, "Report logo", "optReportPrintLogo")
        checkFile(MSOText, "Report signature", "optReportSignature")
        checkFile(MSOText, "Slideshow music", "optSlideShowMusic")

        ' The guard keeps a file without this element from triggering replaceElem's "not found"
        ' message.
        If hasElem(MSOText, "optPTXPserverName") Then
            replaceElem(MSOText, "optPTXPserverName", My.Computer.Name)
        End If
    End Sub

    ''' <summary>
    ''' Returns the text between the first "&lt;tag&gt;" and the next "&lt;/tag&gt;", matched
    ''' without regard to case; an absent tag gives "". For tag Settings in
    ''' "&lt;Settings&gt;C:\X&lt;/Settings&gt;", pos1 is 0, so the value starts at 0+8+2=10 and runs
    ''' to the closing tag at 14, giving "C:\X". An opening tag with attributes is not matched, and
    ''' a closing tag must follow.
    ''' </summary>
    Private Function getElem(xml As String, tag As String) As String
        Dim pos1 As Integer
        Dim pos2 As Integer
        pos1 = xml.IndexOf("<" & tag & ">", StringComparison.OrdinalIgnoreCase)
        If pos1 = -1 Then
            Return ""
        End If
        pos2 = xml.IndexOf("</" & tag & ">", pos1, StringComparison.OrdinalIgnoreCase)
        Return xml.Substring(pos1 + tag.Length + 2, pos2 - (pos1 + tag.Length + 2))
    End Function

    Private Function hasElem(ByRef xml As String, tag As String) As Boolean
        Dim pos1 As Integer
        pos1 = xml.IndexOf("<" & tag & ">", StringComparison.OrdinalIgnoreCase)
        Return pos1 > -1
    End Function

    ''' <summary>
    ''' Keeps everything up to the end of the opening tag, then the new value, then everything from
    ''' the closing tag on. The cut point pos1 + len("&lt;/tag&gt;") - 1 equals pos1 + tag length +
    ''' 2, the length of "&lt;tag&gt;". newVal is inserted as given, with no XML escaping.
    ''' </summary>
    Private Sub replaceElem(ByRef xml As String, tag As String, newVal As String)
        Dim pos1 As Integer
        Dim pos2 As Integer
        pos1 = xml.IndexOf("<" & tag & ">", StringComparison.OrdinalIgnoreCase)
        If pos1 = -1 Then
            MsgBox("Tag " & tag & " not found", MsgBoxStyle.Exclamation, appTitle)
            Exit Sub
        End If
        pos2 = xml.IndexOf("</" & tag & ">", pos1, StringComparison.OrdinalIgnoreCase)

        xml = xml.Substring(0, pos1 + ("</" & tag & ">").Length - 1) & newVal & xml.Substring(pos2)
    End Sub

    ''' <summary>
    ''' Checks one reference and prompts for a replacement when its target is gone; an empty or
    ''' absent element is skipped. For folder references the test is on the parent of the stored
    ''' path, so "D:\Comps\Backup" passes as long as "D:\Comps" exists.
    ''' </summary>
    Private Sub checkFile(ByRef xml As String, name As String, tag As String, Optional dir As Boolean = False, Optional allowNew As Boolean = False)
        Dim oldPath As String
        oldPath = getElem(xml, tag)
        If oldPath = "" Then
            Exit Sub
        End If
        If dir Then
            If Not FileIO.FileSystem.DirectoryExists(IO.Path.GetDirectoryName(oldPath)) Then
                Dim newPath As String = getFolder(IIf(allowNew, "Create or ", "") & "Locate the " & name & " folder or Cancel to delete the reference", allowNew)
                If newPath <> "" AndAlso Not FileIO.FileSystem.DirectoryExists(newPath) Then
                    FileIO.FileSystem.CreateDirectory(newPath)
                End If
                ' An empty result from getFolder counts as Cancel, which clears the element and
                ' lists it as missing.
                replaceFileTag(xml, If(newPath = "", DialogResult.Cancel, DialogResult.OK), tag, name, newPath, oldPath)
            End If
        Else
            If Not FileIO.FileSystem.FileExists(oldPath) Then
                Dim ofd As New OpenFileDialog
                ofd.Title = IIf(allowNew, "Create or ", "") & "Locate the " & name & " file or Cancel to delete the reference"
                ' The dialog result decides whether FileName is stored or the reference is
                ' cleared.
                replaceFileTag(xml, ofd.ShowDialog, tag, name, ofd.FileName, oldPath)
                ofd = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any result other than OK clears the element and appends the name and old path to the missing
    ''' list shown after processing.
    ''' </summary>
    Private Sub replaceFileTag(ByRef xml As String, dlgResult As DialogResult, tag As String, name As String, newPath As String, oldPath As String)
        If dlgResult = DialogResult.OK Then
            replaceElem(xml, tag, newPath)
        Else
            replaceElem(xml, tag, "")
            txtMissingFiles.Text &= name & "(" & oldPath & ")" & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the recent-competitions file in the settings folder with a single entry pointing
    ''' at the competition's stored path, which has already been rebased. If no competition was
    ''' processed, settingsPath is still empty and the file is written relative to the current
    ''' directory.
    ''' </summary>
    Private Sub replaceRecentComps()
        Dim ret As String = "<?xml version=""1.0"" encoding=""UTF-8""?>"
        ' The values are copied as the competition file holds them, already escaped for XML.
        ret &= "<RecentComp Name=""" & IO.Path.GetFileNameWithoutExtension(getElem(pcssText, "CompFilePath")) & """><CompDate>" & getElem(pcssText, "CompDate") & "</CompDate>"
        ret &= "<LastUsedDate>" & Format(Now(), "d-MMM-yyyy H:mm") & "</LastUsedDate>"
        ret &= "<Path>" & getElem(pcssText, "CompFilePath") & "</Path>"
        ret &= "</RecentComp>"
        FileIO.FileSystem.WriteAllText(IO.Path.Combine(settingsPath, "Recent_Competitions.xml"), ret, False)
    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        replaceRecentComps()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows a folder picker with Description as its title. Cancel returns "". Otherwise the dialog
    ''' is shown again until the selection is empty or an existing folder, so a non-empty result
    ''' names a folder that existed when chosen.
    ''' </summary>
    Friend Function getFolder(Optional Description As String = "", Optional NewFolderButton As Boolean = False, Optional RootFolder As String = "") As String
        Dim FolderBrowser As New Ookii.Dialogs.VistaFolderBrowserDialog
        FolderBrowser.UseDescriptionForTitle = True
        FolderBrowser.Description = Description
        FolderBrowser.ShowNewFolderButton = NewFolderButton
        If RootFolder <> "" Then
            FolderBrowser.SelectedPath = RootFolder
        End If
        Do
            Dim result As DialogResult = FolderBrowser.ShowDialog()
            If result = Windows.Forms.DialogResult.Cancel Then
                Return ""
            End If
        Loop Until FolderBrowser.SelectedPath = "" OrElse System.IO.Directory.Exists(FolderBrowser.SelectedPath)
        Return FolderBrowser.SelectedPath
    End Function

    Friend Function getApplicationVersion() As String
        ' Major, minor and build numbers are included; the revision is left out.
        Return "v" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
    End Function

End Class

' Option Compare Text makes every "=" and "<>" on strings in this file case-insensitive, which the
' ShowWelcome "Y" test and the logo-name tests rely on. On Load, the form copies the global opt*
' options, the email settings file and the current competition (currComp) into its tabs. Apply
' copies them back in a fixed order: club FTP, email, general, folders, then an optional extra
' tab. It stops at the first step that reports a problem and ends by exporting the options.
' Several buttons act at once rather than on Apply, among them the fonts, the recent-competition
' list, the reset, the Settings folder and the welcome flag. Exhibition mode drops the club FTP
' tab.
Option Compare Text

Imports System.ComponentModel
Imports System.IO
Imports PhotoCompEntries.PCS_OptionsManager
Imports PhotoCompEntries.WSEntrant
Imports System.Xml

Public Class frmUpdateOptionsBase
    ''' <summary>
    ''' Late-bound tab supplier: any object with a setTab(form) method and a gatherTab() method that
    ''' returns a Boolean works, because the calls are resolved at run time.
    ''' </summary>
    Private _optionsForm As Object
    Public WriteOnly Property optionsForm As Object
        Set(value As Object)
            _optionsForm = value
        End Set
    End Property
    ''' <summary>
    ''' When True, the club FTP entries are also written to the global optClubFTP* options, not only
    ''' to the current competition.
    ''' </summary>
    Private _updateOptions As Boolean = False
    Public WriteOnly Property updateOptions As Boolean
        Set(value As Boolean)
            _updateOptions = value
        End Set
    End Property


    Private Sub frmUpdateOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Text = appTitle & " - update options"

        If appIsExhibition Then
            ' The tab is removed before the set* calls, and setClubFTP is skipped for exhibitions,
            ' so its controls are never filled in that mode.
            tabOptions.TabPages.Remove(tpClubFTP)
        End If

        setGeneral()
        setEmail()
        If Not appIsExhibition Then setClubFTP()
        setFolders()

        ' The extra tab is filled after the built-in tabs, so it can see their loaded values.
        If _optionsForm IsNot Nothing Then
            _optionsForm.setTab(Me)
        End If

        setToolTips()

        lblRecentCompetitions.Text = setCompOrEx(lblRecentCompetitions.Text)

    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click

        ' Without an organisation code nothing is saved: the form closes straight away.
        If optOrgID = "" Then
            MsgBox("First set your organisation code with ""Update your organisation's data""", vbOKOnly, appTitle)
            Me.Close()
            Return
        End If

        ' hasError is cleared so that a failure from earlier validation on this form does not
        ' block this Apply.
        hasError = False

        ' Club FTP is gathered first and, when its panel is enabled, saves currComp immediately,
        ' even if a later step stops the Apply.
        If currComp IsNot Nothing AndAlso Not appIsExhibition AndAlso Not gatherClubFTP() Then
            Return
        End If

        ' The results of this call and of validateAdditionalEmail are ignored here. A failure is
        ' meant to surface through hasError, which gatherGeneral checks before it changes
        ' anything.
        isInvalid(txtQueryEmail.Text, "An email address", True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, False, False)

        validateAdditionalEmail(txtAdditionalEmail.Text)

        gatherEmail()

        If Not gatherGeneral() Then Return

        If Not gatherFolders() Then Return

        If Not _optionsForm Is Nothing Then
            If Not _optionsForm.gatherTab() Then
                Return
            End If
        End If

        exportPCSoptions(lblStatus)

        ' Apply ends with No and Cancel ends with Cancel, so the caller can tell the two apart.
        DialogResult = DialogResult.No

        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        ' Options are still exported on Cancel, because the font, hide-password and welcome
        ' handlers change options the moment they are used.
        exportPCSoptions(Nothing)

        DialogResult = DialogResult.Cancel

        Me.Close()

    End Sub

    Private Sub setGeneral()

        chkCheckForUpdates.Checked = optCheckForUpdates

        cmdCheckVersion.Enabled = My.Computer.Network.IsAvailable

        chkDebug.Checked = optDebug
        chkFTPMonitor.Checked = optFTPMonitor

        ' The FTP monitor box shows only while debugging is ticked or the monitor is already on,
        ' so it can still be turned off.
        chkFTPMonitor.Visible = chkDebug.Checked Or chkFTPMonitor.Checked

        txtTimeout.Text = optWebTimeout

        chkHidePasswords.Checked = optHidePasswords

        chkUseOffice.Checked = optUseOffice

        ' baseFont starts as the print font and is shared by both font buttons, so each font
        ' dialog opens on the font last chosen on this form.
        baseFont = New Font(optPrintFontFamily, optPrintFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
        lblReportFontSample.Font = baseFont

        Dim showWelcome = "Y"
        Dim showWelcomeFile = appFamilyFolder("ShowWelcome.txt")
        ' A missing file counts as "Y". Because of Option Compare Text, "y" also ticks the box,
        ' but text with a trailing newline does not.
        If FileIO.FileSystem.FileExists(showWelcomeFile) Then showWelcome = FileIO.FileSystem.ReadAllText(showWelcomeFile)
        chkShowWelcome.Checked = showWelcome = "Y"

        ' Templates are left out. cmdRemove_Click depends on the list keeping the order of the
        ' non-template entries in RecentCompList.
        For Each rcomp In RecentCompList
            If Not rcomp.isTemplate Then
                lstRcomps.Items.Add(Format(rcomp.LastUsedDate, "d-MMM-yy") & " - " & rcomp.Path)
            End If
        Next

    End Sub

    Private Function gatherGeneral() As Boolean

        isInvalid(txtTimeout.Text, "Web timeout", True, False, False, 15, 300, Nothing, Nothing, False, False, False, False, False, False)

        ' Every option on this tab stays unchanged when the timeout, or any earlier check on this
        ' Apply, has failed.
        If hasError Then Return False

        optDebug = chkDebug.Checked
        optCheckForUpdates = chkCheckForUpdates.Checked
        optFTPMonitor = chkFTPMonitor.Checked
        optWebTimeout = txtTimeout.Text
        optHidePasswords = chkHidePasswords.Checked
        optUseOffice = chkUseOffice.Checked

        Return Not hasError

    End Function

    Private Sub chkDebug_CheckedChanged(sender As Object, e As EventArgs) Handles chkDebug.CheckedChanged

        chkFTPMonitor.Visible = chkDebug.Checked Or chkFTPMonitor.Checked

    End Sub

    Private Sub cmdCheckVersion_Click(sender As Object, e As EventArgs) Handles cmdCheckVersion.Click

        ' A valid timeout is stored at once, before the update check runs, without waiting for
        ' Apply.
        If Not isInvalid(txtTimeout.Text, "Web timeout", True, False, False, 15, 300, Nothing, Nothing, False, False, False, False, False, False) Then

            optWebTimeout = txtTimeout.Text

            Cursor = Cursors.WaitCursor

            checkForUpdates(True)

            Cursor = Cursors.Default

        End If

    End Sub

    Private Sub cmdHelpFont_Click(sender As Object, e As EventArgs) Handles cmdHelpFont.Click

        If selectFont(baseFont) Then
            ' The stylesheet is rewritten only when the family or the size actually changes. The
            ' sample label follows the chosen font either way.
            If optHelpFontFamily <> baseFont.FontFamily.Name Or optHelpFontSize <> baseFont.Size Then
                changeHelpFont(baseFont)
            End If
            lblHelpFontSample.Font = baseFont
        End If

    End Sub

    Private Sub changeHelpFont(font As Font)

        optHelpFontFamily = font.FontFamily.Name
        optHelpFontSize = font.Size

        ' The stylesheet lives under Help beside the executable. If it is missing, only the two
        ' help-font options change.
        Dim styleSheetFile = Path.Combine(Application.StartupPath, "Help\StyleSheet.css")

        If FileIO.FileSystem.FileExists(styleSheetFile) Then

            ' Splitting on "}" drops every closing brace, and RemoveEmptyEntries drops empty
            ' pieces. The loop below appends "}" after each piece but a trailing blank one to
            ' rebuild the file. Example:
            ' "body {font: 10pt Arial;} a {color:red}" gives "body {font: 10pt Arial;" and " a
            ' {color:red".
            Dim cssStatement() = {"}"c}
            Dim css() = FileIO.FileSystem.ReadAllText(styleSheetFile).Split(cssStatement, StringSplitOptions.RemoveEmptyEntries)

            replaceFontText(css, "body")
            replaceFontText(css, "a")
            replaceFontText(css, "td")

            Dim newCSS = ""
            For i = 0 To css.Length - 1
                newCSS &= css(i) & If(i = css.Length - 1 AndAlso css(i).Trim = "", "", New String(cssStatement))
            Next

            writeAllText(styleSheetFile, newCSS, False)

        End If

    End Sub

    ''' <summary>
    ''' Finds the first rule whose selector is tag followed by a space and replaces its first font
    ''' declaration in place. css is the array built by changeHelpFont, so the change shows in the
    ''' rebuilt file.
    ''' </summary>
    Private Sub replaceFontText(ByRef css() As String, tag As String)

        Dim i = -1
        For j = 0 To css.Length - 1
            ' The trailing space keeps "a" from matching rules such as "abbr {", but it also skips
            ' a rule written as "a{".
            If css(j).Trim.StartsWith(tag & " ", StringComparison.OrdinalIgnoreCase) Then
                i = j
                Exit For
            End If
        Next
        If i = -1 Then Return

        Dim fontStart, fontEnd As Integer

        ' fontStart is still 0 here, so the search starts at the rule's beginning and finds the first
        ' "font". That can be a longer property name such as font-size.
        fontStart = css(i).IndexOf("font", fontStart, StringComparison.OrdinalIgnoreCase)
        If fontStart = -1 Then Return
        ' When no ";" follows, the declaration is taken to run to the last character of the piece,
        ' which is the last one before the removed "}".
        fontEnd = css(i).IndexOf(";", fontStart)
        If fontEnd = -1 Then
            fontEnd = css(i).Length - 1
        End If
        If fontEnd = -1 Then Return
        ' Example: with size 12 and family Verdana, "body {font: 10pt Arial;" has fontStart 6 and
        ' fontEnd 22, which is the last index. So "font: 10pt Arial;" becomes "font : 12pt
        ' Verdana" with no ";", and the rebuild adds "}". Replace swaps every copy of that text in
        ' the rule.
        css(i) = css(i).Replace(css(i).Substring(fontStart, fontEnd - fontStart + 1), "font : " & optHelpFontSize & "pt " & optHelpFontFamily & IIf(fontEnd = css(i).Length - 1, "", ";"))

    End Sub

    Private Sub cmdReportFont_Click(sender As Object, e As EventArgs) Handles cmdReportFont.Click

        If selectFont(baseFont) Then
            optPrintFontFamily = baseFont.FontFamily.Name
            optPrintFontSize = baseFont.Size
            lblReportFontSample.Font = baseFont
        End If

    End Sub

    Private Sub lstRcomps_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstRcomps.SelectedIndexChanged

        cmdRemove.Enabled = lstRcomps.SelectedIndex > -1

    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click

        ' The list shows the competitions that are not templates, in RecentCompList order.
        RecentCompList.Remove(RecentCompList.Where(Function(rc) Not rc.isTemplate).ElementAt(lstRcomps.SelectedIndex))

        ' The list entry is removed only after the matching RecentCompList item, because the
        ' lookup above needs SelectedIndex to still point at it.
        lstRcomps.Items.RemoveAt(lstRcomps.SelectedIndex)

        ' setRcomp adds the open competition back, so it stays listed after a remove or a clear.
        setRcomp()

    End Sub

    Private Sub Clear_Click(sender As Object, e As EventArgs) Handles Clear.Click

        RecentCompList.Clear()

        ' The saved list file is deleted permanently, not sent to the recycle bin.
        If FileIO.FileSystem.FileExists(recentCompsFile) Then FileIO.FileSystem.DeleteFile(recentCompsFile, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)

        lstRcomps.Items.Clear()

        setRcomp()

    End Sub

    Private Sub setRcomp()

        If currComp Is Nothing Then Return

        addToRecentCompList(currComp)

    End Sub

    Private Sub cmdBURestore_Click(sender As Object, e As EventArgs) Handles cmdBURestore.Click

        Dim frmBackupRestore As New frmBackupRestore

        showForm(frmBackupRestore, True)

        ' Retry from the backup/restore form triggers a reload of options, clubs, members and the
        ' awards library from disk.
        If frmBackupRestore.DialogResult = Windows.Forms.DialogResult.Retry Then

            importPCSoptions(Nothing)
            importClubs()
            importMembers()
            importProperties(appFamilyFolder("Awards_Library.xml"), False)

        End If

    End Sub

    Private Sub chkShowWelcome_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowWelcome.CheckedChanged

        ' The welcome flag and both option files are written on each tick or untick, so the choice
        ' holds even if the form is cancelled.
        writeAllText(appFamilyFolder("ShowWelcome.txt"), CStr(IIf(chkShowWelcome.Checked, "Y", "N")), False)

        exportMachineSpecific_Options(appFamilyFolder("Machine-Specific_options.xml"))
        exportPCSoptions(Nothing)

    End Sub

    Private Sub setEmail()

        ' Email settings are re-read from the common folder's file first, so the tab shows that
        ' file's values rather than older ones held in memory.
        importEmailSettings(appCommonFolder("EmailSettings.xml"))

        txtQueryEmail.Text = optClubQueryEmail

        ' With toView True the stored space-separated list is shown one address per line.
        txtAdditionalEmail.Text = setAdditionalEmail(optAdditonalEmails, True)

        chkEmailUseEnglish.Checked = optEmailUseEnglish
        chkAcknowledge.Checked = optAcknowledge
        chkEmailAckImages.Checked = optEmailAckImages
        chkEmailResultsImages.Checked = optEmailResultsImages
        If appIsExhibition Then
            chkEmailShowAccepted.Checked = optEmailShowAccepted
        Else
            ' The accepted-entries option applies only to exhibitions, so the box is hidden
            ' otherwise.
            chkEmailShowAccepted.Visible = False
        End If

        txtEmailLog.Text = EmailLogFile
        txtLogRetireAt.Text = EmailLogRetireAt
        chkLogAll.Checked = EmailLogAll

        ' Open is offered only for an existing log file. The Test button needs both an
        ' organisation code and a primary address.
        cmdLogOpen.Enabled = Not txtEmailLog.Text = "" AndAlso FileIO.FileSystem.FileExists(txtEmailLog.Text)

        cmdTestEmail.Enabled = optOrgID <> "" AndAlso txtQueryEmail.Text.Trim <> ""

    End Sub

    Private Sub gatherEmail()

        ' Any failed check leaves every email setting unchanged and skips writing the settings
        ' file. Apply carries on, because this sub returns nothing.
        If isInvalid(txtLogRetireAt.Text, "Keep for", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False) Then Return

        If isInvalid(txtQueryEmail.Text, "The query/reply email address", True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, False, False) Then Return
        Dim emails = setAdditionalEmail(txtAdditionalEmail.Text.Trim, False)
        ' "Err" is setAdditionalEmail's marker for an invalid address.
        If emails = "Err" Then Return
        ' checkUpdateEmail is given the old and the new address lists, each as a primary address
        ' followed by the extra ones joined with spaces.
        If Not checkUpdateEmail(optClubQueryEmail & " " & optAdditonalEmails, txtQueryEmail.Text.Trim & " " & emails, lblStatus) Then Return
        optClubQueryEmail = txtQueryEmail.Text
        optAdditonalEmails = emails

        optEmailUseEnglish = chkEmailUseEnglish.Checked
        optAcknowledge = chkAcknowledge.Checked
        optEmailAckImages = chkEmailAckImages.Checked
        optEmailResultsImages = chkEmailResultsImages.Checked
        EmailLogFile = txtEmailLog.Text
        EmailLogRetireAt = parseInt(txtLogRetireAt.Text)
        EmailLogAll = chkLogAll.Checked

        ' The settings file is written here, during Apply, before the later gather steps run.
        exportEmailSettings(appCommonFolder("EmailSettings.xml"))

        If appIsExhibition Then optEmailShowAccepted = chkEmailShowAccepted.Checked

    End Sub

    Private Sub cmdTestEmail_Click(sender As Object, e As EventArgs) Handles cmdTestEmail.Click

        ' The test uses the addresses typed in, which may not be saved yet. A failed check sends
        ' nothing.
        If Not checkUpdateEmail(optClubQueryEmail & " " & optAdditonalEmails, txtQueryEmail.Text.Trim & " " & txtAdditionalEmail.Text.Trim, lblStatus) Then Return

        sendEmail(txtQueryEmail.Text, "This is a test message from PhotoCompEntries.net", "Test message from PhotoCompEntries.net", Nothing, "", False, False, True)
        ' Line breaks between the extra addresses are shown as commas in the confirmation.
        MsgBox("Message sent to " & txtQueryEmail.Text & IIf(txtAdditionalEmail.Text.Trim = "", "", " and " & txtAdditionalEmail.Text.Replace(vbCrLf, ",")))

    End Sub

    Private Sub txtQueryEmail_Validating(sender As Object, e As CancelEventArgs) Handles txtQueryEmail.Validating
        ' Cancelling the event keeps focus in the box until the primary address passes.
        e.Cancel = isInvalid(txtQueryEmail.Text, "The primary email address", True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, True, False)
    End Sub

    Private Sub txtAdditionalEmail_Validating(sender As Object, e As EventArgs) Handles txtAdditionalEmail.Validating

        ' Line feeds, commas and semicolons all become spaces, so only spaces separate addresses
        ' in the loop below.
        Dim addEmail = txtAdditionalEmail.Text.Replace(vbLf, " ").Replace(",", " ").Replace(";", " ").Trim

        If addEmail <> "" Then

            Dim i As Integer = 0
            Dim j As Integer = 0

            hasError = False

            Do
                ' j runs one step past the end, and OrElse stops Chars from being read there.
                ' Example: "a@x b@y" checks "a@x" when j is 3, then "b@y" when j reaches 7, the
                ' length.
                If j = addEmail.Length OrElse addEmail.Chars(j) = " " Then
                    Dim s = addEmail.Substring(i, j - i).Trim
                    isInvalid(s, s, True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, True, False)
                    i = j + 1
                End If
                j = j + 1
            Loop Until j = addEmail.Length + 1

        End If

    End Sub

    Friend Function setAdditionalEmail(addEmail As String, toView As Boolean) As String

        Dim emails As String() = addEmail.Replace(vbLf, "").Replace(vbCr, " ").Replace(",", " ").Replace(";", " ").Split({" "}, StringSplitOptions.RemoveEmptyEntries)

        Dim emailList = ""
        For Each email In emails
            If isInvalid(email, "Additonal email - " & email, True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, False, False) Then Return "Err"
            ' The Trim below removes the separator added after the last address.
            emailList &= email & IIf(toView, vbCrLf, " ")
        Next

        Return emailList.Trim

    End Function

    ''' <summary>
    ''' Uses the same splitting as setAdditionalEmail but only reports problems and returns nothing.
    ''' </summary>
    Friend Sub validateAdditionalEmail(addEmail As String)

        Dim emails As String() = addEmail.Replace(vbLf, "").Replace(vbCr, " ").Replace(",", " ").Replace(";", " ").Split({" "}, StringSplitOptions.RemoveEmptyEntries)

        For Each email In emails
            isInvalid(email, email, True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, False, False)
        Next

    End Sub

    Private Sub cmdLogBrowse_Click(sender As Object, e As EventArgs) Handles cmdLogBrowse.Click

        Dim SaveFileDialog As New SaveFileDialog

        SaveFileDialog.Title = "Select a location for the log file"
        SaveFileDialog.FileName = "PCS_Email_Log.txt"
        SaveFileDialog.DefaultExt = ".txt"
        ' Only the path is taken. The file itself is created later, by cmdLogOpen_Click.
        If SaveFileDialog.ShowDialog() <> DialogResult.Cancel Then
            txtEmailLog.Text = SaveFileDialog.FileName
            cmdLogOpen.Enabled = True
            SaveFileDialog = Nothing
        End If

    End Sub

    Private Sub cmdLogOpen_Click(sender As Object, e As EventArgs) Handles cmdLogOpen.Click

        Dim email_log = New IO.FileInfo(txtEmailLog.Text)

        ' A missing log is created with a header line so that there is a file to open.
        If Not email_log.Exists Then
            writeAllText(email_log.FullName, "Email log" & vbCrLf, False)
        End If

        ' Opens the log with whatever program the system associates with its extension.
        Process.Start(email_log.FullName)

    End Sub


    Private Sub setClubFTP()

        ' With no competition the panel is disabled. gatherClubFTP checks that flag, so nothing on
        ' this tab is saved.
        If currComp Is Nothing Then
            pnlClubSettings.Enabled = False
            lblClubSettings.Text = setCompOrEx(lblClubSettings.Text)
            lblClubSettings.Visible = True
            Return
        End If

        txtClubFTPpassword.UseSystemPasswordChar = optHidePasswords

        With currComp
            txtClubFTPaddress.Text = .ClubFTPAddress
            txtClubFTPuser.Text = .ClubFTPUserID
            ' The stored password is decrypted with the user ID as key. gatherClubFTP encrypts
            ' with the same trimmed ID, so the two must change together.
            txtClubFTPpassword.Text = Decrypt(.ClubFTPPassword, .ClubFTPUserID)
        End With

    End Sub

    ''' <summary>
    ''' Logs in to the FTP server with the user ID and password in the boxes and looks for the club's
    ''' folder.
    ''' </summary>
    Private Sub cmdClubFTPTest_Click(sender As Object, e As EventArgs) Handles cmdClubFTPTest.Click
        If txtClubFTPaddress.Text = "" Then Return
        Cursor = Cursors.WaitCursor
        ' NetCredentials is shared state, replaced here with the typed entries before the folder
        ' check and left set afterwards.
        NetCredentials = New Net.NetworkCredential(txtClubFTPuser.Text.Trim, txtClubFTPpassword.Text.Trim)
        Try
            If FTPFolderExists(reformFTPaddress(txtClubFTPaddress.Text)) Then
                lblStatus.Text = "Club FTP OK"
            Else
                MsgBox("The club FTP folder was not found. Please check the address", vbCritical, appTitle)
            End If
        Catch ex As Exception
            ' A refused login or an unreachable server
            MsgBox(ex.Message, vbCritical, appTitle)
        End Try
        ' The cursor is restored on both paths, because the Try handles any exception.
        Cursor = Cursors.Default
    End Sub

    Private Function gatherClubFTP() As Boolean

        If pnlClubSettings.Enabled Then

            If _updateOptions Or optClubFTPAddress = "" Then
                ' A blank address keeps the existing stored address instead of clearing it.
                If txtClubFTPaddress.Text <> "" Then optClubFTPAddress = reformFTPaddress(txtClubFTPaddress.Text)
                optClubFTPUserID = txtClubFTPuser.Text.Trim
                ' The password is keyed to the new user ID, so a changed ID re-encrypts it.
                optClubFTPPassword = Encrypt(txtClubFTPpassword.Text.Trim, optClubFTPUserID)
            End If

            If currComp Is Nothing Then Return True

            With currComp
                If txtClubFTPaddress.Text <> "" Then .ClubFTPAddress = reformFTPaddress(txtClubFTPaddress.Text)
                .ClubFTPUserID = txtClubFTPuser.Text.Trim
                .ClubFTPPassword = Encrypt(txtClubFTPpassword.Text.Trim, .ClubFTPUserID)
                ' The competition is saved here, independently of whether the rest of Apply
                ' succeeds.
                .save()
            End With

        End If

        Return True

    End Function

    Private Sub setFolders()

        ' Without a competition only the buttons are disabled. The Settings and HTML labels keep
        ' their designer text.
        If currComp Is Nothing Then
            cmdReset.Enabled = False
            cmdSettings.Enabled = False

            cmdOpenSettings.Enabled = False
            cmdOpenComp.Enabled = False
            cmdOpenImages.Enabled = False
        Else
            lblSettings.Text = currComp.Settings
            ToolTip.SetToolTip(lblSettings, lblSettings.Text)
            lblHTML.Text = optHTMLFolder
            ToolTip.SetToolTip(lblHTML, lblHTML.Text)
        End If

        lblReset.Text = setCompOrEx(lblReset.Text)
        lblOpenComp.Text = setCompOrEx(lblOpenComp.Text)

        lblStatus.Text = ""

        ' The combo is set from optRemoveDB, and gatherFolders reads it back as text.
        setCboFromValue(cboRemoveDB, optRemoveDB)

        btnRemoveDeletedFiles.Checked = optDeleteDiscarded

    End Sub

    ''' <summary>
    ''' No check on this tab can fail, so it always returns True.
    ''' </summary>
    Private Function gatherFolders()

        optRemoveDB = cboRemoveDB.Text
        ' downloadBackupDirectory is called only when the stored download/backup folder exists.
        If FileIO.FileSystem.DirectoryExists(optDownloadBackupFolder) Then downloadBackupDirectory("", False)

        optDeleteDiscarded = btnRemoveDeletedFiles.Checked

        Return True

    End Function

    Private Sub cmdReset_Click(sender As Object, e As EventArgs) Handles cmdReset.Click

        With currComp

            ' Going online is required only for a competition with web entry.
            If .PCSEntryFTPUserID <> "" AndAlso Not waitUntilOnline() Then Return

            ' Nothing is deleted unless the user confirms. reset() runs before any file is
            ' removed.
            If MsgBox(setCompOrEx("This will delete all the entrant information for this competition (including the download-backup) on this machine and reset awards and process status - continue?"), MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then Return

            currComp.reset()

            Dim osEntrant = New FileInfo(currComp.entrantsFilePath)
            setStatus(lblStatus, "Deleting Entrants.xml", Cursors.WaitCursor)
            If osEntrant.Exists Then osEntrant.Delete()

            Dim osPackage = New FileInfo(currComp.packagesFilePath)
            setStatus(lblStatus, "Deleting Packages.xml", Cursors.WaitCursor)
            If osPackage.Exists Then osPackage.Delete()

            Dim osImage = New DirectoryInfo(currComp.ImageFolder)
            setStatus(lblStatus, "Deleting Images", Nothing)
            If osImage.Exists Then
                ' When images sit in the competition folder itself, only image, TIFF and CSV files
                ' go, so Entrants, Packages and other files stay. A separate image folder is
                ' deleted whole.
                If currComp.directory = osImage.FullName Then
                    Dim files As New List(Of FileInfo)
                    For Each file In New DirectoryInfo(currComp.directory).GetFiles
                        Select Case file.Extension.ToLower
                            Case ".tif", ".tiff", ".csv"
                                files.Add(file)
                            Case ".jpg", ".jpeg", ".gif", ".png"
                                ' The club web logo and the show logo are kept. Option Compare
                                ' Text makes the name test ignore case.
                                If file.Name <> currComp.ClubWebLogo And file.Name <> currComp.ShowLogo Then files.Add(file)
                        End Select
                    Next
                    For Each file In files
                        file.Delete()
                    Next
                Else
                    osImage.Delete(True)
                End If
            End If

            setStatus(lblStatus, "Deleting thumbnails", Nothing)
            Dim thumbNails = New DirectoryInfo(Path.Combine(currComp.directory, "Thumbnails"))
            If thumbNails.Exists Then thumbNails.Delete(True)

            Dim download = downloadBackupDirectory("", False)
            setStatus(lblStatus, "Deleting download-backup", Nothing)
            If download.Exists Then download.Delete(True)

            If .PCSEntryFTPUserID <> "" Then

                Dim errorMsg = ""
                ' A failure to get the service reference leaves errorMsg set, which skips both web
                ' calls below and shows the message instead.
                Dim entrantService = getWSEntrantReference(errorMsg)

                If MsgBox("Delete entries and images on the web?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                    setStatus(lblStatus, "Deleting web entries", Nothing)
                    If errorMsg = "" Then errorMsg = entrantService.clearEntrants(.PCSEntryFTPUserID, .PCSEntryDirectory, .PCSEntryFTPPassword)
                    If errorMsg <> "" Then MsgBox(errorMsg, MsgBoxStyle.Exclamation, appTitle)
                End If

                If .WebTestMode Then
                    If MsgBox("Reset the TESTING message?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                        ' The test-mode call runs only if no earlier web step failed. WebTestMode
                        ' is cleared only when it succeeds.
                        If errorMsg = "" Then errorMsg = entrantService.setTestMode(.PCSEntryFTPUserID, .PCSEntryDirectory, .PCSEntryFTPPassword, False)
                        If errorMsg <> "" Then
                            MsgBox(errorMsg, MsgBoxStyle.Exclamation, appTitle)
                        Else
                            .WebTestMode = False
                        End If
                    End If
                End If

            End If

            ' bypassSaveCurrent is cleared before the save below.
            bypassSaveCurrent = False

            .save()

        End With

        exportPCSoptions(lblStatus)
        setStatus(lblStatus, "", Nothing)

    End Sub

    Private Sub cmdSettings_Click(sender As Object, e As EventArgs) Handles cmdSettings.Click

        Dim msg = "Select a folder to contain a new Settings folder" & vbCr & "or locate an existing Settings folder"
        If lblSettings.Text <> "" Then msg = msg & vbCr & "or click ""Cancel"" and clear the box to revert to the common Settings"

        ' getFolder starts from the competition's own Settings folder if set, otherwise from its
        ' directory. An empty result means Cancel.
        Dim settingsFolder = getFolder(msg, True, IIf(currComp.Settings <> "", currComp.Settings, currComp.directory))

        If settingsFolder <> "" Then

            lblSettings.Text = settingsFolder

        Else

            ' On Cancel the current Settings folder is deleted only if the user declines to keep
            ' it. In both cases the label is cleared, which reverts to the common Settings.
            If MsgBox("Do you want to keep this Settings folder?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No AndAlso FileIO.FileSystem.DirectoryExists(lblSettings.Text) Then
                FileIO.FileSystem.DeleteDirectory(lblSettings.Text, FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If

            lblSettings.Text = ""

        End If

        If lblSettings.Text <> "" Then

            Dim copySettings = True

            ' This EndsWith test is case-sensitive, because Option Compare Text does not affect
            ' String methods.
            If lblSettings.Text.Trim.EndsWith("Settings") Then
                If MsgBox("Do you want to overwrite these settings with the current common Settings?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then
                    copySettings = False
                End If
            Else
                ' Example: choosing "C:\Comps\Spring" gives "C:\Comps\Spring\Settings", which is
                ' then filled with a fresh copy.
                lblSettings.Text = Path.Combine(lblSettings.Text.Trim, "Settings")
            End If

            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()

            If copySettings Then
                Try
                    If FileIO.FileSystem.DirectoryExists(lblSettings.Text) Then
                        FileIO.FileSystem.DeleteDirectory(lblSettings.Text, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    End If
                    ' The whole application-group folder under LocalApplicationData replaces the
                    ' target folder, whose old contents are deleted first.
                    FileIO.FileSystem.CopyDirectory(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), appGroup), lblSettings.Text)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly, appTitle)
                    ' If the copy fails, the competition falls back to the common Settings.
                    lblSettings.Text = ""
                End Try
            End If

        End If

        currComp.Settings = lblSettings.Text.Trim
        ToolTip.SetToolTip(lblSettings, lblSettings.Text)

        ' Options are imported again after the competition's Settings path changes, and the
        ' competition is saved with the new path.
        importPCSoptions(Nothing)
        currComp.save()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdHTML_Click(sender As Object, e As EventArgs) Handles cmdHTML.Click

        ' Starts in the common folder when there is no competition, otherwise in the competition's
        ' Settings folder or directory. Cancel keeps the current folder.
        Dim folder = getFolder("Select a folder to contain additional HTML" & vbCr & "or locate an existing HTML folder", True, If(currComp Is Nothing, appCommonFolder(""), IIf(currComp.Settings <> "", currComp.Settings, currComp.directory)))

        If folder <> "" Then
            optHTMLFolder = folder
            lblHTML.Text = optHTMLFolder
            ToolTip.SetToolTip(lblHTML, lblHTML.Text)
        End If

    End Sub

    Private Sub cmdOpenSettings_Click(sender As Object, e As EventArgs) Handles cmdOpenSettings.Click

        If Not openFolder(appCommonFolder("")) Then
            MsgBox("The Settings folder does not exist " & appCommonFolder(""), MsgBoxStyle.OkOnly, appTitle)
        End If

    End Sub

    Private Sub cmdOpenComp_Click(sender As Object, e As EventArgs) Handles cmdOpenComp.Click

        If Not openFolder(currComp.directory) Then
            MsgBox("The Competition folder does not exist " & currComp.directory, MsgBoxStyle.OkOnly, appTitle)
        End If

    End Sub

    Private Sub cmdOpenImages_Click(sender As Object, e As EventArgs) Handles cmdOpenImages.Click

        If Not openFolder(currComp.ImageFolder) Then
            MsgBox("The Images folder does not exist " & currComp.ImageFolder, MsgBoxStyle.OkOnly, appTitle)
        End If
    End Sub

    Private Sub cmdOpenDB_Click(sender As Object, e As EventArgs) Handles cmdOpenDB.Click

        If Not openFolder(downloadBackupDirectory("", False).FullName) Then
            MsgBox(setCompOrEx("A download/backup folder for this competition does not exist ") & downloadBackupDirectory("", False).FullName, MsgBoxStyle.OkOnly, appTitle)
        End If

    End Sub

    Private Sub cmdChangeDB_Click(sender As Object, e As EventArgs) Handles cmdChangeDB.Click
        ' Clearing the stored folder before the call asks downloadBackupDirectory to set up a new
        ' location. The old folder is left in place.
        optDownloadBackupFolder = ""
        downloadBackupDirectory("", True)
    End Sub

    Private Function openFolder(fld As String) As Boolean

        If fld <> "" AndAlso FileIO.FileSystem.DirectoryExists(fld) Then
            ' Opens Explorer on the folder. Empty or missing paths return False so that callers
            ' can show their own message.
            Shell("explorer.exe /e, " & fld, AppWinStyle.NormalFocus)
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub txtPort_Validating(sender As Object, e As CancelEventArgs)
        e.Cancel = isInvalid(sender.text, "Port", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False)
    End Sub

    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(chkUseOffice, "If ticked and Microsoft Office is installed on the computer, reports will be written as Excel or Word files. If not they will be written as .csv and .txt files")
            .SetToolTip(lblClubFTPaddress, "File Transfer Protocol address of your website for publishing results etc")
            .SetToolTip(lblClubFTPuser, "The FTP User ID for access to your club website")
            .SetToolTip(lblClubFTPpassword, "The FTP password for web to your club website")
            ' This tooltip is set only when a competition is open, because it names that
            ' competition's home country.
            If Not currComp Is Nothing Then .SetToolTip(chkHomeFirst, "Show " & IIf(currComp.HomeCountry = "", "the home country", currComp.HomeCountry) & " at the head of the Country list")
            .SetToolTip(chkRegions, "Show England, Scotland, Wales and Northern Ireland as separate entries in the Country list")
            .SetToolTip(chkAcknowledge, "Indicates whether or not to send an email to entrants who have email addesses once their entry has been processed")
            .SetToolTip(cmdTestEmail, "Sends an email to the email addresses specified")
            .SetToolTip(lblQueries, "The email address for queries and replies to automatic emails")
            .SetToolTip(lblAdditionalEmail, "One or more email addresses, separated by spaces, a comma, a semicolon or a new line, where messages to the address above will also be sent")
            .SetToolTip(lblChangeDB, setCompOrEx("Select a new download/backup folder. Any existing download/backup folder is not removed"))
            .SetToolTip(lblDeleteDB, setCompOrEx("Each competition has its own sub-folder within the download/backup folder. The system will remove these after the number if months shown. Zero means they are never removed"))
        End With
    End Sub

    Private Sub lnkShowAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkShowAbout.LinkClicked

        showAbout("")

    End Sub

    Private Sub chkHidePasswords_CheckedChanged(sender As Object, e As EventArgs) Handles chkHidePasswords.CheckedChanged

        optHidePasswords = chkHidePasswords.Checked
        ' The option changes at once, and Cancel still exports it.
        txtClubFTPpassword.UseSystemPasswordChar = optHidePasswords

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateOptionsBase
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.chkCheckForUpdates = New System.Windows.Forms.CheckBox()
        Me.cmdCheckVersion = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.chkHidePasswords = New System.Windows.Forms.CheckBox()
        Me.chkDebug = New System.Windows.Forms.CheckBox()
        Me.tabOptions = New System.Windows.Forms.TabControl()
        Me.tpEmail = New System.Windows.Forms.TabPage()
        Me.chkShowRank = New System.Windows.Forms.CheckBox()
        Me.chkLogAll = New System.Windows.Forms.CheckBox()
        Me.txtLogRetireAt = New System.Windows.Forms.TextBox()
        Me.lblKeep = New System.Windows.Forms.Label()
        Me.cmdLogOpen = New System.Windows.Forms.Button()
        Me.cmdLogBrowse = New System.Windows.Forms.Button()
        Me.txtEmailLog = New System.Windows.Forms.TextBox()
        Me.lblEmailLog = New System.Windows.Forms.Label()
        Me.cmdTestEmail = New System.Windows.Forms.Button()
        Me.txtAdditionalEmail = New System.Windows.Forms.TextBox()
        Me.lblAdditionalEmail = New System.Windows.Forms.Label()
        Me.txtQueryEmail = New System.Windows.Forms.TextBox()
        Me.lblQueries = New System.Windows.Forms.Label()
        Me.chkAcknowledge = New System.Windows.Forms.CheckBox()
        Me.chkEmailUseEnglish = New System.Windows.Forms.CheckBox()
        Me.chkEmailShowAccepted = New System.Windows.Forms.CheckBox()
        Me.chkEmailResultsImages = New System.Windows.Forms.CheckBox()
        Me.chkEmailAckImages = New System.Windows.Forms.CheckBox()
        Me.tpAdvanced = New System.Windows.Forms.TabPage()
        Me.lblChangeDB = New System.Windows.Forms.Label()
        Me.cmdChangeDB = New System.Windows.Forms.Button()
        Me.lblHTML = New System.Windows.Forms.Label()
        Me.cmdHTML = New System.Windows.Forms.Button()
        Me.lblHTMLlit = New System.Windows.Forms.Label()
        Me.cboRemoveDB = New System.Windows.Forms.ComboBox()
        Me.lblDeleteDB = New System.Windows.Forms.Label()
        Me.pnlRecycle = New System.Windows.Forms.Panel()
        Me.btnRecycleDeletedFiles = New System.Windows.Forms.RadioButton()
        Me.btnRemoveDeletedFiles = New System.Windows.Forms.RadioButton()
        Me.cmdOpenDB = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdOpenImages = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdOpenComp = New System.Windows.Forms.Button()
        Me.lblOpenComp = New System.Windows.Forms.Label()
        Me.cmdOpenSettings = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblSettings = New System.Windows.Forms.Label()
        Me.cmdSettings = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.lblReset = New System.Windows.Forms.Label()
        Me.tpGeneral = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTimeout = New System.Windows.Forms.TextBox()
        Me.chkShowWelcome = New System.Windows.Forms.CheckBox()
        Me.chkUseOffice = New System.Windows.Forms.CheckBox()
        Me.lblReportFontSample = New System.Windows.Forms.Label()
        Me.cmdReportFont = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblHelpFontSample = New System.Windows.Forms.Label()
        Me.cmdHelpFont = New System.Windows.Forms.Button()
        Me.Clear = New System.Windows.Forms.Button()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.lblRecentCompetitions = New System.Windows.Forms.Label()
        Me.lstRcomps = New System.Windows.Forms.ListBox()
        Me.lblHelpPagesFontFamily = New System.Windows.Forms.Label()
        Me.cmdBURestore = New System.Windows.Forms.Button()
        Me.lblBURestore = New System.Windows.Forms.Label()
        Me.chkFTPMonitor = New System.Windows.Forms.CheckBox()
        Me.tpClubFTP = New System.Windows.Forms.TabPage()
        Me.lblClubSettings = New System.Windows.Forms.Label()
        Me.pnlClubSettings = New System.Windows.Forms.Panel()
        Me.cmdClubFTPTest = New System.Windows.Forms.Button()
        Me.grpClubFTP = New System.Windows.Forms.GroupBox()
        Me.txtClubFTPpassword = New System.Windows.Forms.TextBox()
        Me.lblClubFTPpassword = New System.Windows.Forms.Label()
        Me.txtClubFTPuser = New System.Windows.Forms.TextBox()
        Me.lblClubFTPuser = New System.Windows.Forms.Label()
        Me.txtClubFTPaddress = New System.Windows.Forms.TextBox()
        Me.lblClubFTPaddress = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pgrBar = New System.Windows.Forms.ProgressBar()
        Me.lnkShowAbout = New System.Windows.Forms.LinkLabel()
        Me.chkHomeFirst = New System.Windows.Forms.CheckBox()
        Me.chkRegions = New System.Windows.Forms.CheckBox()
        Me.tabOptions.SuspendLayout()
        Me.tpEmail.SuspendLayout()
        Me.tpAdvanced.SuspendLayout()
        Me.pnlRecycle.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        Me.tpClubFTP.SuspendLayout()
        Me.pnlClubSettings.SuspendLayout()
        Me.grpClubFTP.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkCheckForUpdates
        '
        Me.chkCheckForUpdates.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCheckForUpdates.Location = New System.Drawing.Point(17, 14)
        Me.chkCheckForUpdates.Name = "chkCheckForUpdates"
        Me.chkCheckForUpdates.Size = New System.Drawing.Size(186, 20)
        Me.chkCheckForUpdates.TabIndex = 0
        Me.chkCheckForUpdates.Text = "Check for new version on start-up"
        Me.chkCheckForUpdates.UseVisualStyleBackColor = True
        '
        'cmdCheckVersion
        '
        Me.cmdCheckVersion.Location = New System.Drawing.Point(217, 12)
        Me.cmdCheckVersion.Name = "cmdCheckVersion"
        Me.cmdCheckVersion.Size = New System.Drawing.Size(75, 23)
        Me.cmdCheckVersion.TabIndex = 1
        Me.cmdCheckVersion.Text = "Check now"
        Me.cmdCheckVersion.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(636, 351)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 5
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.CausesValidation = False
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 351)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(81, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'chkHidePasswords
        '
        Me.chkHidePasswords.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHidePasswords.Location = New System.Drawing.Point(562, 12)
        Me.chkHidePasswords.Name = "chkHidePasswords"
        Me.chkHidePasswords.Size = New System.Drawing.Size(111, 25)
        Me.chkHidePasswords.TabIndex = 4
        Me.chkHidePasswords.Text = "Hide passwords"
        Me.chkHidePasswords.UseVisualStyleBackColor = True
        '
        'chkDebug
        '
        Me.chkDebug.AutoSize = True
        Me.chkDebug.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDebug.Location = New System.Drawing.Point(299, 16)
        Me.chkDebug.Name = "chkDebug"
        Me.chkDebug.Size = New System.Drawing.Size(58, 17)
        Me.chkDebug.TabIndex = 2
        Me.chkDebug.Text = "Debug"
        Me.chkDebug.UseVisualStyleBackColor = True
        '
        'tabOptions
        '
        Me.tabOptions.Controls.Add(Me.tpEmail)
        Me.tabOptions.Controls.Add(Me.tpAdvanced)
        Me.tabOptions.Controls.Add(Me.tpGeneral)
        Me.tabOptions.Controls.Add(Me.tpClubFTP)
        Me.tabOptions.Location = New System.Drawing.Point(12, 12)
        Me.tabOptions.Name = "tabOptions"
        Me.tabOptions.SelectedIndex = 0
        Me.tabOptions.Size = New System.Drawing.Size(699, 323)
        Me.tabOptions.TabIndex = 0
        '
        'tpEmail
        '
        Me.tpEmail.Controls.Add(Me.chkShowRank)
        Me.tpEmail.Controls.Add(Me.chkLogAll)
        Me.tpEmail.Controls.Add(Me.txtLogRetireAt)
        Me.tpEmail.Controls.Add(Me.lblKeep)
        Me.tpEmail.Controls.Add(Me.cmdLogOpen)
        Me.tpEmail.Controls.Add(Me.cmdLogBrowse)
        Me.tpEmail.Controls.Add(Me.txtEmailLog)
        Me.tpEmail.Controls.Add(Me.lblEmailLog)
        Me.tpEmail.Controls.Add(Me.cmdTestEmail)
        Me.tpEmail.Controls.Add(Me.txtAdditionalEmail)
        Me.tpEmail.Controls.Add(Me.lblAdditionalEmail)
        Me.tpEmail.Controls.Add(Me.txtQueryEmail)
        Me.tpEmail.Controls.Add(Me.lblQueries)
        Me.tpEmail.Controls.Add(Me.chkAcknowledge)
        Me.tpEmail.Controls.Add(Me.chkEmailUseEnglish)
        Me.tpEmail.Controls.Add(Me.chkEmailShowAccepted)
        Me.tpEmail.Controls.Add(Me.chkEmailResultsImages)
        Me.tpEmail.Controls.Add(Me.chkEmailAckImages)
        Me.tpEmail.Location = New System.Drawing.Point(4, 22)
        Me.tpEmail.Name = "tpEmail"
        Me.tpEmail.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEmail.Size = New System.Drawing.Size(691, 297)
        Me.tpEmail.TabIndex = 7
        Me.tpEmail.Text = "Email"
        Me.tpEmail.UseVisualStyleBackColor = True
        '
        'chkShowRank
        '
        Me.chkShowRank.AutoSize = True
        Me.chkShowRank.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowRank.Location = New System.Drawing.Point(368, 168)
        Me.chkShowRank.Name = "chkShowRank"
        Me.chkShowRank.Size = New System.Drawing.Size(229, 17)
        Me.chkShowRank.TabIndex = 17
        Me.chkShowRank.Text = "Show ranking on Competition results emails"
        Me.chkShowRank.UseVisualStyleBackColor = True
        '
        'chkLogAll
        '
        Me.chkLogAll.AutoSize = True
        Me.chkLogAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLogAll.Location = New System.Drawing.Point(202, 230)
        Me.chkLogAll.Name = "chkLogAll"
        Me.chkLogAll.Size = New System.Drawing.Size(189, 17)
        Me.chkLogAll.TabIndex = 10
        Me.chkLogAll.Text = "Log all emails (not reccommended)"
        Me.chkLogAll.UseVisualStyleBackColor = True
        '
        'txtLogRetireAt
        '
        Me.txtLogRetireAt.Location = New System.Drawing.Point(113, 228)
        Me.txtLogRetireAt.Name = "txtLogRetireAt"
        Me.txtLogRetireAt.Size = New System.Drawing.Size(43, 20)
        Me.txtLogRetireAt.TabIndex = 9
        Me.txtLogRetireAt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblKeep
        '
        Me.lblKeep.AutoSize = True
        Me.lblKeep.Location = New System.Drawing.Point(16, 231)
        Me.lblKeep.Name = "lblKeep"
        Me.lblKeep.Size = New System.Drawing.Size(171, 13)
        Me.lblKeep.TabIndex = 8
        Me.lblKeep.Text = "Keep log entries for                 days"
        '
        'cmdLogOpen
        '
        Me.cmdLogOpen.Enabled = False
        Me.cmdLogOpen.Location = New System.Drawing.Point(546, 195)
        Me.cmdLogOpen.Name = "cmdLogOpen"
        Me.cmdLogOpen.Size = New System.Drawing.Size(75, 23)
        Me.cmdLogOpen.TabIndex = 7
        Me.cmdLogOpen.Text = "Open"
        Me.cmdLogOpen.UseVisualStyleBackColor = True
        '
        'cmdLogBrowse
        '
        Me.cmdLogBrowse.Location = New System.Drawing.Point(454, 195)
        Me.cmdLogBrowse.Name = "cmdLogBrowse"
        Me.cmdLogBrowse.Size = New System.Drawing.Size(75, 23)
        Me.cmdLogBrowse.TabIndex = 6
        Me.cmdLogBrowse.Text = "Browse"
        Me.cmdLogBrowse.UseVisualStyleBackColor = True
        '
        'txtEmailLog
        '
        Me.txtEmailLog.Location = New System.Drawing.Point(73, 197)
        Me.txtEmailLog.Name = "txtEmailLog"
        Me.txtEmailLog.Size = New System.Drawing.Size(365, 20)
        Me.txtEmailLog.TabIndex = 5
        '
        'lblEmailLog
        '
        Me.lblEmailLog.AutoSize = True
        Me.lblEmailLog.Location = New System.Drawing.Point(16, 200)
        Me.lblEmailLog.Name = "lblEmailLog"
        Me.lblEmailLog.Size = New System.Drawing.Size(49, 13)
        Me.lblEmailLog.TabIndex = 4
        Me.lblEmailLog.Text = "Email log"
        '
        'cmdTestEmail
        '
        Me.cmdTestEmail.Location = New System.Drawing.Point(19, 261)
        Me.cmdTestEmail.Name = "cmdTestEmail"
        Me.cmdTestEmail.Size = New System.Drawing.Size(75, 23)
        Me.cmdTestEmail.TabIndex = 11
        Me.cmdTestEmail.Text = "Test email"
        Me.cmdTestEmail.UseVisualStyleBackColor = True
        '
        'txtAdditionalEmail
        '
        Me.txtAdditionalEmail.Location = New System.Drawing.Point(19, 88)
        Me.txtAdditionalEmail.Multiline = True
        Me.txtAdditionalEmail.Name = "txtAdditionalEmail"
        Me.txtAdditionalEmail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAdditionalEmail.Size = New System.Drawing.Size(331, 97)
        Me.txtAdditionalEmail.TabIndex = 3
        '
        'lblAdditionalEmail
        '
        Me.lblAdditionalEmail.AutoSize = True
        Me.lblAdditionalEmail.Location = New System.Drawing.Point(16, 68)
        Me.lblAdditionalEmail.Name = "lblAdditionalEmail"
        Me.lblAdditionalEmail.Size = New System.Drawing.Size(135, 13)
        Me.lblAdditionalEmail.TabIndex = 2
        Me.lblAdditionalEmail.Text = "Additional E-mail addresses"
        '
        'txtQueryEmail
        '
        Me.txtQueryEmail.Location = New System.Drawing.Point(19, 35)
        Me.txtQueryEmail.Name = "txtQueryEmail"
        Me.txtQueryEmail.Size = New System.Drawing.Size(331, 20)
        Me.txtQueryEmail.TabIndex = 1
        '
        'lblQueries
        '
        Me.lblQueries.AutoSize = True
        Me.lblQueries.Location = New System.Drawing.Point(16, 13)
        Me.lblQueries.Name = "lblQueries"
        Me.lblQueries.Size = New System.Drawing.Size(185, 13)
        Me.lblQueries.TabIndex = 0
        Me.lblQueries.Text = "E-mail address for queries and replies*"
        '
        'chkAcknowledge
        '
        Me.chkAcknowledge.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAcknowledge.Location = New System.Drawing.Point(368, 57)
        Me.chkAcknowledge.Name = "chkAcknowledge"
        Me.chkAcknowledge.Size = New System.Drawing.Size(173, 17)
        Me.chkAcknowledge.TabIndex = 13
        Me.chkAcknowledge.Text = "Send email acknowledgements when entries are downloaded"
        Me.chkAcknowledge.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkAcknowledge.UseVisualStyleBackColor = True
        '
        'chkEmailUseEnglish
        '
        Me.chkEmailUseEnglish.AutoSize = True
        Me.chkEmailUseEnglish.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEmailUseEnglish.Location = New System.Drawing.Point(368, 30)
        Me.chkEmailUseEnglish.Name = "chkEmailUseEnglish"
        Me.chkEmailUseEnglish.Size = New System.Drawing.Size(144, 17)
        Me.chkEmailUseEnglish.TabIndex = 12
        Me.chkEmailUseEnglish.Text = "Send all emails in English"
        Me.chkEmailUseEnglish.UseVisualStyleBackColor = True
        '
        'chkEmailShowAccepted
        '
        Me.chkEmailShowAccepted.AutoSize = True
        Me.chkEmailShowAccepted.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEmailShowAccepted.Location = New System.Drawing.Point(368, 138)
        Me.chkEmailShowAccepted.Name = "chkEmailShowAccepted"
        Me.chkEmailShowAccepted.Size = New System.Drawing.Size(305, 17)
        Me.chkEmailShowAccepted.TabIndex = 16
        Me.chkEmailShowAccepted.Text = "Show acceptance mark and acceptances on results emails"
        Me.chkEmailShowAccepted.UseVisualStyleBackColor = True
        '
        'chkEmailResultsImages
        '
        Me.chkEmailResultsImages.AutoSize = True
        Me.chkEmailResultsImages.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEmailResultsImages.Location = New System.Drawing.Point(368, 111)
        Me.chkEmailResultsImages.Name = "chkEmailResultsImages"
        Me.chkEmailResultsImages.Size = New System.Drawing.Size(217, 17)
        Me.chkEmailResultsImages.TabIndex = 15
        Me.chkEmailResultsImages.Text = "Show image thumbnails on results emails"
        Me.chkEmailResultsImages.UseVisualStyleBackColor = True
        '
        'chkEmailAckImages
        '
        Me.chkEmailAckImages.AutoSize = True
        Me.chkEmailAckImages.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEmailAckImages.Location = New System.Drawing.Point(368, 84)
        Me.chkEmailAckImages.Name = "chkEmailAckImages"
        Me.chkEmailAckImages.Size = New System.Drawing.Size(274, 17)
        Me.chkEmailAckImages.TabIndex = 14
        Me.chkEmailAckImages.Text = "Show image thumbnails on acknowledgement emails"
        Me.chkEmailAckImages.UseVisualStyleBackColor = True
        '
        'tpAdvanced
        '
        Me.tpAdvanced.Controls.Add(Me.lblChangeDB)
        Me.tpAdvanced.Controls.Add(Me.cmdChangeDB)
        Me.tpAdvanced.Controls.Add(Me.lblHTML)
        Me.tpAdvanced.Controls.Add(Me.cmdHTML)
        Me.tpAdvanced.Controls.Add(Me.lblHTMLlit)
        Me.tpAdvanced.Controls.Add(Me.cboRemoveDB)
        Me.tpAdvanced.Controls.Add(Me.lblDeleteDB)
        Me.tpAdvanced.Controls.Add(Me.pnlRecycle)
        Me.tpAdvanced.Controls.Add(Me.cmdOpenDB)
        Me.tpAdvanced.Controls.Add(Me.Label1)
        Me.tpAdvanced.Controls.Add(Me.cmdOpenImages)
        Me.tpAdvanced.Controls.Add(Me.Label6)
        Me.tpAdvanced.Controls.Add(Me.cmdOpenComp)
        Me.tpAdvanced.Controls.Add(Me.lblOpenComp)
        Me.tpAdvanced.Controls.Add(Me.cmdOpenSettings)
        Me.tpAdvanced.Controls.Add(Me.Label9)
        Me.tpAdvanced.Controls.Add(Me.lblSettings)
        Me.tpAdvanced.Controls.Add(Me.cmdSettings)
        Me.tpAdvanced.Controls.Add(Me.Label10)
        Me.tpAdvanced.Controls.Add(Me.cmdReset)
        Me.tpAdvanced.Controls.Add(Me.lblReset)
        Me.tpAdvanced.Location = New System.Drawing.Point(4, 22)
        Me.tpAdvanced.Name = "tpAdvanced"
        Me.tpAdvanced.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAdvanced.Size = New System.Drawing.Size(691, 297)
        Me.tpAdvanced.TabIndex = 6
        Me.tpAdvanced.Text = "Folders"
        Me.tpAdvanced.UseVisualStyleBackColor = True
        '
        'lblChangeDB
        '
        Me.lblChangeDB.AutoSize = True
        Me.lblChangeDB.Location = New System.Drawing.Point(406, 215)
        Me.lblChangeDB.Name = "lblChangeDB"
        Me.lblChangeDB.Size = New System.Drawing.Size(84, 13)
        Me.lblChangeDB.TabIndex = 16
        Me.lblChangeDB.Text = "Change location"
        '
        'cmdChangeDB
        '
        Me.cmdChangeDB.Location = New System.Drawing.Point(501, 210)
        Me.cmdChangeDB.Name = "cmdChangeDB"
        Me.cmdChangeDB.Size = New System.Drawing.Size(23, 23)
        Me.cmdChangeDB.TabIndex = 17
        Me.cmdChangeDB.UseVisualStyleBackColor = True
        '
        'lblHTML
        '
        Me.lblHTML.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblHTML.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHTML.Location = New System.Drawing.Point(102, 47)
        Me.lblHTML.Name = "lblHTML"
        Me.lblHTML.Size = New System.Drawing.Size(490, 23)
        Me.lblHTML.TabIndex = 4
        '
        'cmdHTML
        '
        Me.cmdHTML.Location = New System.Drawing.Point(610, 47)
        Me.cmdHTML.Name = "cmdHTML"
        Me.cmdHTML.Size = New System.Drawing.Size(75, 23)
        Me.cmdHTML.TabIndex = 5
        Me.cmdHTML.Text = "Browse"
        Me.cmdHTML.UseVisualStyleBackColor = True
        '
        'lblHTMLlit
        '
        Me.lblHTMLlit.AutoSize = True
        Me.lblHTMLlit.Location = New System.Drawing.Point(22, 52)
        Me.lblHTMLlit.Name = "lblHTMLlit"
        Me.lblHTMLlit.Size = New System.Drawing.Size(66, 13)
        Me.lblHTMLlit.TabIndex = 3
        Me.lblHTMLlit.Text = "HTML folder"
        '
        'cboRemoveDB
        '
        Me.cboRemoveDB.FormattingEnabled = True
        Me.cboRemoveDB.Items.AddRange(New Object() {"0", "6", "12", "18", "24"})
        Me.cboRemoveDB.Location = New System.Drawing.Point(386, 245)
        Me.cboRemoveDB.Name = "cboRemoveDB"
        Me.cboRemoveDB.Size = New System.Drawing.Size(34, 21)
        Me.cboRemoveDB.TabIndex = 19
        Me.cboRemoveDB.Text = "12"
        '
        'lblDeleteDB
        '
        Me.lblDeleteDB.AutoSize = True
        Me.lblDeleteDB.Location = New System.Drawing.Point(167, 248)
        Me.lblDeleteDB.Name = "lblDeleteDB"
        Me.lblDeleteDB.Size = New System.Drawing.Size(312, 13)
        Me.lblDeleteDB.TabIndex = 18
        Me.lblDeleteDB.Text = "Remove download/backup data that is over               months old"
        '
        'pnlRecycle
        '
        Me.pnlRecycle.Controls.Add(Me.btnRecycleDeletedFiles)
        Me.pnlRecycle.Controls.Add(Me.btnRemoveDeletedFiles)
        Me.pnlRecycle.Location = New System.Drawing.Point(102, 267)
        Me.pnlRecycle.Name = "pnlRecycle"
        Me.pnlRecycle.Size = New System.Drawing.Size(437, 24)
        Me.pnlRecycle.TabIndex = 20
        '
        'btnRecycleDeletedFiles
        '
        Me.btnRecycleDeletedFiles.AutoSize = True
        Me.btnRecycleDeletedFiles.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRecycleDeletedFiles.Checked = True
        Me.btnRecycleDeletedFiles.Location = New System.Drawing.Point(3, 4)
        Me.btnRecycleDeletedFiles.Name = "btnRecycleDeletedFiles"
        Me.btnRecycleDeletedFiles.Size = New System.Drawing.Size(193, 17)
        Me.btnRecycleDeletedFiles.TabIndex = 0
        Me.btnRecycleDeletedFiles.TabStop = True
        Me.btnRecycleDeletedFiles.Text = "Send deleted files to the recycle bin"
        Me.btnRecycleDeletedFiles.UseVisualStyleBackColor = True
        '
        'btnRemoveDeletedFiles
        '
        Me.btnRemoveDeletedFiles.AutoSize = True
        Me.btnRemoveDeletedFiles.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveDeletedFiles.Location = New System.Drawing.Point(210, 4)
        Me.btnRemoveDeletedFiles.Name = "btnRemoveDeletedFiles"
        Me.btnRemoveDeletedFiles.Size = New System.Drawing.Size(212, 17)
        Me.btnRemoveDeletedFiles.TabIndex = 1
        Me.btnRemoveDeletedFiles.Text = "Remove deleted files from the computer"
        Me.btnRemoveDeletedFiles.UseVisualStyleBackColor = True
        '
        'cmdOpenDB
        '
        Me.cmdOpenDB.Location = New System.Drawing.Point(357, 210)
        Me.cmdOpenDB.Name = "cmdOpenDB"
        Me.cmdOpenDB.Size = New System.Drawing.Size(23, 23)
        Me.cmdOpenDB.TabIndex = 15
        Me.cmdOpenDB.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(167, 215)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Open the Download/Backup folder"
        '
        'cmdOpenImages
        '
        Me.cmdOpenImages.Location = New System.Drawing.Point(357, 176)
        Me.cmdOpenImages.Name = "cmdOpenImages"
        Me.cmdOpenImages.Size = New System.Drawing.Size(23, 23)
        Me.cmdOpenImages.TabIndex = 13
        Me.cmdOpenImages.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(167, 181)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Open the Images folder"
        '
        'cmdOpenComp
        '
        Me.cmdOpenComp.Location = New System.Drawing.Point(357, 140)
        Me.cmdOpenComp.Name = "cmdOpenComp"
        Me.cmdOpenComp.Size = New System.Drawing.Size(23, 23)
        Me.cmdOpenComp.TabIndex = 11
        Me.cmdOpenComp.UseVisualStyleBackColor = True
        '
        'lblOpenComp
        '
        Me.lblOpenComp.AutoSize = True
        Me.lblOpenComp.Location = New System.Drawing.Point(167, 145)
        Me.lblOpenComp.Name = "lblOpenComp"
        Me.lblOpenComp.Size = New System.Drawing.Size(138, 13)
        Me.lblOpenComp.TabIndex = 10
        Me.lblOpenComp.Text = "Open the Competition folder"
        '
        'cmdOpenSettings
        '
        Me.cmdOpenSettings.Location = New System.Drawing.Point(357, 105)
        Me.cmdOpenSettings.Name = "cmdOpenSettings"
        Me.cmdOpenSettings.Size = New System.Drawing.Size(23, 23)
        Me.cmdOpenSettings.TabIndex = 9
        Me.cmdOpenSettings.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(167, 110)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(121, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Open the Settings folder"
        '
        'lblSettings
        '
        Me.lblSettings.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblSettings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSettings.Location = New System.Drawing.Point(102, 15)
        Me.lblSettings.Name = "lblSettings"
        Me.lblSettings.Size = New System.Drawing.Size(490, 23)
        Me.lblSettings.TabIndex = 1
        '
        'cmdSettings
        '
        Me.cmdSettings.Location = New System.Drawing.Point(610, 15)
        Me.cmdSettings.Name = "cmdSettings"
        Me.cmdSettings.Size = New System.Drawing.Size(75, 23)
        Me.cmdSettings.TabIndex = 2
        Me.cmdSettings.Text = "Browse"
        Me.cmdSettings.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(22, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Settings folder"
        '
        'cmdReset
        '
        Me.cmdReset.Location = New System.Drawing.Point(400, 69)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(23, 23)
        Me.cmdReset.TabIndex = 7
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'lblReset
        '
        Me.lblReset.AutoSize = True
        Me.lblReset.Location = New System.Drawing.Point(22, 74)
        Me.lblReset.Name = "lblReset"
        Me.lblReset.Size = New System.Drawing.Size(359, 13)
        Me.lblReset.TabIndex = 6
        Me.lblReset.Text = "Reset the competition to the ""unused"" state (including, optionally, the web)"
        '
        'tpGeneral
        '
        Me.tpGeneral.Controls.Add(Me.Label3)
        Me.tpGeneral.Controls.Add(Me.txtTimeout)
        Me.tpGeneral.Controls.Add(Me.chkShowWelcome)
        Me.tpGeneral.Controls.Add(Me.chkUseOffice)
        Me.tpGeneral.Controls.Add(Me.lblReportFontSample)
        Me.tpGeneral.Controls.Add(Me.cmdReportFont)
        Me.tpGeneral.Controls.Add(Me.Label12)
        Me.tpGeneral.Controls.Add(Me.lblHelpFontSample)
        Me.tpGeneral.Controls.Add(Me.cmdHelpFont)
        Me.tpGeneral.Controls.Add(Me.Clear)
        Me.tpGeneral.Controls.Add(Me.cmdRemove)
        Me.tpGeneral.Controls.Add(Me.lblRecentCompetitions)
        Me.tpGeneral.Controls.Add(Me.lstRcomps)
        Me.tpGeneral.Controls.Add(Me.lblHelpPagesFontFamily)
        Me.tpGeneral.Controls.Add(Me.cmdBURestore)
        Me.tpGeneral.Controls.Add(Me.lblBURestore)
        Me.tpGeneral.Controls.Add(Me.chkFTPMonitor)
        Me.tpGeneral.Controls.Add(Me.chkDebug)
        Me.tpGeneral.Controls.Add(Me.chkCheckForUpdates)
        Me.tpGeneral.Controls.Add(Me.cmdCheckVersion)
        Me.tpGeneral.Controls.Add(Me.chkHidePasswords)
        Me.tpGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGeneral.Size = New System.Drawing.Size(691, 297)
        Me.tpGeneral.TabIndex = 0
        Me.tpGeneral.Text = "General"
        Me.tpGeneral.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(453, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Web timeout"
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(526, 14)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(30, 20)
        Me.txtTimeout.TabIndex = 19
        Me.txtTimeout.Text = "120"
        Me.txtTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkShowWelcome
        '
        Me.chkShowWelcome.AutoSize = True
        Me.chkShowWelcome.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowWelcome.Location = New System.Drawing.Point(526, 251)
        Me.chkShowWelcome.Name = "chkShowWelcome"
        Me.chkShowWelcome.Size = New System.Drawing.Size(133, 17)
        Me.chkShowWelcome.TabIndex = 18
        Me.chkShowWelcome.Text = "Show welcome screen"
        Me.chkShowWelcome.UseVisualStyleBackColor = True
        '
        'chkUseOffice
        '
        Me.chkUseOffice.AutoSize = True
        Me.chkUseOffice.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUseOffice.Checked = True
        Me.chkUseOffice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseOffice.Location = New System.Drawing.Point(266, 251)
        Me.chkUseOffice.Name = "chkUseOffice"
        Me.chkUseOffice.Size = New System.Drawing.Size(225, 17)
        Me.chkUseOffice.TabIndex = 17
        Me.chkUseOffice.Text = "Use Microsoft Office for reports if available"
        Me.chkUseOffice.UseVisualStyleBackColor = True
        '
        'lblReportFontSample
        '
        Me.lblReportFontSample.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportFontSample.Location = New System.Drawing.Point(404, 51)
        Me.lblReportFontSample.Name = "lblReportFontSample"
        Me.lblReportFontSample.Size = New System.Drawing.Size(227, 43)
        Me.lblReportFontSample.TabIndex = 10
        Me.lblReportFontSample.Text = "Sample of report font : 1 2 3"
        '
        'cmdReportFont
        '
        Me.cmdReportFont.Location = New System.Drawing.Point(375, 48)
        Me.cmdReportFont.Name = "cmdReportFont"
        Me.cmdReportFont.Size = New System.Drawing.Size(23, 23)
        Me.cmdReportFont.TabIndex = 9
        Me.cmdReportFont.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(309, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Report font"
        '
        'lblHelpFontSample
        '
        Me.lblHelpFontSample.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpFontSample.Location = New System.Drawing.Point(130, 51)
        Me.lblHelpFontSample.Name = "lblHelpFontSample"
        Me.lblHelpFontSample.Size = New System.Drawing.Size(227, 43)
        Me.lblHelpFontSample.TabIndex = 7
        Me.lblHelpFontSample.Text = "Sample of help font : 1 2 3"
        '
        'cmdHelpFont
        '
        Me.cmdHelpFont.Location = New System.Drawing.Point(106, 48)
        Me.cmdHelpFont.Name = "cmdHelpFont"
        Me.cmdHelpFont.Size = New System.Drawing.Size(23, 23)
        Me.cmdHelpFont.TabIndex = 6
        Me.cmdHelpFont.UseVisualStyleBackColor = True
        '
        'Clear
        '
        Me.Clear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Clear.Location = New System.Drawing.Point(598, 216)
        Me.Clear.Name = "Clear"
        Me.Clear.Size = New System.Drawing.Size(75, 23)
        Me.Clear.TabIndex = 14
        Me.Clear.Text = "Clear"
        Me.Clear.UseVisualStyleBackColor = True
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemove.Enabled = False
        Me.cmdRemove.Location = New System.Drawing.Point(598, 119)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemove.TabIndex = 13
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'lblRecentCompetitions
        '
        Me.lblRecentCompetitions.AutoSize = True
        Me.lblRecentCompetitions.Location = New System.Drawing.Point(20, 93)
        Me.lblRecentCompetitions.Name = "lblRecentCompetitions"
        Me.lblRecentCompetitions.Size = New System.Drawing.Size(104, 13)
        Me.lblRecentCompetitions.TabIndex = 11
        Me.lblRecentCompetitions.Text = "Recent competitions"
        '
        'lstRcomps
        '
        Me.lstRcomps.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstRcomps.FormattingEnabled = True
        Me.lstRcomps.HorizontalScrollbar = True
        Me.lstRcomps.Location = New System.Drawing.Point(45, 119)
        Me.lstRcomps.MinimumSize = New System.Drawing.Size(379, 56)
        Me.lstRcomps.Name = "lstRcomps"
        Me.lstRcomps.Size = New System.Drawing.Size(533, 108)
        Me.lstRcomps.TabIndex = 12
        '
        'lblHelpPagesFontFamily
        '
        Me.lblHelpPagesFontFamily.AutoSize = True
        Me.lblHelpPagesFontFamily.Location = New System.Drawing.Point(18, 53)
        Me.lblHelpPagesFontFamily.Name = "lblHelpPagesFontFamily"
        Me.lblHelpPagesFontFamily.Size = New System.Drawing.Size(82, 13)
        Me.lblHelpPagesFontFamily.TabIndex = 5
        Me.lblHelpPagesFontFamily.Text = "Help pages font"
        '
        'cmdBURestore
        '
        Me.cmdBURestore.Location = New System.Drawing.Point(203, 247)
        Me.cmdBURestore.Name = "cmdBURestore"
        Me.cmdBURestore.Size = New System.Drawing.Size(26, 23)
        Me.cmdBURestore.TabIndex = 16
        Me.cmdBURestore.UseVisualStyleBackColor = True
        '
        'lblBURestore
        '
        Me.lblBURestore.AutoSize = True
        Me.lblBURestore.Location = New System.Drawing.Point(17, 252)
        Me.lblBURestore.Name = "lblBURestore"
        Me.lblBURestore.Size = New System.Drawing.Size(182, 13)
        Me.lblBURestore.TabIndex = 15
        Me.lblBURestore.Text = "Backup, restore or copy your settings"
        '
        'chkFTPMonitor
        '
        Me.chkFTPMonitor.AutoSize = True
        Me.chkFTPMonitor.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFTPMonitor.Location = New System.Drawing.Point(363, 16)
        Me.chkFTPMonitor.Name = "chkFTPMonitor"
        Me.chkFTPMonitor.Size = New System.Drawing.Size(83, 17)
        Me.chkFTPMonitor.TabIndex = 3
        Me.chkFTPMonitor.Text = "FTP monitor"
        Me.chkFTPMonitor.UseVisualStyleBackColor = True
        '
        'tpClubFTP
        '
        Me.tpClubFTP.Controls.Add(Me.lblClubSettings)
        Me.tpClubFTP.Controls.Add(Me.pnlClubSettings)
        Me.tpClubFTP.Location = New System.Drawing.Point(4, 22)
        Me.tpClubFTP.Name = "tpClubFTP"
        Me.tpClubFTP.Padding = New System.Windows.Forms.Padding(3)
        Me.tpClubFTP.Size = New System.Drawing.Size(691, 297)
        Me.tpClubFTP.TabIndex = 5
        Me.tpClubFTP.Text = "Club FTP settings"
        Me.tpClubFTP.UseVisualStyleBackColor = True
        '
        'lblClubSettings
        '
        Me.lblClubSettings.AutoSize = True
        Me.lblClubSettings.ForeColor = System.Drawing.Color.Red
        Me.lblClubSettings.Location = New System.Drawing.Point(165, 181)
        Me.lblClubSettings.Name = "lblClubSettings"
        Me.lblClubSettings.Size = New System.Drawing.Size(336, 13)
        Me.lblClubSettings.TabIndex = 12
        Me.lblClubSettings.Text = "You need to create a competition before you can set the web options."
        Me.lblClubSettings.Visible = False
        '
        'pnlClubSettings
        '
        Me.pnlClubSettings.Controls.Add(Me.cmdClubFTPTest)
        Me.pnlClubSettings.Controls.Add(Me.grpClubFTP)
        Me.pnlClubSettings.Location = New System.Drawing.Point(13, 11)
        Me.pnlClubSettings.Name = "pnlClubSettings"
        Me.pnlClubSettings.Size = New System.Drawing.Size(646, 148)
        Me.pnlClubSettings.TabIndex = 2
        '
        'cmdClubFTPTest
        '
        Me.cmdClubFTPTest.Location = New System.Drawing.Point(533, 109)
        Me.cmdClubFTPTest.Name = "cmdClubFTPTest"
        Me.cmdClubFTPTest.Size = New System.Drawing.Size(75, 23)
        Me.cmdClubFTPTest.TabIndex = 1
        Me.cmdClubFTPTest.Text = "Test"
        Me.cmdClubFTPTest.UseVisualStyleBackColor = True
        '
        'grpClubFTP
        '
        Me.grpClubFTP.Controls.Add(Me.txtClubFTPpassword)
        Me.grpClubFTP.Controls.Add(Me.lblClubFTPpassword)
        Me.grpClubFTP.Controls.Add(Me.txtClubFTPuser)
        Me.grpClubFTP.Controls.Add(Me.lblClubFTPuser)
        Me.grpClubFTP.Controls.Add(Me.txtClubFTPaddress)
        Me.grpClubFTP.Controls.Add(Me.lblClubFTPaddress)
        Me.grpClubFTP.Location = New System.Drawing.Point(9, 6)
        Me.grpClubFTP.Name = "grpClubFTP"
        Me.grpClubFTP.Size = New System.Drawing.Size(599, 88)
        Me.grpClubFTP.TabIndex = 0
        Me.grpClubFTP.TabStop = False
        Me.grpClubFTP.Text = "For the club website"
        '
        'txtClubFTPpassword
        '
        Me.txtClubFTPpassword.Location = New System.Drawing.Point(452, 54)
        Me.txtClubFTPpassword.Name = "txtClubFTPpassword"
        Me.txtClubFTPpassword.Size = New System.Drawing.Size(139, 20)
        Me.txtClubFTPpassword.TabIndex = 5
        '
        'lblClubFTPpassword
        '
        Me.lblClubFTPpassword.AutoSize = True
        Me.lblClubFTPpassword.Location = New System.Drawing.Point(393, 57)
        Me.lblClubFTPpassword.Name = "lblClubFTPpassword"
        Me.lblClubFTPpassword.Size = New System.Drawing.Size(53, 13)
        Me.lblClubFTPpassword.TabIndex = 4
        Me.lblClubFTPpassword.Text = "Password"
        '
        'txtClubFTPuser
        '
        Me.txtClubFTPuser.Location = New System.Drawing.Point(88, 54)
        Me.txtClubFTPuser.Name = "txtClubFTPuser"
        Me.txtClubFTPuser.Size = New System.Drawing.Size(299, 20)
        Me.txtClubFTPuser.TabIndex = 3
        '
        'lblClubFTPuser
        '
        Me.lblClubFTPuser.AutoSize = True
        Me.lblClubFTPuser.Location = New System.Drawing.Point(4, 57)
        Me.lblClubFTPuser.Name = "lblClubFTPuser"
        Me.lblClubFTPuser.Size = New System.Drawing.Size(58, 13)
        Me.lblClubFTPuser.TabIndex = 2
        Me.lblClubFTPuser.Text = "User name"
        '
        'txtClubFTPaddress
        '
        Me.txtClubFTPaddress.Location = New System.Drawing.Point(88, 21)
        Me.txtClubFTPaddress.Name = "txtClubFTPaddress"
        Me.txtClubFTPaddress.Size = New System.Drawing.Size(502, 20)
        Me.txtClubFTPaddress.TabIndex = 1
        '
        'lblClubFTPaddress
        '
        Me.lblClubFTPaddress.AutoSize = True
        Me.lblClubFTPaddress.Location = New System.Drawing.Point(4, 23)
        Me.lblClubFTPaddress.Name = "lblClubFTPaddress"
        Me.lblClubFTPaddress.Size = New System.Drawing.Size(67, 13)
        Me.lblClubFTPaddress.TabIndex = 0
        Me.lblClubFTPaddress.Text = "FTP address"
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus.Location = New System.Drawing.Point(190, 353)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(355, 18)
        Me.lblStatus.TabIndex = 4
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pgrBar
        '
        Me.pgrBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pgrBar.Location = New System.Drawing.Point(193, 351)
        Me.pgrBar.Name = "pgrBar"
        Me.pgrBar.Size = New System.Drawing.Size(355, 23)
        Me.pgrBar.TabIndex = 3
        Me.pgrBar.Visible = False
        '
        'lnkShowAbout
        '
        Me.lnkShowAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkShowAbout.AutoSize = True
        Me.lnkShowAbout.Location = New System.Drawing.Point(99, 356)
        Me.lnkShowAbout.Name = "lnkShowAbout"
        Me.lnkShowAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkShowAbout.TabIndex = 2
        Me.lnkShowAbout.TabStop = True
        Me.lnkShowAbout.Text = "About this page"
        '
        'chkHomeFirst
        '
        Me.chkHomeFirst.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHomeFirst.Location = New System.Drawing.Point(0, 3)
        Me.chkHomeFirst.Name = "chkHomeFirst"
        Me.chkHomeFirst.Size = New System.Drawing.Size(139, 17)
        Me.chkHomeFirst.TabIndex = 7
        Me.chkHomeFirst.Text = "Show home country first"
        Me.chkHomeFirst.UseVisualStyleBackColor = True
        '
        'chkRegions
        '
        Me.chkRegions.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRegions.Location = New System.Drawing.Point(154, 3)
        Me.chkRegions.Name = "chkRegions"
        Me.chkRegions.Size = New System.Drawing.Size(133, 17)
        Me.chkRegions.TabIndex = 8
        Me.chkRegions.Text = "Show UK as regions"
        Me.chkRegions.UseVisualStyleBackColor = True
        '
        'frmUpdateOptionsBase
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(722, 386)
        Me.Controls.Add(Me.lnkShowAbout)
        Me.Controls.Add(Me.pgrBar)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.tabOptions)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateOptionsBase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmUpdateOptions"
        Me.tabOptions.ResumeLayout(False)
        Me.tpEmail.ResumeLayout(False)
        Me.tpEmail.PerformLayout()
        Me.tpAdvanced.ResumeLayout(False)
        Me.tpAdvanced.PerformLayout()
        Me.pnlRecycle.ResumeLayout(False)
        Me.pnlRecycle.PerformLayout()
        Me.tpGeneral.ResumeLayout(False)
        Me.tpGeneral.PerformLayout()
        Me.tpClubFTP.ResumeLayout(False)
        Me.tpClubFTP.PerformLayout()
        Me.pnlClubSettings.ResumeLayout(False)
        Me.grpClubFTP.ResumeLayout(False)
        Me.grpClubFTP.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkCheckForUpdates As CheckBox
    Friend WithEvents cmdCheckVersion As Button
    Friend WithEvents cmdApply As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents chkHidePasswords As CheckBox
    Friend WithEvents chkDebug As CheckBox
    Friend WithEvents tabOptions As TabControl
    Friend WithEvents tpGeneral As TabPage
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents chkFTPMonitor As CheckBox
    Friend WithEvents lblStatus As Label
    Friend WithEvents pgrBar As ProgressBar
    Friend WithEvents lnkShowAbout As LinkLabel
    Friend WithEvents cmdBURestore As Button
    Friend WithEvents lblBURestore As Label
    Friend WithEvents lblHelpPagesFontFamily As Label
    Friend WithEvents tpClubFTP As TabPage
    Friend WithEvents lblRecentCompetitions As Label
    Friend WithEvents lstRcomps As ListBox
    Friend WithEvents cmdClubFTPTest As Button
    Friend WithEvents grpClubFTP As GroupBox
    Friend WithEvents txtClubFTPpassword As TextBox
    Friend WithEvents lblClubFTPpassword As Label
    Friend WithEvents txtClubFTPuser As TextBox
    Friend WithEvents lblClubFTPuser As Label
    Friend WithEvents txtClubFTPaddress As TextBox
    Friend WithEvents lblClubFTPaddress As Label
    Friend WithEvents Clear As Button
    Friend WithEvents cmdRemove As Button
    Friend WithEvents tpAdvanced As TabPage
    Friend WithEvents cmdOpenDB As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdOpenImages As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents cmdOpenComp As Button
    Friend WithEvents lblOpenComp As Label
    Friend WithEvents cmdOpenSettings As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents lblSettings As Label
    Friend WithEvents cmdSettings As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents cmdReset As Button
    Friend WithEvents lblReset As Label
    Friend WithEvents lblReportFontSample As Label
    Friend WithEvents cmdReportFont As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents lblHelpFontSample As Label
    Friend WithEvents cmdHelpFont As Button
    Friend WithEvents lblClubSettings As Label
    Friend WithEvents pnlClubSettings As Panel
    Friend WithEvents chkUseOffice As CheckBox
    Friend WithEvents chkShowWelcome As CheckBox
    Friend WithEvents pnlRecycle As Panel
    Friend WithEvents btnRecycleDeletedFiles As RadioButton
    Friend WithEvents btnRemoveDeletedFiles As RadioButton
    Friend WithEvents chkHomeFirst As CheckBox
    Friend WithEvents chkRegions As CheckBox
    Friend WithEvents tpEmail As TabPage
    Friend WithEvents chkEmailShowAccepted As CheckBox
    Friend WithEvents chkEmailResultsImages As CheckBox
    Friend WithEvents chkEmailAckImages As CheckBox
    Friend WithEvents chkEmailUseEnglish As CheckBox
    Friend WithEvents chkAcknowledge As CheckBox
    Friend WithEvents cmdTestEmail As Button
    Friend WithEvents txtAdditionalEmail As TextBox
    Friend WithEvents lblAdditionalEmail As Label
    Friend WithEvents txtQueryEmail As TextBox
    Friend WithEvents lblQueries As Label
    Friend WithEvents cboRemoveDB As ComboBox
    Friend WithEvents lblDeleteDB As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtTimeout As TextBox
    Friend WithEvents chkLogAll As CheckBox
    Friend WithEvents txtLogRetireAt As TextBox
    Friend WithEvents lblKeep As Label
    Friend WithEvents cmdLogOpen As Button
    Friend WithEvents cmdLogBrowse As Button
    Friend WithEvents txtEmailLog As TextBox
    Friend WithEvents lblEmailLog As Label
    Friend WithEvents lblHTML As Label
    Friend WithEvents cmdHTML As Button
    Friend WithEvents lblHTMLlit As Label
    Friend WithEvents chkShowRank As CheckBox
    Friend WithEvents lblChangeDB As Label
    Friend WithEvents cmdChangeDB As Button
End Class

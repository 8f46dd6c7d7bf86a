Partial Class frmUpdateCompetition
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        txtJudge = New TextBox()
        btnInterClub = New RadioButton()
        colClasses = New DataGridViewTextBoxColumn()
        lblJudge = New Label()
        cmdMediumDelete = New Button()
        lblType = New Label()
        cmdMediumUpdate = New Button()
        btnMembers = New RadioButton()
        colMedium = New DataGridViewTextBoxColumn()
        txtMaxEntries = New TextBox()
        txtMaxClasses = New TextBox()
        txtResY = New TextBox()
        lblProjectorRes = New Label()
        dgvMedia = New DataGridView()
        lblByLit = New Label()
        lblPixelsLit = New Label()
        pbDown = New PictureBox()
        pnlArrows = New Panel()
        pbUp = New PictureBox()
        cmdBrowseImageFolder = New Button()
        lblImageFolder = New Label()
        lblImageFolderLit = New Label()
        lblMedia = New Label()
        cmdMediumAdd = New Button()
        lnkAboutThisPage = New LinkLabel()
        cmdCancel = New Button()
        cmdApply = New Button()
        lblMaxEntries = New Label()
        chkRecordClub = New CheckBox()
        pnlCompetition = New Panel()
        pnlInterclub = New Panel()
        cmdMore = New Button()
        lblMore = New Label()
        btnOpen = New RadioButton()
        txtResX = New TextBox()
        ToolTip = New ToolTip(components)
        txtAddress = New TextBox()
        lblAddress = New Label()
        cboCountry = New ComboBox()
        lblCountry = New Label()
        txtOrganiser = New TextBox()
        lblOrganiser = New Label()
        cmdChangeDescription = New Button()
        lblDescription = New Label()
        lblDescLit = New Label()
        cmdBrowseLogo = New Button()
        lblLogoLit = New Label()
        pnlCommands = New Panel()
        cmdSummary = New Button()
        lblLogo = New Label()
        cboTimeZone = New ComboBox()
        lblTimeZone = New Label()
        lblMaxClasses = New Label()
        tcSettings = New TabControl()
        tpPhotex = New TabPage()
        pnlExhibition = New Panel()
        chkJudgeViaWeb = New CheckBox()
        btnSeqClass = New RadioButton()
        btnSeqMedium = New RadioButton()
        btnSeqComp = New RadioButton()
        chkIsFIAP = New CheckBox()
        chkIsPSA = New CheckBox()
        pnlPart2 = New Panel()
        lblCompName = New Label()
        cmdRename = New Button()
        txtTitle = New TextBox()
        lblTitle = New Label()
        calClose = New DateTimePicker()
        lblCompDate = New Label()
        calComp = New DateTimePicker()
        lblEntriesClose = New Label()
        tpFees = New TabPage()
        cmdCheckFees = New Button()
        lblHomeCountry = New Label()
        cmdClearFees = New Button()
        lnkCalcAgeDiscount = New LinkLabel()
        pnlCCY = New Panel()
        txtCCYc3 = New TextBox()
        txtCCYs3 = New TextBox()
        txtCCYc2 = New TextBox()
        txtCCYs1 = New TextBox()
        txtCCYs2 = New TextBox()
        txtCCYc1 = New TextBox()
        lblSep = New Label()
        lblSupplement = New Label()
        txtSupCCY3 = New TextBox()
        txtSupCCY2 = New TextBox()
        txtSupCCY1 = New TextBox()
        Label30 = New Label()
        cmdUpdatePay = New Button()
        chkPayByCC = New CheckBox()
        chkPayByPayPal = New CheckBox()
        chkPayByCash = New CheckBox()
        chkPayByOther = New CheckBox()
        Panel32 = New Panel()
        Label11 = New Label()
        lblFeeHomeCCY3 = New Label()
        lblFeeHomeCCY2 = New Label()
        lblFeeHomeCCY1 = New Label()
        Panel42 = New Panel()
        Panel43 = New Panel()
        txtAddCCY3 = New TextBox()
        txtFirstCCY3 = New TextBox()
        lblFeeAllCCY3 = New Label()
        Panel44 = New Panel()
        txtAddCCY2 = New TextBox()
        txtFirstCCY2 = New TextBox()
        lblFeeAllCCY2 = New Label()
        Panel45 = New Panel()
        txtAddCCY1 = New TextBox()
        txtFirstCCY1 = New TextBox()
        lblFeeAllCCY1 = New Label()
        Panel46 = New Panel()
        Label26 = New Label()
        Label22 = New Label()
        Label21 = New Label()
        btnFeeBasisEntry = New RadioButton()
        btnFeeBasisClass = New RadioButton()
        Label27 = New Label()
        Label29 = New Label()
        txtAgeDiscount = New TextBox()
        txtMemberDiscount = New TextBox()
        pnlFees = New Panel()
        pnlGroupURL = New Panel()
        lblGroupCode = New Label()
        lblGroup = New Label()
        cmdGroupDiscount = New Button()
        Label31 = New Label()
        Panel27 = New Panel()
        Panel28 = New Panel()
        txtOff1HomeCCY3 = New TextBox()
        txtOff3HomeCCY3 = New TextBox()
        txtOff2HomeCCY3 = New TextBox()
        Panel29 = New Panel()
        txtOff1HomeCCY2 = New TextBox()
        txtOff3HomeCCY2 = New TextBox()
        txtOff2HomeCCY2 = New TextBox()
        Panel30 = New Panel()
        txtOff2HomeCCY1 = New TextBox()
        txtOff3HomeCCY1 = New TextBox()
        txtOff1HomeCCY1 = New TextBox()
        Panel31 = New Panel()
        Panel7 = New Panel()
        Panel8 = New Panel()
        txtOff1AllCCY3 = New TextBox()
        txtOff3AllCCY3 = New TextBox()
        txtOff2AllCCY3 = New TextBox()
        Panel9 = New Panel()
        txtOff1AllCCY2 = New TextBox()
        txtOff3AllCCY2 = New TextBox()
        txtOff2AllCCY2 = New TextBox()
        Panel10 = New Panel()
        txtOff2AllCCY1 = New TextBox()
        txtOff3AllCCY1 = New TextBox()
        txtOff1AllCCY1 = New TextBox()
        Panel11 = New Panel()
        Label15 = New Label()
        Label14 = New Label()
        Label13 = New Label()
        Panel47 = New Panel()
        Panel48 = New Panel()
        txtMinCCY3 = New TextBox()
        txtMaxCCY3 = New TextBox()
        Panel49 = New Panel()
        txtMinCCY2 = New TextBox()
        txtMaxCCY2 = New TextBox()
        Panel50 = New Panel()
        txtMaxCCY1 = New TextBox()
        txtMinCCY1 = New TextBox()
        Panel51 = New Panel()
        lblFee2 = New Label()
        Label28 = New Label()
        lnkCalcMemberDiscount = New LinkLabel()
        pnlPrints = New Panel()
        Panel37 = New Panel()
        Panel38 = New Panel()
        txtAllPHomeCCY3 = New TextBox()
        txtOnePHomeCCY3 = New TextBox()
        Panel39 = New Panel()
        txtAllPHomeCCY2 = New TextBox()
        txtOnePHomeCCY2 = New TextBox()
        Panel40 = New Panel()
        txtOnePHomeCCY1 = New TextBox()
        txtAllPHomeCCY1 = New TextBox()
        Panel41 = New Panel()
        Panel17 = New Panel()
        Panel18 = New Panel()
        txtAllPAllCCY3 = New TextBox()
        txtOnePAllCCY3 = New TextBox()
        Panel19 = New Panel()
        txtAllPAllCCY2 = New TextBox()
        txtOnePAllCCY2 = New TextBox()
        Panel20 = New Panel()
        txtOnePAllCCY1 = New TextBox()
        txtAllPAllCCY1 = New TextBox()
        Panel21 = New Panel()
        Label9 = New Label()
        Label8 = New Label()
        lblFee1 = New Label()
        lblOffer3Text = New Label()
        cmdChangeOffer3 = New Button()
        Label5 = New Label()
        lblOffer2Text = New Label()
        lblOffer1Text = New Label()
        cmdChangeOffer1 = New Button()
        Label1 = New Label()
        Label4 = New Label()
        lblOffers = New Label()
        Label2 = New Label()
        cmdChangeOffer2 = New Button()
        Label10 = New Label()
        tpWeb = New TabPage()
        lblStatus = New Label()
        Panel3 = New Panel()
        lblPCSEntryURL = New Label()
        lblWebEntryURL = New Label()
        cmdBackupFolder = New Button()
        txtDownloadBackup = New TextBox()
        lblDownloadBackup = New Label()
        cmdWebFTPTest = New Button()
        Panel2 = New Panel()
        chkWebJudging = New CheckBox()
        pnlCountry = New Panel()
        chkRegions = New CheckBox()
        chkHomeFirst = New CheckBox()
        txtAtEnd = New TextBox()
        pnlOversize = New Panel()
        btnOversizeReject = New RadioButton()
        btnOversizeAsk = New RadioButton()
        btnOversizeIgnore = New RadioButton()
        txtMaxTitleChars = New TextBox()
        cboHonours = New ComboBox()
        lblMaxTitleChars = New Label()
        lblHonours = New Label()
        lblAskEnd = New Label()
        Panel1 = New Panel()
        txtQueryEmail = New TextBox()
        lblWebEmail = New Label()
        lblEmail = New Label()
        cboTheme = New ComboBox()
        cmdUpdateCSS = New Button()
        lblUpdateCSS = New Label()
        lblTheme = New Label()
        chkResizePage = New CheckBox()
        tpWebOpts = New TabPage()
        Label3 = New Label()
        pnlOpts = New Panel()
        Panel4 = New Panel()
        btnPwdOptional = New RadioButton()
        btnPwdYes = New RadioButton()
        btnPwdNone = New RadioButton()
        lblPasswords = New Label()
        chkRetain = New CheckBox()
        chkTidyTitles = New CheckBox()
        chkComply = New CheckBox()
        chkClubListOnly = New CheckBox()
        chkPrintHold = New CheckBox()
        btnAskIfMember = New RadioButton()
        btnTreatAsMember = New RadioButton()
        btnAskMembershipNo = New RadioButton()
        btnAutoDetectMember = New RadioButton()
        chkPrintReturn = New CheckBox()
        chkUseWebMenu = New CheckBox()
        txtAge = New TextBox()
        chkAskAge = New CheckBox()
        chkAskClub = New CheckBox()
        chkAskAddress = New CheckBox()
        tpStatus = New TabPage()
        pnlStatusURL = New Panel()
        cmdStatusReset = New Button()
        cmdStatusURLCopy = New Button()
        lblTest = New Label()
        lblStatusPage = New Label()
        cmdStatusFTPTest = New Button()
        chkStatusPage = New CheckBox()
        pnlScroller = New Panel()
        Label6 = New Label()
        cmdEBFees = New Button()
        CType(dgvMedia, ComponentModel.ISupportInitialize).BeginInit()
        CType(pbDown, ComponentModel.ISupportInitialize).BeginInit()
        pnlArrows.SuspendLayout()
        CType(pbUp, ComponentModel.ISupportInitialize).BeginInit()
        pnlCompetition.SuspendLayout()
        pnlInterclub.SuspendLayout()
        pnlCommands.SuspendLayout()
        tcSettings.SuspendLayout()
        tpPhotex.SuspendLayout()
        pnlExhibition.SuspendLayout()
        pnlPart2.SuspendLayout()
        tpFees.SuspendLayout()
        pnlCCY.SuspendLayout()
        Panel32.SuspendLayout()
        Panel42.SuspendLayout()
        Panel43.SuspendLayout()
        Panel44.SuspendLayout()
        Panel45.SuspendLayout()
        pnlFees.SuspendLayout()
        pnlGroupURL.SuspendLayout()
        Panel27.SuspendLayout()
        Panel28.SuspendLayout()
        Panel29.SuspendLayout()
        Panel30.SuspendLayout()
        Panel7.SuspendLayout()
        Panel8.SuspendLayout()
        Panel9.SuspendLayout()
        Panel10.SuspendLayout()
        Panel47.SuspendLayout()
        Panel48.SuspendLayout()
        Panel49.SuspendLayout()
        Panel50.SuspendLayout()
        pnlPrints.SuspendLayout()
        Panel37.SuspendLayout()
        Panel38.SuspendLayout()
        Panel39.SuspendLayout()
        Panel40.SuspendLayout()
        Panel17.SuspendLayout()
        Panel18.SuspendLayout()
        Panel19.SuspendLayout()
        Panel20.SuspendLayout()
        tpWeb.SuspendLayout()
        Panel3.SuspendLayout()
        Panel2.SuspendLayout()
        pnlCountry.SuspendLayout()
        pnlOversize.SuspendLayout()
        Panel1.SuspendLayout()
        tpWebOpts.SuspendLayout()
        pnlOpts.SuspendLayout()
        Panel4.SuspendLayout()
        tpStatus.SuspendLayout()
        pnlStatusURL.SuspendLayout()
        pnlScroller.SuspendLayout()
        SuspendLayout()
        ' txtJudge
        txtJudge.Location = New Point(138, 7)
        txtJudge.Name = "txtJudge"
        txtJudge.Size = New Size(502, 20)
        txtJudge.TabIndex = 1
        ' btnInterClub
        btnInterClub.AutoSize = True
        btnInterClub.CheckAlign = ContentAlignment.MiddleRight
        btnInterClub.Location = New Point(220, 36)
        btnInterClub.Name = "btnInterClub"
        btnInterClub.Size = New Size(75, 17)
        btnInterClub.TabIndex = 4
        btnInterClub.TabStop = True
        btnInterClub.Text = "inter-group"
        btnInterClub.UseVisualStyleBackColor = True
        ' colClasses
        colClasses.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        colClasses.HeaderText = "Classes"
        colClasses.Name = "colClasses"
        colClasses.ReadOnly = True
        ' lblJudge
        lblJudge.AutoSize = True
        lblJudge.Location = New Point(10, 10)
        lblJudge.Name = "lblJudge"
        lblJudge.Size = New Size(36, 13)
        lblJudge.TabIndex = 0
        lblJudge.Text = "Judge"
        ' cmdMediumDelete
        cmdMediumDelete.Location = New Point(565, 112)
        cmdMediumDelete.Name = "cmdMediumDelete"
        cmdMediumDelete.Size = New Size(75, 23)
        cmdMediumDelete.TabIndex = 8
        cmdMediumDelete.Text = "Delete"
        cmdMediumDelete.UseVisualStyleBackColor = True
        ' lblType
        lblType.AutoSize = True
        lblType.Location = New Point(10, 38)
        lblType.Name = "lblType"
        lblType.Size = New Size(100, 13)
        lblType.TabIndex = 2
        lblType.Text = "Is this competition..."
        ' cmdMediumUpdate
        cmdMediumUpdate.Location = New Point(565, 83)
        cmdMediumUpdate.Name = "cmdMediumUpdate"
        cmdMediumUpdate.Size = New Size(75, 23)
        cmdMediumUpdate.TabIndex = 7
        cmdMediumUpdate.Text = "Update"
        cmdMediumUpdate.UseVisualStyleBackColor = True
        ' btnMembers
        btnMembers.AutoSize = True
        btnMembers.CheckAlign = ContentAlignment.MiddleRight
        btnMembers.Location = New Point(109, 36)
        btnMembers.Name = "btnMembers"
        btnMembers.Size = New Size(104, 17)
        btnMembers.TabIndex = 3
        btnMembers.TabStop = True
        btnMembers.Text = "for members only"
        btnMembers.UseVisualStyleBackColor = True
        ' colMedium
        colMedium.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        colMedium.HeaderText = "Medium"
        colMedium.Name = "colMedium"
        colMedium.ReadOnly = True
        colMedium.Width = 69
        ' txtMaxEntries
        txtMaxEntries.Location = New Point(621, 146)
        txtMaxEntries.Name = "txtMaxEntries"
        txtMaxEntries.Size = New Size(24, 20)
        txtMaxEntries.TabIndex = 20
        txtMaxEntries.TextAlign = HorizontalAlignment.Right
        ' txtMaxClasses
        txtMaxClasses.Location = New Point(449, 146)
        txtMaxClasses.Name = "txtMaxClasses"
        txtMaxClasses.Size = New Size(24, 20)
        txtMaxClasses.TabIndex = 18
        txtMaxClasses.TextAlign = HorizontalAlignment.Right
        ' txtResY
        txtResY.Location = New Point(209, 148)
        txtResY.Name = "txtResY"
        txtResY.Size = New Size(38, 20)
        txtResY.TabIndex = 14
        txtResY.TextAlign = HorizontalAlignment.Right
        ' lblProjectorRes
        lblProjectorRes.AutoSize = True
        lblProjectorRes.ForeColor = Color.Blue
        lblProjectorRes.Location = New Point(15, 149)
        lblProjectorRes.Name = "lblProjectorRes"
        lblProjectorRes.Size = New Size(106, 13)
        lblProjectorRes.TabIndex = 11
        lblProjectorRes.Text = "Maximum dimensions"
        ' dgvMedia
        dgvMedia.AllowUserToAddRows = False
        dgvMedia.AllowUserToDeleteRows = False
        dgvMedia.AllowUserToResizeRows = False
        dgvMedia.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        dgvMedia.BackgroundColor = SystemColors.Control
        dgvMedia.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dgvMedia.Columns.AddRange(New DataGridViewColumn() {colMedium, colClasses})
        dgvMedia.Location = New Point(138, 57)
        dgvMedia.MinimumSize = New Size(388, 78)
        dgvMedia.MultiSelect = False
        dgvMedia.Name = "dgvMedia"
        dgvMedia.ReadOnly = True
        dgvMedia.RowHeadersVisible = False
        dgvMedia.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvMedia.Size = New Size(388, 159)
        dgvMedia.TabIndex = 4
        ' lblByLit
        lblByLit.Location = New Point(187, 149)
        lblByLit.Name = "lblByLit"
        lblByLit.Size = New Size(20, 17)
        lblByLit.TabIndex = 13
        lblByLit.Text = "by"
        lblByLit.TextAlign = ContentAlignment.TopCenter
        ' lblPixelsLit
        lblPixelsLit.AutoSize = True
        lblPixelsLit.Location = New Point(253, 149)
        lblPixelsLit.Name = "lblPixelsLit"
        lblPixelsLit.Size = New Size(33, 13)
        lblPixelsLit.TabIndex = 15
        lblPixelsLit.Text = "pixels"
        ' pbDown
        pbDown.Image = My.Resources.Resources.DownArrow
        pbDown.Location = New Point(0, 35)
        pbDown.Name = "pbDown"
        pbDown.Size = New Size(17, 17)
        pbDown.TabIndex = 14
        pbDown.TabStop = False
        ' pnlArrows
        pnlArrows.Controls.Add(pbDown)
        pnlArrows.Controls.Add(pbUp)
        pnlArrows.Enabled = False
        pnlArrows.Location = New Point(535, 83)
        pnlArrows.Name = "pnlArrows"
        pnlArrows.Size = New Size(17, 52)
        pnlArrows.TabIndex = 6
        ' pbUp
        pbUp.Image = My.Resources.Resources.UpArrow
        pbUp.InitialImage = Nothing
        pbUp.Location = New Point(0, 0)
        pbUp.Name = "pbUp"
        pbUp.Size = New Size(17, 17)
        pbUp.TabIndex = 14
        pbUp.TabStop = False
        ' cmdBrowseImageFolder
        cmdBrowseImageFolder.Location = New Point(565, 2)
        cmdBrowseImageFolder.Name = "cmdBrowseImageFolder"
        cmdBrowseImageFolder.Size = New Size(75, 23)
        cmdBrowseImageFolder.TabIndex = 2
        cmdBrowseImageFolder.Text = "Browse"
        cmdBrowseImageFolder.UseVisualStyleBackColor = True
        ' lblImageFolder
        lblImageFolder.BackColor = SystemColors.Window
        lblImageFolder.BorderStyle = BorderStyle.FixedSingle
        lblImageFolder.ForeColor = SystemColors.WindowText
        lblImageFolder.Location = New Point(138, 3)
        lblImageFolder.Name = "lblImageFolder"
        lblImageFolder.Size = New Size(408, 20)
        lblImageFolder.TabIndex = 1
        lblImageFolder.TextAlign = ContentAlignment.MiddleLeft
        ' lblImageFolderLit
        lblImageFolderLit.AutoSize = True
        lblImageFolderLit.Location = New Point(10, 9)
        lblImageFolderLit.Name = "lblImageFolderLit"
        lblImageFolderLit.Size = New Size(65, 13)
        lblImageFolderLit.TabIndex = 0
        lblImageFolderLit.Text = "Image folder"
        ' lblMedia
        lblMedia.AutoSize = True
        lblMedia.Location = New Point(10, 59)
        lblMedia.Name = "lblMedia"
        lblMedia.Size = New Size(127, 13)
        lblMedia.TabIndex = 3
        lblMedia.Text = "Media in this competition*"
        ' cmdMediumAdd
        cmdMediumAdd.Location = New Point(565, 55)
        cmdMediumAdd.Name = "cmdMediumAdd"
        cmdMediumAdd.Size = New Size(75, 23)
        cmdMediumAdd.TabIndex = 5
        cmdMediumAdd.Text = "Add"
        cmdMediumAdd.UseVisualStyleBackColor = True
        ' lnkAboutThisPage
        lnkAboutThisPage.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        lnkAboutThisPage.AutoSize = True
        lnkAboutThisPage.Location = New Point(121, 14)
        lnkAboutThisPage.Name = "lnkAboutThisPage"
        lnkAboutThisPage.Size = New Size(81, 13)
        lnkAboutThisPage.TabIndex = 1
        lnkAboutThisPage.TabStop = True
        lnkAboutThisPage.Text = "About this page"
        ' cmdCancel
        cmdCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        cmdCancel.CausesValidation = False
        cmdCancel.DialogResult = DialogResult.Cancel
        cmdCancel.Location = New Point(12, 7)
        cmdCancel.Name = "cmdCancel"
        cmdCancel.Size = New Size(81, 23)
        cmdCancel.TabIndex = 0
        cmdCancel.Text = "Cancel"
        cmdCancel.UseVisualStyleBackColor = True
        ' cmdApply
        cmdApply.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        cmdApply.DialogResult = DialogResult.Cancel
        cmdApply.Location = New Point(582, 7)
        cmdApply.Name = "cmdApply"
        cmdApply.Size = New Size(75, 23)
        cmdApply.TabIndex = 3
        cmdApply.Text = "Apply"
        cmdApply.UseVisualStyleBackColor = True
        ' lblMaxEntries
        lblMaxEntries.AutoSize = True
        lblMaxEntries.Location = New Point(488, 151)
        lblMaxEntries.Name = "lblMaxEntries"
        lblMaxEntries.Size = New Size(128, 13)
        lblMaxEntries.TabIndex = 19
        lblMaxEntries.Text = "Limit entries per entrant to"
        ' chkRecordClub
        chkRecordClub.AutoSize = True
        chkRecordClub.CheckAlign = ContentAlignment.MiddleRight
        chkRecordClub.Location = New Point(361, 37)
        chkRecordClub.Margin = New Padding(0, 0, 3, 3)
        chkRecordClub.Name = "chkRecordClub"
        chkRecordClub.Size = New Size(91, 17)
        chkRecordClub.TabIndex = 6
        chkRecordClub.Text = "- record club?"
        chkRecordClub.UseVisualStyleBackColor = True
        chkRecordClub.Visible = False
        ' pnlCompetition
        pnlCompetition.Controls.Add(pnlInterclub)
        pnlCompetition.Controls.Add(txtJudge)
        pnlCompetition.Controls.Add(btnInterClub)
        pnlCompetition.Controls.Add(lblJudge)
        pnlCompetition.Controls.Add(lblType)
        pnlCompetition.Controls.Add(btnMembers)
        pnlCompetition.Controls.Add(chkRecordClub)
        pnlCompetition.Controls.Add(btnOpen)
        pnlCompetition.Location = New Point(5, 230)
        pnlCompetition.Name = "pnlCompetition"
        pnlCompetition.Size = New Size(650, 60)
        pnlCompetition.TabIndex = 22
        ' pnlInterclub
        pnlInterclub.Controls.Add(cmdMore)
        pnlInterclub.Controls.Add(lblMore)
        pnlInterclub.Location = New Point(507, 32)
        pnlInterclub.Name = "pnlInterclub"
        pnlInterclub.Size = New Size(133, 33)
        pnlInterclub.TabIndex = 7
        pnlInterclub.Visible = False
        ' cmdMore
        cmdMore.Location = New Point(108, 1)
        cmdMore.Name = "cmdMore"
        cmdMore.Size = New Size(23, 23)
        cmdMore.TabIndex = 1
        cmdMore.UseVisualStyleBackColor = True
        ' lblMore
        lblMore.AutoSize = True
        lblMore.Location = New Point(5, 6)
        lblMore.Name = "lblMore"
        lblMore.Size = New Size(104, 13)
        lblMore.TabIndex = 0
        lblMore.Text = "Inter-group options..."
        ' btnOpen
        btnOpen.AutoSize = True
        btnOpen.CheckAlign = ContentAlignment.MiddleRight
        btnOpen.Location = New Point(295, 36)
        btnOpen.Margin = New Padding(3, 3, 0, 0)
        btnOpen.Name = "btnOpen"
        btnOpen.Size = New Size(61, 17)
        btnOpen.TabIndex = 5
        btnOpen.TabStop = True
        btnOpen.Text = "or open"
        btnOpen.UseVisualStyleBackColor = True
        ' txtResX
        txtResX.Location = New Point(143, 148)
        txtResX.Name = "txtResX"
        txtResX.Size = New Size(39, 20)
        txtResX.TabIndex = 12
        txtResX.TextAlign = HorizontalAlignment.Right
        ' ToolTip
        ToolTip.ShowAlways = True
        ' txtAddress
        txtAddress.Location = New Point(143, 123)
        txtAddress.Multiline = True
        txtAddress.Name = "txtAddress"
        txtAddress.Size = New Size(408, 75)
        txtAddress.TabIndex = 10
        txtAddress.Text = "Line1" & vbCrLf & "Line2" & vbCrLf & "Line3" & vbCrLf & "Line4" & vbCrLf & "Line 5"
        ' lblAddress
        lblAddress.AutoSize = True
        lblAddress.Location = New Point(12, 126)
        lblAddress.Name = "lblAddress"
        lblAddress.Size = New Size(88, 13)
        lblAddress.TabIndex = 9
        lblAddress.Text = "Address for prints"
        ' cboCountry
        cboCountry.FormattingEnabled = True
        cboCountry.Location = New Point(143, 206)
        cboCountry.Name = "cboCountry"
        cboCountry.Size = New Size(174, 21)
        cboCountry.TabIndex = 12
        ' lblCountry
        lblCountry.AutoSize = True
        lblCountry.Location = New Point(12, 209)
        lblCountry.Name = "lblCountry"
        lblCountry.Size = New Size(43, 13)
        lblCountry.TabIndex = 11
        lblCountry.Text = "Country"
        ' txtOrganiser
        txtOrganiser.Location = New Point(143, 35)
        txtOrganiser.Name = "txtOrganiser"
        txtOrganiser.Size = New Size(408, 20)
        txtOrganiser.TabIndex = 4
        ' lblOrganiser
        lblOrganiser.AutoSize = True
        lblOrganiser.ForeColor = Color.Blue
        lblOrganiser.Location = New Point(12, 38)
        lblOrganiser.Name = "lblOrganiser"
        lblOrganiser.Size = New Size(88, 13)
        lblOrganiser.TabIndex = 3
        lblOrganiser.Text = "Organiser's name"
        ' cmdChangeDescription
        cmdChangeDescription.Location = New Point(579, 1)
        cmdChangeDescription.Name = "cmdChangeDescription"
        cmdChangeDescription.Size = New Size(75, 23)
        cmdChangeDescription.TabIndex = 2
        cmdChangeDescription.Text = "Change"
        cmdChangeDescription.UseVisualStyleBackColor = True
        ' lblDescription
        lblDescription.BackColor = SystemColors.Window
        lblDescription.BorderStyle = BorderStyle.FixedSingle
        lblDescription.ForeColor = SystemColors.WindowText
        lblDescription.Location = New Point(143, 2)
        lblDescription.Name = "lblDescription"
        lblDescription.Size = New Size(408, 20)
        lblDescription.TabIndex = 1
        lblDescription.TextAlign = ContentAlignment.MiddleLeft
        ' lblDescLit
        lblDescLit.AutoSize = True
        lblDescLit.Location = New Point(12, 6)
        lblDescLit.Name = "lblDescLit"
        lblDescLit.Size = New Size(111, 13)
        lblDescLit.TabIndex = 0
        lblDescLit.Text = "Web description/rules"
        ' cmdBrowseLogo
        cmdBrowseLogo.Location = New Point(568, 107)
        cmdBrowseLogo.Name = "cmdBrowseLogo"
        cmdBrowseLogo.Size = New Size(75, 23)
        cmdBrowseLogo.TabIndex = 10
        cmdBrowseLogo.Text = "Browse"
        cmdBrowseLogo.UseVisualStyleBackColor = True
        ' lblLogoLit
        lblLogoLit.AutoSize = True
        lblLogoLit.Location = New Point(15, 112)
        lblLogoLit.Name = "lblLogoLit"
        lblLogoLit.Size = New Size(51, 13)
        lblLogoLit.TabIndex = 8
        lblLogoLit.Text = "Club logo"
        ' pnlCommands
        pnlCommands.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        pnlCommands.Controls.Add(cmdSummary)
        pnlCommands.Controls.Add(cmdCancel)
        pnlCommands.Controls.Add(cmdApply)
        pnlCommands.Controls.Add(lnkAboutThisPage)
        pnlCommands.Location = New Point(3, 664)
        pnlCommands.Name = "pnlCommands"
        pnlCommands.Size = New Size(670, 43)
        pnlCommands.TabIndex = 1
        ' cmdSummary
        cmdSummary.Location = New Point(221, 9)
        cmdSummary.Name = "cmdSummary"
        cmdSummary.Size = New Size(93, 23)
        cmdSummary.TabIndex = 2
        cmdSummary.Text = "Award Summary"
        cmdSummary.UseVisualStyleBackColor = True
        ' lblLogo
        lblLogo.BackColor = SystemColors.Window
        lblLogo.BorderStyle = BorderStyle.FixedSingle
        lblLogo.ForeColor = SystemColors.WindowText
        lblLogo.Location = New Point(141, 110)
        lblLogo.Name = "lblLogo"
        lblLogo.Size = New Size(408, 20)
        lblLogo.TabIndex = 9
        lblLogo.TextAlign = ContentAlignment.MiddleLeft
        ' cboTimeZone
        cboTimeZone.DropDownStyle = ComboBoxStyle.DropDownList
        cboTimeZone.FormattingEnabled = True
        cboTimeZone.Location = New Point(143, 242)
        cboTimeZone.Name = "cboTimeZone"
        cboTimeZone.Size = New Size(413, 21)
        cboTimeZone.TabIndex = 14
        ' lblTimeZone
        lblTimeZone.AutoSize = True
        lblTimeZone.Location = New Point(12, 245)
        lblTimeZone.Name = "lblTimeZone"
        lblTimeZone.Size = New Size(55, 13)
        lblTimeZone.TabIndex = 13
        lblTimeZone.Text = "TimeZone"
        ' lblMaxClasses
        lblMaxClasses.AutoSize = True
        lblMaxClasses.Location = New Point(311, 149)
        lblMaxClasses.Name = "lblMaxClasses"
        lblMaxClasses.Size = New Size(132, 13)
        lblMaxClasses.TabIndex = 17
        lblMaxClasses.Text = "Limit classes per entrant to"
        ' tcSettings
        tcSettings.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        tcSettings.Controls.Add(tpPhotex)
        tcSettings.Controls.Add(tpFees)
        tcSettings.Controls.Add(tpWeb)
        tcSettings.Controls.Add(tpWebOpts)
        tcSettings.Controls.Add(tpStatus)
        tcSettings.Location = New Point(5, 4)
        tcSettings.Name = "tcSettings"
        tcSettings.Padding = New Point(3, 3)
        tcSettings.SelectedIndex = 0
        tcSettings.Size = New Size(681, 661)
        tcSettings.TabIndex = 0
        ' tpPhotex
        tpPhotex.AutoScroll = True
        tpPhotex.BackColor = SystemColors.ControlLightLight
        tpPhotex.Controls.Add(pnlExhibition)
        tpPhotex.Controls.Add(pnlPart2)
        tpPhotex.Controls.Add(lblCompName)
        tpPhotex.Controls.Add(cmdRename)
        tpPhotex.Controls.Add(txtTitle)
        tpPhotex.Controls.Add(lblLogo)
        tpPhotex.Controls.Add(txtMaxEntries)
        tpPhotex.Controls.Add(lblTitle)
        tpPhotex.Controls.Add(pnlCompetition)
        tpPhotex.Controls.Add(txtMaxClasses)
        tpPhotex.Controls.Add(cmdBrowseLogo)
        tpPhotex.Controls.Add(lblMaxClasses)
        tpPhotex.Controls.Add(txtResY)
        tpPhotex.Controls.Add(lblLogoLit)
        tpPhotex.Controls.Add(lblProjectorRes)
        tpPhotex.Controls.Add(lblByLit)
        tpPhotex.Controls.Add(lblPixelsLit)
        tpPhotex.Controls.Add(calClose)
        tpPhotex.Controls.Add(lblCompDate)
        tpPhotex.Controls.Add(lblMaxEntries)
        tpPhotex.Controls.Add(calComp)
        tpPhotex.Controls.Add(lblEntriesClose)
        tpPhotex.Controls.Add(txtResX)
        tpPhotex.Location = New Point(4, 22)
        tpPhotex.Name = "tpPhotex"
        tpPhotex.Padding = New Padding(3)
        tpPhotex.Size = New Size(673, 635)
        tpPhotex.TabIndex = 0
        tpPhotex.Text = " PhotEx "
        ' pnlExhibition
        pnlExhibition.Controls.Add(chkJudgeViaWeb)
        pnlExhibition.Controls.Add(btnSeqClass)
        pnlExhibition.Controls.Add(btnSeqMedium)
        pnlExhibition.Controls.Add(btnSeqComp)
        pnlExhibition.Controls.Add(chkIsFIAP)
        pnlExhibition.Controls.Add(chkIsPSA)
        pnlExhibition.Location = New Point(3, 170)
        pnlExhibition.Name = "pnlExhibition"
        pnlExhibition.Size = New Size(651, 59)
        pnlExhibition.TabIndex = 21
        ' chkJudgeViaWeb
        chkJudgeViaWeb.AutoSize = True
        chkJudgeViaWeb.CheckAlign = ContentAlignment.MiddleRight
        chkJudgeViaWeb.Location = New Point(420, 11)
        chkJudgeViaWeb.Margin = New Padding(0, 0, 3, 3)
        chkJudgeViaWeb.Name = "chkJudgeViaWeb"
        chkJudgeViaWeb.Size = New Size(220, 17)
        chkJudgeViaWeb.TabIndex = 5
        chkJudgeViaWeb.Text = "The exhibition will be judged via the Web"
        chkJudgeViaWeb.UseVisualStyleBackColor = True
        ' btnSeqClass
        btnSeqClass.CheckAlign = ContentAlignment.MiddleRight
        btnSeqClass.Location = New Point(380, 30)
        btnSeqClass.Name = "btnSeqClass"
        btnSeqClass.Size = New Size(100, 26)
        btnSeqClass.TabIndex = 4
        btnSeqClass.TabStop = True
        btnSeqClass.Text = "... each class"
        btnSeqClass.UseVisualStyleBackColor = True
        ' btnSeqMedium
        btnSeqMedium.CheckAlign = ContentAlignment.MiddleRight
        btnSeqMedium.Location = New Point(277, 30)
        btnSeqMedium.Name = "btnSeqMedium"
        btnSeqMedium.Size = New Size(100, 26)
        btnSeqMedium.TabIndex = 3
        btnSeqMedium.TabStop = True
        btnSeqMedium.Text = "... each medium"
        btnSeqMedium.UseVisualStyleBackColor = True
        ' btnSeqComp
        btnSeqComp.CheckAlign = ContentAlignment.MiddleRight
        btnSeqComp.Location = New Point(11, 30)
        btnSeqComp.Name = "btnSeqComp"
        btnSeqComp.Size = New Size(259, 26)
        btnSeqComp.TabIndex = 2
        btnSeqComp.TabStop = True
        btnSeqComp.Text = "Make Print IDs unique within    ... the competition"
        btnSeqComp.UseVisualStyleBackColor = True
        ' chkIsFIAP
        chkIsFIAP.AutoSize = True
        chkIsFIAP.CheckAlign = ContentAlignment.MiddleRight
        chkIsFIAP.Location = New Point(11, 11)
        chkIsFIAP.Margin = New Padding(0, 0, 3, 3)
        chkIsFIAP.Name = "chkIsFIAP"
        chkIsFIAP.Size = New Size(205, 17)
        chkIsFIAP.TabIndex = 0
        chkIsFIAP.Text = "This exhibition has...   FIAP patronage"
        chkIsFIAP.UseVisualStyleBackColor = True
        ' chkIsPSA
        chkIsPSA.AutoSize = True
        chkIsPSA.CheckAlign = ContentAlignment.MiddleRight
        chkIsPSA.Location = New Point(222, 11)
        chkIsPSA.Margin = New Padding(0, 0, 3, 3)
        chkIsPSA.Name = "chkIsPSA"
        chkIsPSA.Size = New Size(98, 17)
        chkIsPSA.TabIndex = 1
        chkIsPSA.Text = "PSA patronage"
        chkIsPSA.UseVisualStyleBackColor = True
        ' pnlPart2
        pnlPart2.Controls.Add(pnlArrows)
        pnlPart2.Controls.Add(cmdMediumUpdate)
        pnlPart2.Controls.Add(dgvMedia)
        pnlPart2.Controls.Add(cmdMediumDelete)
        pnlPart2.Controls.Add(cmdBrowseImageFolder)
        pnlPart2.Controls.Add(lblMedia)
        pnlPart2.Controls.Add(cmdMediumAdd)
        pnlPart2.Controls.Add(lblImageFolder)
        pnlPart2.Controls.Add(lblImageFolderLit)
        pnlPart2.Location = New Point(6, 291)
        pnlPart2.Name = "pnlPart2"
        pnlPart2.Size = New Size(650, 338)
        pnlPart2.TabIndex = 0
        ' lblCompName
        lblCompName.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblCompName.Location = New Point(15, 15)
        lblCompName.Name = "lblCompName"
        lblCompName.Size = New Size(542, 18)
        lblCompName.TabIndex = 0
        lblCompName.Text = "Label1"
        lblCompName.TextAlign = ContentAlignment.MiddleCenter
        ' cmdRename
        cmdRename.Location = New Point(568, 13)
        cmdRename.Name = "cmdRename"
        cmdRename.Size = New Size(75, 23)
        cmdRename.TabIndex = 1
        cmdRename.Text = "Rename"
        cmdRename.UseVisualStyleBackColor = True
        ' txtTitle
        txtTitle.ForeColor = SystemColors.WindowText
        txtTitle.Location = New Point(146, 44)
        txtTitle.Name = "txtTitle"
        txtTitle.Size = New Size(497, 20)
        txtTitle.TabIndex = 3
        ' lblTitle
        lblTitle.AutoSize = True
        lblTitle.Location = New Point(15, 47)
        lblTitle.Name = "lblTitle"
        lblTitle.Size = New Size(65, 13)
        lblTitle.TabIndex = 2
        lblTitle.Text = "Optional title"
        ' calClose
        calClose.CustomFormat = "ddd d MMMM yyyy  H:mm"
        calClose.Format = DateTimePickerFormat.Custom
        calClose.Location = New Point(443, 74)
        calClose.Name = "calClose"
        calClose.ShowUpDown = True
        calClose.Size = New Size(200, 20)
        calClose.TabIndex = 7
        ' lblCompDate
        lblCompDate.AutoSize = True
        lblCompDate.ForeColor = Color.Blue
        lblCompDate.Location = New Point(13, 78)
        lblCompDate.Name = "lblCompDate"
        lblCompDate.Size = New Size(86, 13)
        lblCompDate.TabIndex = 4
        lblCompDate.Text = "Competition date"
        ' calComp
        calComp.CustomFormat = "ddd d MMMM yyyyy"
        calComp.Format = DateTimePickerFormat.Custom
        calComp.Location = New Point(144, 74)
        calComp.Name = "calComp"
        calComp.Size = New Size(200, 20)
        calComp.TabIndex = 5
        ' lblEntriesClose
        lblEntriesClose.AutoSize = True
        lblEntriesClose.ForeColor = Color.Blue
        lblEntriesClose.Location = New Point(367, 78)
        lblEntriesClose.Name = "lblEntriesClose"
        lblEntriesClose.Size = New Size(67, 13)
        lblEntriesClose.TabIndex = 6
        lblEntriesClose.Text = "Entries close"
        ' tpFees
        tpFees.AutoScroll = True
        tpFees.Controls.Add(cmdEBFees)
        tpFees.Controls.Add(Label6)
        tpFees.Controls.Add(cmdCheckFees)
        tpFees.Controls.Add(lblHomeCountry)
        tpFees.Controls.Add(cmdClearFees)
        tpFees.Controls.Add(lnkCalcAgeDiscount)
        tpFees.Controls.Add(pnlCCY)
        tpFees.Controls.Add(lblSupplement)
        tpFees.Controls.Add(txtSupCCY3)
        tpFees.Controls.Add(txtSupCCY2)
        tpFees.Controls.Add(txtSupCCY1)
        tpFees.Controls.Add(Label30)
        tpFees.Controls.Add(cmdUpdatePay)
        tpFees.Controls.Add(chkPayByCC)
        tpFees.Controls.Add(chkPayByPayPal)
        tpFees.Controls.Add(chkPayByCash)
        tpFees.Controls.Add(chkPayByOther)
        tpFees.Controls.Add(Panel32)
        tpFees.Controls.Add(Panel42)
        tpFees.Controls.Add(Label22)
        tpFees.Controls.Add(Label21)
        tpFees.Controls.Add(btnFeeBasisEntry)
        tpFees.Controls.Add(btnFeeBasisClass)
        tpFees.Controls.Add(Label27)
        tpFees.Controls.Add(Label29)
        tpFees.Controls.Add(txtAgeDiscount)
        tpFees.Controls.Add(txtMemberDiscount)
        tpFees.Controls.Add(pnlFees)
        tpFees.Controls.Add(Panel47)
        tpFees.Controls.Add(lblFee2)
        tpFees.Controls.Add(Label28)
        tpFees.Controls.Add(lnkCalcMemberDiscount)
        tpFees.Controls.Add(pnlPrints)
        tpFees.Controls.Add(lblFee1)
        tpFees.Controls.Add(lblOffer3Text)
        tpFees.Controls.Add(cmdChangeOffer3)
        tpFees.Controls.Add(Label5)
        tpFees.Controls.Add(lblOffer2Text)
        tpFees.Controls.Add(lblOffer1Text)
        tpFees.Controls.Add(cmdChangeOffer1)
        tpFees.Controls.Add(Label1)
        tpFees.Controls.Add(Label4)
        tpFees.Controls.Add(lblOffers)
        tpFees.Controls.Add(Label2)
        tpFees.Controls.Add(cmdChangeOffer2)
        tpFees.Controls.Add(Label10)
        tpFees.Location = New Point(4, 22)
        tpFees.Name = "tpFees"
        tpFees.Padding = New Padding(3)
        tpFees.Size = New Size(673, 635)
        tpFees.TabIndex = 2
        tpFees.Text = " Fees "
        tpFees.UseVisualStyleBackColor = True
        ' cmdCheckFees
        cmdCheckFees.Location = New Point(418, 597)
        cmdCheckFees.Name = "cmdCheckFees"
        cmdCheckFees.Size = New Size(75, 23)
        cmdCheckFees.TabIndex = 85
        cmdCheckFees.Text = "Check fees"
        cmdCheckFees.UseVisualStyleBackColor = True
        ' lblHomeCountry
        lblHomeCountry.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        lblHomeCountry.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point, CByte(0))
        lblHomeCountry.Location = New Point(177, 374)
        lblHomeCountry.Name = "lblHomeCountry"
        lblHomeCountry.Size = New Size(212, 22)
        lblHomeCountry.TabIndex = 0
        lblHomeCountry.Text = "Your country"
        lblHomeCountry.TextAlign = ContentAlignment.MiddleCenter
        ' cmdClearFees
        cmdClearFees.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        cmdClearFees.Location = New Point(12, 597)
        cmdClearFees.Name = "cmdClearFees"
        cmdClearFees.Size = New Size(75, 23)
        cmdClearFees.TabIndex = 39
        cmdClearFees.Text = "Clear all fees"
        cmdClearFees.UseVisualStyleBackColor = True
        ' lnkCalcAgeDiscount
        lnkCalcAgeDiscount.ActiveLinkColor = Color.Black
        lnkCalcAgeDiscount.AutoSize = True
        lnkCalcAgeDiscount.LinkColor = Color.Black
        lnkCalcAgeDiscount.Location = New Point(607, 298)
        lnkCalcAgeDiscount.Name = "lnkCalcAgeDiscount"
        lnkCalcAgeDiscount.Size = New Size(27, 13)
        lnkCalcAgeDiscount.TabIndex = 38
        lnkCalcAgeDiscount.TabStop = True
        lnkCalcAgeDiscount.Text = "calc"
        lnkCalcAgeDiscount.VisitedLinkColor = Color.Black
        ' pnlCCY
        pnlCCY.Controls.Add(txtCCYc3)
        pnlCCY.Controls.Add(txtCCYs3)
        pnlCCY.Controls.Add(txtCCYc2)
        pnlCCY.Controls.Add(txtCCYs1)
        pnlCCY.Controls.Add(txtCCYs2)
        pnlCCY.Controls.Add(txtCCYc1)
        pnlCCY.Controls.Add(lblSep)
        pnlCCY.Location = New Point(312, 46)
        pnlCCY.Name = "pnlCCY"
        pnlCCY.Size = New Size(268, 31)
        pnlCCY.TabIndex = 6
        ' txtCCYc3
        txtCCYc3.Location = New Point(228, 2)
        txtCCYc3.Name = "txtCCYc3"
        txtCCYc3.Size = New Size(31, 20)
        txtCCYc3.TabIndex = 5
        ' txtCCYs3
        txtCCYs3.Location = New Point(182, 2)
        txtCCYs3.Name = "txtCCYs3"
        txtCCYs3.Size = New Size(31, 20)
        txtCCYs3.TabIndex = 4
        ' txtCCYc2
        txtCCYc2.Location = New Point(134, 2)
        txtCCYc2.Name = "txtCCYc2"
        txtCCYc2.Size = New Size(31, 20)
        txtCCYc2.TabIndex = 3
        ' txtCCYs1
        txtCCYs1.Location = New Point(4, 2)
        txtCCYs1.Name = "txtCCYs1"
        txtCCYs1.Size = New Size(31, 20)
        txtCCYs1.TabIndex = 0
        ' txtCCYs2
        txtCCYs2.Location = New Point(92, 2)
        txtCCYs2.Name = "txtCCYs2"
        txtCCYs2.Size = New Size(31, 20)
        txtCCYs2.TabIndex = 2
        ' txtCCYc1
        txtCCYc1.Location = New Point(46, 2)
        txtCCYc1.Name = "txtCCYc1"
        txtCCYc1.Size = New Size(31, 20)
        txtCCYc1.TabIndex = 1
        ' lblSep
        lblSep.AutoSize = True
        lblSep.Location = New Point(33, 6)
        lblSep.Name = "lblSep"
        lblSep.Size = New Size(193, 13)
        lblSep.TabIndex = 6
        lblSep.Text = "/                            /                             /"
        ' lblSupplement
        lblSupplement.AutoSize = True
        lblSupplement.Location = New Point(45, 403)
        lblSupplement.Name = "lblSupplement"
        lblSupplement.Size = New Size(116, 13)
        lblSupplement.TabIndex = 25
        lblSupplement.Text = "'Catalogue' supplement"
        ' txtSupCCY3
        txtSupCCY3.BackColor = Color.Gainsboro
        txtSupCCY3.Enabled = False
        txtSupCCY3.Location = New Point(569, 400)
        txtSupCCY3.Name = "txtSupCCY3"
        txtSupCCY3.Size = New Size(64, 20)
        txtSupCCY3.TabIndex = 28
        txtSupCCY3.TextAlign = HorizontalAlignment.Right
        ' txtSupCCY2
        txtSupCCY2.BackColor = Color.Gainsboro
        txtSupCCY2.Enabled = False
        txtSupCCY2.Location = New Point(495, 400)
        txtSupCCY2.Name = "txtSupCCY2"
        txtSupCCY2.Size = New Size(64, 20)
        txtSupCCY2.TabIndex = 27
        txtSupCCY2.TextAlign = HorizontalAlignment.Right
        ' txtSupCCY1
        txtSupCCY1.BackColor = Color.Gainsboro
        txtSupCCY1.Enabled = False
        txtSupCCY1.Location = New Point(421, 400)
        txtSupCCY1.Name = "txtSupCCY1"
        txtSupCCY1.Size = New Size(64, 20)
        txtSupCCY1.TabIndex = 26
        txtSupCCY1.TextAlign = HorizontalAlignment.Right
        ' Label30
        Label30.AutoSize = True
        Label30.Location = New Point(590, 300)
        Label30.Name = "Label30"
        Label30.Size = New Size(15, 13)
        Label30.TabIndex = 37
        Label30.Text = "%"
        ' cmdUpdatePay
        cmdUpdatePay.Location = New Point(496, 14)
        cmdUpdatePay.Name = "cmdUpdatePay"
        cmdUpdatePay.Size = New Size(75, 23)
        cmdUpdatePay.TabIndex = 4
        cmdUpdatePay.Text = "Update"
        cmdUpdatePay.UseVisualStyleBackColor = True
        cmdUpdatePay.Visible = False
        ' chkPayByCC
        chkPayByCC.AutoSize = True
        chkPayByCC.CheckAlign = ContentAlignment.MiddleRight
        chkPayByCC.Location = New Point(305, 18)
        chkPayByCC.Name = "chkPayByCC"
        chkPayByCC.Size = New Size(104, 17)
        chkPayByCC.TabIndex = 2
        chkPayByCC.Text = "credit/debit card"
        chkPayByCC.UseVisualStyleBackColor = True
        ' chkPayByPayPal
        chkPayByPayPal.AutoSize = True
        chkPayByPayPal.CheckAlign = ContentAlignment.MiddleRight
        chkPayByPayPal.Location = New Point(67, 18)
        chkPayByPayPal.Name = "chkPayByPayPal"
        chkPayByPayPal.Size = New Size(165, 17)
        chkPayByPayPal.TabIndex = 0
        chkPayByPayPal.Text = "Accept payment by ... PayPal"
        chkPayByPayPal.UseVisualStyleBackColor = True
        ' chkPayByCash
        chkPayByCash.AutoSize = True
        chkPayByCash.CheckAlign = ContentAlignment.MiddleRight
        chkPayByCash.Location = New Point(241, 18)
        chkPayByCash.Name = "chkPayByCash"
        chkPayByCash.Size = New Size(49, 17)
        chkPayByCash.TabIndex = 1
        chkPayByCash.Text = "cash"
        chkPayByCash.UseVisualStyleBackColor = True
        ' chkPayByOther
        chkPayByOther.AutoSize = True
        chkPayByOther.CheckAlign = ContentAlignment.MiddleRight
        chkPayByOther.Location = New Point(428, 18)
        chkPayByOther.Name = "chkPayByOther"
        chkPayByOther.Size = New Size(50, 17)
        chkPayByOther.TabIndex = 3
        chkPayByOther.Text = "other"
        chkPayByOther.UseVisualStyleBackColor = True
        ' Panel32
        Panel32.Controls.Add(Label11)
        Panel32.Controls.Add(lblFeeHomeCCY3)
        Panel32.Controls.Add(lblFeeHomeCCY2)
        Panel32.Controls.Add(lblFeeHomeCCY1)
        Panel32.Location = New Point(419, 348)
        Panel32.Name = "Panel32"
        Panel32.Size = New Size(217, 47)
        Panel32.TabIndex = 84
        ' Label11
        Label11.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Label11.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point, CByte(0))
        Label11.Location = New Point(2, 1)
        Label11.Name = "Label11"
        Label11.Size = New Size(212, 22)
        Label11.TabIndex = 85
        Label11.Text = "Everywhere else"
        Label11.TextAlign = ContentAlignment.MiddleCenter
        ' lblFeeHomeCCY3
        lblFeeHomeCCY3.Location = New Point(147, 26)
        lblFeeHomeCCY3.Name = "lblFeeHomeCCY3"
        lblFeeHomeCCY3.Size = New Size(64, 17)
        lblFeeHomeCCY3.TabIndex = 3
        lblFeeHomeCCY3.Text = "Label16"
        lblFeeHomeCCY3.TextAlign = ContentAlignment.MiddleCenter
        ' lblFeeHomeCCY2
        lblFeeHomeCCY2.Location = New Point(76, 26)
        lblFeeHomeCCY2.Name = "lblFeeHomeCCY2"
        lblFeeHomeCCY2.Size = New Size(64, 17)
        lblFeeHomeCCY2.TabIndex = 2
        lblFeeHomeCCY2.Text = "Label16"
        lblFeeHomeCCY2.TextAlign = ContentAlignment.MiddleCenter
        ' lblFeeHomeCCY1
        lblFeeHomeCCY1.Location = New Point(3, 26)
        lblFeeHomeCCY1.Name = "lblFeeHomeCCY1"
        lblFeeHomeCCY1.Size = New Size(64, 17)
        lblFeeHomeCCY1.TabIndex = 1
        lblFeeHomeCCY1.Text = "Label16"
        lblFeeHomeCCY1.TextAlign = ContentAlignment.MiddleCenter
        ' Panel42
        Panel42.Controls.Add(Panel43)
        Panel42.Controls.Add(Panel44)
        Panel42.Controls.Add(Panel45)
        Panel42.Controls.Add(Label26)
        Panel42.Location = New Point(176, 225)
        Panel42.Name = "Panel42"
        Panel42.Size = New Size(217, 97)
        Panel42.TabIndex = 19
        ' Panel43
        Panel43.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Panel43.Controls.Add(txtAddCCY3)
        Panel43.Controls.Add(txtFirstCCY3)
        Panel43.Controls.Add(lblFeeAllCCY3)
        Panel43.Location = New Point(148, 26)
        Panel43.Name = "Panel43"
        Panel43.Size = New Size(68, 70)
        Panel43.TabIndex = 4
        ' txtAddCCY3
        txtAddCCY3.BackColor = Color.Gainsboro
        txtAddCCY3.Enabled = False
        txtAddCCY3.Location = New Point(2, 43)
        txtAddCCY3.Name = "txtAddCCY3"
        txtAddCCY3.Size = New Size(64, 20)
        txtAddCCY3.TabIndex = 2
        txtAddCCY3.TextAlign = HorizontalAlignment.Right
        ' txtFirstCCY3
        txtFirstCCY3.BackColor = Color.Gainsboro
        txtFirstCCY3.Enabled = False
        txtFirstCCY3.Location = New Point(2, 21)
        txtFirstCCY3.Name = "txtFirstCCY3"
        txtFirstCCY3.Size = New Size(64, 20)
        txtFirstCCY3.TabIndex = 1
        txtFirstCCY3.TextAlign = HorizontalAlignment.Right
        ' lblFeeAllCCY3
        lblFeeAllCCY3.Location = New Point(2, 1)
        lblFeeAllCCY3.Name = "lblFeeAllCCY3"
        lblFeeAllCCY3.Size = New Size(64, 17)
        lblFeeAllCCY3.TabIndex = 0
        lblFeeAllCCY3.Text = "Label16"
        lblFeeAllCCY3.TextAlign = ContentAlignment.MiddleCenter
        ' Panel44
        Panel44.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Panel44.Controls.Add(txtAddCCY2)
        Panel44.Controls.Add(txtFirstCCY2)
        Panel44.Controls.Add(lblFeeAllCCY2)
        Panel44.Location = New Point(74, 26)
        Panel44.Name = "Panel44"
        Panel44.Size = New Size(68, 70)
        Panel44.TabIndex = 3
        ' txtAddCCY2
        txtAddCCY2.BackColor = Color.Gainsboro
        txtAddCCY2.Enabled = False
        txtAddCCY2.Location = New Point(2, 43)
        txtAddCCY2.Name = "txtAddCCY2"
        txtAddCCY2.Size = New Size(64, 20)
        txtAddCCY2.TabIndex = 2
        txtAddCCY2.TextAlign = HorizontalAlignment.Right
        ' txtFirstCCY2
        txtFirstCCY2.BackColor = Color.Gainsboro
        txtFirstCCY2.Enabled = False
        txtFirstCCY2.Location = New Point(2, 21)
        txtFirstCCY2.Name = "txtFirstCCY2"
        txtFirstCCY2.Size = New Size(64, 20)
        txtFirstCCY2.TabIndex = 1
        txtFirstCCY2.TextAlign = HorizontalAlignment.Right
        ' lblFeeAllCCY2
        lblFeeAllCCY2.Location = New Point(2, 1)
        lblFeeAllCCY2.Name = "lblFeeAllCCY2"
        lblFeeAllCCY2.Size = New Size(64, 17)
        lblFeeAllCCY2.TabIndex = 0
        lblFeeAllCCY2.Text = "Label16"
        lblFeeAllCCY2.TextAlign = ContentAlignment.MiddleCenter
        ' Panel45
        Panel45.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Panel45.Controls.Add(txtAddCCY1)
        Panel45.Controls.Add(txtFirstCCY1)
        Panel45.Controls.Add(lblFeeAllCCY1)
        Panel45.Controls.Add(Panel46)
        Panel45.Location = New Point(0, 26)
        Panel45.Name = "Panel45"
        Panel45.Size = New Size(68, 70)
        Panel45.TabIndex = 1
        ' txtAddCCY1
        txtAddCCY1.BackColor = Color.Gainsboro
        txtAddCCY1.Enabled = False
        txtAddCCY1.Location = New Point(2, 42)
        txtAddCCY1.Name = "txtAddCCY1"
        txtAddCCY1.Size = New Size(64, 20)
        txtAddCCY1.TabIndex = 2
        txtAddCCY1.TextAlign = HorizontalAlignment.Right
        ' txtFirstCCY1
        txtFirstCCY1.BackColor = Color.Gainsboro
        txtFirstCCY1.Enabled = False
        txtFirstCCY1.Location = New Point(2, 21)
        txtFirstCCY1.Name = "txtFirstCCY1"
        txtFirstCCY1.Size = New Size(64, 20)
        txtFirstCCY1.TabIndex = 1
        txtFirstCCY1.TextAlign = HorizontalAlignment.Right
        ' lblFeeAllCCY1
        lblFeeAllCCY1.Location = New Point(2, 1)
        lblFeeAllCCY1.Name = "lblFeeAllCCY1"
        lblFeeAllCCY1.Size = New Size(64, 17)
        lblFeeAllCCY1.TabIndex = 0
        lblFeeAllCCY1.Text = "Label16"
        lblFeeAllCCY1.TextAlign = ContentAlignment.MiddleCenter
        ' Panel46
        Panel46.Location = New Point(74, 1)
        Panel46.Name = "Panel46"
        Panel46.Size = New Size(68, 288)
        Panel46.TabIndex = 2
        ' Label26
        Label26.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Label26.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point, CByte(0))
        Label26.Location = New Point(2, 4)
        Label26.Name = "Label26"
        Label26.Size = New Size(212, 22)
        Label26.TabIndex = 0
        Label26.Text = "Everywhere"
        Label26.TextAlign = ContentAlignment.MiddleCenter
        ' Label22
        Label22.AutoSize = True
        Label22.Location = New Point(64, 354)
        Label22.Name = "Label22"
        Label22.Size = New Size(69, 13)
        Label22.TabIndex = 24
        Label22.Text = "Maximum fee"
        ' Label21
        Label21.AutoSize = True
        Label21.Location = New Point(64, 332)
        Label21.Name = "Label21"
        Label21.Size = New Size(66, 13)
        Label21.TabIndex = 23
        Label21.Text = "Minimum fee"
        ' btnFeeBasisEntry
        btnFeeBasisEntry.AutoSize = True
        btnFeeBasisEntry.CheckAlign = ContentAlignment.MiddleRight
        btnFeeBasisEntry.ForeColor = SystemColors.ControlText
        btnFeeBasisEntry.Location = New Point(261, 201)
        btnFeeBasisEntry.Name = "btnFeeBasisEntry"
        btnFeeBasisEntry.Size = New Size(138, 17)
        btnFeeBasisEntry.TabIndex = 18
        btnFeeBasisEntry.Text = "or the number of images"
        btnFeeBasisEntry.UseVisualStyleBackColor = True
        ' btnFeeBasisClass
        btnFeeBasisClass.AutoSize = True
        btnFeeBasisClass.CheckAlign = ContentAlignment.MiddleRight
        btnFeeBasisClass.Checked = True
        btnFeeBasisClass.ForeColor = SystemColors.ControlText
        btnFeeBasisClass.Location = New Point(24, 201)
        btnFeeBasisClass.Name = "btnFeeBasisClass"
        btnFeeBasisClass.Size = New Size(217, 17)
        btnFeeBasisClass.TabIndex = 17
        btnFeeBasisClass.TabStop = True
        btnFeeBasisClass.Text = "Fees are based on the classes entered   "
        btnFeeBasisClass.UseVisualStyleBackColor = True
        ' Label27
        Label27.AutoSize = True
        Label27.Location = New Point(415, 277)
        Label27.Name = "Label27"
        Label27.Size = New Size(95, 13)
        Label27.TabIndex = 32
        Label27.Text = "Member's discount"
        ' Label29
        Label29.AutoSize = True
        Label29.Location = New Point(590, 279)
        Label29.Name = "Label29"
        Label29.Size = New Size(15, 13)
        Label29.TabIndex = 33
        Label29.Text = "%"
        ' txtAgeDiscount
        txtAgeDiscount.Location = New Point(545, 297)
        txtAgeDiscount.Name = "txtAgeDiscount"
        txtAgeDiscount.Size = New Size(41, 20)
        txtAgeDiscount.TabIndex = 36
        txtAgeDiscount.TextAlign = HorizontalAlignment.Right
        ' txtMemberDiscount
        txtMemberDiscount.Location = New Point(545, 274)
        txtMemberDiscount.Name = "txtMemberDiscount"
        txtMemberDiscount.Size = New Size(41, 20)
        txtMemberDiscount.TabIndex = 77
        txtMemberDiscount.TextAlign = HorizontalAlignment.Right
        ' pnlFees
        pnlFees.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        pnlFees.Controls.Add(pnlGroupURL)
        pnlFees.Controls.Add(lblGroup)
        pnlFees.Controls.Add(cmdGroupDiscount)
        pnlFees.Controls.Add(Label31)
        pnlFees.Controls.Add(Panel27)
        pnlFees.Controls.Add(Panel7)
        pnlFees.Controls.Add(Label15)
        pnlFees.Controls.Add(Label14)
        pnlFees.Controls.Add(Label13)
        pnlFees.Location = New Point(33, 483)
        pnlFees.Name = "pnlFees"
        pnlFees.Size = New Size(618, 108)
        pnlFees.TabIndex = 31
        ' pnlGroupURL
        pnlGroupURL.Controls.Add(lblGroupCode)
        pnlGroupURL.Location = New Point(388, 84)
        pnlGroupURL.Name = "pnlGroupURL"
        pnlGroupURL.Size = New Size(215, 18)
        pnlGroupURL.TabIndex = 47
        ' lblGroupCode
        lblGroupCode.AutoSize = True
        lblGroupCode.Location = New Point(7, 0)
        lblGroupCode.Name = "lblGroupCode"
        lblGroupCode.Size = New Size(43, 13)
        lblGroupCode.TabIndex = 0
        lblGroupCode.Text = "223112"
        ' lblGroup
        lblGroup.AutoSize = True
        lblGroup.Location = New Point(101, 84)
        lblGroup.Name = "lblGroup"
        lblGroup.Size = New Size(187, 13)
        lblGroup.TabIndex = 4
        lblGroup.Text = "9999=100% 9999=100%   9999=100%"
        ' cmdGroupDiscount
        cmdGroupDiscount.Location = New Point(290, 79)
        cmdGroupDiscount.Name = "cmdGroupDiscount"
        cmdGroupDiscount.Size = New Size(75, 23)
        cmdGroupDiscount.TabIndex = 5
        cmdGroupDiscount.Text = "Change"
        cmdGroupDiscount.UseVisualStyleBackColor = True
        ' Label31
        Label31.AutoSize = True
        Label31.Location = New Point(15, 84)
        Label31.Name = "Label31"
        Label31.Size = New Size(82, 13)
        Label31.TabIndex = 3
        Label31.Text = "Group discount:"
        ' Panel27
        Panel27.Controls.Add(Panel28)
        Panel27.Controls.Add(Panel29)
        Panel27.Controls.Add(Panel30)
        Panel27.Location = New Point(146, 3)
        Panel27.Name = "Panel27"
        Panel27.Size = New Size(217, 65)
        Panel27.TabIndex = 43
        ' Panel28
        Panel28.Controls.Add(txtOff1HomeCCY3)
        Panel28.Controls.Add(txtOff3HomeCCY3)
        Panel28.Controls.Add(txtOff2HomeCCY3)
        Panel28.Location = New Point(148, 0)
        Panel28.Name = "Panel28"
        Panel28.Size = New Size(68, 70)
        Panel28.TabIndex = 4
        ' txtOff1HomeCCY3
        txtOff1HomeCCY3.BackColor = Color.Gainsboro
        txtOff1HomeCCY3.Enabled = False
        txtOff1HomeCCY3.Location = New Point(2, 0)
        txtOff1HomeCCY3.Name = "txtOff1HomeCCY3"
        txtOff1HomeCCY3.Size = New Size(64, 20)
        txtOff1HomeCCY3.TabIndex = 0
        txtOff1HomeCCY3.TextAlign = HorizontalAlignment.Right
        ' txtOff3HomeCCY3
        txtOff3HomeCCY3.BackColor = Color.Gainsboro
        txtOff3HomeCCY3.Enabled = False
        txtOff3HomeCCY3.Location = New Point(2, 43)
        txtOff3HomeCCY3.Name = "txtOff3HomeCCY3"
        txtOff3HomeCCY3.Size = New Size(64, 20)
        txtOff3HomeCCY3.TabIndex = 2
        txtOff3HomeCCY3.TextAlign = HorizontalAlignment.Right
        ' txtOff2HomeCCY3
        txtOff2HomeCCY3.BackColor = Color.Gainsboro
        txtOff2HomeCCY3.Enabled = False
        txtOff2HomeCCY3.Location = New Point(2, 21)
        txtOff2HomeCCY3.Name = "txtOff2HomeCCY3"
        txtOff2HomeCCY3.Size = New Size(64, 20)
        txtOff2HomeCCY3.TabIndex = 1
        txtOff2HomeCCY3.TextAlign = HorizontalAlignment.Right
        ' Panel29
        Panel29.Controls.Add(txtOff1HomeCCY2)
        Panel29.Controls.Add(txtOff3HomeCCY2)
        Panel29.Controls.Add(txtOff2HomeCCY2)
        Panel29.Location = New Point(74, 0)
        Panel29.Name = "Panel29"
        Panel29.Size = New Size(68, 70)
        Panel29.TabIndex = 3
        ' txtOff1HomeCCY2
        txtOff1HomeCCY2.BackColor = Color.Gainsboro
        txtOff1HomeCCY2.Enabled = False
        txtOff1HomeCCY2.Location = New Point(2, 0)
        txtOff1HomeCCY2.Name = "txtOff1HomeCCY2"
        txtOff1HomeCCY2.Size = New Size(64, 20)
        txtOff1HomeCCY2.TabIndex = 0
        txtOff1HomeCCY2.TextAlign = HorizontalAlignment.Right
        ' txtOff3HomeCCY2
        txtOff3HomeCCY2.BackColor = Color.Gainsboro
        txtOff3HomeCCY2.Enabled = False
        txtOff3HomeCCY2.Location = New Point(2, 43)
        txtOff3HomeCCY2.Name = "txtOff3HomeCCY2"
        txtOff3HomeCCY2.Size = New Size(64, 20)
        txtOff3HomeCCY2.TabIndex = 2
        txtOff3HomeCCY2.TextAlign = HorizontalAlignment.Right
        ' txtOff2HomeCCY2
        txtOff2HomeCCY2.BackColor = Color.Gainsboro
        txtOff2HomeCCY2.Enabled = False
        txtOff2HomeCCY2.Location = New Point(2, 21)
        txtOff2HomeCCY2.Name = "txtOff2HomeCCY2"
        txtOff2HomeCCY2.Size = New Size(64, 20)
        txtOff2HomeCCY2.TabIndex = 1
        txtOff2HomeCCY2.TextAlign = HorizontalAlignment.Right
        ' Panel30
        Panel30.Controls.Add(txtOff2HomeCCY1)
        Panel30.Controls.Add(txtOff3HomeCCY1)
        Panel30.Controls.Add(txtOff1HomeCCY1)
        Panel30.Controls.Add(Panel31)
        Panel30.Location = New Point(0, 0)
        Panel30.Name = "Panel30"
        Panel30.Size = New Size(68, 70)
        Panel30.TabIndex = 1
        ' txtOff2HomeCCY1
        txtOff2HomeCCY1.BackColor = Color.Gainsboro
        txtOff2HomeCCY1.Enabled = False
        txtOff2HomeCCY1.Location = New Point(2, 21)
        txtOff2HomeCCY1.Name = "txtOff2HomeCCY1"
        txtOff2HomeCCY1.Size = New Size(64, 20)
        txtOff2HomeCCY1.TabIndex = 1
        txtOff2HomeCCY1.TextAlign = HorizontalAlignment.Right
        ' txtOff3HomeCCY1
        txtOff3HomeCCY1.BackColor = Color.Gainsboro
        txtOff3HomeCCY1.Enabled = False
        txtOff3HomeCCY1.Location = New Point(2, 43)
        txtOff3HomeCCY1.Name = "txtOff3HomeCCY1"
        txtOff3HomeCCY1.Size = New Size(64, 20)
        txtOff3HomeCCY1.TabIndex = 2
        txtOff3HomeCCY1.TextAlign = HorizontalAlignment.Right
        ' txtOff1HomeCCY1
        txtOff1HomeCCY1.BackColor = Color.Gainsboro
        txtOff1HomeCCY1.Enabled = False
        txtOff1HomeCCY1.Location = New Point(2, 0)
        txtOff1HomeCCY1.Name = "txtOff1HomeCCY1"
        txtOff1HomeCCY1.Size = New Size(64, 20)
        txtOff1HomeCCY1.TabIndex = 0
        txtOff1HomeCCY1.TextAlign = HorizontalAlignment.Right
        ' Panel31
        Panel31.Location = New Point(74, 1)
        Panel31.Name = "Panel31"
        Panel31.Size = New Size(68, 288)
        Panel31.TabIndex = 2
        ' Panel7
        Panel7.Controls.Add(Panel8)
        Panel7.Controls.Add(Panel9)
        Panel7.Controls.Add(Panel10)
        Panel7.Location = New Point(386, 7)
        Panel7.Name = "Panel7"
        Panel7.Size = New Size(217, 65)
        Panel7.TabIndex = 39
        ' Panel8
        Panel8.Controls.Add(txtOff1AllCCY3)
        Panel8.Controls.Add(txtOff3AllCCY3)
        Panel8.Controls.Add(txtOff2AllCCY3)
        Panel8.Location = New Point(148, 0)
        Panel8.Name = "Panel8"
        Panel8.Size = New Size(68, 70)
        Panel8.TabIndex = 4
        ' txtOff1AllCCY3
        txtOff1AllCCY3.BackColor = Color.Gainsboro
        txtOff1AllCCY3.Enabled = False
        txtOff1AllCCY3.Location = New Point(2, 0)
        txtOff1AllCCY3.Name = "txtOff1AllCCY3"
        txtOff1AllCCY3.Size = New Size(64, 20)
        txtOff1AllCCY3.TabIndex = 1
        txtOff1AllCCY3.TextAlign = HorizontalAlignment.Right
        ' txtOff3AllCCY3
        txtOff3AllCCY3.BackColor = Color.Gainsboro
        txtOff3AllCCY3.Enabled = False
        txtOff3AllCCY3.Location = New Point(2, 43)
        txtOff3AllCCY3.Name = "txtOff3AllCCY3"
        txtOff3AllCCY3.Size = New Size(64, 20)
        txtOff3AllCCY3.TabIndex = 0
        txtOff3AllCCY3.TextAlign = HorizontalAlignment.Right
        ' txtOff2AllCCY3
        txtOff2AllCCY3.BackColor = Color.Gainsboro
        txtOff2AllCCY3.Enabled = False
        txtOff2AllCCY3.Location = New Point(2, 21)
        txtOff2AllCCY3.Name = "txtOff2AllCCY3"
        txtOff2AllCCY3.Size = New Size(64, 20)
        txtOff2AllCCY3.TabIndex = 2
        txtOff2AllCCY3.TextAlign = HorizontalAlignment.Right
        ' Panel9
        Panel9.Controls.Add(txtOff1AllCCY2)
        Panel9.Controls.Add(txtOff3AllCCY2)
        Panel9.Controls.Add(txtOff2AllCCY2)
        Panel9.Location = New Point(74, 0)
        Panel9.Name = "Panel9"
        Panel9.Size = New Size(68, 70)
        Panel9.TabIndex = 3
        ' txtOff1AllCCY2
        txtOff1AllCCY2.BackColor = Color.Gainsboro
        txtOff1AllCCY2.Enabled = False
        txtOff1AllCCY2.Location = New Point(2, 0)
        txtOff1AllCCY2.Name = "txtOff1AllCCY2"
        txtOff1AllCCY2.Size = New Size(64, 20)
        txtOff1AllCCY2.TabIndex = 0
        txtOff1AllCCY2.TextAlign = HorizontalAlignment.Right
        ' txtOff3AllCCY2
        txtOff3AllCCY2.BackColor = Color.Gainsboro
        txtOff3AllCCY2.Enabled = False
        txtOff3AllCCY2.Location = New Point(2, 43)
        txtOff3AllCCY2.Name = "txtOff3AllCCY2"
        txtOff3AllCCY2.Size = New Size(64, 20)
        txtOff3AllCCY2.TabIndex = 2
        txtOff3AllCCY2.TextAlign = HorizontalAlignment.Right
        ' txtOff2AllCCY2
        txtOff2AllCCY2.BackColor = Color.Gainsboro
        txtOff2AllCCY2.Enabled = False
        txtOff2AllCCY2.Location = New Point(2, 21)
        txtOff2AllCCY2.Name = "txtOff2AllCCY2"
        txtOff2AllCCY2.Size = New Size(64, 20)
        txtOff2AllCCY2.TabIndex = 1
        txtOff2AllCCY2.TextAlign = HorizontalAlignment.Right
        ' Panel10
        Panel10.Controls.Add(txtOff2AllCCY1)
        Panel10.Controls.Add(txtOff3AllCCY1)
        Panel10.Controls.Add(txtOff1AllCCY1)
        Panel10.Controls.Add(Panel11)
        Panel10.Location = New Point(0, 0)
        Panel10.Name = "Panel10"
        Panel10.Size = New Size(68, 70)
        Panel10.TabIndex = 1
        ' txtOff2AllCCY1
        txtOff2AllCCY1.BackColor = Color.Gainsboro
        txtOff2AllCCY1.Enabled = False
        txtOff2AllCCY1.Location = New Point(2, 21)
        txtOff2AllCCY1.Name = "txtOff2AllCCY1"
        txtOff2AllCCY1.Size = New Size(64, 20)
        txtOff2AllCCY1.TabIndex = 1
        txtOff2AllCCY1.TextAlign = HorizontalAlignment.Right
        ' txtOff3AllCCY1
        txtOff3AllCCY1.BackColor = Color.Gainsboro
        txtOff3AllCCY1.Enabled = False
        txtOff3AllCCY1.Location = New Point(2, 43)
        txtOff3AllCCY1.Name = "txtOff3AllCCY1"
        txtOff3AllCCY1.Size = New Size(64, 20)
        txtOff3AllCCY1.TabIndex = 2
        txtOff3AllCCY1.TextAlign = HorizontalAlignment.Right
        ' txtOff1AllCCY1
        txtOff1AllCCY1.BackColor = Color.Gainsboro
        txtOff1AllCCY1.Enabled = False
        txtOff1AllCCY1.Location = New Point(2, 0)
        txtOff1AllCCY1.Name = "txtOff1AllCCY1"
        txtOff1AllCCY1.Size = New Size(64, 20)
        txtOff1AllCCY1.TabIndex = 0
        txtOff1AllCCY1.TextAlign = HorizontalAlignment.Right
        ' Panel11
        Panel11.Location = New Point(74, 1)
        Panel11.Name = "Panel11"
        Panel11.Size = New Size(68, 288)
        Panel11.TabIndex = 2
        ' Label15
        Label15.AutoSize = True
        Label15.Location = New Point(12, 50)
        Label15.Name = "Label15"
        Label15.Size = New Size(57, 13)
        Label15.TabIndex = 2
        Label15.Text = "Offer 3 fee"
        ' Label14
        Label14.AutoSize = True
        Label14.Location = New Point(12, 28)
        Label14.Name = "Label14"
        Label14.Size = New Size(57, 13)
        Label14.TabIndex = 1
        Label14.Text = "Offer 2 fee"
        ' Label13
        Label13.AutoSize = True
        Label13.Location = New Point(12, 7)
        Label13.Name = "Label13"
        Label13.Size = New Size(57, 13)
        Label13.TabIndex = 0
        Label13.Text = "Offer 1 fee"
        ' Panel47
        Panel47.Controls.Add(Panel48)
        Panel47.Controls.Add(Panel49)
        Panel47.Controls.Add(Panel50)
        Panel47.Location = New Point(177, 327)
        Panel47.Name = "Panel47"
        Panel47.Size = New Size(217, 43)
        Panel47.TabIndex = 83
        ' Panel48
        Panel48.Controls.Add(txtMinCCY3)
        Panel48.Controls.Add(txtMaxCCY3)
        Panel48.Location = New Point(148, 0)
        Panel48.Name = "Panel48"
        Panel48.Size = New Size(68, 41)
        Panel48.TabIndex = 4
        ' txtMinCCY3
        txtMinCCY3.BackColor = Color.Gainsboro
        txtMinCCY3.Enabled = False
        txtMinCCY3.Location = New Point(2, 0)
        txtMinCCY3.Name = "txtMinCCY3"
        txtMinCCY3.Size = New Size(64, 20)
        txtMinCCY3.TabIndex = 0
        txtMinCCY3.TextAlign = HorizontalAlignment.Right
        ' txtMaxCCY3
        txtMaxCCY3.BackColor = Color.Gainsboro
        txtMaxCCY3.Enabled = False
        txtMaxCCY3.Location = New Point(2, 21)
        txtMaxCCY3.Name = "txtMaxCCY3"
        txtMaxCCY3.Size = New Size(64, 20)
        txtMaxCCY3.TabIndex = 1
        txtMaxCCY3.TextAlign = HorizontalAlignment.Right
        ' Panel49
        Panel49.Controls.Add(txtMinCCY2)
        Panel49.Controls.Add(txtMaxCCY2)
        Panel49.Location = New Point(74, 0)
        Panel49.Name = "Panel49"
        Panel49.Size = New Size(68, 41)
        Panel49.TabIndex = 3
        ' txtMinCCY2
        txtMinCCY2.BackColor = Color.Gainsboro
        txtMinCCY2.Enabled = False
        txtMinCCY2.Location = New Point(2, 0)
        txtMinCCY2.Name = "txtMinCCY2"
        txtMinCCY2.Size = New Size(64, 20)
        txtMinCCY2.TabIndex = 0
        txtMinCCY2.TextAlign = HorizontalAlignment.Right
        ' txtMaxCCY2
        txtMaxCCY2.BackColor = Color.Gainsboro
        txtMaxCCY2.Enabled = False
        txtMaxCCY2.Location = New Point(2, 21)
        txtMaxCCY2.Name = "txtMaxCCY2"
        txtMaxCCY2.Size = New Size(64, 20)
        txtMaxCCY2.TabIndex = 1
        txtMaxCCY2.TextAlign = HorizontalAlignment.Right
        ' Panel50
        Panel50.Controls.Add(txtMaxCCY1)
        Panel50.Controls.Add(txtMinCCY1)
        Panel50.Controls.Add(Panel51)
        Panel50.Location = New Point(0, 0)
        Panel50.Name = "Panel50"
        Panel50.Size = New Size(68, 41)
        Panel50.TabIndex = 1
        ' txtMaxCCY1
        txtMaxCCY1.BackColor = Color.Gainsboro
        txtMaxCCY1.Enabled = False
        txtMaxCCY1.Location = New Point(2, 21)
        txtMaxCCY1.Name = "txtMaxCCY1"
        txtMaxCCY1.Size = New Size(64, 20)
        txtMaxCCY1.TabIndex = 1
        txtMaxCCY1.TextAlign = HorizontalAlignment.Right
        ' txtMinCCY1
        txtMinCCY1.BackColor = Color.Gainsboro
        txtMinCCY1.Enabled = False
        txtMinCCY1.Location = New Point(2, 0)
        txtMinCCY1.Name = "txtMinCCY1"
        txtMinCCY1.Size = New Size(64, 20)
        txtMinCCY1.TabIndex = 0
        txtMinCCY1.TextAlign = HorizontalAlignment.Right
        ' Panel51
        Panel51.Location = New Point(74, 1)
        Panel51.Name = "Panel51"
        Panel51.Size = New Size(68, 288)
        Panel51.TabIndex = 2
        ' lblFee2
        lblFee2.AutoSize = True
        lblFee2.Location = New Point(64, 298)
        lblFee2.Name = "lblFee2"
        lblFee2.Size = New Size(104, 13)
        lblFee2.TabIndex = 21
        lblFee2.Text = "each additonal class"
        ' Label28
        Label28.AutoSize = True
        Label28.Location = New Point(415, 298)
        Label28.Name = "Label28"
        Label28.Size = New Size(123, 13)
        Label28.TabIndex = 35
        Label28.Text = "Young person's discount"
        ' lnkCalcMemberDiscount
        lnkCalcMemberDiscount.ActiveLinkColor = Color.Black
        lnkCalcMemberDiscount.AutoSize = True
        lnkCalcMemberDiscount.LinkColor = Color.Black
        lnkCalcMemberDiscount.Location = New Point(607, 279)
        lnkCalcMemberDiscount.Name = "lnkCalcMemberDiscount"
        lnkCalcMemberDiscount.Size = New Size(27, 13)
        lnkCalcMemberDiscount.TabIndex = 34
        lnkCalcMemberDiscount.TabStop = True
        lnkCalcMemberDiscount.Text = "calc"
        lnkCalcMemberDiscount.VisitedLinkColor = Color.Black
        ' pnlPrints
        pnlPrints.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        pnlPrints.Controls.Add(Panel37)
        pnlPrints.Controls.Add(Panel17)
        pnlPrints.Controls.Add(Label9)
        pnlPrints.Controls.Add(Label8)
        pnlPrints.Location = New Point(33, 426)
        pnlPrints.Name = "pnlPrints"
        pnlPrints.Size = New Size(612, 51)
        pnlPrints.TabIndex = 30
        ' Panel37
        Panel37.Controls.Add(Panel38)
        Panel37.Controls.Add(Panel39)
        Panel37.Controls.Add(Panel40)
        Panel37.Location = New Point(144, 3)
        Panel37.Name = "Panel37"
        Panel37.Size = New Size(217, 43)
        Panel37.TabIndex = 42
        ' Panel38
        Panel38.Controls.Add(txtAllPHomeCCY3)
        Panel38.Controls.Add(txtOnePHomeCCY3)
        Panel38.Location = New Point(148, 0)
        Panel38.Name = "Panel38"
        Panel38.Size = New Size(68, 41)
        Panel38.TabIndex = 4
        ' txtAllPHomeCCY3
        txtAllPHomeCCY3.BackColor = Color.Gainsboro
        txtAllPHomeCCY3.Enabled = False
        txtAllPHomeCCY3.Location = New Point(2, 0)
        txtAllPHomeCCY3.Name = "txtAllPHomeCCY3"
        txtAllPHomeCCY3.Size = New Size(64, 20)
        txtAllPHomeCCY3.TabIndex = 0
        txtAllPHomeCCY3.TextAlign = HorizontalAlignment.Right
        ' txtOnePHomeCCY3
        txtOnePHomeCCY3.BackColor = Color.Gainsboro
        txtOnePHomeCCY3.Enabled = False
        txtOnePHomeCCY3.Location = New Point(2, 21)
        txtOnePHomeCCY3.Name = "txtOnePHomeCCY3"
        txtOnePHomeCCY3.Size = New Size(64, 20)
        txtOnePHomeCCY3.TabIndex = 1
        txtOnePHomeCCY3.TextAlign = HorizontalAlignment.Right
        ' Panel39
        Panel39.Controls.Add(txtAllPHomeCCY2)
        Panel39.Controls.Add(txtOnePHomeCCY2)
        Panel39.Location = New Point(74, 0)
        Panel39.Name = "Panel39"
        Panel39.Size = New Size(68, 41)
        Panel39.TabIndex = 3
        ' txtAllPHomeCCY2
        txtAllPHomeCCY2.BackColor = Color.Gainsboro
        txtAllPHomeCCY2.Enabled = False
        txtAllPHomeCCY2.Location = New Point(2, 0)
        txtAllPHomeCCY2.Name = "txtAllPHomeCCY2"
        txtAllPHomeCCY2.Size = New Size(64, 20)
        txtAllPHomeCCY2.TabIndex = 0
        txtAllPHomeCCY2.TextAlign = HorizontalAlignment.Right
        ' txtOnePHomeCCY2
        txtOnePHomeCCY2.BackColor = Color.Gainsboro
        txtOnePHomeCCY2.Enabled = False
        txtOnePHomeCCY2.Location = New Point(2, 21)
        txtOnePHomeCCY2.Name = "txtOnePHomeCCY2"
        txtOnePHomeCCY2.Size = New Size(64, 20)
        txtOnePHomeCCY2.TabIndex = 1
        txtOnePHomeCCY2.TextAlign = HorizontalAlignment.Right
        ' Panel40
        Panel40.Controls.Add(txtOnePHomeCCY1)
        Panel40.Controls.Add(txtAllPHomeCCY1)
        Panel40.Controls.Add(Panel41)
        Panel40.Location = New Point(0, 0)
        Panel40.Name = "Panel40"
        Panel40.Size = New Size(68, 41)
        Panel40.TabIndex = 1
        ' txtOnePHomeCCY1
        txtOnePHomeCCY1.BackColor = Color.Gainsboro
        txtOnePHomeCCY1.Enabled = False
        txtOnePHomeCCY1.Location = New Point(2, 21)
        txtOnePHomeCCY1.Name = "txtOnePHomeCCY1"
        txtOnePHomeCCY1.Size = New Size(64, 20)
        txtOnePHomeCCY1.TabIndex = 1
        txtOnePHomeCCY1.TextAlign = HorizontalAlignment.Right
        ' txtAllPHomeCCY1
        txtAllPHomeCCY1.BackColor = Color.Gainsboro
        txtAllPHomeCCY1.Enabled = False
        txtAllPHomeCCY1.Location = New Point(2, 0)
        txtAllPHomeCCY1.Name = "txtAllPHomeCCY1"
        txtAllPHomeCCY1.Size = New Size(64, 20)
        txtAllPHomeCCY1.TabIndex = 0
        txtAllPHomeCCY1.TextAlign = HorizontalAlignment.Right
        ' Panel41
        Panel41.Location = New Point(74, 1)
        Panel41.Name = "Panel41"
        Panel41.Size = New Size(68, 288)
        Panel41.TabIndex = 2
        ' Panel17
        Panel17.Controls.Add(Panel18)
        Panel17.Controls.Add(Panel19)
        Panel17.Controls.Add(Panel20)
        Panel17.Location = New Point(386, 3)
        Panel17.Name = "Panel17"
        Panel17.Size = New Size(217, 43)
        Panel17.TabIndex = 41
        ' Panel18
        Panel18.Controls.Add(txtAllPAllCCY3)
        Panel18.Controls.Add(txtOnePAllCCY3)
        Panel18.Location = New Point(148, 0)
        Panel18.Name = "Panel18"
        Panel18.Size = New Size(68, 41)
        Panel18.TabIndex = 4
        ' txtAllPAllCCY3
        txtAllPAllCCY3.BackColor = Color.Gainsboro
        txtAllPAllCCY3.Enabled = False
        txtAllPAllCCY3.Location = New Point(2, 0)
        txtAllPAllCCY3.Name = "txtAllPAllCCY3"
        txtAllPAllCCY3.Size = New Size(64, 20)
        txtAllPAllCCY3.TabIndex = 0
        txtAllPAllCCY3.TextAlign = HorizontalAlignment.Right
        ' txtOnePAllCCY3
        txtOnePAllCCY3.BackColor = Color.Gainsboro
        txtOnePAllCCY3.Enabled = False
        txtOnePAllCCY3.Location = New Point(2, 21)
        txtOnePAllCCY3.Name = "txtOnePAllCCY3"
        txtOnePAllCCY3.Size = New Size(64, 20)
        txtOnePAllCCY3.TabIndex = 1
        txtOnePAllCCY3.TextAlign = HorizontalAlignment.Right
        ' Panel19
        Panel19.Controls.Add(txtAllPAllCCY2)
        Panel19.Controls.Add(txtOnePAllCCY2)
        Panel19.Location = New Point(74, 0)
        Panel19.Name = "Panel19"
        Panel19.Size = New Size(68, 41)
        Panel19.TabIndex = 3
        ' txtAllPAllCCY2
        txtAllPAllCCY2.BackColor = Color.Gainsboro
        txtAllPAllCCY2.Enabled = False
        txtAllPAllCCY2.Location = New Point(2, 0)
        txtAllPAllCCY2.Name = "txtAllPAllCCY2"
        txtAllPAllCCY2.Size = New Size(64, 20)
        txtAllPAllCCY2.TabIndex = 0
        txtAllPAllCCY2.TextAlign = HorizontalAlignment.Right
        ' txtOnePAllCCY2
        txtOnePAllCCY2.BackColor = Color.Gainsboro
        txtOnePAllCCY2.Enabled = False
        txtOnePAllCCY2.Location = New Point(2, 21)
        txtOnePAllCCY2.Name = "txtOnePAllCCY2"
        txtOnePAllCCY2.Size = New Size(64, 20)
        txtOnePAllCCY2.TabIndex = 1
        txtOnePAllCCY2.TextAlign = HorizontalAlignment.Right
        ' Panel20
        Panel20.Controls.Add(txtOnePAllCCY1)
        Panel20.Controls.Add(txtAllPAllCCY1)
        Panel20.Controls.Add(Panel21)
        Panel20.Location = New Point(0, 0)
        Panel20.Name = "Panel20"
        Panel20.Size = New Size(68, 41)
        Panel20.TabIndex = 1
        ' txtOnePAllCCY1
        txtOnePAllCCY1.BackColor = Color.Gainsboro
        txtOnePAllCCY1.Enabled = False
        txtOnePAllCCY1.Location = New Point(2, 21)
        txtOnePAllCCY1.Name = "txtOnePAllCCY1"
        txtOnePAllCCY1.Size = New Size(64, 20)
        txtOnePAllCCY1.TabIndex = 1
        txtOnePAllCCY1.TextAlign = HorizontalAlignment.Right
        ' txtAllPAllCCY1
        txtAllPAllCCY1.BackColor = Color.Gainsboro
        txtAllPAllCCY1.Enabled = False
        txtAllPAllCCY1.Location = New Point(2, 0)
        txtAllPAllCCY1.Name = "txtAllPAllCCY1"
        txtAllPAllCCY1.Size = New Size(64, 20)
        txtAllPAllCCY1.TabIndex = 0
        txtAllPAllCCY1.TextAlign = HorizontalAlignment.Right
        ' Panel21
        Panel21.Location = New Point(74, 1)
        Panel21.Name = "Panel21"
        Panel21.Size = New Size(68, 288)
        Panel21.TabIndex = 2
        ' Label9
        Label9.AutoSize = True
        Label9.Location = New Point(31, 29)
        Label9.Name = "Label9"
        Label9.Size = New Size(67, 13)
        Label9.TabIndex = 1
        Label9.Text = "plus per print"
        ' Label8
        Label8.AutoSize = True
        Label8.Location = New Point(14, 7)
        Label8.Name = "Label8"
        Label8.Size = New Size(94, 13)
        Label8.TabIndex = 0
        Label8.Text = "For returning prints"
        ' lblFee1
        lblFee1.AutoSize = True
        lblFee1.Location = New Point(47, 277)
        lblFee1.Name = "lblFee1"
        lblFee1.Size = New Size(68, 13)
        lblFee1.TabIndex = 20
        lblFee1.Text = "For first class"
        ' lblOffer3Text
        lblOffer3Text.BackColor = SystemColors.Window
        lblOffer3Text.BorderStyle = BorderStyle.Fixed3D
        lblOffer3Text.Location = New Point(130, 161)
        lblOffer3Text.Name = "lblOffer3Text"
        lblOffer3Text.Size = New Size(335, 20)
        lblOffer3Text.TabIndex = 15
        lblOffer3Text.TextAlign = ContentAlignment.MiddleLeft
        ' cmdChangeOffer3
        cmdChangeOffer3.Location = New Point(479, 160)
        cmdChangeOffer3.Name = "cmdChangeOffer3"
        cmdChangeOffer3.Size = New Size(75, 23)
        cmdChangeOffer3.TabIndex = 16
        cmdChangeOffer3.Text = "Change"
        cmdChangeOffer3.UseVisualStyleBackColor = True
        ' Label5
        Label5.AutoSize = True
        Label5.Location = New Point(86, 165)
        Label5.Name = "Label5"
        Label5.Size = New Size(39, 13)
        Label5.TabIndex = 14
        Label5.Text = "Offer 3"
        ' lblOffer2Text
        lblOffer2Text.BackColor = SystemColors.Window
        lblOffer2Text.BorderStyle = BorderStyle.Fixed3D
        lblOffer2Text.Location = New Point(130, 128)
        lblOffer2Text.Name = "lblOffer2Text"
        lblOffer2Text.Size = New Size(335, 20)
        lblOffer2Text.TabIndex = 12
        lblOffer2Text.TextAlign = ContentAlignment.MiddleLeft
        ' lblOffer1Text
        lblOffer1Text.BackColor = SystemColors.Window
        lblOffer1Text.BorderStyle = BorderStyle.Fixed3D
        lblOffer1Text.Location = New Point(130, 96)
        lblOffer1Text.Name = "lblOffer1Text"
        lblOffer1Text.Size = New Size(335, 20)
        lblOffer1Text.TabIndex = 9
        lblOffer1Text.TextAlign = ContentAlignment.MiddleLeft
        ' cmdChangeOffer1
        cmdChangeOffer1.Location = New Point(479, 95)
        cmdChangeOffer1.Name = "cmdChangeOffer1"
        cmdChangeOffer1.Size = New Size(75, 23)
        cmdChangeOffer1.TabIndex = 10
        cmdChangeOffer1.Text = "Change"
        cmdChangeOffer1.UseVisualStyleBackColor = True
        ' Label1
        Label1.AutoSize = True
        Label1.Location = New Point(86, 132)
        Label1.Name = "Label1"
        Label1.Size = New Size(39, 13)
        Label1.TabIndex = 11
        Label1.Text = "Offer 2"
        ' Label4
        Label4.AutoSize = True
        Label4.Location = New Point(86, 100)
        Label4.Name = "Label4"
        Label4.Size = New Size(39, 13)
        Label4.TabIndex = 8
        Label4.Text = "Offer 1"
        ' lblOffers
        lblOffers.AutoSize = True
        lblOffers.Location = New Point(66, 75)
        lblOffers.Name = "lblOffers"
        lblOffers.Size = New Size(321, 13)
        lblOffers.TabIndex = 7
        lblOffers.Text = "Optional offers to purchase (for example, a CD of accepted entries)"
        ' Label2
        Label2.AutoSize = True
        Label2.Location = New Point(66, 50)
        Label2.Name = "Label2"
        Label2.Size = New Size(238, 13)
        Label2.TabIndex = 5
        Label2.Text = "Symbols/codes for the currencies you will accept"
        ' cmdChangeOffer2
        cmdChangeOffer2.Location = New Point(479, 127)
        cmdChangeOffer2.Name = "cmdChangeOffer2"
        cmdChangeOffer2.Size = New Size(75, 23)
        cmdChangeOffer2.TabIndex = 13
        cmdChangeOffer2.Text = "Change"
        cmdChangeOffer2.UseVisualStyleBackColor = True
        ' Label10
        Label10.AutoSize = True
        Label10.Location = New Point(47, 319)
        Label10.Name = "Label10"
        Label10.Size = New Size(46, 13)
        Label10.TabIndex = 22
        Label10.Text = "Optional"
        ' tpWeb
        tpWeb.AutoScroll = True
        tpWeb.Controls.Add(lblStatus)
        tpWeb.Controls.Add(Panel3)
        tpWeb.Controls.Add(Panel2)
        tpWeb.Controls.Add(Panel1)
        tpWeb.Location = New Point(4, 22)
        tpWeb.Name = "tpWeb"
        tpWeb.Padding = New Padding(3)
        tpWeb.Size = New Size(673, 635)
        tpWeb.TabIndex = 1
        tpWeb.Text = " Web "
        tpWeb.UseVisualStyleBackColor = True
        ' lblStatus
        lblStatus.ForeColor = Color.Red
        lblStatus.Location = New Point(137, 547)
        lblStatus.Name = "lblStatus"
        lblStatus.Size = New Size(356, 24)
        lblStatus.TabIndex = 3
        lblStatus.Text = "lblStatus"
        lblStatus.TextAlign = ContentAlignment.MiddleCenter
        ' Panel3
        Panel3.Controls.Add(lblPCSEntryURL)
        Panel3.Controls.Add(lblWebEntryURL)
        Panel3.Controls.Add(cmdBackupFolder)
        Panel3.Controls.Add(txtDownloadBackup)
        Panel3.Controls.Add(lblDownloadBackup)
        Panel3.Controls.Add(cmdWebFTPTest)
        Panel3.Location = New Point(3, 12)
        Panel3.Name = "Panel3"
        Panel3.Size = New Size(656, 75)
        Panel3.TabIndex = 0
        ' lblPCSEntryURL
        lblPCSEntryURL.ForeColor = Color.FromArgb(CByte(0), CByte(192), CByte(0))
        lblPCSEntryURL.Location = New Point(189, 44)
        lblPCSEntryURL.Name = "lblPCSEntryURL"
        lblPCSEntryURL.Size = New Size(372, 20)
        lblPCSEntryURL.TabIndex = 4
        lblPCSEntryURL.TextAlign = ContentAlignment.MiddleLeft
        ' lblWebEntryURL
        lblWebEntryURL.AutoSize = True
        lblWebEntryURL.Location = New Point(14, 48)
        lblWebEntryURL.Name = "lblWebEntryURL"
        lblWebEntryURL.Size = New Size(169, 13)
        lblWebEntryURL.TabIndex = 3
        lblWebEntryURL.Text = "Entrants will use this URL to enter:"
        ' cmdBackupFolder
        cmdBackupFolder.Location = New Point(578, 14)
        cmdBackupFolder.Name = "cmdBackupFolder"
        cmdBackupFolder.Size = New Size(75, 23)
        cmdBackupFolder.TabIndex = 2
        cmdBackupFolder.Text = "Browse"
        cmdBackupFolder.UseVisualStyleBackColor = True
        ' txtDownloadBackup
        txtDownloadBackup.Location = New Point(145, 15)
        txtDownloadBackup.Name = "txtDownloadBackup"
        txtDownloadBackup.Size = New Size(416, 20)
        txtDownloadBackup.TabIndex = 1
        ' lblDownloadBackup
        lblDownloadBackup.AutoSize = True
        lblDownloadBackup.ForeColor = Color.Blue
        lblDownloadBackup.Location = New Point(14, 18)
        lblDownloadBackup.Name = "lblDownloadBackup"
        lblDownloadBackup.Size = New Size(125, 13)
        lblDownloadBackup.TabIndex = 0
        lblDownloadBackup.Text = "Download/backup folder"
        ' cmdWebFTPTest
        cmdWebFTPTest.Location = New Point(578, 43)
        cmdWebFTPTest.Name = "cmdWebFTPTest"
        cmdWebFTPTest.Size = New Size(75, 23)
        cmdWebFTPTest.TabIndex = 5
        cmdWebFTPTest.Text = "Test"
        cmdWebFTPTest.UseVisualStyleBackColor = True
        ' Panel2
        Panel2.Controls.Add(chkWebJudging)
        Panel2.Controls.Add(pnlCountry)
        Panel2.Controls.Add(txtAtEnd)
        Panel2.Controls.Add(pnlOversize)
        Panel2.Controls.Add(txtMaxTitleChars)
        Panel2.Controls.Add(cboHonours)
        Panel2.Controls.Add(lblMaxTitleChars)
        Panel2.Controls.Add(lblHonours)
        Panel2.Controls.Add(lblAskEnd)
        Panel2.Location = New Point(3, 402)
        Panel2.Name = "Panel2"
        Panel2.Size = New Size(660, 116)
        Panel2.TabIndex = 2
        ' chkWebJudging
        chkWebJudging.AutoSize = True
        chkWebJudging.CheckAlign = ContentAlignment.MiddleRight
        chkWebJudging.Location = New Point(17, 92)
        chkWebJudging.Name = "chkWebJudging"
        chkWebJudging.Size = New Size(303, 17)
        chkWebJudging.TabIndex = 7
        chkWebJudging.Text = "Leave image files on the web ready for judging via the web"
        chkWebJudging.UseVisualStyleBackColor = True
        ' pnlCountry
        pnlCountry.Controls.Add(chkRegions)
        pnlCountry.Controls.Add(chkHomeFirst)
        pnlCountry.Location = New Point(16, 59)
        pnlCountry.Name = "pnlCountry"
        pnlCountry.Size = New Size(304, 21)
        pnlCountry.TabIndex = 8
        ' chkRegions
        chkRegions.CheckAlign = ContentAlignment.MiddleRight
        chkRegions.Location = New Point(154, 3)
        chkRegions.Name = "chkRegions"
        chkRegions.Size = New Size(133, 17)
        chkRegions.TabIndex = 1
        chkRegions.Text = "Show UK as regions"
        chkRegions.UseVisualStyleBackColor = True
        ' chkHomeFirst
        chkHomeFirst.CheckAlign = ContentAlignment.MiddleRight
        chkHomeFirst.Location = New Point(0, 3)
        chkHomeFirst.Name = "chkHomeFirst"
        chkHomeFirst.Size = New Size(139, 17)
        chkHomeFirst.TabIndex = 0
        chkHomeFirst.Text = "Show home country first"
        chkHomeFirst.UseVisualStyleBackColor = True
        ' txtAtEnd
        txtAtEnd.Location = New Point(74, 3)
        txtAtEnd.Name = "txtAtEnd"
        txtAtEnd.Size = New Size(568, 20)
        txtAtEnd.TabIndex = 1
        ' pnlOversize
        pnlOversize.Controls.Add(btnOversizeReject)
        pnlOversize.Controls.Add(btnOversizeAsk)
        pnlOversize.Controls.Add(btnOversizeIgnore)
        pnlOversize.Location = New Point(355, 27)
        pnlOversize.Name = "pnlOversize"
        pnlOversize.Size = New Size(290, 28)
        pnlOversize.TabIndex = 6
        ' btnOversizeReject
        btnOversizeReject.AutoSize = True
        btnOversizeReject.CheckAlign = ContentAlignment.MiddleRight
        btnOversizeReject.Location = New Point(222, 5)
        btnOversizeReject.Name = "btnOversizeReject"
        btnOversizeReject.Size = New Size(56, 17)
        btnOversizeReject.TabIndex = 2
        btnOversizeReject.TabStop = True
        btnOversizeReject.Text = "Reject"
        btnOversizeReject.UseVisualStyleBackColor = True
        ' btnOversizeAsk
        btnOversizeAsk.AutoSize = True
        btnOversizeAsk.CheckAlign = ContentAlignment.MiddleRight
        btnOversizeAsk.Location = New Point(164, 5)
        btnOversizeAsk.Name = "btnOversizeAsk"
        btnOversizeAsk.Size = New Size(43, 17)
        btnOversizeAsk.TabIndex = 1
        btnOversizeAsk.TabStop = True
        btnOversizeAsk.Text = "Ask"
        btnOversizeAsk.UseVisualStyleBackColor = True
        ' btnOversizeIgnore
        btnOversizeIgnore.AutoSize = True
        btnOversizeIgnore.CheckAlign = ContentAlignment.MiddleRight
        btnOversizeIgnore.Location = New Point(7, 5)
        btnOversizeIgnore.Name = "btnOversizeIgnore"
        btnOversizeIgnore.Size = New Size(141, 17)
        btnOversizeIgnore.TabIndex = 0
        btnOversizeIgnore.TabStop = True
        btnOversizeIgnore.Text = "Oversize images:  Ignore"
        btnOversizeIgnore.UseVisualStyleBackColor = True
        ' txtMaxTitleChars
        txtMaxTitleChars.Location = New Point(249, 32)
        txtMaxTitleChars.Name = "txtMaxTitleChars"
        txtMaxTitleChars.Size = New Size(37, 20)
        txtMaxTitleChars.TabIndex = 5
        txtMaxTitleChars.TextAlign = HorizontalAlignment.Right
        ' cboHonours
        cboHonours.DropDownStyle = ComboBoxStyle.DropDownList
        cboHonours.FormattingEnabled = True
        cboHonours.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        cboHonours.Location = New Point(74, 32)
        cboHonours.Name = "cboHonours"
        cboHonours.Size = New Size(35, 21)
        cboHonours.TabIndex = 3
        ' lblMaxTitleChars
        lblMaxTitleChars.AutoSize = True
        lblMaxTitleChars.Location = New Point(183, 35)
        lblMaxTitleChars.Name = "lblMaxTitleChars"
        lblMaxTitleChars.Size = New Size(162, 13)
        lblMaxTitleChars.TabIndex = 4
        lblMaxTitleChars.Text = "Limit titles to                characters"
        ' lblHonours
        lblHonours.AutoSize = True
        lblHonours.Location = New Point(15, 35)
        lblHonours.Name = "lblHonours"
        lblHonours.Size = New Size(144, 13)
        lblHonours.TabIndex = 2
        lblHonours.Text = "Allow up to               Honours"
        ' lblAskEnd
        lblAskEnd.AutoSize = True
        lblAskEnd.Location = New Point(15, 6)
        lblAskEnd.Name = "lblAskEnd"
        lblAskEnd.Size = New Size(67, 13)
        lblAskEnd.TabIndex = 0
        lblAskEnd.Text = "Ask at end..."
        ' Panel1
        Panel1.Controls.Add(txtQueryEmail)
        Panel1.Controls.Add(lblWebEmail)
        Panel1.Controls.Add(lblEmail)
        Panel1.Controls.Add(cboTheme)
        Panel1.Controls.Add(cmdUpdateCSS)
        Panel1.Controls.Add(lblUpdateCSS)
        Panel1.Controls.Add(lblTheme)
        Panel1.Controls.Add(chkResizePage)
        Panel1.Controls.Add(cmdChangeDescription)
        Panel1.Controls.Add(cboTimeZone)
        Panel1.Controls.Add(lblTimeZone)
        Panel1.Controls.Add(lblDescLit)
        Panel1.Controls.Add(lblDescription)
        Panel1.Controls.Add(txtOrganiser)
        Panel1.Controls.Add(lblOrganiser)
        Panel1.Controls.Add(lblCountry)
        Panel1.Controls.Add(cboCountry)
        Panel1.Controls.Add(lblAddress)
        Panel1.Controls.Add(txtAddress)
        Panel1.Location = New Point(3, 88)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(657, 312)
        Panel1.TabIndex = 1
        ' txtQueryEmail
        txtQueryEmail.Location = New Point(195, 92)
        txtQueryEmail.Name = "txtQueryEmail"
        txtQueryEmail.Size = New Size(356, 20)
        txtQueryEmail.TabIndex = 8
        ' lblWebEmail
        lblWebEmail.AutoSize = True
        lblWebEmail.ForeColor = Color.Blue
        lblWebEmail.Location = New Point(12, 95)
        lblWebEmail.Name = "lblWebEmail"
        lblWebEmail.Size = New Size(176, 13)
        lblWebEmail.TabIndex = 7
        lblWebEmail.Text = "Email address shown on web pages"
        ' lblEmail
        lblEmail.AutoSize = True
        lblEmail.ForeColor = SystemColors.ControlText
        lblEmail.Location = New Point(12, 68)
        lblEmail.Name = "lblEmail"
        lblEmail.Size = New Size(219, 13)
        lblEmail.TabIndex = 5
        lblEmail.Text = "Email messags sent from/replies forwarded to"
        ' cboTheme
        cboTheme.FormattingEnabled = True
        cboTheme.Location = New Point(263, 277)
        cboTheme.Name = "cboTheme"
        cboTheme.Size = New Size(121, 21)
        cboTheme.TabIndex = 17
        ' cmdUpdateCSS
        cmdUpdateCSS.Location = New Point(502, 275)
        cmdUpdateCSS.Name = "cmdUpdateCSS"
        cmdUpdateCSS.Size = New Size(28, 23)
        cmdUpdateCSS.TabIndex = 19
        cmdUpdateCSS.UseVisualStyleBackColor = True
        ' lblUpdateCSS
        lblUpdateCSS.AutoSize = True
        lblUpdateCSS.Location = New Point(394, 281)
        lblUpdateCSS.Name = "lblUpdateCSS"
        lblUpdateCSS.Size = New Size(97, 13)
        lblUpdateCSS.TabIndex = 18
        lblUpdateCSS.Text = "Update web theme"
        ' lblTheme
        lblTheme.AutoSize = True
        lblTheme.Location = New Point(192, 281)
        lblTheme.Name = "lblTheme"
        lblTheme.Size = New Size(62, 13)
        lblTheme.TabIndex = 16
        lblTheme.Text = "Web theme"
        ' chkResizePage
        chkResizePage.CheckAlign = ContentAlignment.MiddleRight
        chkResizePage.Location = New Point(15, 277)
        chkResizePage.Name = "chkResizePage"
        chkResizePage.Size = New Size(143, 21)
        chkResizePage.TabIndex = 15
        chkResizePage.Text = "Resize web pages to fit content"
        chkResizePage.UseVisualStyleBackColor = True
        ' tpWebOpts
        tpWebOpts.Controls.Add(Label3)
        tpWebOpts.Controls.Add(pnlOpts)
        tpWebOpts.Location = New Point(4, 22)
        tpWebOpts.Name = "tpWebOpts"
        tpWebOpts.Size = New Size(673, 635)
        tpWebOpts.TabIndex = 3
        tpWebOpts.Text = " Web options "
        tpWebOpts.UseVisualStyleBackColor = True
        ' Label3
        Label3.AutoSize = True
        Label3.Location = New Point(12, 12)
        Label3.Name = "Label3"
        Label3.Size = New Size(196, 13)
        Label3.TabIndex = 20
        Label3.Text = "Optional content of the web entry form..."
        ' pnlOpts
        pnlOpts.Controls.Add(Panel4)
        pnlOpts.Controls.Add(lblPasswords)
        pnlOpts.Controls.Add(chkRetain)
        pnlOpts.Controls.Add(chkTidyTitles)
        pnlOpts.Controls.Add(chkComply)
        pnlOpts.Controls.Add(chkClubListOnly)
        pnlOpts.Controls.Add(chkPrintHold)
        pnlOpts.Controls.Add(btnAskIfMember)
        pnlOpts.Controls.Add(btnTreatAsMember)
        pnlOpts.Controls.Add(btnAskMembershipNo)
        pnlOpts.Controls.Add(btnAutoDetectMember)
        pnlOpts.Controls.Add(chkPrintReturn)
        pnlOpts.Controls.Add(chkUseWebMenu)
        pnlOpts.Controls.Add(txtAge)
        pnlOpts.Controls.Add(chkAskAge)
        pnlOpts.Controls.Add(chkAskClub)
        pnlOpts.Controls.Add(chkAskAddress)
        pnlOpts.Location = New Point(6, 28)
        pnlOpts.Name = "pnlOpts"
        pnlOpts.Size = New Size(649, 350)
        pnlOpts.TabIndex = 19
        ' Panel4
        Panel4.Controls.Add(btnPwdOptional)
        Panel4.Controls.Add(btnPwdYes)
        Panel4.Controls.Add(btnPwdNone)
        Panel4.Location = New Point(293, 288)
        Panel4.Name = "Panel4"
        Panel4.Size = New Size(245, 29)
        Panel4.TabIndex = 16
        ' btnPwdOptional
        btnPwdOptional.CheckAlign = ContentAlignment.MiddleRight
        btnPwdOptional.Location = New Point(163, 2)
        btnPwdOptional.Name = "btnPwdOptional"
        btnPwdOptional.Size = New Size(66, 24)
        btnPwdOptional.TabIndex = 2
        btnPwdOptional.Text = "Optional"
        btnPwdOptional.UseVisualStyleBackColor = True
        ' btnPwdYes
        btnPwdYes.CheckAlign = ContentAlignment.MiddleRight
        btnPwdYes.Location = New Point(83, 2)
        btnPwdYes.Name = "btnPwdYes"
        btnPwdYes.Size = New Size(66, 24)
        btnPwdYes.TabIndex = 1
        btnPwdYes.Text = "Yes"
        btnPwdYes.UseVisualStyleBackColor = True
        ' btnPwdNone
        btnPwdNone.CheckAlign = ContentAlignment.MiddleRight
        btnPwdNone.Checked = True
        btnPwdNone.Location = New Point(3, 2)
        btnPwdNone.Name = "btnPwdNone"
        btnPwdNone.Size = New Size(66, 24)
        btnPwdNone.TabIndex = 0
        btnPwdNone.TabStop = True
        btnPwdNone.Text = "No"
        btnPwdNone.UseVisualStyleBackColor = True
        ' lblPasswords
        lblPasswords.AutoSize = True
        lblPasswords.Location = New Point(56, 296)
        lblPasswords.Name = "lblPasswords"
        lblPasswords.Size = New Size(94, 13)
        lblPasswords.TabIndex = 15
        lblPasswords.Text = "Entrant passwords"
        ' chkRetain
        chkRetain.CheckAlign = ContentAlignment.MiddleRight
        chkRetain.Enabled = False
        chkRetain.Location = New Point(55, 318)
        chkRetain.Name = "chkRetain"
        chkRetain.Size = New Size(370, 21)
        chkRetain.TabIndex = 14
        chkRetain.Text = "Retain passwords ""for ever"""
        chkRetain.UseVisualStyleBackColor = True
        ' chkTidyTitles
        chkTidyTitles.CheckAlign = ContentAlignment.MiddleRight
        chkTidyTitles.Location = New Point(55, 252)
        chkTidyTitles.Name = "chkTidyTitles"
        chkTidyTitles.Size = New Size(370, 21)
        chkTidyTitles.TabIndex = 13
        chkTidyTitles.Text = "Tidy title text on download"
        chkTidyTitles.UseVisualStyleBackColor = True
        ' chkComply
        chkComply.CheckAlign = ContentAlignment.MiddleRight
        chkComply.Location = New Point(55, 228)
        chkComply.Name = "chkComply"
        chkComply.Size = New Size(370, 21)
        chkComply.TabIndex = 12
        chkComply.Text = "Require entrants to tick that they will comply with the rules"
        chkComply.UseVisualStyleBackColor = True
        ' chkClubListOnly
        chkClubListOnly.CheckAlign = ContentAlignment.MiddleRight
        chkClubListOnly.Location = New Point(450, 51)
        chkClubListOnly.Name = "chkClubListOnly"
        chkClubListOnly.Size = New Size(187, 21)
        chkClubListOnly.TabIndex = 4
        chkClubListOnly.Text = "Show the club list only"
        chkClubListOnly.UseVisualStyleBackColor = True
        chkClubListOnly.Visible = False
        ' chkPrintHold
        chkPrintHold.CheckAlign = ContentAlignment.MiddleRight
        chkPrintHold.Location = New Point(55, 156)
        chkPrintHold.Name = "chkPrintHold"
        chkPrintHold.Size = New Size(370, 21)
        chkPrintHold.TabIndex = 8
        chkPrintHold.Text = "Allow entrants to request prints be held for collection"
        chkPrintHold.UseVisualStyleBackColor = True
        ' btnAskIfMember
        btnAskIfMember.CheckAlign = ContentAlignment.MiddleRight
        btnAskIfMember.Location = New Point(55, 105)
        btnAskIfMember.Name = "btnAskIfMember"
        btnAskIfMember.Size = New Size(370, 24)
        btnAskIfMember.TabIndex = 6
        btnAskIfMember.TabStop = True
        btnAskIfMember.Text = "Ask entrants to tick if they are a member"
        btnAskIfMember.UseVisualStyleBackColor = True
        ' btnTreatAsMember
        btnTreatAsMember.CheckAlign = ContentAlignment.MiddleRight
        btnTreatAsMember.Location = New Point(448, 24)
        btnTreatAsMember.Name = "btnTreatAsMember"
        btnTreatAsMember.Size = New Size(189, 24)
        btnTreatAsMember.TabIndex = 2
        btnTreatAsMember.TabStop = True
        btnTreatAsMember.Text = "Treat as member if club selected"
        btnTreatAsMember.UseVisualStyleBackColor = True
        btnTreatAsMember.Visible = False
        ' btnAskMembershipNo
        btnAskMembershipNo.CheckAlign = ContentAlignment.MiddleRight
        btnAskMembershipNo.Location = New Point(55, 78)
        btnAskMembershipNo.Name = "btnAskMembershipNo"
        btnAskMembershipNo.Size = New Size(370, 24)
        btnAskMembershipNo.TabIndex = 5
        btnAskMembershipNo.TabStop = True
        btnAskMembershipNo.Text = "Ask entrants for their membership number"
        btnAskMembershipNo.UseVisualStyleBackColor = True
        ' btnAutoDetectMember
        btnAutoDetectMember.CheckAlign = ContentAlignment.MiddleRight
        btnAutoDetectMember.Location = New Point(55, 51)
        btnAutoDetectMember.Name = "btnAutoDetectMember"
        btnAutoDetectMember.Size = New Size(370, 24)
        btnAutoDetectMember.TabIndex = 3
        btnAutoDetectMember.TabStop = True
        btnAutoDetectMember.Text = "Indentify members by their email address"
        btnAutoDetectMember.UseVisualStyleBackColor = True
        ' chkPrintReturn
        chkPrintReturn.CheckAlign = ContentAlignment.MiddleRight
        chkPrintReturn.Location = New Point(55, 180)
        chkPrintReturn.Name = "chkPrintReturn"
        chkPrintReturn.Size = New Size(370, 21)
        chkPrintReturn.TabIndex = 9
        chkPrintReturn.Text = "Allow entrants to request the return of prints"
        chkPrintReturn.UseVisualStyleBackColor = True
        ' chkUseWebMenu
        chkUseWebMenu.CheckAlign = ContentAlignment.MiddleRight
        chkUseWebMenu.Location = New Point(55, 132)
        chkUseWebMenu.Name = "chkUseWebMenu"
        chkUseWebMenu.Size = New Size(370, 21)
        chkUseWebMenu.TabIndex = 7
        chkUseWebMenu.Text = "Show the Class menu instead of step-by-step entry"
        chkUseWebMenu.UseVisualStyleBackColor = True
        ' txtAge
        txtAge.Location = New Point(217, 204)
        txtAge.Name = "txtAge"
        txtAge.Size = New Size(33, 20)
        txtAge.TabIndex = 11
        txtAge.TextAlign = HorizontalAlignment.Right
        ' chkAskAge
        chkAskAge.CheckAlign = ContentAlignment.MiddleRight
        chkAskAge.Location = New Point(55, 204)
        chkAskAge.Name = "chkAskAge"
        chkAskAge.Size = New Size(370, 21)
        chkAskAge.TabIndex = 10
        chkAskAge.Text = "Ask entrants if they will be under               years old on competition " &
    "day"
        chkAskAge.UseVisualStyleBackColor = True
        ' chkAskClub
        chkAskClub.CheckAlign = ContentAlignment.MiddleRight
        chkAskClub.Location = New Point(55, 27)
        chkAskClub.Name = "chkAskClub"
        chkAskClub.Size = New Size(370, 21)
        chkAskClub.TabIndex = 1
        chkAskClub.Text = "Ask entrants for their club/school"
        chkAskClub.UseVisualStyleBackColor = True
        ' chkAskAddress
        chkAskAddress.CheckAlign = ContentAlignment.MiddleRight
        chkAskAddress.Location = New Point(55, 3)
        chkAskAddress.Name = "chkAskAddress"
        chkAskAddress.Size = New Size(370, 21)
        chkAskAddress.TabIndex = 0
        chkAskAddress.Text = "Ask entrants for their postal address"
        chkAskAddress.UseVisualStyleBackColor = True
        ' tpStatus
        tpStatus.Controls.Add(pnlStatusURL)
        tpStatus.Controls.Add(chkStatusPage)
        tpStatus.Location = New Point(4, 22)
        tpStatus.Name = "tpStatus"
        tpStatus.Size = New Size(673, 635)
        tpStatus.TabIndex = 4
        tpStatus.Text = " Status page "
        tpStatus.UseVisualStyleBackColor = True
        ' pnlStatusURL
        pnlStatusURL.Controls.Add(cmdStatusReset)
        pnlStatusURL.Controls.Add(cmdStatusURLCopy)
        pnlStatusURL.Controls.Add(lblTest)
        pnlStatusURL.Controls.Add(lblStatusPage)
        pnlStatusURL.Controls.Add(cmdStatusFTPTest)
        pnlStatusURL.Location = New Point(61, 66)
        pnlStatusURL.Name = "pnlStatusURL"
        pnlStatusURL.Size = New Size(562, 80)
        pnlStatusURL.TabIndex = 13
        ' cmdStatusReset
        cmdStatusReset.Location = New Point(473, 54)
        cmdStatusReset.Name = "cmdStatusReset"
        cmdStatusReset.Size = New Size(75, 23)
        cmdStatusReset.TabIndex = 15
        cmdStatusReset.Text = "Reset"
        cmdStatusReset.UseVisualStyleBackColor = True
        ' cmdStatusURLCopy
        cmdStatusURLCopy.Location = New Point(473, 4)
        cmdStatusURLCopy.Name = "cmdStatusURLCopy"
        cmdStatusURLCopy.Size = New Size(75, 23)
        cmdStatusURLCopy.TabIndex = 14
        cmdStatusURLCopy.Text = "Copy URL"
        cmdStatusURLCopy.UseVisualStyleBackColor = True
        ' lblTest
        lblTest.AutoSize = True
        lblTest.ForeColor = Color.Green
        lblTest.Location = New Point(105, 59)
        lblTest.Name = "lblTest"
        lblTest.Size = New Size(120, 13)
        lblTest.TabIndex = 11
        lblTest.Text = "Test web page created "
        ' lblStatusPage
        lblStatusPage.AutoSize = True
        lblStatusPage.Location = New Point(3, 9)
        lblStatusPage.Name = "lblStatusPage"
        lblStatusPage.Size = New Size(177, 13)
        lblStatusPage.TabIndex = 0
        lblStatusPage.Text = "The status page will be avaiable at  "
        ' cmdStatusFTPTest
        cmdStatusFTPTest.Location = New Point(6, 54)
        cmdStatusFTPTest.Name = "cmdStatusFTPTest"
        cmdStatusFTPTest.Size = New Size(75, 23)
        cmdStatusFTPTest.TabIndex = 9
        cmdStatusFTPTest.Text = "Test"
        cmdStatusFTPTest.UseVisualStyleBackColor = True
        ' chkStatusPage
        chkStatusPage.AutoSize = True
        chkStatusPage.CheckAlign = ContentAlignment.MiddleRight
        chkStatusPage.Location = New Point(30, 32)
        chkStatusPage.Name = "chkStatusPage"
        chkStatusPage.Size = New Size(175, 17)
        chkStatusPage.TabIndex = 0
        chkStatusPage.Text = "Make status page on download"
        chkStatusPage.UseVisualStyleBackColor = True
        ' pnlScroller
        pnlScroller.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        pnlScroller.AutoScroll = True
        pnlScroller.Controls.Add(tcSettings)
        pnlScroller.Controls.Add(pnlCommands)
        pnlScroller.Location = New Point(4, 4)
        pnlScroller.Name = "pnlScroller"
        pnlScroller.Size = New Size(694, 707)
        pnlScroller.TabIndex = 0
        ' Label6
        Label6.AutoSize = True
        Label6.Location = New Point(436, 203)
        Label6.Name = "Label6"
        Label6.Size = New Size(89, 13)
        Label6.TabIndex = 86
        Label6.Text = "Set Earlybird fees"
        ' cmdEBFees
        cmdEBFees.Location = New Point(531, 198)
        cmdEBFees.Name = "Button1"
        cmdEBFees.Size = New Size(23, 23)
        cmdEBFees.TabIndex = 87
        cmdEBFees.UseVisualStyleBackColor = True
        ' frmUpdateCompetition
        AutoScaleMode = AutoScaleMode.Inherit
        BackColor = SystemColors.Control
        ClientSize = New Size(699, 710)
        Controls.Add(pnlScroller)
        FormBorderStyle = FormBorderStyle.None
        Name = "frmUpdateCompetition"
        Text = "frmUpdateCompetition"
        CType(dgvMedia, ComponentModel.ISupportInitialize).EndInit()
        CType(pbDown, ComponentModel.ISupportInitialize).EndInit()
        pnlArrows.ResumeLayout(False)
        CType(pbUp, ComponentModel.ISupportInitialize).EndInit()
        pnlCompetition.ResumeLayout(False)
        pnlCompetition.PerformLayout()
        pnlInterclub.ResumeLayout(False)
        pnlInterclub.PerformLayout()
        pnlCommands.ResumeLayout(False)
        pnlCommands.PerformLayout()
        tcSettings.ResumeLayout(False)
        tpPhotex.ResumeLayout(False)
        tpPhotex.PerformLayout()
        pnlExhibition.ResumeLayout(False)
        pnlExhibition.PerformLayout()
        pnlPart2.ResumeLayout(False)
        pnlPart2.PerformLayout()
        tpFees.ResumeLayout(False)
        tpFees.PerformLayout()
        pnlCCY.ResumeLayout(False)
        pnlCCY.PerformLayout()
        Panel32.ResumeLayout(False)
        Panel42.ResumeLayout(False)
        Panel43.ResumeLayout(False)
        Panel43.PerformLayout()
        Panel44.ResumeLayout(False)
        Panel44.PerformLayout()
        Panel45.ResumeLayout(False)
        Panel45.PerformLayout()
        pnlFees.ResumeLayout(False)
        pnlFees.PerformLayout()
        pnlGroupURL.ResumeLayout(False)
        pnlGroupURL.PerformLayout()
        Panel27.ResumeLayout(False)
        Panel28.ResumeLayout(False)
        Panel28.PerformLayout()
        Panel29.ResumeLayout(False)
        Panel29.PerformLayout()
        Panel30.ResumeLayout(False)
        Panel30.PerformLayout()
        Panel7.ResumeLayout(False)
        Panel8.ResumeLayout(False)
        Panel8.PerformLayout()
        Panel9.ResumeLayout(False)
        Panel9.PerformLayout()
        Panel10.ResumeLayout(False)
        Panel10.PerformLayout()
        Panel47.ResumeLayout(False)
        Panel48.ResumeLayout(False)
        Panel48.PerformLayout()
        Panel49.ResumeLayout(False)
        Panel49.PerformLayout()
        Panel50.ResumeLayout(False)
        Panel50.PerformLayout()
        pnlPrints.ResumeLayout(False)
        pnlPrints.PerformLayout()
        Panel37.ResumeLayout(False)
        Panel38.ResumeLayout(False)
        Panel38.PerformLayout()
        Panel39.ResumeLayout(False)
        Panel39.PerformLayout()
        Panel40.ResumeLayout(False)
        Panel40.PerformLayout()
        Panel17.ResumeLayout(False)
        Panel18.ResumeLayout(False)
        Panel18.PerformLayout()
        Panel19.ResumeLayout(False)
        Panel19.PerformLayout()
        Panel20.ResumeLayout(False)
        Panel20.PerformLayout()
        tpWeb.ResumeLayout(False)
        Panel3.ResumeLayout(False)
        Panel3.PerformLayout()
        Panel2.ResumeLayout(False)
        Panel2.PerformLayout()
        pnlCountry.ResumeLayout(False)
        pnlOversize.ResumeLayout(False)
        pnlOversize.PerformLayout()
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        tpWebOpts.ResumeLayout(False)
        tpWebOpts.PerformLayout()
        pnlOpts.ResumeLayout(False)
        pnlOpts.PerformLayout()
        Panel4.ResumeLayout(False)
        tpStatus.ResumeLayout(False)
        tpStatus.PerformLayout()
        pnlStatusURL.ResumeLayout(False)
        pnlStatusURL.PerformLayout()
        pnlScroller.ResumeLayout(False)
        ResumeLayout(False)
    End Sub

    Friend WithEvents txtJudge As System.Windows.Forms.TextBox
    Friend WithEvents btnInterClub As System.Windows.Forms.RadioButton
    Friend WithEvents colClasses As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblJudge As System.Windows.Forms.Label
    Friend WithEvents cmdMediumDelete As System.Windows.Forms.Button
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cmdMediumUpdate As System.Windows.Forms.Button
    Friend WithEvents btnMembers As System.Windows.Forms.RadioButton
    Friend WithEvents colMedium As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtMaxEntries As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxClasses As System.Windows.Forms.TextBox
    Friend WithEvents txtResY As System.Windows.Forms.TextBox
    Friend WithEvents lblProjectorRes As System.Windows.Forms.Label
    Friend WithEvents dgvMedia As System.Windows.Forms.DataGridView
    Friend WithEvents lblByLit As System.Windows.Forms.Label
    Friend WithEvents lblPixelsLit As System.Windows.Forms.Label
    Friend WithEvents pbDown As System.Windows.Forms.PictureBox
    Friend WithEvents pnlArrows As System.Windows.Forms.Panel
    Friend WithEvents pbUp As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseImageFolder As System.Windows.Forms.Button
    Friend WithEvents lblImageFolder As System.Windows.Forms.Label
    Friend WithEvents lblImageFolderLit As System.Windows.Forms.Label
    Friend WithEvents lblMedia As System.Windows.Forms.Label
    Friend WithEvents cmdMediumAdd As System.Windows.Forms.Button
    Friend WithEvents lnkAboutThisPage As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents lblMaxEntries As System.Windows.Forms.Label
    Friend WithEvents chkRecordClub As System.Windows.Forms.CheckBox
    Friend WithEvents pnlCompetition As System.Windows.Forms.Panel
    Friend WithEvents btnOpen As System.Windows.Forms.RadioButton
    Friend WithEvents txtResX As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents txtOrganiser As System.Windows.Forms.TextBox
    Friend WithEvents lblOrganiser As System.Windows.Forms.Label
    Friend WithEvents cmdChangeDescription As System.Windows.Forms.Button
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblDescLit As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdBrowseLogo As System.Windows.Forms.Button
    Friend WithEvents lblLogoLit As System.Windows.Forms.Label
    Friend WithEvents pnlCommands As System.Windows.Forms.Panel
    Friend WithEvents lblLogo As System.Windows.Forms.Label
    Friend WithEvents cboTimeZone As System.Windows.Forms.ComboBox
    Friend WithEvents lblTimeZone As System.Windows.Forms.Label
    Friend WithEvents cmdSummary As System.Windows.Forms.Button
    Friend WithEvents cmdMore As System.Windows.Forms.Button
    Friend WithEvents lblMore As System.Windows.Forms.Label
    Friend WithEvents lblMaxClasses As System.Windows.Forms.Label
    Friend WithEvents tcSettings As System.Windows.Forms.TabControl
    Friend WithEvents tpPhotex As System.Windows.Forms.TabPage
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents calClose As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCompDate As System.Windows.Forms.Label
    Friend WithEvents calComp As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEntriesClose As System.Windows.Forms.Label
    Friend WithEvents tpWeb As System.Windows.Forms.TabPage
    Friend WithEvents tpFees As System.Windows.Forms.TabPage
    Friend WithEvents cboTheme As System.Windows.Forms.ComboBox
    Friend WithEvents cmdUpdateCSS As System.Windows.Forms.Button
    Friend WithEvents lblUpdateCSS As System.Windows.Forms.Label
    Friend WithEvents lblAskEnd As System.Windows.Forms.Label
    Friend WithEvents lblTheme As System.Windows.Forms.Label
    Friend WithEvents chkResizePage As System.Windows.Forms.CheckBox
    Friend WithEvents pnlOversize As System.Windows.Forms.Panel
    Friend WithEvents btnOversizeReject As System.Windows.Forms.RadioButton
    Friend WithEvents btnOversizeAsk As System.Windows.Forms.RadioButton
    Friend WithEvents btnOversizeIgnore As System.Windows.Forms.RadioButton
    Friend WithEvents txtMaxTitleChars As System.Windows.Forms.TextBox
    Friend WithEvents cboHonours As System.Windows.Forms.ComboBox
    Friend WithEvents lblMaxTitleChars As System.Windows.Forms.Label
    Friend WithEvents lblHonours As System.Windows.Forms.Label
    Public WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cmdRename As System.Windows.Forms.Button
    Friend WithEvents lblCompName As System.Windows.Forms.Label
    Friend WithEvents pnlPart2 As System.Windows.Forms.Panel
    Friend WithEvents pnlInterclub As System.Windows.Forms.Panel
    Friend WithEvents txtAtEnd As System.Windows.Forms.TextBox
    Friend WithEvents pnlExhibition As System.Windows.Forms.Panel
    Friend WithEvents chkIsFIAP As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsPSA As System.Windows.Forms.CheckBox
    Friend WithEvents btnSeqClass As System.Windows.Forms.RadioButton
    Friend WithEvents btnSeqMedium As System.Windows.Forms.RadioButton
    Friend WithEvents btnSeqComp As System.Windows.Forms.RadioButton
    Friend WithEvents pnlScroller As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tpWebOpts As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlOpts As System.Windows.Forms.Panel
    Friend WithEvents chkTidyTitles As System.Windows.Forms.CheckBox
    Friend WithEvents chkComply As System.Windows.Forms.CheckBox
    Friend WithEvents chkClubListOnly As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintHold As System.Windows.Forms.CheckBox
    Friend WithEvents btnAskIfMember As System.Windows.Forms.RadioButton
    Friend WithEvents btnTreatAsMember As System.Windows.Forms.RadioButton
    Friend WithEvents btnAskMembershipNo As System.Windows.Forms.RadioButton
    Friend WithEvents btnAutoDetectMember As System.Windows.Forms.RadioButton
    Friend WithEvents chkPrintReturn As System.Windows.Forms.CheckBox
    Friend WithEvents chkUseWebMenu As System.Windows.Forms.CheckBox
    Friend WithEvents txtAge As System.Windows.Forms.TextBox
    Friend WithEvents chkAskAge As System.Windows.Forms.CheckBox
    Friend WithEvents chkAskClub As System.Windows.Forms.CheckBox
    Friend WithEvents chkAskAddress As System.Windows.Forms.CheckBox
    Friend WithEvents cmdWebFTPTest As System.Windows.Forms.Button
    Friend WithEvents cmdBackupFolder As System.Windows.Forms.Button
    Friend WithEvents txtDownloadBackup As System.Windows.Forms.TextBox
    Friend WithEvents lblDownloadBackup As System.Windows.Forms.Label
    Friend WithEvents lblWebEntryURL As System.Windows.Forms.Label
    Friend WithEvents pnlCountry As System.Windows.Forms.Panel
    Friend WithEvents chkRegions As System.Windows.Forms.CheckBox
    Friend WithEvents chkHomeFirst As System.Windows.Forms.CheckBox
    Friend WithEvents lblPCSEntryURL As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents chkWebJudging As System.Windows.Forms.CheckBox
    Friend WithEvents chkJudgeViaWeb As System.Windows.Forms.CheckBox
    Friend WithEvents txtQueryEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblWebEmail As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnPwdOptional As System.Windows.Forms.RadioButton
    Friend WithEvents btnPwdYes As System.Windows.Forms.RadioButton
    Friend WithEvents btnPwdNone As System.Windows.Forms.RadioButton
    Friend WithEvents lblPasswords As System.Windows.Forms.Label
    Friend WithEvents chkRetain As System.Windows.Forms.CheckBox
    Friend WithEvents tpStatus As System.Windows.Forms.TabPage
    Friend WithEvents chkStatusPage As System.Windows.Forms.CheckBox
    Friend WithEvents lnkCalcAgeDiscount As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlCCY As System.Windows.Forms.Panel
    Friend WithEvents txtCCYc3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCCYs3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCCYc2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCCYs1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCCYs2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCCYc1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSep As System.Windows.Forms.Label
    Friend WithEvents lblSupplement As System.Windows.Forms.Label
    Friend WithEvents txtSupCCY3 As System.Windows.Forms.TextBox
    Friend WithEvents txtSupCCY2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSupCCY1 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmdUpdatePay As System.Windows.Forms.Button
    Friend WithEvents chkPayByCC As System.Windows.Forms.CheckBox
    Friend WithEvents chkPayByPayPal As System.Windows.Forms.CheckBox
    Friend WithEvents chkPayByCash As System.Windows.Forms.CheckBox
    Friend WithEvents chkPayByOther As System.Windows.Forms.CheckBox
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents lblHomeCountry As System.Windows.Forms.Label
    Friend WithEvents lblFeeHomeCCY3 As System.Windows.Forms.Label
    Friend WithEvents lblFeeHomeCCY2 As System.Windows.Forms.Label
    Friend WithEvents lblFeeHomeCCY1 As System.Windows.Forms.Label
    Friend WithEvents Panel42 As System.Windows.Forms.Panel
    Friend WithEvents Panel43 As System.Windows.Forms.Panel
    Friend WithEvents txtAddCCY3 As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstCCY3 As System.Windows.Forms.TextBox
    Friend WithEvents lblFeeAllCCY3 As System.Windows.Forms.Label
    Friend WithEvents Panel44 As System.Windows.Forms.Panel
    Friend WithEvents txtAddCCY2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstCCY2 As System.Windows.Forms.TextBox
    Friend WithEvents lblFeeAllCCY2 As System.Windows.Forms.Label
    Friend WithEvents Panel45 As System.Windows.Forms.Panel
    Friend WithEvents txtAddCCY1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstCCY1 As System.Windows.Forms.TextBox
    Friend WithEvents lblFeeAllCCY1 As System.Windows.Forms.Label
    Friend WithEvents Panel46 As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnFeeBasisEntry As System.Windows.Forms.RadioButton
    Friend WithEvents btnFeeBasisClass As System.Windows.Forms.RadioButton
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtAgeDiscount As System.Windows.Forms.TextBox
    Friend WithEvents txtMemberDiscount As System.Windows.Forms.TextBox
    Friend WithEvents pnlFees As System.Windows.Forms.Panel
    Friend WithEvents pnlGroupURL As System.Windows.Forms.Panel
    Friend WithEvents lblGroupCode As System.Windows.Forms.Label
    Friend WithEvents lblGroup As System.Windows.Forms.Label
    Friend WithEvents cmdGroupDiscount As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents txtOff1HomeCCY3 As System.Windows.Forms.TextBox
    Friend WithEvents txtOff3HomeCCY3 As System.Windows.Forms.TextBox
    Friend WithEvents txtOff2HomeCCY3 As System.Windows.Forms.TextBox
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents txtOff1HomeCCY2 As System.Windows.Forms.TextBox
    Friend WithEvents txtOff3HomeCCY2 As System.Windows.Forms.TextBox
    Friend WithEvents txtOff2HomeCCY2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents txtOff2HomeCCY1 As System.Windows.Forms.TextBox
    Friend WithEvents txtOff3HomeCCY1 As System.Windows.Forms.TextBox
    Friend WithEvents txtOff1HomeCCY1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents txtOff1AllCCY3 As System.Windows.Forms.TextBox
    Friend WithEvents txtOff3AllCCY3 As System.Windows.Forms.TextBox
    Friend WithEvents txtOff2AllCCY3 As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents txtOff1AllCCY2 As System.Windows.Forms.TextBox
    Friend WithEvents txtOff3AllCCY2 As System.Windows.Forms.TextBox
    Friend WithEvents txtOff2AllCCY2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents txtOff2AllCCY1 As System.Windows.Forms.TextBox
    Friend WithEvents txtOff3AllCCY1 As System.Windows.Forms.TextBox
    Friend WithEvents txtOff1AllCCY1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel47 As System.Windows.Forms.Panel
    Friend WithEvents Panel48 As System.Windows.Forms.Panel
    Friend WithEvents txtMinCCY3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxCCY3 As System.Windows.Forms.TextBox
    Friend WithEvents Panel49 As System.Windows.Forms.Panel
    Friend WithEvents txtMinCCY2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxCCY2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel50 As System.Windows.Forms.Panel
    Friend WithEvents txtMaxCCY1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMinCCY1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel51 As System.Windows.Forms.Panel
    Friend WithEvents lblFee2 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lnkCalcMemberDiscount As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlPrints As System.Windows.Forms.Panel
    Friend WithEvents Panel37 As System.Windows.Forms.Panel
    Friend WithEvents Panel38 As System.Windows.Forms.Panel
    Friend WithEvents txtAllPHomeCCY3 As System.Windows.Forms.TextBox
    Friend WithEvents txtOnePHomeCCY3 As System.Windows.Forms.TextBox
    Friend WithEvents Panel39 As System.Windows.Forms.Panel
    Friend WithEvents txtAllPHomeCCY2 As System.Windows.Forms.TextBox
    Friend WithEvents txtOnePHomeCCY2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel40 As System.Windows.Forms.Panel
    Friend WithEvents txtOnePHomeCCY1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAllPHomeCCY1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel41 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents txtAllPAllCCY3 As System.Windows.Forms.TextBox
    Friend WithEvents txtOnePAllCCY3 As System.Windows.Forms.TextBox
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents txtAllPAllCCY2 As System.Windows.Forms.TextBox
    Friend WithEvents txtOnePAllCCY2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents txtOnePAllCCY1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAllPAllCCY1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblFee1 As System.Windows.Forms.Label
    Friend WithEvents lblOffer3Text As System.Windows.Forms.Label
    Friend WithEvents cmdChangeOffer3 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblOffer2Text As System.Windows.Forms.Label
    Friend WithEvents lblOffer1Text As System.Windows.Forms.Label
    Friend WithEvents cmdChangeOffer1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblOffers As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdClearFees As System.Windows.Forms.Button
    Friend WithEvents cmdChangeOffer2 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdCheckFees As System.Windows.Forms.Button
    Friend WithEvents lblTest As System.Windows.Forms.Label
End Class

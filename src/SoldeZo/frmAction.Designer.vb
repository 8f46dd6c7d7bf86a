<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAction
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAction))
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.cboComps = New System.Windows.Forms.ComboBox()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.dgvSlideShowClass = New System.Windows.Forms.DataGridView()
        Me.colMediumName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClassName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colShowAwardWinners = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colShowHC = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colShowC = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colShowOthers = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colClassHeader = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colAwardsHeader = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colHCheader = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colCheader = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.lblName = New System.Windows.Forms.Label()
        Me.chkShowContinuous = New System.Windows.Forms.CheckBox()
        Me.txtDelay = New System.Windows.Forms.TextBox()
        Me.chkShowLoop = New System.Windows.Forms.CheckBox()
        Me.chkShowEntrant = New System.Windows.Forms.CheckBox()
        Me.chkShowTitle = New System.Windows.Forms.CheckBox()
        Me.chkShowScore = New System.Windows.Forms.CheckBox()
        Me.chkShowAward = New System.Windows.Forms.CheckBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.lblCompetition = New System.Windows.Forms.Label()
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.cboSlideShow = New System.Windows.Forms.ComboBox()
        Me.lblFooter = New System.Windows.Forms.Label()
        Me.lblTitleLine = New System.Windows.Forms.Label()
        Me.lnkShowAbout = New System.Windows.Forms.LinkLabel()
        Me.pnlScreens = New System.Windows.Forms.Panel()
        Me.cboImageScreen = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboHeader = New System.Windows.Forms.ComboBox()
        Me.cboFooter = New System.Windows.Forms.ComboBox()
        Me.cboSeq = New System.Windows.Forms.ComboBox()
        Me.lblSeq = New System.Windows.Forms.Label()
        Me.cmdSetClear = New System.Windows.Forms.Button()
        Me.chkPDIonly = New System.Windows.Forms.CheckBox()
        Me.chkAutoRun = New System.Windows.Forms.CheckBox()
        Me.cmdList = New System.Windows.Forms.Button()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.lblMusic = New System.Windows.Forms.Label()
        Me.txtMusic = New System.Windows.Forms.TextBox()
        Me.chkPlay = New System.Windows.Forms.CheckBox()
        Me.cmdBrowseMusic = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.chkMusicLoop = New System.Windows.Forms.CheckBox()
        Me.chkAccOnly = New System.Windows.Forms.CheckBox()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdOptions = New System.Windows.Forms.Button()
        CType(Me.dgvSlideShowClass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlScreens.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Location = New System.Drawing.Point(792, 9)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(47, 23)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "V 1.1.99"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboComps
        '
        Me.cboComps.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboComps.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComps.FormattingEnabled = True
        Me.cboComps.Location = New System.Drawing.Point(105, 11)
        Me.cboComps.Name = "cboComps"
        Me.cboComps.Size = New System.Drawing.Size(667, 21)
        Me.cboComps.TabIndex = 1
        '
        'cmdFinish
        '
        Me.cmdFinish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFinish.Location = New System.Drawing.Point(768, 324)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 33
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'dgvSlideShowClass
        '
        Me.dgvSlideShowClass.AllowUserToAddRows = False
        Me.dgvSlideShowClass.AllowUserToDeleteRows = False
        Me.dgvSlideShowClass.AllowUserToResizeRows = False
        Me.dgvSlideShowClass.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvSlideShowClass.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSlideShowClass.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMediumName, Me.colClassName, Me.colShowAwardWinners, Me.colShowHC, Me.colShowC, Me.colShowOthers, Me.colClassHeader, Me.colAwardsHeader, Me.colHCheader, Me.colCheader})
        Me.dgvSlideShowClass.Location = New System.Drawing.Point(12, 185)
        Me.dgvSlideShowClass.Name = "dgvSlideShowClass"
        Me.dgvSlideShowClass.RowHeadersVisible = False
        Me.dgvSlideShowClass.Size = New System.Drawing.Size(831, 122)
        Me.dgvSlideShowClass.TabIndex = 25
        '
        'colMediumName
        '
        Me.colMediumName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colMediumName.HeaderText = "Medium"
        Me.colMediumName.Name = "colMediumName"
        Me.colMediumName.ReadOnly = True
        Me.colMediumName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colMediumName.Width = 69
        '
        'colClassName
        '
        Me.colClassName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colClassName.HeaderText = "Class"
        Me.colClassName.Name = "colClassName"
        Me.colClassName.ReadOnly = True
        Me.colClassName.Width = 57
        '
        'colShowAwardWinners
        '
        Me.colShowAwardWinners.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colShowAwardWinners.HeaderText = "Awd"
        Me.colShowAwardWinners.Name = "colShowAwardWinners"
        Me.colShowAwardWinners.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colShowAwardWinners.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colShowAwardWinners.ToolTipText = "Tick to show entries with awards"
        Me.colShowAwardWinners.Width = 53
        '
        'colShowHC
        '
        Me.colShowHC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colShowHC.HeaderText = "HC"
        Me.colShowHC.Name = "colShowHC"
        Me.colShowHC.ToolTipText = "Tick to show Highly Commended entries"
        Me.colShowHC.Width = 28
        '
        'colShowC
        '
        Me.colShowC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colShowC.HeaderText = "C"
        Me.colShowC.Name = "colShowC"
        Me.colShowC.ToolTipText = "Tick to show Commended entries"
        Me.colShowC.Width = 20
        '
        'colShowOthers
        '
        Me.colShowOthers.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colShowOthers.HeaderText = "Others"
        Me.colShowOthers.Name = "colShowOthers"
        Me.colShowOthers.ToolTipText = "Tick to show  all entries"
        Me.colShowOthers.Width = 44
        '
        'colClassHeader
        '
        Me.colClassHeader.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colClassHeader.HeaderText = "Class header"
        Me.colClassHeader.Name = "colClassHeader"
        Me.colClassHeader.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colClassHeader.ToolTipText = "Enter a file name for class header"
        '
        'colAwardsHeader
        '
        Me.colAwardsHeader.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colAwardsHeader.HeaderText = "Awards header"
        Me.colAwardsHeader.Name = "colAwardsHeader"
        Me.colAwardsHeader.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAwardsHeader.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colAwardsHeader.ToolTipText = "Enter a file name for awards header"
        '
        'colHCheader
        '
        Me.colHCheader.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colHCheader.HeaderText = "HC header"
        Me.colHCheader.Name = "colHCheader"
        Me.colHCheader.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colHCheader.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colHCheader.ToolTipText = "Enter a file name for Highly Commended header"
        '
        'colCheader
        '
        Me.colCheader.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colCheader.HeaderText = "Commended header"
        Me.colCheader.Name = "colCheader"
        Me.colCheader.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCheader.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colCheader.ToolTipText = "Enter a file name for Commended header"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(12, 50)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(87, 13)
        Me.lblName.TabIndex = 3
        Me.lblName.Text = "Slide show name"
        '
        'chkShowContinuous
        '
        Me.chkShowContinuous.AutoSize = True
        Me.chkShowContinuous.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowContinuous.Location = New System.Drawing.Point(12, 83)
        Me.chkShowContinuous.Name = "chkShowContinuous"
        Me.chkShowContinuous.Size = New System.Drawing.Size(208, 17)
        Me.chkShowContinuous.TabIndex = 8
        Me.chkShowContinuous.Text = "Show continously every               secs "
        Me.chkShowContinuous.UseVisualStyleBackColor = True
        '
        'txtDelay
        '
        Me.txtDelay.Location = New System.Drawing.Point(133, 81)
        Me.txtDelay.Name = "txtDelay"
        Me.txtDelay.Size = New System.Drawing.Size(34, 20)
        Me.txtDelay.TabIndex = 9
        Me.txtDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkShowLoop
        '
        Me.chkShowLoop.AutoSize = True
        Me.chkShowLoop.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowLoop.Enabled = False
        Me.chkShowLoop.Location = New System.Drawing.Point(243, 84)
        Me.chkShowLoop.Name = "chkShowLoop"
        Me.chkShowLoop.Size = New System.Drawing.Size(46, 17)
        Me.chkShowLoop.TabIndex = 10
        Me.chkShowLoop.Text = "loop"
        Me.chkShowLoop.UseVisualStyleBackColor = True
        '
        'chkShowEntrant
        '
        Me.chkShowEntrant.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowEntrant.Location = New System.Drawing.Point(67, 122)
        Me.chkShowEntrant.Name = "chkShowEntrant"
        Me.chkShowEntrant.Size = New System.Drawing.Size(120, 17)
        Me.chkShowEntrant.TabIndex = 15
        Me.chkShowEntrant.Text = "Show entrant name"
        Me.chkShowEntrant.UseVisualStyleBackColor = True
        '
        'chkShowTitle
        '
        Me.chkShowTitle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowTitle.Location = New System.Drawing.Point(202, 122)
        Me.chkShowTitle.Name = "chkShowTitle"
        Me.chkShowTitle.Size = New System.Drawing.Size(120, 17)
        Me.chkShowTitle.TabIndex = 16
        Me.chkShowTitle.Text = "Show image title"
        Me.chkShowTitle.UseVisualStyleBackColor = True
        '
        'chkShowScore
        '
        Me.chkShowScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowScore.Location = New System.Drawing.Point(337, 122)
        Me.chkShowScore.Name = "chkShowScore"
        Me.chkShowScore.Size = New System.Drawing.Size(82, 17)
        Me.chkShowScore.TabIndex = 17
        Me.chkShowScore.Text = "Show score"
        Me.chkShowScore.UseVisualStyleBackColor = True
        '
        'chkShowAward
        '
        Me.chkShowAward.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowAward.Location = New System.Drawing.Point(430, 122)
        Me.chkShowAward.Name = "chkShowAward"
        Me.chkShowAward.Size = New System.Drawing.Size(120, 17)
        Me.chkShowAward.TabIndex = 18
        Me.chkShowAward.Text = "Show award name"
        Me.chkShowAward.UseVisualStyleBackColor = True
        '
        'lblHeader
        '
        Me.lblHeader.AutoSize = True
        Me.lblHeader.Location = New System.Drawing.Point(373, 51)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(87, 13)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Header file name"
        '
        'lblCompetition
        '
        Me.lblCompetition.AutoSize = True
        Me.lblCompetition.Location = New System.Drawing.Point(12, 14)
        Me.lblCompetition.Name = "lblCompetition"
        Me.lblCompetition.Size = New System.Drawing.Size(62, 13)
        Me.lblCompetition.TabIndex = 0
        Me.lblCompetition.Text = "Competition"
        '
        'cmdShow
        '
        Me.cmdShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdShow.Enabled = False
        Me.cmdShow.Location = New System.Drawing.Point(412, 324)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(75, 23)
        Me.cmdShow.TabIndex = 31
        Me.cmdShow.Text = "Show"
        Me.cmdShow.UseVisualStyleBackColor = True
        '
        'cboSlideShow
        '
        Me.cboSlideShow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlideShow.FormattingEnabled = True
        Me.cboSlideShow.Location = New System.Drawing.Point(105, 47)
        Me.cboSlideShow.Name = "cboSlideShow"
        Me.cboSlideShow.Size = New System.Drawing.Size(181, 21)
        Me.cboSlideShow.TabIndex = 4
        '
        'lblFooter
        '
        Me.lblFooter.AutoSize = True
        Me.lblFooter.Location = New System.Drawing.Point(319, 84)
        Me.lblFooter.Name = "lblFooter"
        Me.lblFooter.Size = New System.Drawing.Size(82, 13)
        Me.lblFooter.TabIndex = 11
        Me.lblFooter.Text = "Footer file name"
        '
        'lblTitleLine
        '
        Me.lblTitleLine.AutoSize = True
        Me.lblTitleLine.Location = New System.Drawing.Point(12, 123)
        Me.lblTitleLine.Name = "lblTitleLine"
        Me.lblTitleLine.Size = New System.Drawing.Size(49, 13)
        Me.lblTitleLine.TabIndex = 14
        Me.lblTitleLine.Text = "Title line:"
        '
        'lnkShowAbout
        '
        Me.lnkShowAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkShowAbout.AutoSize = True
        Me.lnkShowAbout.Location = New System.Drawing.Point(12, 329)
        Me.lnkShowAbout.Name = "lnkShowAbout"
        Me.lnkShowAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkShowAbout.TabIndex = 26
        Me.lnkShowAbout.TabStop = True
        Me.lnkShowAbout.Text = "About this page"
        '
        'pnlScreens
        '
        Me.pnlScreens.Controls.Add(Me.cboImageScreen)
        Me.pnlScreens.Controls.Add(Me.Label8)
        Me.pnlScreens.Location = New System.Drawing.Point(609, 47)
        Me.pnlScreens.Name = "pnlScreens"
        Me.pnlScreens.Size = New System.Drawing.Size(233, 32)
        Me.pnlScreens.TabIndex = 7
        '
        'cboImageScreen
        '
        Me.cboImageScreen.FormattingEnabled = True
        Me.cboImageScreen.Location = New System.Drawing.Point(130, 0)
        Me.cboImageScreen.Name = "cboImageScreen"
        Me.cboImageScreen.Size = New System.Drawing.Size(88, 21)
        Me.cboImageScreen.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Show the images on"
        '
        'cboHeader
        '
        Me.cboHeader.FormattingEnabled = True
        Me.cboHeader.Location = New System.Drawing.Point(466, 47)
        Me.cboHeader.Name = "cboHeader"
        Me.cboHeader.Size = New System.Drawing.Size(137, 21)
        Me.cboHeader.TabIndex = 6
        '
        'cboFooter
        '
        Me.cboFooter.FormattingEnabled = True
        Me.cboFooter.Location = New System.Drawing.Point(412, 82)
        Me.cboFooter.Name = "cboFooter"
        Me.cboFooter.Size = New System.Drawing.Size(191, 21)
        Me.cboFooter.TabIndex = 12
        '
        'cboSeq
        '
        Me.cboSeq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeq.FormattingEnabled = True
        Me.cboSeq.Items.AddRange(New Object() {"Others->Commended->HC->Awards", "Awards->HC->Commended->Others", "Score (descending)", "Score (ascending)"})
        Me.cboSeq.Location = New System.Drawing.Point(652, 120)
        Me.cboSeq.Name = "cboSeq"
        Me.cboSeq.Size = New System.Drawing.Size(191, 21)
        Me.cboSeq.TabIndex = 20
        '
        'lblSeq
        '
        Me.lblSeq.AutoSize = True
        Me.lblSeq.Location = New System.Drawing.Point(591, 123)
        Me.lblSeq.Name = "lblSeq"
        Me.lblSeq.Size = New System.Drawing.Size(56, 13)
        Me.lblSeq.TabIndex = 19
        Me.lblSeq.Text = "Sequence"
        '
        'cmdSetClear
        '
        Me.cmdSetClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSetClear.Location = New System.Drawing.Point(189, 324)
        Me.cmdSetClear.Name = "cmdSetClear"
        Me.cmdSetClear.Size = New System.Drawing.Size(75, 23)
        Me.cmdSetClear.TabIndex = 28
        Me.cmdSetClear.Text = "Clear all"
        Me.cmdSetClear.UseVisualStyleBackColor = True
        '
        'chkPDIonly
        '
        Me.chkPDIonly.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDIonly.Location = New System.Drawing.Point(625, 84)
        Me.chkPDIonly.Name = "chkPDIonly"
        Me.chkPDIonly.Size = New System.Drawing.Size(105, 20)
        Me.chkPDIonly.TabIndex = 13
        Me.chkPDIonly.Text = "PDI classes only"
        Me.chkPDIonly.UseVisualStyleBackColor = True
        '
        'chkAutoRun
        '
        Me.chkAutoRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAutoRun.AutoSize = True
        Me.chkAutoRun.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoRun.Location = New System.Drawing.Point(652, 328)
        Me.chkAutoRun.Name = "chkAutoRun"
        Me.chkAutoRun.Size = New System.Drawing.Size(111, 17)
        Me.chkAutoRun.TabIndex = 32
        Me.chkAutoRun.Text = "Auto-run next time"
        Me.chkAutoRun.UseVisualStyleBackColor = True
        '
        'cmdList
        '
        Me.cmdList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdList.Location = New System.Drawing.Point(280, 324)
        Me.cmdList.Name = "cmdList"
        Me.cmdList.Size = New System.Drawing.Size(75, 23)
        Me.cmdList.TabIndex = 29
        Me.cmdList.Text = "List"
        Me.cmdList.UseVisualStyleBackColor = True
        '
        'cmdSelect
        '
        Me.cmdSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSelect.Location = New System.Drawing.Point(99, 324)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(75, 23)
        Me.cmdSelect.TabIndex = 27
        Me.cmdSelect.Text = "Select"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'lblMusic
        '
        Me.lblMusic.AutoSize = True
        Me.lblMusic.Location = New System.Drawing.Point(15, 154)
        Me.lblMusic.Name = "lblMusic"
        Me.lblMusic.Size = New System.Drawing.Size(35, 13)
        Me.lblMusic.TabIndex = 21
        Me.lblMusic.Text = "Music"
        '
        'txtMusic
        '
        Me.txtMusic.Location = New System.Drawing.Point(56, 152)
        Me.txtMusic.Name = "txtMusic"
        Me.txtMusic.Size = New System.Drawing.Size(582, 20)
        Me.txtMusic.TabIndex = 22
        '
        'chkPlay
        '
        Me.chkPlay.AutoSize = True
        Me.chkPlay.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPlay.Enabled = False
        Me.chkPlay.Location = New System.Drawing.Point(733, 153)
        Me.chkPlay.Name = "chkPlay"
        Me.chkPlay.Size = New System.Drawing.Size(46, 17)
        Me.chkPlay.TabIndex = 24
        Me.chkPlay.Text = "Play"
        Me.chkPlay.UseVisualStyleBackColor = True
        '
        'cmdBrowseMusic
        '
        Me.cmdBrowseMusic.Location = New System.Drawing.Point(652, 150)
        Me.cmdBrowseMusic.Name = "cmdBrowseMusic"
        Me.cmdBrowseMusic.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowseMusic.TabIndex = 23
        Me.cmdBrowseMusic.Text = "Browse"
        Me.cmdBrowseMusic.UseVisualStyleBackColor = True
        '
        'chkMusicLoop
        '
        Me.chkMusicLoop.AutoSize = True
        Me.chkMusicLoop.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMusicLoop.Enabled = False
        Me.chkMusicLoop.Location = New System.Drawing.Point(796, 153)
        Me.chkMusicLoop.Name = "chkMusicLoop"
        Me.chkMusicLoop.Size = New System.Drawing.Size(50, 17)
        Me.chkMusicLoop.TabIndex = 34
        Me.chkMusicLoop.Text = "Loop"
        Me.chkMusicLoop.UseVisualStyleBackColor = True
        '
        'chkAccOnly
        '
        Me.chkAccOnly.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAccOnly.Location = New System.Drawing.Point(738, 85)
        Me.chkAccOnly.Name = "chkAccOnly"
        Me.chkAccOnly.Size = New System.Drawing.Size(105, 20)
        Me.chkAccOnly.TabIndex = 35
        Me.chkAccOnly.Text = "Accepted only"
        Me.chkAccOnly.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Enabled = False
        Me.cmdNew.Location = New System.Drawing.Point(292, 46)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(75, 23)
        Me.cmdNew.TabIndex = 36
        Me.cmdNew.Text = "New show"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'cmdOptions
        '
        Me.cmdOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOptions.Location = New System.Drawing.Point(506, 324)
        Me.cmdOptions.Name = "cmdOptions"
        Me.cmdOptions.Size = New System.Drawing.Size(75, 23)
        Me.cmdOptions.TabIndex = 37
        Me.cmdOptions.Text = "Options"
        Me.cmdOptions.UseVisualStyleBackColor = True
        '
        'frmAction
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(855, 360)
        Me.Controls.Add(Me.cmdOptions)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.chkAccOnly)
        Me.Controls.Add(Me.chkMusicLoop)
        Me.Controls.Add(Me.cmdBrowseMusic)
        Me.Controls.Add(Me.chkPlay)
        Me.Controls.Add(Me.txtMusic)
        Me.Controls.Add(Me.lblMusic)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdList)
        Me.Controls.Add(Me.chkAutoRun)
        Me.Controls.Add(Me.chkPDIonly)
        Me.Controls.Add(Me.cmdSetClear)
        Me.Controls.Add(Me.lblSeq)
        Me.Controls.Add(Me.cboSeq)
        Me.Controls.Add(Me.cboFooter)
        Me.Controls.Add(Me.cboHeader)
        Me.Controls.Add(Me.pnlScreens)
        Me.Controls.Add(Me.lnkShowAbout)
        Me.Controls.Add(Me.lblTitleLine)
        Me.Controls.Add(Me.lblFooter)
        Me.Controls.Add(Me.cboSlideShow)
        Me.Controls.Add(Me.cmdShow)
        Me.Controls.Add(Me.lblCompetition)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.chkShowAward)
        Me.Controls.Add(Me.chkShowScore)
        Me.Controls.Add(Me.chkShowTitle)
        Me.Controls.Add(Me.chkShowEntrant)
        Me.Controls.Add(Me.chkShowLoop)
        Me.Controls.Add(Me.txtDelay)
        Me.Controls.Add(Me.chkShowContinuous)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.dgvSlideShowClass)
        Me.Controls.Add(Me.cmdFinish)
        Me.Controls.Add(Me.cboComps)
        Me.Controls.Add(Me.lblVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAction"
        Me.Text = "frmAction"
        CType(Me.dgvSlideShowClass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlScreens.ResumeLayout(False)
        Me.pnlScreens.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents cboComps As System.Windows.Forms.ComboBox
    Friend WithEvents cmdFinish As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents dgvSlideShowClass As System.Windows.Forms.DataGridView
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents chkShowContinuous As System.Windows.Forms.CheckBox
    Friend WithEvents txtDelay As System.Windows.Forms.TextBox
    Friend WithEvents chkShowLoop As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowEntrant As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowTitle As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowScore As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowAward As System.Windows.Forms.CheckBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblCompetition As System.Windows.Forms.Label
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents cboSlideShow As System.Windows.Forms.ComboBox
    Friend WithEvents lblFooter As System.Windows.Forms.Label
    Friend WithEvents lblTitleLine As System.Windows.Forms.Label
    Friend WithEvents lnkShowAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlScreens As System.Windows.Forms.Panel
    Friend WithEvents cboImageScreen As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents colMediumName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClassName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colShowAwardWinners As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colShowHC As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colShowC As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colShowOthers As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colClassHeader As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colAwardsHeader As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colHCheader As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colCheader As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents cboHeader As System.Windows.Forms.ComboBox
    Friend WithEvents cboFooter As System.Windows.Forms.ComboBox
    Friend WithEvents cboSeq As System.Windows.Forms.ComboBox
    Friend WithEvents lblSeq As System.Windows.Forms.Label
    Friend WithEvents cmdSetClear As System.Windows.Forms.Button
    Friend WithEvents chkPDIonly As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoRun As System.Windows.Forms.CheckBox
    Friend WithEvents cmdList As System.Windows.Forms.Button
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents lblMusic As System.Windows.Forms.Label
    Friend WithEvents txtMusic As System.Windows.Forms.TextBox
    Friend WithEvents chkPlay As System.Windows.Forms.CheckBox
    Friend WithEvents cmdBrowseMusic As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents chkMusicLoop As CheckBox
    Friend WithEvents chkAccOnly As CheckBox
    Friend WithEvents cmdNew As Button
    Friend WithEvents cmdOptions As Button
End Class

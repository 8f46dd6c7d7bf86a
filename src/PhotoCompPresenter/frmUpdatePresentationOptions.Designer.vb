Partial Class frmUpdatePresentationOptions
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents timScreens As Timer
    Friend WithEvents cmdCancel As Button
    Friend WithEvents tabPrints As TabPage
    Friend WithEvents tabPDI As TabPage
    Friend WithEvents tabAll As TabPage
    Friend WithEvents tabOptions As TabControl
    Friend WithEvents cmdApply As Button
    Friend WithEvents tabSubOptions As TabControl
    Friend WithEvents tabPrintGeneral As TabPage
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents chkPrintTimer As CheckBox
    Friend WithEvents chkPrintClock As CheckBox
    Friend WithEvents chkPrintImageCount As CheckBox
    Friend WithEvents TabControl2 As TabControl
    Friend WithEvents tabGenGeneral As TabPage
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnTopNbyRank As RadioButton
    Friend WithEvents btnTopNbyScore As RadioButton
    Friend WithEvents TabGenStartup As TabPage
    Friend WithEvents Label3 As Label
    Friend WithEvents cmdBrowseLogo As Button
    Friend WithEvents btnShowNothing As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents btnShowBlack As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents btnShowLogo As RadioButton
    Friend WithEvents Label4 As Label
    Friend WithEvents txtStartUp As TextBox
    Friend WithEvents txtLogo As TextBox
    Friend WithEvents tabGenAdvanced As TabPage
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents Label8 As Label
    Friend WithEvents lblScreens As Label
    Friend WithEvents cmdIdentify As Button
    Friend WithEvents cboResultsScreen As ComboBox
    Friend WithEvents cboControlScreen As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents cboImageScreen As ComboBox
    Friend WithEvents chkBeepOnError As CheckBox
    Friend WithEvents grpKeyPad As GroupBox
    Friend WithEvents cmdKeypadSet As Button
    Friend WithEvents lblKeyPadSet As Label
    Friend WithEvents pnlUseKeypads As Panel
    Friend WithEvents cboKeyboard As ComboBox
    Friend WithEvents lblKeyBoard As Label
    Friend WithEvents chkRecovery As CheckBox
    Friend WithEvents cmdRecover As Button
    Friend WithEvents btnResetAll As Button
    Friend WithEvents grpJudges As GroupBox
    Friend WithEvents txtJudgeMaxScore As TextBox
    Friend WithEvents lblJudgeMaxScore As Label
    Friend WithEvents txtJudgeCount As TextBox
    Friend WithEvents lblJudgeCount As Label
    Friend WithEvents txtUnselectedScore As TextBox
    Friend WithEvents lblUnselectedScore As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents cmdReset As Button
    Friend WithEvents chkAllowPDICrop As CheckBox
    Friend WithEvents cmdSetupImage As Button
    Friend WithEvents txtSetupImage As TextBox
    Friend WithEvents lblSetupImage As Label

    Friend WithEvents lnkAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents chkByRound As System.Windows.Forms.CheckBox
    Friend WithEvents grpPrintPortfolio As System.Windows.Forms.GroupBox
    Friend WithEvents chkPrintPfLast As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintPfImages As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintPfFirst As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintPfTop As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents tabPDICtl As System.Windows.Forms.TabControl
    Friend WithEvents tabPDIGeneral As System.Windows.Forms.TabPage
    Friend WithEvents grpPDIPortfolio As System.Windows.Forms.GroupBox
    Friend WithEvents chkPDIpfLast As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDIpfImages As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDIpfFirst As System.Windows.Forms.CheckBox
    Friend WithEvents pnlPDIBlackIfMissing As System.Windows.Forms.Panel
    Friend WithEvents btnBlackIfMissingT As System.Windows.Forms.RadioButton
    Friend WithEvents btnBlackIfMissingF As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPDICtlTimer As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDICtlClock As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDICtlImageCount As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPDISmartScoring As System.Windows.Forms.CheckBox
    Friend WithEvents chkResizeSmaller As System.Windows.Forms.CheckBox
    Friend WithEvents chkColourManage As System.Windows.Forms.CheckBox
    Friend WithEvents chkResizeLarger As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPDIImgTimer As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDIImgClock As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDIImgImageCount As System.Windows.Forms.CheckBox
    Friend WithEvents tabPDIAll As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlAllHideTitle As System.Windows.Forms.Panel
    Friend WithEvents btnPDIAllHideSpacebar As System.Windows.Forms.RadioButton
    Friend WithEvents btnPDIAllHideTimeAfter As System.Windows.Forms.RadioButton
    Friend WithEvents txtPDIAllHideTitleAfter As System.Windows.Forms.TextBox
    Friend WithEvents lblPDIAllHideTitle As System.Windows.Forms.Label
    Friend WithEvents txtPDIAllFadeTime As System.Windows.Forms.TextBox
    Friend WithEvents lblPDIAllFadeTime As System.Windows.Forms.Label
    Friend WithEvents cboPDIAllTitleFade As System.Windows.Forms.ComboBox
    Friend WithEvents btnPDIAllShrink As System.Windows.Forms.RadioButton
    Friend WithEvents btnPDIAllSuperimpose As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPDIAllSeqLowRank As System.Windows.Forms.RadioButton
    Friend WithEvents btnPDIAllSeqSeq As System.Windows.Forms.RadioButton
    Friend WithEvents btnPDIAllSeqRank As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPDIAllClub As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDIAllID As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDIAllFileName As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDIAllEntrant As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDIAllTitle As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDIAllScore As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDIAllRank As System.Windows.Forms.CheckBox
    Friend WithEvents tabPDITop As System.Windows.Forms.TabPage
    Friend WithEvents grpPDIpfTop As System.Windows.Forms.GroupBox
    Friend WithEvents chkPDIpfTop As System.Windows.Forms.CheckBox
    Friend WithEvents grpTitleLine As System.Windows.Forms.GroupBox
    Friend WithEvents pnlTopHideTitle As System.Windows.Forms.Panel

    Friend WithEvents btnPDITopHideSpacebar As System.Windows.Forms.RadioButton
    Friend WithEvents btnPDITopHideTimeAfter As System.Windows.Forms.RadioButton
    Friend WithEvents txtPDITopHideTitleAfter As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPDITopFadeTime As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboPDITopTitleFade As System.Windows.Forms.ComboBox
    Friend WithEvents btnPDITopShrink As System.Windows.Forms.RadioButton
    Friend WithEvents btnPDITopSuperimpose As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPDITopSeqLowRank As System.Windows.Forms.RadioButton
    Friend WithEvents btnPDITopSeqSeq As System.Windows.Forms.RadioButton
    Friend WithEvents btnPDITopSeqRank As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPDITopClub As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDITopID As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDITopFilename As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDITopEntrant As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDITopTitle As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDITopScore As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDITopRank As System.Windows.Forms.CheckBox
    Friend WithEvents tabLightbox As System.Windows.Forms.TabPage
    Friend WithEvents chkLBNoControl As System.Windows.Forms.CheckBox
    Friend WithEvents pnlNotRemoved As System.Windows.Forms.Panel
    Friend WithEvents chkLBreSequence As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboLBStartUp As System.Windows.Forms.ComboBox
    Friend WithEvents lblStartUp As System.Windows.Forms.Label
    Friend WithEvents chkLBremoveImage As System.Windows.Forms.CheckBox
    Friend WithEvents chkLBShowFullScreen As System.Windows.Forms.CheckBox
    Friend WithEvents cboLBMaxImagesPerRow As System.Windows.Forms.ComboBox
    Friend WithEvents lblMaxPerRow As System.Windows.Forms.Label
    Friend WithEvents pnlAssign As System.Windows.Forms.Panel
    Friend WithEvents btnLBAssignHold As System.Windows.Forms.RadioButton
    Friend WithEvents btnLBAssignAcceptRank As System.Windows.Forms.RadioButton
    Friend WithEvents btnLBAssignScore As System.Windows.Forms.RadioButton
    Friend WithEvents btnLBAssignAward As System.Windows.Forms.RadioButton
    Friend WithEvents btnPDITopSeqID As System.Windows.Forms.RadioButton
    Friend WithEvents btnPDIAllSeqID As System.Windows.Forms.RadioButton
    Friend WithEvents cmdMarqueeColour As System.Windows.Forms.Button
    Friend WithEvents lblMarqueeColour As System.Windows.Forms.Label
    Friend WithEvents lblCropMarqueeColourLit As System.Windows.Forms.Label
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents chkPDITopNafterScore As System.Windows.Forms.CheckBox
    Friend WithEvents chkUseGenres As System.Windows.Forms.CheckBox
    Friend WithEvents btnTopNByLimit As System.Windows.Forms.RadioButton
    Friend WithEvents chkLBdragDisable As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnLBFSgrey As System.Windows.Forms.RadioButton
    Friend WithEvents btnLBFSblack As System.Windows.Forms.RadioButton
    Friend WithEvents lblSequence As System.Windows.Forms.Label
    Friend WithEvents cmdSetSequence As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkLBFSTitle As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintSmartScoring As System.Windows.Forms.CheckBox
    Friend WithEvents chkLBConstrainAR As System.Windows.Forms.CheckBox
    Friend WithEvents btnWebScoring As System.Windows.Forms.RadioButton
    Friend WithEvents btnKeypadScoring As System.Windows.Forms.RadioButton
    Friend WithEvents btnKeyboardScoring As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboLBTitleElem As System.Windows.Forms.ComboBox
    Friend WithEvents cmdTestVoice As System.Windows.Forms.Button
    Friend WithEvents chkAnnounceTitle As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.timScreens = New System.Windows.Forms.Timer(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.tabPrints = New System.Windows.Forms.TabPage()
        Me.tabSubOptions = New System.Windows.Forms.TabControl()
        Me.tabPrintGeneral = New System.Windows.Forms.TabPage()
        Me.chkPrintSmartScoring = New System.Windows.Forms.CheckBox()
        Me.grpPrintPortfolio = New System.Windows.Forms.GroupBox()
        Me.chkPrintPfTop = New System.Windows.Forms.CheckBox()
        Me.chkPrintPfLast = New System.Windows.Forms.CheckBox()
        Me.chkPrintPfImages = New System.Windows.Forms.CheckBox()
        Me.chkPrintPfFirst = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkPrintTimer = New System.Windows.Forms.CheckBox()
        Me.chkPrintClock = New System.Windows.Forms.CheckBox()
        Me.chkPrintImageCount = New System.Windows.Forms.CheckBox()
        Me.tabPDI = New System.Windows.Forms.TabPage()
        Me.tabPDICtl = New System.Windows.Forms.TabControl()
        Me.tabPDIGeneral = New System.Windows.Forms.TabPage()
        Me.grpPDIPortfolio = New System.Windows.Forms.GroupBox()
        Me.chkPDIpfLast = New System.Windows.Forms.CheckBox()
        Me.chkPDIpfImages = New System.Windows.Forms.CheckBox()
        Me.chkPDIpfFirst = New System.Windows.Forms.CheckBox()
        Me.pnlPDIBlackIfMissing = New System.Windows.Forms.Panel()
        Me.btnBlackIfMissingT = New System.Windows.Forms.RadioButton()
        Me.btnBlackIfMissingF = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkPDICtlTimer = New System.Windows.Forms.CheckBox()
        Me.chkPDICtlClock = New System.Windows.Forms.CheckBox()
        Me.chkPDICtlImageCount = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkPDISmartScoring = New System.Windows.Forms.CheckBox()
        Me.chkResizeSmaller = New System.Windows.Forms.CheckBox()
        Me.chkColourManage = New System.Windows.Forms.CheckBox()
        Me.chkResizeLarger = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.chkPDIImgTimer = New System.Windows.Forms.CheckBox()
        Me.chkPDIImgClock = New System.Windows.Forms.CheckBox()
        Me.chkPDIImgImageCount = New System.Windows.Forms.CheckBox()
        Me.tabPDIAll = New System.Windows.Forms.TabPage()
        Me.chkPDITopNafterScore = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.pnlAllHideTitle = New System.Windows.Forms.Panel()
        Me.btnPDIAllHideSpacebar = New System.Windows.Forms.RadioButton()
        Me.btnPDIAllHideTimeAfter = New System.Windows.Forms.RadioButton()
        Me.txtPDIAllHideTitleAfter = New System.Windows.Forms.TextBox()
        Me.lblPDIAllHideTitle = New System.Windows.Forms.Label()
        Me.txtPDIAllFadeTime = New System.Windows.Forms.TextBox()
        Me.lblPDIAllFadeTime = New System.Windows.Forms.Label()
        Me.cboPDIAllTitleFade = New System.Windows.Forms.ComboBox()
        Me.btnPDIAllShrink = New System.Windows.Forms.RadioButton()
        Me.btnPDIAllSuperimpose = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btnPDIAllSeqID = New System.Windows.Forms.RadioButton()
        Me.btnPDIAllSeqLowRank = New System.Windows.Forms.RadioButton()
        Me.btnPDIAllSeqSeq = New System.Windows.Forms.RadioButton()
        Me.btnPDIAllSeqRank = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkPDIAllClub = New System.Windows.Forms.CheckBox()
        Me.chkPDIAllID = New System.Windows.Forms.CheckBox()
        Me.chkPDIAllFileName = New System.Windows.Forms.CheckBox()
        Me.chkPDIAllEntrant = New System.Windows.Forms.CheckBox()
        Me.chkPDIAllTitle = New System.Windows.Forms.CheckBox()
        Me.chkPDIAllScore = New System.Windows.Forms.CheckBox()
        Me.chkPDIAllRank = New System.Windows.Forms.CheckBox()
        Me.tabPDITop = New System.Windows.Forms.TabPage()
        Me.grpPDIpfTop = New System.Windows.Forms.GroupBox()
        Me.chkPDIpfTop = New System.Windows.Forms.CheckBox()
        Me.grpTitleLine = New System.Windows.Forms.GroupBox()
        Me.pnlTopHideTitle = New System.Windows.Forms.Panel()
        Me.btnPDITopHideSpacebar = New System.Windows.Forms.RadioButton()
        Me.btnPDITopHideTimeAfter = New System.Windows.Forms.RadioButton()
        Me.txtPDITopHideTitleAfter = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPDITopFadeTime = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboPDITopTitleFade = New System.Windows.Forms.ComboBox()
        Me.btnPDITopShrink = New System.Windows.Forms.RadioButton()
        Me.btnPDITopSuperimpose = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnPDITopSeqID = New System.Windows.Forms.RadioButton()
        Me.btnPDITopSeqLowRank = New System.Windows.Forms.RadioButton()
        Me.btnPDITopSeqSeq = New System.Windows.Forms.RadioButton()
        Me.btnPDITopSeqRank = New System.Windows.Forms.RadioButton()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.chkPDITopClub = New System.Windows.Forms.CheckBox()
        Me.chkPDITopID = New System.Windows.Forms.CheckBox()
        Me.chkPDITopFilename = New System.Windows.Forms.CheckBox()
        Me.chkPDITopEntrant = New System.Windows.Forms.CheckBox()
        Me.chkPDITopTitle = New System.Windows.Forms.CheckBox()
        Me.chkPDITopScore = New System.Windows.Forms.CheckBox()
        Me.chkPDITopRank = New System.Windows.Forms.CheckBox()
        Me.tabLightbox = New System.Windows.Forms.TabPage()
        Me.chkLBConstrainAR = New System.Windows.Forms.CheckBox()
        Me.chkLBFSTitle = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnLBFSblack = New System.Windows.Forms.RadioButton()
        Me.btnLBFSgrey = New System.Windows.Forms.RadioButton()
        Me.chkLBNoControl = New System.Windows.Forms.CheckBox()
        Me.pnlNotRemoved = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboLBTitleElem = New System.Windows.Forms.ComboBox()
        Me.chkLBreSequence = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboLBStartUp = New System.Windows.Forms.ComboBox()
        Me.lblStartUp = New System.Windows.Forms.Label()
        Me.chkLBremoveImage = New System.Windows.Forms.CheckBox()
        Me.chkLBShowFullScreen = New System.Windows.Forms.CheckBox()
        Me.cboLBMaxImagesPerRow = New System.Windows.Forms.ComboBox()
        Me.lblMaxPerRow = New System.Windows.Forms.Label()
        Me.pnlAssign = New System.Windows.Forms.Panel()
        Me.btnLBAssignHold = New System.Windows.Forms.RadioButton()
        Me.btnLBAssignAcceptRank = New System.Windows.Forms.RadioButton()
        Me.btnLBAssignScore = New System.Windows.Forms.RadioButton()
        Me.btnLBAssignAward = New System.Windows.Forms.RadioButton()
        Me.tabAll = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.tabGenGeneral = New System.Windows.Forms.TabPage()
        Me.grpJudges = New System.Windows.Forms.GroupBox()
        Me.txtUnselectedScore = New System.Windows.Forms.TextBox()
        Me.lblUnselectedScore = New System.Windows.Forms.Label()
        Me.txtJudgeMaxScore = New System.Windows.Forms.TextBox()
        Me.lblJudgeMaxScore = New System.Windows.Forms.Label()
        Me.txtJudgeCount = New System.Windows.Forms.TextBox()
        Me.lblJudgeCount = New System.Windows.Forms.Label()
        Me.grpKeyPad = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnWebScoring = New System.Windows.Forms.RadioButton()
        Me.btnKeypadScoring = New System.Windows.Forms.RadioButton()
        Me.btnKeyboardScoring = New System.Windows.Forms.RadioButton()
        Me.pnlUseKeypads = New System.Windows.Forms.Panel()
        Me.lblKeyPadSet = New System.Windows.Forms.Label()
        Me.cmdKeypadSet = New System.Windows.Forms.Button()
        Me.chkBeepOnError = New System.Windows.Forms.CheckBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.lblScreens = New System.Windows.Forms.Label()
        Me.cmdIdentify = New System.Windows.Forms.Button()
        Me.cboResultsScreen = New System.Windows.Forms.ComboBox()
        Me.cboControlScreen = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboImageScreen = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnTopNByLimit = New System.Windows.Forms.RadioButton()
        Me.btnTopNbyRank = New System.Windows.Forms.RadioButton()
        Me.btnTopNbyScore = New System.Windows.Forms.RadioButton()
        Me.TabGenStartup = New System.Windows.Forms.TabPage()
        Me.cmdSetupImage = New System.Windows.Forms.Button()
        Me.txtSetupImage = New System.Windows.Forms.TextBox()
        Me.lblSetupImage = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdBrowseLogo = New System.Windows.Forms.Button()
        Me.btnShowNothing = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnShowBlack = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnShowLogo = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtStartUp = New System.Windows.Forms.TextBox()
        Me.txtLogo = New System.Windows.Forms.TextBox()
        Me.tabGenAdvanced = New System.Windows.Forms.TabPage()
        Me.cmdTestVoice = New System.Windows.Forms.Button()
        Me.chkAnnounceTitle = New System.Windows.Forms.CheckBox()
        Me.lblSequence = New System.Windows.Forms.Label()
        Me.cmdSetSequence = New System.Windows.Forms.Button()
        Me.chkLBdragDisable = New System.Windows.Forms.CheckBox()
        Me.chkUseGenres = New System.Windows.Forms.CheckBox()
        Me.cmdMarqueeColour = New System.Windows.Forms.Button()
        Me.lblMarqueeColour = New System.Windows.Forms.Label()
        Me.lblCropMarqueeColourLit = New System.Windows.Forms.Label()
        Me.chkByRound = New System.Windows.Forms.CheckBox()
        Me.chkAllowPDICrop = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.cmdRecover = New System.Windows.Forms.Button()
        Me.chkRecovery = New System.Windows.Forms.CheckBox()
        Me.cboKeyboard = New System.Windows.Forms.ComboBox()
        Me.lblKeyBoard = New System.Windows.Forms.Label()
        Me.tabOptions = New System.Windows.Forms.TabControl()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.btnResetAll = New System.Windows.Forms.Button()
        Me.lnkAbout = New System.Windows.Forms.LinkLabel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabPrints.SuspendLayout
        Me.tabSubOptions.SuspendLayout
        Me.tabPrintGeneral.SuspendLayout
        Me.grpPrintPortfolio.SuspendLayout
        Me.GroupBox5.SuspendLayout
        Me.tabPDI.SuspendLayout
        Me.tabPDICtl.SuspendLayout
        Me.tabPDIGeneral.SuspendLayout
        Me.grpPDIPortfolio.SuspendLayout
        Me.pnlPDIBlackIfMissing.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.GroupBox9.SuspendLayout
        Me.tabPDIAll.SuspendLayout
        Me.GroupBox7.SuspendLayout
        Me.pnlAllHideTitle.SuspendLayout
        Me.GroupBox6.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.tabPDITop.SuspendLayout
        Me.grpPDIpfTop.SuspendLayout
        Me.grpTitleLine.SuspendLayout
        Me.pnlTopHideTitle.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.GroupBox10.SuspendLayout
        Me.tabLightbox.SuspendLayout
        Me.Panel2.SuspendLayout
        Me.pnlNotRemoved.SuspendLayout
        Me.pnlAssign.SuspendLayout
        Me.tabAll.SuspendLayout
        Me.TabControl2.SuspendLayout
        Me.tabGenGeneral.SuspendLayout
        Me.grpJudges.SuspendLayout
        Me.grpKeyPad.SuspendLayout
        Me.pnlUseKeypads.SuspendLayout
        Me.GroupBox11.SuspendLayout
        Me.Panel1.SuspendLayout
        Me.TabGenStartup.SuspendLayout
        Me.tabGenAdvanced.SuspendLayout
        Me.tabOptions.SuspendLayout
        Me.SuspendLayout
        '
        'timScreens
        '
        Me.timScreens.Enabled = true
        Me.timScreens.Interval = 500
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 445)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(71, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = true
        '
        'tabPrints
        '
        Me.tabPrints.Controls.Add(Me.tabSubOptions)
        Me.tabPrints.Location = New System.Drawing.Point(4, 22)
        Me.tabPrints.Name = "tabPrints"
        Me.tabPrints.Size = New System.Drawing.Size(403, 401)
        Me.tabPrints.TabIndex = 2
        Me.tabPrints.Text = "Prints"
        Me.tabPrints.UseVisualStyleBackColor = true
        '
        'tabSubOptions
        '
        Me.tabSubOptions.Controls.Add(Me.tabPrintGeneral)
        Me.tabSubOptions.Location = New System.Drawing.Point(0, 5)
        Me.tabSubOptions.Name = "tabSubOptions"
        Me.tabSubOptions.SelectedIndex = 0
        Me.tabSubOptions.Size = New System.Drawing.Size(407, 344)
        Me.tabSubOptions.TabIndex = 0
        '
        'tabPrintGeneral
        '
        Me.tabPrintGeneral.Controls.Add(Me.chkPrintSmartScoring)
        Me.tabPrintGeneral.Controls.Add(Me.grpPrintPortfolio)
        Me.tabPrintGeneral.Controls.Add(Me.GroupBox5)
        Me.tabPrintGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tabPrintGeneral.Name = "tabPrintGeneral"
        Me.tabPrintGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPrintGeneral.Size = New System.Drawing.Size(399, 318)
        Me.tabPrintGeneral.TabIndex = 0
        Me.tabPrintGeneral.Text = "General"
        Me.tabPrintGeneral.UseVisualStyleBackColor = true
        '
        'chkPrintSmartScoring
        '
        Me.chkPrintSmartScoring.AutoSize = true
        Me.chkPrintSmartScoring.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPrintSmartScoring.Location = New System.Drawing.Point(225, 31)
        Me.chkPrintSmartScoring.Name = "chkPrintSmartScoring"
        Me.chkPrintSmartScoring.Size = New System.Drawing.Size(108, 17)
        Me.chkPrintSmartScoring.TabIndex = 10
        Me.chkPrintSmartScoring.Text = "use smart scoring"
        Me.chkPrintSmartScoring.UseVisualStyleBackColor = true
        '
        'grpPrintPortfolio
        '
        Me.grpPrintPortfolio.Controls.Add(Me.chkPrintPfTop)
        Me.grpPrintPortfolio.Controls.Add(Me.chkPrintPfLast)
        Me.grpPrintPortfolio.Controls.Add(Me.chkPrintPfImages)
        Me.grpPrintPortfolio.Controls.Add(Me.chkPrintPfFirst)
        Me.grpPrintPortfolio.Location = New System.Drawing.Point(7, 107)
        Me.grpPrintPortfolio.Name = "grpPrintPortfolio"
        Me.grpPrintPortfolio.Size = New System.Drawing.Size(384, 107)
        Me.grpPrintPortfolio.TabIndex = 9
        Me.grpPrintPortfolio.TabStop = false
        Me.grpPrintPortfolio.Text = "For portfolios..."
        '
        'chkPrintPfTop
        '
        Me.chkPrintPfTop.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPrintPfTop.Location = New System.Drawing.Point(24, 79)
        Me.chkPrintPfTop.Name = "chkPrintPfTop"
        Me.chkPrintPfTop.Size = New System.Drawing.Size(302, 20)
        Me.chkPrintPfTop.TabIndex = 0
        Me.chkPrintPfTop.Text = "Show only the composite image when viewing top images"
        Me.chkPrintPfTop.UseVisualStyleBackColor = true
        '
        'chkPrintPfLast
        '
        Me.chkPrintPfLast.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPrintPfLast.Location = New System.Drawing.Point(24, 60)
        Me.chkPrintPfLast.Name = "chkPrintPfLast"
        Me.chkPrintPfLast.Size = New System.Drawing.Size(302, 16)
        Me.chkPrintPfLast.TabIndex = 2
        Me.chkPrintPfLast.Text = "Score the composite image last"
        Me.chkPrintPfLast.UseVisualStyleBackColor = true
        '
        'chkPrintPfImages
        '
        Me.chkPrintPfImages.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPrintPfImages.Location = New System.Drawing.Point(24, 37)
        Me.chkPrintPfImages.Name = "chkPrintPfImages"
        Me.chkPrintPfImages.Size = New System.Drawing.Size(302, 20)
        Me.chkPrintPfImages.TabIndex = 1
        Me.chkPrintPfImages.Text = "Score the individual images"
        Me.chkPrintPfImages.UseVisualStyleBackColor = true
        '
        'chkPrintPfFirst
        '
        Me.chkPrintPfFirst.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPrintPfFirst.Location = New System.Drawing.Point(24, 19)
        Me.chkPrintPfFirst.Name = "chkPrintPfFirst"
        Me.chkPrintPfFirst.Size = New System.Drawing.Size(302, 15)
        Me.chkPrintPfFirst.TabIndex = 0
        Me.chkPrintPfFirst.Text = "Score the composite image first"
        Me.chkPrintPfFirst.UseVisualStyleBackColor = true
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkPrintTimer)
        Me.GroupBox5.Controls.Add(Me.chkPrintClock)
        Me.GroupBox5.Controls.Add(Me.chkPrintImageCount)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 15)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(174, 83)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = false
        Me.GroupBox5.Text = "On the screen..."
        '
        'chkPrintTimer
        '
        Me.chkPrintTimer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPrintTimer.Location = New System.Drawing.Point(16, 59)
        Me.chkPrintTimer.Name = "chkPrintTimer"
        Me.chkPrintTimer.Size = New System.Drawing.Size(139, 17)
        Me.chkPrintTimer.TabIndex = 2
        Me.chkPrintTimer.Text = "Timer"
        Me.chkPrintTimer.UseVisualStyleBackColor = true
        '
        'chkPrintClock
        '
        Me.chkPrintClock.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPrintClock.Location = New System.Drawing.Point(16, 38)
        Me.chkPrintClock.Name = "chkPrintClock"
        Me.chkPrintClock.Size = New System.Drawing.Size(139, 17)
        Me.chkPrintClock.TabIndex = 1
        Me.chkPrintClock.Text = "Clock"
        Me.chkPrintClock.UseVisualStyleBackColor = true
        '
        'chkPrintImageCount
        '
        Me.chkPrintImageCount.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPrintImageCount.Location = New System.Drawing.Point(16, 16)
        Me.chkPrintImageCount.Name = "chkPrintImageCount"
        Me.chkPrintImageCount.Size = New System.Drawing.Size(139, 17)
        Me.chkPrintImageCount.TabIndex = 0
        Me.chkPrintImageCount.Text = "Image count"
        Me.chkPrintImageCount.UseVisualStyleBackColor = true
        '
        'tabPDI
        '
        Me.tabPDI.Controls.Add(Me.tabPDICtl)
        Me.tabPDI.Location = New System.Drawing.Point(4, 22)
        Me.tabPDI.Name = "tabPDI"
        Me.tabPDI.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPDI.Size = New System.Drawing.Size(403, 401)
        Me.tabPDI.TabIndex = 1
        Me.tabPDI.Text = "PDIs"
        Me.tabPDI.UseVisualStyleBackColor = true
        '
        'tabPDICtl
        '
        Me.tabPDICtl.Controls.Add(Me.tabPDIGeneral)
        Me.tabPDICtl.Controls.Add(Me.tabPDIAll)
        Me.tabPDICtl.Controls.Add(Me.tabPDITop)
        Me.tabPDICtl.Controls.Add(Me.tabLightbox)
        Me.tabPDICtl.Location = New System.Drawing.Point(0, 5)
        Me.tabPDICtl.Name = "tabPDICtl"
        Me.tabPDICtl.SelectedIndex = 0
        Me.tabPDICtl.Size = New System.Drawing.Size(407, 369)
        Me.tabPDICtl.TabIndex = 0
        '
        'tabPDIGeneral
        '
        Me.tabPDIGeneral.Controls.Add(Me.grpPDIPortfolio)
        Me.tabPDIGeneral.Controls.Add(Me.pnlPDIBlackIfMissing)
        Me.tabPDIGeneral.Controls.Add(Me.GroupBox2)
        Me.tabPDIGeneral.Controls.Add(Me.GroupBox1)
        Me.tabPDIGeneral.Controls.Add(Me.GroupBox9)
        Me.tabPDIGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tabPDIGeneral.Name = "tabPDIGeneral"
        Me.tabPDIGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPDIGeneral.Size = New System.Drawing.Size(399, 343)
        Me.tabPDIGeneral.TabIndex = 0
        Me.tabPDIGeneral.Text = "General"
        Me.tabPDIGeneral.UseVisualStyleBackColor = true
        '
        'grpPDIPortfolio
        '
        Me.grpPDIPortfolio.Controls.Add(Me.chkPDIpfLast)
        Me.grpPDIPortfolio.Controls.Add(Me.chkPDIpfImages)
        Me.grpPDIPortfolio.Controls.Add(Me.chkPDIpfFirst)
        Me.grpPDIPortfolio.Location = New System.Drawing.Point(7, 207)
        Me.grpPDIPortfolio.Name = "grpPDIPortfolio"
        Me.grpPDIPortfolio.Size = New System.Drawing.Size(384, 82)
        Me.grpPDIPortfolio.TabIndex = 8
        Me.grpPDIPortfolio.TabStop = false
        Me.grpPDIPortfolio.Text = "For portfolios..."
        '
        'chkPDIpfLast
        '
        Me.chkPDIpfLast.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDIpfLast.Location = New System.Drawing.Point(24, 59)
        Me.chkPDIpfLast.Name = "chkPDIpfLast"
        Me.chkPDIpfLast.Size = New System.Drawing.Size(290, 16)
        Me.chkPDIpfLast.TabIndex = 2
        Me.chkPDIpfLast.Text = "Show the composite image last"
        Me.chkPDIpfLast.UseVisualStyleBackColor = true
        '
        'chkPDIpfImages
        '
        Me.chkPDIpfImages.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDIpfImages.Location = New System.Drawing.Point(24, 36)
        Me.chkPDIpfImages.Name = "chkPDIpfImages"
        Me.chkPDIpfImages.Size = New System.Drawing.Size(290, 20)
        Me.chkPDIpfImages.TabIndex = 1
        Me.chkPDIpfImages.Text = "Show the individual images"
        Me.chkPDIpfImages.UseVisualStyleBackColor = true
        '
        'chkPDIpfFirst
        '
        Me.chkPDIpfFirst.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDIpfFirst.Location = New System.Drawing.Point(24, 18)
        Me.chkPDIpfFirst.Name = "chkPDIpfFirst"
        Me.chkPDIpfFirst.Size = New System.Drawing.Size(290, 16)
        Me.chkPDIpfFirst.TabIndex = 0
        Me.chkPDIpfFirst.Text = "Show the composite image first"
        Me.chkPDIpfFirst.UseVisualStyleBackColor = true
        '
        'pnlPDIBlackIfMissing
        '
        Me.pnlPDIBlackIfMissing.Controls.Add(Me.btnBlackIfMissingT)
        Me.pnlPDIBlackIfMissing.Controls.Add(Me.btnBlackIfMissingF)
        Me.pnlPDIBlackIfMissing.Location = New System.Drawing.Point(10, 169)
        Me.pnlPDIBlackIfMissing.Name = "pnlPDIBlackIfMissing"
        Me.pnlPDIBlackIfMissing.Size = New System.Drawing.Size(382, 25)
        Me.pnlPDIBlackIfMissing.TabIndex = 7
        '
        'btnBlackIfMissingT
        '
        Me.btnBlackIfMissingT.AutoSize = true
        Me.btnBlackIfMissingT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBlackIfMissingT.Location = New System.Drawing.Point(241, 3)
        Me.btnBlackIfMissingT.Name = "btnBlackIfMissingT"
        Me.btnBlackIfMissingT.Size = New System.Drawing.Size(123, 17)
        Me.btnBlackIfMissingT.TabIndex = 1
        Me.btnBlackIfMissingT.TabStop = true
        Me.btnBlackIfMissingT.Text = "show a black screen"
        Me.btnBlackIfMissingT.UseVisualStyleBackColor = true
        '
        'btnBlackIfMissingF
        '
        Me.btnBlackIfMissingF.AutoSize = true
        Me.btnBlackIfMissingF.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBlackIfMissingF.Checked = true
        Me.btnBlackIfMissingF.Location = New System.Drawing.Point(3, 3)
        Me.btnBlackIfMissingF.Name = "btnBlackIfMissingF"
        Me.btnBlackIfMissingF.Size = New System.Drawing.Size(227, 17)
        Me.btnBlackIfMissingF.TabIndex = 0
        Me.btnBlackIfMissingF.TabStop = true
        Me.btnBlackIfMissingF.Text = "If an image is missing, show the title and ID"
        Me.btnBlackIfMissingF.UseVisualStyleBackColor = true
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkPDICtlTimer)
        Me.GroupBox2.Controls.Add(Me.chkPDICtlClock)
        Me.GroupBox2.Controls.Add(Me.chkPDICtlImageCount)
        Me.GroupBox2.Location = New System.Drawing.Point(219, 81)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(174, 83)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "On the control screen..."
        '
        'chkPDICtlTimer
        '
        Me.chkPDICtlTimer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDICtlTimer.Location = New System.Drawing.Point(16, 59)
        Me.chkPDICtlTimer.Name = "chkPDICtlTimer"
        Me.chkPDICtlTimer.Size = New System.Drawing.Size(139, 17)
        Me.chkPDICtlTimer.TabIndex = 2
        Me.chkPDICtlTimer.Text = "Timer"
        Me.chkPDICtlTimer.UseVisualStyleBackColor = true
        '
        'chkPDICtlClock
        '
        Me.chkPDICtlClock.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDICtlClock.Location = New System.Drawing.Point(16, 38)
        Me.chkPDICtlClock.Name = "chkPDICtlClock"
        Me.chkPDICtlClock.Size = New System.Drawing.Size(139, 17)
        Me.chkPDICtlClock.TabIndex = 1
        Me.chkPDICtlClock.Text = "Clock"
        Me.chkPDICtlClock.UseVisualStyleBackColor = true
        '
        'chkPDICtlImageCount
        '
        Me.chkPDICtlImageCount.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDICtlImageCount.Location = New System.Drawing.Point(16, 16)
        Me.chkPDICtlImageCount.Name = "chkPDICtlImageCount"
        Me.chkPDICtlImageCount.Size = New System.Drawing.Size(139, 17)
        Me.chkPDICtlImageCount.TabIndex = 0
        Me.chkPDICtlImageCount.Text = "Image count"
        Me.chkPDICtlImageCount.UseVisualStyleBackColor = true
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkPDISmartScoring)
        Me.GroupBox1.Controls.Add(Me.chkResizeSmaller)
        Me.GroupBox1.Controls.Add(Me.chkColourManage)
        Me.GroupBox1.Controls.Add(Me.chkResizeLarger)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(386, 60)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = false
        '
        'chkPDISmartScoring
        '
        Me.chkPDISmartScoring.AutoSize = true
        Me.chkPDISmartScoring.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDISmartScoring.Location = New System.Drawing.Point(137, 35)
        Me.chkPDISmartScoring.Name = "chkPDISmartScoring"
        Me.chkPDISmartScoring.Size = New System.Drawing.Size(108, 17)
        Me.chkPDISmartScoring.TabIndex = 3
        Me.chkPDISmartScoring.Text = "use smart scoring"
        Me.chkPDISmartScoring.UseVisualStyleBackColor = true
        '
        'chkResizeSmaller
        '
        Me.chkResizeSmaller.AutoSize = true
        Me.chkResizeSmaller.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkResizeSmaller.Location = New System.Drawing.Point(236, 12)
        Me.chkResizeSmaller.Name = "chkResizeSmaller"
        Me.chkResizeSmaller.Size = New System.Drawing.Size(66, 17)
        Me.chkResizeSmaller.TabIndex = 7
        Me.chkResizeSmaller.Text = "if smaller"
        Me.chkResizeSmaller.UseVisualStyleBackColor = true
        '
        'chkColourManage
        '
        Me.chkColourManage.AutoSize = true
        Me.chkColourManage.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkColourManage.Checked = true
        Me.chkColourManage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkColourManage.Location = New System.Drawing.Point(20, 35)
        Me.chkColourManage.Name = "chkColourManage"
        Me.chkColourManage.Size = New System.Drawing.Size(97, 17)
        Me.chkColourManage.TabIndex = 1
        Me.chkColourManage.Text = "Colour-manage"
        Me.chkColourManage.UseVisualStyleBackColor = true
        '
        'chkResizeLarger
        '
        Me.chkResizeLarger.AutoSize = true
        Me.chkResizeLarger.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkResizeLarger.Location = New System.Drawing.Point(16, 12)
        Me.chkResizeLarger.Name = "chkResizeLarger"
        Me.chkResizeLarger.Size = New System.Drawing.Size(214, 17)
        Me.chkResizeLarger.TabIndex = 0
        Me.chkResizeLarger.Text = "Resize images to fill the screen - if larger"
        Me.chkResizeLarger.UseVisualStyleBackColor = true
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.chkPDIImgTimer)
        Me.GroupBox9.Controls.Add(Me.chkPDIImgClock)
        Me.GroupBox9.Controls.Add(Me.chkPDIImgImageCount)
        Me.GroupBox9.Location = New System.Drawing.Point(7, 81)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(174, 83)
        Me.GroupBox9.TabIndex = 5
        Me.GroupBox9.TabStop = false
        Me.GroupBox9.Text = "On the image screen..."
        '
        'chkPDIImgTimer
        '
        Me.chkPDIImgTimer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDIImgTimer.Location = New System.Drawing.Point(16, 60)
        Me.chkPDIImgTimer.Name = "chkPDIImgTimer"
        Me.chkPDIImgTimer.Size = New System.Drawing.Size(139, 17)
        Me.chkPDIImgTimer.TabIndex = 2
        Me.chkPDIImgTimer.Text = "Timer"
        Me.chkPDIImgTimer.UseVisualStyleBackColor = true
        '
        'chkPDIImgClock
        '
        Me.chkPDIImgClock.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDIImgClock.Location = New System.Drawing.Point(16, 39)
        Me.chkPDIImgClock.Name = "chkPDIImgClock"
        Me.chkPDIImgClock.Size = New System.Drawing.Size(139, 17)
        Me.chkPDIImgClock.TabIndex = 1
        Me.chkPDIImgClock.Text = "Clock"
        Me.chkPDIImgClock.UseVisualStyleBackColor = true
        '
        'chkPDIImgImageCount
        '
        Me.chkPDIImgImageCount.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDIImgImageCount.Location = New System.Drawing.Point(16, 17)
        Me.chkPDIImgImageCount.Name = "chkPDIImgImageCount"
        Me.chkPDIImgImageCount.Size = New System.Drawing.Size(139, 17)
        Me.chkPDIImgImageCount.TabIndex = 0
        Me.chkPDIImgImageCount.Text = "Image count"
        Me.chkPDIImgImageCount.UseVisualStyleBackColor = true
        '
        'tabPDIAll
        '
        Me.tabPDIAll.Controls.Add(Me.chkPDITopNafterScore)
        Me.tabPDIAll.Controls.Add(Me.GroupBox7)
        Me.tabPDIAll.Controls.Add(Me.GroupBox6)
        Me.tabPDIAll.Controls.Add(Me.GroupBox4)
        Me.tabPDIAll.Location = New System.Drawing.Point(4, 22)
        Me.tabPDIAll.Name = "tabPDIAll"
        Me.tabPDIAll.Size = New System.Drawing.Size(399, 343)
        Me.tabPDIAll.TabIndex = 2
        Me.tabPDIAll.Text = "Showing images"
        Me.tabPDIAll.UseVisualStyleBackColor = true
        '
        'chkPDITopNafterScore
        '
        Me.chkPDITopNafterScore.AutoSize = true
        Me.chkPDITopNafterScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDITopNafterScore.Location = New System.Drawing.Point(12, 265)
        Me.chkPDITopNafterScore.Name = "chkPDITopNafterScore"
        Me.chkPDITopNafterScore.Size = New System.Drawing.Size(284, 17)
        Me.chkPDITopNafterScore.TabIndex = 6
        Me.chkPDITopNafterScore.Text = "Show the ""TopN"" title line after each score is recorded"
        Me.chkPDITopNafterScore.UseVisualStyleBackColor = true
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.pnlAllHideTitle)
        Me.GroupBox7.Controls.Add(Me.txtPDIAllFadeTime)
        Me.GroupBox7.Controls.Add(Me.lblPDIAllFadeTime)
        Me.GroupBox7.Controls.Add(Me.cboPDIAllTitleFade)
        Me.GroupBox7.Controls.Add(Me.btnPDIAllShrink)
        Me.GroupBox7.Controls.Add(Me.btnPDIAllSuperimpose)
        Me.GroupBox7.Location = New System.Drawing.Point(7, 158)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(386, 102)
        Me.GroupBox7.TabIndex = 5
        Me.GroupBox7.TabStop = false
        Me.GroupBox7.Text = "Showing the title line..."
        '
        'pnlAllHideTitle
        '
        Me.pnlAllHideTitle.Controls.Add(Me.btnPDIAllHideSpacebar)
        Me.pnlAllHideTitle.Controls.Add(Me.btnPDIAllHideTimeAfter)
        Me.pnlAllHideTitle.Controls.Add(Me.txtPDIAllHideTitleAfter)
        Me.pnlAllHideTitle.Controls.Add(Me.lblPDIAllHideTitle)
        Me.pnlAllHideTitle.Location = New System.Drawing.Point(1, 72)
        Me.pnlAllHideTitle.Name = "pnlAllHideTitle"
        Me.pnlAllHideTitle.Size = New System.Drawing.Size(368, 24)
        Me.pnlAllHideTitle.TabIndex = 5
        '
        'btnPDIAllHideSpacebar
        '
        Me.btnPDIAllHideSpacebar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPDIAllHideSpacebar.Location = New System.Drawing.Point(215, 1)
        Me.btnPDIAllHideSpacebar.Name = "btnPDIAllHideSpacebar"
        Me.btnPDIAllHideSpacebar.Size = New System.Drawing.Size(153, 20)
        Me.btnPDIAllHideSpacebar.TabIndex = 3
        Me.btnPDIAllHideSpacebar.Text = "Hide with the spacebar"
        Me.btnPDIAllHideSpacebar.UseVisualStyleBackColor = true
        '
        'btnPDIAllHideTimeAfter
        '
        Me.btnPDIAllHideTimeAfter.AutoSize = true
        Me.btnPDIAllHideTimeAfter.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPDIAllHideTimeAfter.Checked = true
        Me.btnPDIAllHideTimeAfter.Location = New System.Drawing.Point(118, 2)
        Me.btnPDIAllHideTimeAfter.Name = "btnPDIAllHideTimeAfter"
        Me.btnPDIAllHideTimeAfter.Size = New System.Drawing.Size(65, 17)
        Me.btnPDIAllHideTimeAfter.TabIndex = 2
        Me.btnPDIAllHideTimeAfter.TabStop = true
        Me.btnPDIAllHideTimeAfter.Text = "seconds"
        Me.btnPDIAllHideTimeAfter.UseVisualStyleBackColor = true
        '
        'txtPDIAllHideTitleAfter
        '
        Me.txtPDIAllHideTitleAfter.Location = New System.Drawing.Point(94, 1)
        Me.txtPDIAllHideTitleAfter.Name = "txtPDIAllHideTitleAfter"
        Me.txtPDIAllHideTitleAfter.Size = New System.Drawing.Size(23, 20)
        Me.txtPDIAllHideTitleAfter.TabIndex = 1
        Me.txtPDIAllHideTitleAfter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPDIAllHideTitle
        '
        Me.lblPDIAllHideTitle.AutoSize = true
        Me.lblPDIAllHideTitle.Location = New System.Drawing.Point(6, 4)
        Me.lblPDIAllHideTitle.Name = "lblPDIAllHideTitle"
        Me.lblPDIAllHideTitle.Size = New System.Drawing.Size(94, 13)
        Me.lblPDIAllHideTitle.TabIndex = 0
        Me.lblPDIAllHideTitle.Text = "Hide title line after "
        '
        'txtPDIAllFadeTime
        '
        Me.txtPDIAllFadeTime.Location = New System.Drawing.Point(328, 45)
        Me.txtPDIAllFadeTime.Name = "txtPDIAllFadeTime"
        Me.txtPDIAllFadeTime.Size = New System.Drawing.Size(23, 20)
        Me.txtPDIAllFadeTime.TabIndex = 4
        Me.txtPDIAllFadeTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPDIAllFadeTime
        '
        Me.lblPDIAllFadeTime.AutoSize = true
        Me.lblPDIAllFadeTime.Location = New System.Drawing.Point(218, 48)
        Me.lblPDIAllFadeTime.Name = "lblPDIAllFadeTime"
        Me.lblPDIAllFadeTime.Size = New System.Drawing.Size(102, 13)
        Me.lblPDIAllFadeTime.TabIndex = 3
        Me.lblPDIAllFadeTime.Text = "Fade time (seconds)"
        '
        'cboPDIAllTitleFade
        '
        Me.cboPDIAllTitleFade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPDIAllTitleFade.FormattingEnabled = true
        Me.cboPDIAllTitleFade.Location = New System.Drawing.Point(7, 45)
        Me.cboPDIAllTitleFade.Name = "cboPDIAllTitleFade"
        Me.cboPDIAllTitleFade.Size = New System.Drawing.Size(195, 21)
        Me.cboPDIAllTitleFade.TabIndex = 2
        '
        'btnPDIAllShrink
        '
        Me.btnPDIAllShrink.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPDIAllShrink.Location = New System.Drawing.Point(224, 19)
        Me.btnPDIAllShrink.Name = "btnPDIAllShrink"
        Me.btnPDIAllShrink.Size = New System.Drawing.Size(145, 20)
        Me.btnPDIAllShrink.TabIndex = 1
        Me.btnPDIAllShrink.Text = "Shrink the image to fit"
        Me.btnPDIAllShrink.UseVisualStyleBackColor = true
        '
        'btnPDIAllSuperimpose
        '
        Me.btnPDIAllSuperimpose.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPDIAllSuperimpose.Checked = true
        Me.btnPDIAllSuperimpose.Location = New System.Drawing.Point(6, 19)
        Me.btnPDIAllSuperimpose.Name = "btnPDIAllSuperimpose"
        Me.btnPDIAllSuperimpose.Size = New System.Drawing.Size(212, 20)
        Me.btnPDIAllSuperimpose.TabIndex = 0
        Me.btnPDIAllSuperimpose.TabStop = true
        Me.btnPDIAllSuperimpose.Text = "Superimpose the title line on the image"
        Me.btnPDIAllSuperimpose.UseVisualStyleBackColor = true
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnPDIAllSeqID)
        Me.GroupBox6.Controls.Add(Me.btnPDIAllSeqLowRank)
        Me.GroupBox6.Controls.Add(Me.btnPDIAllSeqSeq)
        Me.GroupBox6.Controls.Add(Me.btnPDIAllSeqRank)
        Me.GroupBox6.Location = New System.Drawing.Point(219, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(173, 146)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = false
        Me.GroupBox6.Text = "Image sequence..."
        '
        'btnPDIAllSeqID
        '
        Me.btnPDIAllSeqID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPDIAllSeqID.Location = New System.Drawing.Point(6, 38)
        Me.btnPDIAllSeqID.Name = "btnPDIAllSeqID"
        Me.btnPDIAllSeqID.Size = New System.Drawing.Size(161, 20)
        Me.btnPDIAllSeqID.TabIndex = 4
        Me.btnPDIAllSeqID.Text = "ID"
        Me.btnPDIAllSeqID.UseVisualStyleBackColor = true
        '
        'btnPDIAllSeqLowRank
        '
        Me.btnPDIAllSeqLowRank.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPDIAllSeqLowRank.Location = New System.Drawing.Point(6, 90)
        Me.btnPDIAllSeqLowRank.Name = "btnPDIAllSeqLowRank"
        Me.btnPDIAllSeqLowRank.Size = New System.Drawing.Size(161, 20)
        Me.btnPDIAllSeqLowRank.TabIndex = 2
        Me.btnPDIAllSeqLowRank.Text = "Inverse rank/score"
        Me.btnPDIAllSeqLowRank.UseVisualStyleBackColor = true
        '
        'btnPDIAllSeqSeq
        '
        Me.btnPDIAllSeqSeq.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPDIAllSeqSeq.Checked = true
        Me.btnPDIAllSeqSeq.Location = New System.Drawing.Point(6, 12)
        Me.btnPDIAllSeqSeq.Name = "btnPDIAllSeqSeq"
        Me.btnPDIAllSeqSeq.Size = New System.Drawing.Size(161, 20)
        Me.btnPDIAllSeqSeq.TabIndex = 0
        Me.btnPDIAllSeqSeq.TabStop = true
        Me.btnPDIAllSeqSeq.Text = "As set"
        Me.btnPDIAllSeqSeq.UseVisualStyleBackColor = true
        '
        'btnPDIAllSeqRank
        '
        Me.btnPDIAllSeqRank.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPDIAllSeqRank.Location = New System.Drawing.Point(6, 64)
        Me.btnPDIAllSeqRank.Name = "btnPDIAllSeqRank"
        Me.btnPDIAllSeqRank.Size = New System.Drawing.Size(161, 20)
        Me.btnPDIAllSeqRank.TabIndex = 1
        Me.btnPDIAllSeqRank.Text = "Rank/score"
        Me.btnPDIAllSeqRank.UseVisualStyleBackColor = true
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkPDIAllClub)
        Me.GroupBox4.Controls.Add(Me.chkPDIAllID)
        Me.GroupBox4.Controls.Add(Me.chkPDIAllFileName)
        Me.GroupBox4.Controls.Add(Me.chkPDIAllEntrant)
        Me.GroupBox4.Controls.Add(Me.chkPDIAllTitle)
        Me.GroupBox4.Controls.Add(Me.chkPDIAllScore)
        Me.GroupBox4.Controls.Add(Me.chkPDIAllRank)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(173, 146)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = "Show on the title line..."
        '
        'chkPDIAllClub
        '
        Me.chkPDIAllClub.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDIAllClub.Location = New System.Drawing.Point(6, 89)
        Me.chkPDIAllClub.Name = "chkPDIAllClub"
        Me.chkPDIAllClub.Size = New System.Drawing.Size(153, 20)
        Me.chkPDIAllClub.TabIndex = 4
        Me.chkPDIAllClub.Text = "Club"
        Me.chkPDIAllClub.UseVisualStyleBackColor = true
        '
        'chkPDIAllID
        '
        Me.chkPDIAllID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDIAllID.Location = New System.Drawing.Point(6, 126)
        Me.chkPDIAllID.Name = "chkPDIAllID"
        Me.chkPDIAllID.Size = New System.Drawing.Size(153, 19)
        Me.chkPDIAllID.TabIndex = 6
        Me.chkPDIAllID.Text = "Image ID"
        Me.chkPDIAllID.UseVisualStyleBackColor = true
        '
        'chkPDIAllFileName
        '
        Me.chkPDIAllFileName.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDIAllFileName.Location = New System.Drawing.Point(6, 107)
        Me.chkPDIAllFileName.Name = "chkPDIAllFileName"
        Me.chkPDIAllFileName.Size = New System.Drawing.Size(153, 20)
        Me.chkPDIAllFileName.TabIndex = 5
        Me.chkPDIAllFileName.Text = "Image file name"
        Me.chkPDIAllFileName.UseVisualStyleBackColor = true
        '
        'chkPDIAllEntrant
        '
        Me.chkPDIAllEntrant.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDIAllEntrant.Location = New System.Drawing.Point(6, 67)
        Me.chkPDIAllEntrant.Name = "chkPDIAllEntrant"
        Me.chkPDIAllEntrant.Size = New System.Drawing.Size(153, 27)
        Me.chkPDIAllEntrant.TabIndex = 3
        Me.chkPDIAllEntrant.Text = "Entrant"
        Me.chkPDIAllEntrant.UseVisualStyleBackColor = true
        '
        'chkPDIAllTitle
        '
        Me.chkPDIAllTitle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDIAllTitle.Location = New System.Drawing.Point(6, 48)
        Me.chkPDIAllTitle.Name = "chkPDIAllTitle"
        Me.chkPDIAllTitle.Size = New System.Drawing.Size(153, 27)
        Me.chkPDIAllTitle.TabIndex = 2
        Me.chkPDIAllTitle.Text = "Title"
        Me.chkPDIAllTitle.UseVisualStyleBackColor = true
        '
        'chkPDIAllScore
        '
        Me.chkPDIAllScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDIAllScore.Location = New System.Drawing.Point(6, 29)
        Me.chkPDIAllScore.Name = "chkPDIAllScore"
        Me.chkPDIAllScore.Size = New System.Drawing.Size(153, 27)
        Me.chkPDIAllScore.TabIndex = 1
        Me.chkPDIAllScore.Text = "Score/Award"
        Me.chkPDIAllScore.UseVisualStyleBackColor = true
        '
        'chkPDIAllRank
        '
        Me.chkPDIAllRank.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDIAllRank.Location = New System.Drawing.Point(6, 10)
        Me.chkPDIAllRank.Name = "chkPDIAllRank"
        Me.chkPDIAllRank.Size = New System.Drawing.Size(153, 27)
        Me.chkPDIAllRank.TabIndex = 0
        Me.chkPDIAllRank.Text = "Rank"
        Me.chkPDIAllRank.UseVisualStyleBackColor = true
        '
        'tabPDITop
        '
        Me.tabPDITop.Controls.Add(Me.grpPDIpfTop)
        Me.tabPDITop.Controls.Add(Me.grpTitleLine)
        Me.tabPDITop.Controls.Add(Me.GroupBox3)
        Me.tabPDITop.Controls.Add(Me.GroupBox10)
        Me.tabPDITop.Location = New System.Drawing.Point(4, 22)
        Me.tabPDITop.Name = "tabPDITop"
        Me.tabPDITop.Size = New System.Drawing.Size(399, 343)
        Me.tabPDITop.TabIndex = 3
        Me.tabPDITop.Text = "Showing top images"
        Me.tabPDITop.UseVisualStyleBackColor = true
        '
        'grpPDIpfTop
        '
        Me.grpPDIpfTop.Controls.Add(Me.chkPDIpfTop)
        Me.grpPDIpfTop.Location = New System.Drawing.Point(8, 268)
        Me.grpPDIpfTop.Name = "grpPDIpfTop"
        Me.grpPDIpfTop.Size = New System.Drawing.Size(384, 42)
        Me.grpPDIpfTop.TabIndex = 9
        Me.grpPDIpfTop.TabStop = false
        Me.grpPDIpfTop.Text = "For portfolios..."
        '
        'chkPDIpfTop
        '
        Me.chkPDIpfTop.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDIpfTop.Location = New System.Drawing.Point(24, 18)
        Me.chkPDIpfTop.Name = "chkPDIpfTop"
        Me.chkPDIpfTop.Size = New System.Drawing.Size(290, 16)
        Me.chkPDIpfTop.TabIndex = 0
        Me.chkPDIpfTop.Text = "Show only the compoiste image"
        Me.chkPDIpfTop.UseVisualStyleBackColor = true
        '
        'grpTitleLine
        '
        Me.grpTitleLine.Controls.Add(Me.pnlTopHideTitle)
        Me.grpTitleLine.Controls.Add(Me.txtPDITopFadeTime)
        Me.grpTitleLine.Controls.Add(Me.Label10)
        Me.grpTitleLine.Controls.Add(Me.cboPDITopTitleFade)
        Me.grpTitleLine.Controls.Add(Me.btnPDITopShrink)
        Me.grpTitleLine.Controls.Add(Me.btnPDITopSuperimpose)
        Me.grpTitleLine.Location = New System.Drawing.Point(7, 158)
        Me.grpTitleLine.Name = "grpTitleLine"
        Me.grpTitleLine.Size = New System.Drawing.Size(385, 104)
        Me.grpTitleLine.TabIndex = 8
        Me.grpTitleLine.TabStop = false
        Me.grpTitleLine.Text = "Showing the title line..."
        Me.grpTitleLine.Visible = false
        '
        'pnlTopHideTitle
        '
        Me.pnlTopHideTitle.Controls.Add(Me.btnPDITopHideSpacebar)
        Me.pnlTopHideTitle.Controls.Add(Me.btnPDITopHideTimeAfter)
        Me.pnlTopHideTitle.Controls.Add(Me.txtPDITopHideTitleAfter)
        Me.pnlTopHideTitle.Controls.Add(Me.Label9)
        Me.pnlTopHideTitle.Location = New System.Drawing.Point(1, 72)
        Me.pnlTopHideTitle.Name = "pnlTopHideTitle"
        Me.pnlTopHideTitle.Size = New System.Drawing.Size(368, 24)
        Me.pnlTopHideTitle.TabIndex = 5
        '
        'btnPDITopHideSpacebar
        '
        Me.btnPDITopHideSpacebar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPDITopHideSpacebar.Location = New System.Drawing.Point(215, 1)
        Me.btnPDITopHideSpacebar.Name = "btnPDITopHideSpacebar"
        Me.btnPDITopHideSpacebar.Size = New System.Drawing.Size(153, 20)
        Me.btnPDITopHideSpacebar.TabIndex = 3
        Me.btnPDITopHideSpacebar.Text = "Hide with the spacebar"
        Me.btnPDITopHideSpacebar.UseVisualStyleBackColor = true
        '
        'btnPDITopHideTimeAfter
        '
        Me.btnPDITopHideTimeAfter.AutoSize = true
        Me.btnPDITopHideTimeAfter.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPDITopHideTimeAfter.Checked = true
        Me.btnPDITopHideTimeAfter.Location = New System.Drawing.Point(118, 2)
        Me.btnPDITopHideTimeAfter.Name = "btnPDITopHideTimeAfter"
        Me.btnPDITopHideTimeAfter.Size = New System.Drawing.Size(65, 17)
        Me.btnPDITopHideTimeAfter.TabIndex = 2
        Me.btnPDITopHideTimeAfter.TabStop = true
        Me.btnPDITopHideTimeAfter.Text = "seconds"
        Me.btnPDITopHideTimeAfter.UseVisualStyleBackColor = true
        '
        'txtPDITopHideTitleAfter
        '
        Me.txtPDITopHideTitleAfter.Location = New System.Drawing.Point(94, 1)
        Me.txtPDITopHideTitleAfter.Name = "txtPDITopHideTitleAfter"
        Me.txtPDITopHideTitleAfter.Size = New System.Drawing.Size(23, 20)
        Me.txtPDITopHideTitleAfter.TabIndex = 1
        Me.txtPDITopHideTitleAfter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Location = New System.Drawing.Point(6, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Hide title line after "
        '
        'txtPDITopFadeTime
        '
        Me.txtPDITopFadeTime.Location = New System.Drawing.Point(328, 45)
        Me.txtPDITopFadeTime.Name = "txtPDITopFadeTime"
        Me.txtPDITopFadeTime.Size = New System.Drawing.Size(23, 20)
        Me.txtPDITopFadeTime.TabIndex = 4
        Me.txtPDITopFadeTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Location = New System.Drawing.Point(218, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Fade time (seconds)"
        '
        'cboPDITopTitleFade
        '
        Me.cboPDITopTitleFade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPDITopTitleFade.FormattingEnabled = true
        Me.cboPDITopTitleFade.Location = New System.Drawing.Point(7, 45)
        Me.cboPDITopTitleFade.Name = "cboPDITopTitleFade"
        Me.cboPDITopTitleFade.Size = New System.Drawing.Size(195, 21)
        Me.cboPDITopTitleFade.TabIndex = 2
        '
        'btnPDITopShrink
        '
        Me.btnPDITopShrink.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPDITopShrink.Location = New System.Drawing.Point(224, 19)
        Me.btnPDITopShrink.Name = "btnPDITopShrink"
        Me.btnPDITopShrink.Size = New System.Drawing.Size(145, 20)
        Me.btnPDITopShrink.TabIndex = 1
        Me.btnPDITopShrink.Text = "Shrink the image to fit"
        Me.btnPDITopShrink.UseVisualStyleBackColor = true
        '
        'btnPDITopSuperimpose
        '
        Me.btnPDITopSuperimpose.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPDITopSuperimpose.Checked = true
        Me.btnPDITopSuperimpose.Location = New System.Drawing.Point(6, 19)
        Me.btnPDITopSuperimpose.Name = "btnPDITopSuperimpose"
        Me.btnPDITopSuperimpose.Size = New System.Drawing.Size(212, 20)
        Me.btnPDITopSuperimpose.TabIndex = 0
        Me.btnPDITopSuperimpose.TabStop = true
        Me.btnPDITopSuperimpose.Text = "Superimpose the title line on the image"
        Me.btnPDITopSuperimpose.UseVisualStyleBackColor = true
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnPDITopSeqID)
        Me.GroupBox3.Controls.Add(Me.btnPDITopSeqLowRank)
        Me.GroupBox3.Controls.Add(Me.btnPDITopSeqSeq)
        Me.GroupBox3.Controls.Add(Me.btnPDITopSeqRank)
        Me.GroupBox3.Location = New System.Drawing.Point(219, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(173, 145)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "Image sequence..."
        '
        'btnPDITopSeqID
        '
        Me.btnPDITopSeqID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPDITopSeqID.Location = New System.Drawing.Point(6, 36)
        Me.btnPDITopSeqID.Name = "btnPDITopSeqID"
        Me.btnPDITopSeqID.Size = New System.Drawing.Size(161, 20)
        Me.btnPDITopSeqID.TabIndex = 3
        Me.btnPDITopSeqID.Text = "ID"
        Me.btnPDITopSeqID.UseVisualStyleBackColor = true
        '
        'btnPDITopSeqLowRank
        '
        Me.btnPDITopSeqLowRank.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPDITopSeqLowRank.Location = New System.Drawing.Point(6, 90)
        Me.btnPDITopSeqLowRank.Name = "btnPDITopSeqLowRank"
        Me.btnPDITopSeqLowRank.Size = New System.Drawing.Size(161, 20)
        Me.btnPDITopSeqLowRank.TabIndex = 2
        Me.btnPDITopSeqLowRank.Text = "Inverse rank/score"
        Me.btnPDITopSeqLowRank.UseVisualStyleBackColor = true
        '
        'btnPDITopSeqSeq
        '
        Me.btnPDITopSeqSeq.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPDITopSeqSeq.Checked = true
        Me.btnPDITopSeqSeq.Location = New System.Drawing.Point(6, 12)
        Me.btnPDITopSeqSeq.Name = "btnPDITopSeqSeq"
        Me.btnPDITopSeqSeq.Size = New System.Drawing.Size(161, 20)
        Me.btnPDITopSeqSeq.TabIndex = 0
        Me.btnPDITopSeqSeq.TabStop = true
        Me.btnPDITopSeqSeq.Text = "As set"
        Me.btnPDITopSeqSeq.UseVisualStyleBackColor = true
        '
        'btnPDITopSeqRank
        '
        Me.btnPDITopSeqRank.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPDITopSeqRank.Location = New System.Drawing.Point(6, 62)
        Me.btnPDITopSeqRank.Name = "btnPDITopSeqRank"
        Me.btnPDITopSeqRank.Size = New System.Drawing.Size(161, 20)
        Me.btnPDITopSeqRank.TabIndex = 1
        Me.btnPDITopSeqRank.Text = "Rank/score"
        Me.btnPDITopSeqRank.UseVisualStyleBackColor = true
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.chkPDITopClub)
        Me.GroupBox10.Controls.Add(Me.chkPDITopID)
        Me.GroupBox10.Controls.Add(Me.chkPDITopFilename)
        Me.GroupBox10.Controls.Add(Me.chkPDITopEntrant)
        Me.GroupBox10.Controls.Add(Me.chkPDITopTitle)
        Me.GroupBox10.Controls.Add(Me.chkPDITopScore)
        Me.GroupBox10.Controls.Add(Me.chkPDITopRank)
        Me.GroupBox10.Location = New System.Drawing.Point(7, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(173, 146)
        Me.GroupBox10.TabIndex = 6
        Me.GroupBox10.TabStop = false
        Me.GroupBox10.Text = "Show on the title line..."
        '
        'chkPDITopClub
        '
        Me.chkPDITopClub.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDITopClub.Location = New System.Drawing.Point(6, 90)
        Me.chkPDITopClub.Name = "chkPDITopClub"
        Me.chkPDITopClub.Size = New System.Drawing.Size(153, 18)
        Me.chkPDITopClub.TabIndex = 6
        Me.chkPDITopClub.Text = "Club"
        Me.chkPDITopClub.UseVisualStyleBackColor = true
        '
        'chkPDITopID
        '
        Me.chkPDITopID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDITopID.Location = New System.Drawing.Point(6, 125)
        Me.chkPDITopID.Name = "chkPDITopID"
        Me.chkPDITopID.Size = New System.Drawing.Size(153, 20)
        Me.chkPDITopID.TabIndex = 5
        Me.chkPDITopID.Text = "Image ID"
        Me.chkPDITopID.UseVisualStyleBackColor = true
        '
        'chkPDITopFilename
        '
        Me.chkPDITopFilename.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDITopFilename.Location = New System.Drawing.Point(6, 107)
        Me.chkPDITopFilename.Name = "chkPDITopFilename"
        Me.chkPDITopFilename.Size = New System.Drawing.Size(153, 20)
        Me.chkPDITopFilename.TabIndex = 4
        Me.chkPDITopFilename.Text = "Image file name"
        Me.chkPDITopFilename.UseVisualStyleBackColor = true
        '
        'chkPDITopEntrant
        '
        Me.chkPDITopEntrant.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDITopEntrant.Location = New System.Drawing.Point(6, 67)
        Me.chkPDITopEntrant.Name = "chkPDITopEntrant"
        Me.chkPDITopEntrant.Size = New System.Drawing.Size(153, 27)
        Me.chkPDITopEntrant.TabIndex = 3
        Me.chkPDITopEntrant.Text = "Entrant"
        Me.chkPDITopEntrant.UseVisualStyleBackColor = true
        '
        'chkPDITopTitle
        '
        Me.chkPDITopTitle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDITopTitle.Location = New System.Drawing.Point(6, 48)
        Me.chkPDITopTitle.Name = "chkPDITopTitle"
        Me.chkPDITopTitle.Size = New System.Drawing.Size(153, 27)
        Me.chkPDITopTitle.TabIndex = 2
        Me.chkPDITopTitle.Text = "Title"
        Me.chkPDITopTitle.UseVisualStyleBackColor = true
        '
        'chkPDITopScore
        '
        Me.chkPDITopScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDITopScore.Location = New System.Drawing.Point(6, 29)
        Me.chkPDITopScore.Name = "chkPDITopScore"
        Me.chkPDITopScore.Size = New System.Drawing.Size(153, 27)
        Me.chkPDITopScore.TabIndex = 1
        Me.chkPDITopScore.Text = "Score/Award"
        Me.chkPDITopScore.UseVisualStyleBackColor = true
        '
        'chkPDITopRank
        '
        Me.chkPDITopRank.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDITopRank.Location = New System.Drawing.Point(6, 10)
        Me.chkPDITopRank.Name = "chkPDITopRank"
        Me.chkPDITopRank.Size = New System.Drawing.Size(153, 27)
        Me.chkPDITopRank.TabIndex = 0
        Me.chkPDITopRank.Text = "Rank"
        Me.chkPDITopRank.UseVisualStyleBackColor = true
        '
        'tabLightbox
        '
        Me.tabLightbox.Controls.Add(Me.chkLBConstrainAR)
        Me.tabLightbox.Controls.Add(Me.chkLBFSTitle)
        Me.tabLightbox.Controls.Add(Me.Panel2)
        Me.tabLightbox.Controls.Add(Me.chkLBNoControl)
        Me.tabLightbox.Controls.Add(Me.pnlNotRemoved)
        Me.tabLightbox.Controls.Add(Me.Label13)
        Me.tabLightbox.Controls.Add(Me.cboLBStartUp)
        Me.tabLightbox.Controls.Add(Me.lblStartUp)
        Me.tabLightbox.Controls.Add(Me.chkLBremoveImage)
        Me.tabLightbox.Controls.Add(Me.chkLBShowFullScreen)
        Me.tabLightbox.Controls.Add(Me.cboLBMaxImagesPerRow)
        Me.tabLightbox.Controls.Add(Me.lblMaxPerRow)
        Me.tabLightbox.Controls.Add(Me.pnlAssign)
        Me.tabLightbox.Location = New System.Drawing.Point(4, 22)
        Me.tabLightbox.Name = "tabLightbox"
        Me.tabLightbox.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLightbox.Size = New System.Drawing.Size(399, 343)
        Me.tabLightbox.TabIndex = 4
        Me.tabLightbox.Text = "Lightbox"
        Me.tabLightbox.UseVisualStyleBackColor = true
        '
        'chkLBConstrainAR
        '
        Me.chkLBConstrainAR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLBConstrainAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkLBConstrainAR.ForeColor = System.Drawing.Color.Black
        Me.chkLBConstrainAR.Location = New System.Drawing.Point(14, 287)
        Me.chkLBConstrainAR.Name = "chkLBConstrainAR"
        Me.chkLBConstrainAR.Size = New System.Drawing.Size(314, 24)
        Me.chkLBConstrainAR.TabIndex = 32
        Me.chkLBConstrainAR.Text = "Constrain the lightbox to the image aspect ratio"
        Me.chkLBConstrainAR.UseVisualStyleBackColor = true
        '
        'chkLBFSTitle
        '
        Me.chkLBFSTitle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLBFSTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkLBFSTitle.ForeColor = System.Drawing.Color.Black
        Me.chkLBFSTitle.Location = New System.Drawing.Point(14, 248)
        Me.chkLBFSTitle.Name = "chkLBFSTitle"
        Me.chkLBFSTitle.Size = New System.Drawing.Size(314, 24)
        Me.chkLBFSTitle.TabIndex = 31
        Me.chkLBFSTitle.Text = "Show the title on the full screen"
        Me.chkLBFSTitle.UseVisualStyleBackColor = true
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnLBFSblack)
        Me.Panel2.Controls.Add(Me.btnLBFSgrey)
        Me.Panel2.Location = New System.Drawing.Point(3, 221)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(363, 24)
        Me.Panel2.TabIndex = 30
        '
        'btnLBFSblack
        '
        Me.btnLBFSblack.AutoSize = true
        Me.btnLBFSblack.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLBFSblack.Location = New System.Drawing.Point(239, 3)
        Me.btnLBFSblack.Name = "btnLBFSblack"
        Me.btnLBFSblack.Size = New System.Drawing.Size(52, 17)
        Me.btnLBFSblack.TabIndex = 1
        Me.btnLBFSblack.Text = "Black"
        Me.btnLBFSblack.UseVisualStyleBackColor = true
        '
        'btnLBFSgrey
        '
        Me.btnLBFSgrey.AutoSize = true
        Me.btnLBFSgrey.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLBFSgrey.Checked = true
        Me.btnLBFSgrey.Location = New System.Drawing.Point(10, 3)
        Me.btnLBFSgrey.Name = "btnLBFSgrey"
        Me.btnLBFSgrey.Size = New System.Drawing.Size(208, 17)
        Me.btnLBFSgrey.TabIndex = 0
        Me.btnLBFSgrey.TabStop = true
        Me.btnLBFSgrey.Text = "Full screen background colour  ... Grey"
        Me.btnLBFSgrey.UseVisualStyleBackColor = true
        '
        'chkLBNoControl
        '
        Me.chkLBNoControl.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLBNoControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkLBNoControl.ForeColor = System.Drawing.Color.Black
        Me.chkLBNoControl.Location = New System.Drawing.Point(14, 267)
        Me.chkLBNoControl.Name = "chkLBNoControl"
        Me.chkLBNoControl.Size = New System.Drawing.Size(314, 24)
        Me.chkLBNoControl.TabIndex = 29
        Me.chkLBNoControl.Text = "Show the lightbox on the control screen"
        Me.chkLBNoControl.UseVisualStyleBackColor = true
        '
        'pnlNotRemoved
        '
        Me.pnlNotRemoved.Controls.Add(Me.Label12)
        Me.pnlNotRemoved.Controls.Add(Me.cboLBTitleElem)
        Me.pnlNotRemoved.Controls.Add(Me.chkLBreSequence)
        Me.pnlNotRemoved.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.pnlNotRemoved.ForeColor = System.Drawing.Color.Black
        Me.pnlNotRemoved.Location = New System.Drawing.Point(51, 165)
        Me.pnlNotRemoved.Name = "pnlNotRemoved"
        Me.pnlNotRemoved.Size = New System.Drawing.Size(330, 53)
        Me.pnlNotRemoved.TabIndex = 28
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.Location = New System.Drawing.Point(2, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(162, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "show on lightbox element header"
        '
        'cboLBTitleElem
        '
        Me.cboLBTitleElem.FormattingEnabled = true
        Me.cboLBTitleElem.Items.AddRange(New Object() {"Title", "Entrant's name", "Entry ID"})
        Me.cboLBTitleElem.Location = New System.Drawing.Point(173, 8)
        Me.cboLBTitleElem.Name = "cboLBTitleElem"
        Me.cboLBTitleElem.Size = New System.Drawing.Size(103, 21)
        Me.cboLBTitleElem.TabIndex = 2
        Me.cboLBTitleElem.Text = "Entrant's name"
        '
        'chkLBreSequence
        '
        Me.chkLBreSequence.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLBreSequence.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkLBreSequence.ForeColor = System.Drawing.Color.Black
        Me.chkLBreSequence.Location = New System.Drawing.Point(0, 27)
        Me.chkLBreSequence.Name = "chkLBreSequence"
        Me.chkLBreSequence.Size = New System.Drawing.Size(277, 24)
        Me.chkLBreSequence.TabIndex = 1
        Me.chkLBreSequence.Text = " re-sequence the images"
        Me.chkLBreSequence.UseVisualStyleBackColor = true
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(3, 93)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(152, 13)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "When an assignment is made, "
        '
        'cboLBStartUp
        '
        Me.cboLBStartUp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLBStartUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cboLBStartUp.ForeColor = System.Drawing.Color.Black
        Me.cboLBStartUp.FormattingEnabled = true
        Me.cboLBStartUp.Location = New System.Drawing.Point(302, 64)
        Me.cboLBStartUp.Name = "cboLBStartUp"
        Me.cboLBStartUp.Size = New System.Drawing.Size(32, 21)
        Me.cboLBStartUp.TabIndex = 24
        '
        'lblStartUp
        '
        Me.lblStartUp.AutoSize = true
        Me.lblStartUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblStartUp.ForeColor = System.Drawing.Color.Black
        Me.lblStartUp.Location = New System.Drawing.Point(3, 67)
        Me.lblStartUp.Name = "lblStartUp"
        Me.lblStartUp.Size = New System.Drawing.Size(255, 13)
        Me.lblStartUp.TabIndex = 23
        Me.lblStartUp.Text = "On start-up, show the assignments from score pass..."
        '
        'chkLBremoveImage
        '
        Me.chkLBremoveImage.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLBremoveImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkLBremoveImage.ForeColor = System.Drawing.Color.Black
        Me.chkLBremoveImage.Location = New System.Drawing.Point(51, 136)
        Me.chkLBremoveImage.Name = "chkLBremoveImage"
        Me.chkLBremoveImage.Size = New System.Drawing.Size(277, 24)
        Me.chkLBremoveImage.TabIndex = 27
        Me.chkLBremoveImage.Text = "remove the image from the lightbox"
        Me.chkLBremoveImage.UseVisualStyleBackColor = true
        '
        'chkLBShowFullScreen
        '
        Me.chkLBShowFullScreen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLBShowFullScreen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkLBShowFullScreen.ForeColor = System.Drawing.Color.Black
        Me.chkLBShowFullScreen.Location = New System.Drawing.Point(51, 109)
        Me.chkLBShowFullScreen.Name = "chkLBShowFullScreen"
        Me.chkLBShowFullScreen.Size = New System.Drawing.Size(277, 24)
        Me.chkLBShowFullScreen.TabIndex = 26
        Me.chkLBShowFullScreen.Text = "show the image on the full screen"
        Me.chkLBShowFullScreen.UseVisualStyleBackColor = true
        '
        'cboLBMaxImagesPerRow
        '
        Me.cboLBMaxImagesPerRow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLBMaxImagesPerRow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cboLBMaxImagesPerRow.ForeColor = System.Drawing.Color.Black
        Me.cboLBMaxImagesPerRow.FormattingEnabled = true
        Me.cboLBMaxImagesPerRow.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cboLBMaxImagesPerRow.Location = New System.Drawing.Point(302, 38)
        Me.cboLBMaxImagesPerRow.Name = "cboLBMaxImagesPerRow"
        Me.cboLBMaxImagesPerRow.Size = New System.Drawing.Size(32, 21)
        Me.cboLBMaxImagesPerRow.TabIndex = 22
        '
        'lblMaxPerRow
        '
        Me.lblMaxPerRow.AutoSize = true
        Me.lblMaxPerRow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblMaxPerRow.ForeColor = System.Drawing.Color.Black
        Me.lblMaxPerRow.Location = New System.Drawing.Point(3, 41)
        Me.lblMaxPerRow.Name = "lblMaxPerRow"
        Me.lblMaxPerRow.Size = New System.Drawing.Size(187, 13)
        Me.lblMaxPerRow.TabIndex = 21
        Me.lblMaxPerRow.Text = "Maximum number of images per row... "
        '
        'pnlAssign
        '
        Me.pnlAssign.Controls.Add(Me.btnLBAssignHold)
        Me.pnlAssign.Controls.Add(Me.btnLBAssignAcceptRank)
        Me.pnlAssign.Controls.Add(Me.btnLBAssignScore)
        Me.pnlAssign.Controls.Add(Me.btnLBAssignAward)
        Me.pnlAssign.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.pnlAssign.ForeColor = System.Drawing.Color.Black
        Me.pnlAssign.Location = New System.Drawing.Point(0, 6)
        Me.pnlAssign.Name = "pnlAssign"
        Me.pnlAssign.Size = New System.Drawing.Size(392, 32)
        Me.pnlAssign.TabIndex = 20
        '
        'btnLBAssignHold
        '
        Me.btnLBAssignHold.AutoSize = true
        Me.btnLBAssignHold.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLBAssignHold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnLBAssignHold.ForeColor = System.Drawing.Color.Black
        Me.btnLBAssignHold.Location = New System.Drawing.Point(207, 3)
        Me.btnLBAssignHold.Name = "btnLBAssignHold"
        Me.btnLBAssignHold.Size = New System.Drawing.Size(74, 17)
        Me.btnLBAssignHold.TabIndex = 3
        Me.btnLBAssignHold.TabStop = true
        Me.btnLBAssignHold.Text = "Hold-back"
        Me.btnLBAssignHold.UseVisualStyleBackColor = true
        '
        'btnLBAssignAcceptRank
        '
        Me.btnLBAssignAcceptRank.AutoSize = true
        Me.btnLBAssignAcceptRank.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLBAssignAcceptRank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnLBAssignAcceptRank.ForeColor = System.Drawing.Color.Black
        Me.btnLBAssignAcceptRank.Location = New System.Drawing.Point(302, 3)
        Me.btnLBAssignAcceptRank.Name = "btnLBAssignAcceptRank"
        Me.btnLBAssignAcceptRank.Size = New System.Drawing.Size(88, 17)
        Me.btnLBAssignAcceptRank.TabIndex = 2
        Me.btnLBAssignAcceptRank.TabStop = true
        Me.btnLBAssignAcceptRank.Text = "Acceptances"
        Me.btnLBAssignAcceptRank.UseVisualStyleBackColor = true
        '
        'btnLBAssignScore
        '
        Me.btnLBAssignScore.AutoSize = true
        Me.btnLBAssignScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLBAssignScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnLBAssignScore.ForeColor = System.Drawing.Color.Black
        Me.btnLBAssignScore.Location = New System.Drawing.Point(133, 3)
        Me.btnLBAssignScore.Name = "btnLBAssignScore"
        Me.btnLBAssignScore.Size = New System.Drawing.Size(58, 17)
        Me.btnLBAssignScore.TabIndex = 1
        Me.btnLBAssignScore.TabStop = true
        Me.btnLBAssignScore.Text = "Scores"
        Me.btnLBAssignScore.UseVisualStyleBackColor = true
        '
        'btnLBAssignAward
        '
        Me.btnLBAssignAward.AutoSize = true
        Me.btnLBAssignAward.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLBAssignAward.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnLBAssignAward.ForeColor = System.Drawing.Color.Black
        Me.btnLBAssignAward.Location = New System.Drawing.Point(0, 3)
        Me.btnLBAssignAward.Name = "btnLBAssignAward"
        Me.btnLBAssignAward.Size = New System.Drawing.Size(118, 17)
        Me.btnLBAssignAward.TabIndex = 0
        Me.btnLBAssignAward.TabStop = true
        Me.btnLBAssignAward.Text = "Assign ...     Awards"
        Me.btnLBAssignAward.UseVisualStyleBackColor = true
        '
        'tabAll
        '
        Me.tabAll.Controls.Add(Me.TabControl2)
        Me.tabAll.Location = New System.Drawing.Point(4, 22)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAll.Size = New System.Drawing.Size(403, 401)
        Me.tabAll.TabIndex = 0
        Me.tabAll.Text = "All"
        Me.tabAll.UseVisualStyleBackColor = true
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.tabGenGeneral)
        Me.TabControl2.Controls.Add(Me.TabGenStartup)
        Me.TabControl2.Controls.Add(Me.tabGenAdvanced)
        Me.TabControl2.Location = New System.Drawing.Point(0, 5)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(407, 400)
        Me.TabControl2.TabIndex = 0
        '
        'tabGenGeneral
        '
        Me.tabGenGeneral.Controls.Add(Me.grpJudges)
        Me.tabGenGeneral.Controls.Add(Me.grpKeyPad)
        Me.tabGenGeneral.Controls.Add(Me.chkBeepOnError)
        Me.tabGenGeneral.Controls.Add(Me.GroupBox11)
        Me.tabGenGeneral.Controls.Add(Me.Panel1)
        Me.tabGenGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tabGenGeneral.Name = "tabGenGeneral"
        Me.tabGenGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGenGeneral.Size = New System.Drawing.Size(399, 374)
        Me.tabGenGeneral.TabIndex = 0
        Me.tabGenGeneral.Text = "General"
        Me.tabGenGeneral.UseVisualStyleBackColor = true
        '
        'grpJudges
        '
        Me.grpJudges.Controls.Add(Me.txtUnselectedScore)
        Me.grpJudges.Controls.Add(Me.lblUnselectedScore)
        Me.grpJudges.Controls.Add(Me.txtJudgeMaxScore)
        Me.grpJudges.Controls.Add(Me.lblJudgeMaxScore)
        Me.grpJudges.Controls.Add(Me.txtJudgeCount)
        Me.grpJudges.Controls.Add(Me.lblJudgeCount)
        Me.grpJudges.Location = New System.Drawing.Point(7, 194)
        Me.grpJudges.Name = "grpJudges"
        Me.grpJudges.Size = New System.Drawing.Size(379, 69)
        Me.grpJudges.TabIndex = 3
        Me.grpJudges.TabStop = false
        Me.grpJudges.Text = "Judges"
        '
        'txtUnselectedScore
        '
        Me.txtUnselectedScore.Location = New System.Drawing.Point(226, 42)
        Me.txtUnselectedScore.Name = "txtUnselectedScore"
        Me.txtUnselectedScore.Size = New System.Drawing.Size(26, 20)
        Me.txtUnselectedScore.TabIndex = 5
        Me.txtUnselectedScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUnselectedScore
        '
        Me.lblUnselectedScore.AutoSize = true
        Me.lblUnselectedScore.Location = New System.Drawing.Point(89, 45)
        Me.lblUnselectedScore.Name = "lblUnselectedScore"
        Me.lblUnselectedScore.Size = New System.Drawing.Size(131, 13)
        Me.lblUnselectedScore.TabIndex = 4
        Me.lblUnselectedScore.Text = "Score for unjudged entries"
        '
        'txtJudgeMaxScore
        '
        Me.txtJudgeMaxScore.Location = New System.Drawing.Point(335, 16)
        Me.txtJudgeMaxScore.Name = "txtJudgeMaxScore"
        Me.txtJudgeMaxScore.Size = New System.Drawing.Size(26, 20)
        Me.txtJudgeMaxScore.TabIndex = 3
        Me.txtJudgeMaxScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblJudgeMaxScore
        '
        Me.lblJudgeMaxScore.AutoSize = true
        Me.lblJudgeMaxScore.Location = New System.Drawing.Point(226, 19)
        Me.lblJudgeMaxScore.Name = "lblJudgeMaxScore"
        Me.lblJudgeMaxScore.Size = New System.Drawing.Size(103, 13)
        Me.lblJudgeMaxScore.TabIndex = 2
        Me.lblJudgeMaxScore.Text = "Max score per judge"
        '
        'txtJudgeCount
        '
        Me.txtJudgeCount.Location = New System.Drawing.Point(124, 16)
        Me.txtJudgeCount.Name = "txtJudgeCount"
        Me.txtJudgeCount.Size = New System.Drawing.Size(26, 20)
        Me.txtJudgeCount.TabIndex = 1
        Me.txtJudgeCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblJudgeCount
        '
        Me.lblJudgeCount.AutoSize = true
        Me.lblJudgeCount.Location = New System.Drawing.Point(19, 19)
        Me.lblJudgeCount.Name = "lblJudgeCount"
        Me.lblJudgeCount.Size = New System.Drawing.Size(90, 13)
        Me.lblJudgeCount.TabIndex = 0
        Me.lblJudgeCount.Text = "Number of judges"
        '
        'grpKeyPad
        '
        Me.grpKeyPad.Controls.Add(Me.Label11)
        Me.grpKeyPad.Controls.Add(Me.btnWebScoring)
        Me.grpKeyPad.Controls.Add(Me.btnKeypadScoring)
        Me.grpKeyPad.Controls.Add(Me.btnKeyboardScoring)
        Me.grpKeyPad.Controls.Add(Me.pnlUseKeypads)
        Me.grpKeyPad.Location = New System.Drawing.Point(6, 269)
        Me.grpKeyPad.Name = "grpKeyPad"
        Me.grpKeyPad.Size = New System.Drawing.Size(378, 102)
        Me.grpKeyPad.TabIndex = 4
        Me.grpKeyPad.TabStop = false
        Me.grpKeyPad.Text = "Judge using ..."
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Location = New System.Drawing.Point(157, 79)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(121, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "(media with images only)"
        '
        'btnWebScoring
        '
        Me.btnWebScoring.AutoSize = true
        Me.btnWebScoring.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnWebScoring.Location = New System.Drawing.Point(55, 77)
        Me.btnWebScoring.Name = "btnWebScoring"
        Me.btnWebScoring.Size = New System.Drawing.Size(83, 17)
        Me.btnWebScoring.TabIndex = 4
        Me.btnWebScoring.Text = "via the Web"
        Me.btnWebScoring.UseVisualStyleBackColor = true
        '
        'btnKeypadScoring
        '
        Me.btnKeypadScoring.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnKeypadScoring.Location = New System.Drawing.Point(55, 48)
        Me.btnKeypadScoring.Name = "btnKeypadScoring"
        Me.btnKeypadScoring.Size = New System.Drawing.Size(84, 17)
        Me.btnKeypadScoring.TabIndex = 3
        Me.btnKeypadScoring.Text = "Keypads"
        Me.btnKeypadScoring.UseVisualStyleBackColor = true
        '
        'btnKeyboardScoring
        '
        Me.btnKeyboardScoring.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnKeyboardScoring.Checked = true
        Me.btnKeyboardScoring.Location = New System.Drawing.Point(55, 19)
        Me.btnKeyboardScoring.Name = "btnKeyboardScoring"
        Me.btnKeyboardScoring.Size = New System.Drawing.Size(84, 17)
        Me.btnKeyboardScoring.TabIndex = 2
        Me.btnKeyboardScoring.TabStop = true
        Me.btnKeyboardScoring.Text = "Keyboard"
        Me.btnKeyboardScoring.UseVisualStyleBackColor = true
        '
        'pnlUseKeypads
        '
        Me.pnlUseKeypads.Controls.Add(Me.lblKeyPadSet)
        Me.pnlUseKeypads.Controls.Add(Me.cmdKeypadSet)
        Me.pnlUseKeypads.Enabled = false
        Me.pnlUseKeypads.Location = New System.Drawing.Point(177, 45)
        Me.pnlUseKeypads.Name = "pnlUseKeypads"
        Me.pnlUseKeypads.Size = New System.Drawing.Size(164, 24)
        Me.pnlUseKeypads.TabIndex = 1
        '
        'lblKeyPadSet
        '
        Me.lblKeyPadSet.AutoSize = true
        Me.lblKeyPadSet.Location = New System.Drawing.Point(3, 5)
        Me.lblKeyPadSet.Name = "lblKeyPadSet"
        Me.lblKeyPadSet.Size = New System.Drawing.Size(116, 13)
        Me.lblKeyPadSet.TabIndex = 0
        Me.lblKeyPadSet.Text = "Set the keypad options"
        '
        'cmdKeypadSet
        '
        Me.cmdKeypadSet.Location = New System.Drawing.Point(131, 1)
        Me.cmdKeypadSet.Name = "cmdKeypadSet"
        Me.cmdKeypadSet.Size = New System.Drawing.Size(22, 21)
        Me.cmdKeypadSet.TabIndex = 1
        Me.cmdKeypadSet.UseVisualStyleBackColor = true
        '
        'chkBeepOnError
        '
        Me.chkBeepOnError.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBeepOnError.Location = New System.Drawing.Point(6, 8)
        Me.chkBeepOnError.Name = "chkBeepOnError"
        Me.chkBeepOnError.Size = New System.Drawing.Size(196, 25)
        Me.chkBeepOnError.TabIndex = 0
        Me.chkBeepOnError.Text = "Beep on invalid score"
        Me.chkBeepOnError.UseVisualStyleBackColor = true
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.lblScreens)
        Me.GroupBox11.Controls.Add(Me.cmdIdentify)
        Me.GroupBox11.Controls.Add(Me.cboResultsScreen)
        Me.GroupBox11.Controls.Add(Me.cboControlScreen)
        Me.GroupBox11.Controls.Add(Me.Label6)
        Me.GroupBox11.Controls.Add(Me.Label7)
        Me.GroupBox11.Controls.Add(Me.cboImageScreen)
        Me.GroupBox11.Controls.Add(Me.Label8)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 68)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(381, 119)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = false
        Me.GroupBox11.Text = "If you have two screens..."
        '
        'lblScreens
        '
        Me.lblScreens.Location = New System.Drawing.Point(273, 30)
        Me.lblScreens.Name = "lblScreens"
        Me.lblScreens.Size = New System.Drawing.Size(98, 29)
        Me.lblScreens.TabIndex = 2
        Me.lblScreens.Text = "Windows is seeing 1 screen "
        Me.lblScreens.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdIdentify
        '
        Me.cmdIdentify.Location = New System.Drawing.Point(286, 68)
        Me.cmdIdentify.Name = "cmdIdentify"
        Me.cmdIdentify.Size = New System.Drawing.Size(75, 23)
        Me.cmdIdentify.TabIndex = 7
        Me.cmdIdentify.Text = "Identify"
        Me.cmdIdentify.UseVisualStyleBackColor = true
        '
        'cboResultsScreen
        '
        Me.cboResultsScreen.FormattingEnabled = true
        Me.cboResultsScreen.Location = New System.Drawing.Point(164, 81)
        Me.cboResultsScreen.Name = "cboResultsScreen"
        Me.cboResultsScreen.Size = New System.Drawing.Size(94, 21)
        Me.cboResultsScreen.TabIndex = 6
        '
        'cboControlScreen
        '
        Me.cboControlScreen.FormattingEnabled = true
        Me.cboControlScreen.Location = New System.Drawing.Point(164, 54)
        Me.cboControlScreen.Name = "cboControlScreen"
        Me.cboControlScreen.Size = New System.Drawing.Size(94, 21)
        Me.cboControlScreen.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Location = New System.Drawing.Point(20, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(132, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Show on-screen results on"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Location = New System.Drawing.Point(20, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(131, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Show the control panel on"
        '
        'cboImageScreen
        '
        Me.cboImageScreen.FormattingEnabled = true
        Me.cboImageScreen.Location = New System.Drawing.Point(164, 26)
        Me.cboImageScreen.Name = "cboImageScreen"
        Me.cboImageScreen.Size = New System.Drawing.Size(94, 21)
        Me.cboImageScreen.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Location = New System.Drawing.Point(20, 29)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Show the images on"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnTopNByLimit)
        Me.Panel1.Controls.Add(Me.btnTopNbyRank)
        Me.Panel1.Controls.Add(Me.btnTopNbyScore)
        Me.Panel1.Location = New System.Drawing.Point(6, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(381, 22)
        Me.Panel1.TabIndex = 1
        '
        'btnTopNByLimit
        '
        Me.btnTopNByLimit.AutoSize = true
        Me.btnTopNByLimit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTopNByLimit.Location = New System.Drawing.Point(255, 3)
        Me.btnTopNByLimit.Name = "btnTopNByLimit"
        Me.btnTopNByLimit.Size = New System.Drawing.Size(68, 17)
        Me.btnTopNByLimit.TabIndex = 2
        Me.btnTopNByLimit.Text = "or by limit"
        Me.btnTopNByLimit.UseVisualStyleBackColor = true
        '
        'btnTopNbyRank
        '
        Me.btnTopNbyRank.AutoSize = true
        Me.btnTopNbyRank.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTopNbyRank.Location = New System.Drawing.Point(168, 4)
        Me.btnTopNbyRank.Name = "btnTopNbyRank"
        Me.btnTopNbyRank.Size = New System.Drawing.Size(72, 17)
        Me.btnTopNbyRank.TabIndex = 1
        Me.btnTopNbyRank.Text = "or by rank"
        Me.btnTopNbyRank.UseVisualStyleBackColor = true
        '
        'btnTopNbyScore
        '
        Me.btnTopNbyScore.AutoSize = true
        Me.btnTopNbyScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTopNbyScore.Checked = true
        Me.btnTopNbyScore.Location = New System.Drawing.Point(3, 4)
        Me.btnTopNbyScore.Name = "btnTopNbyScore"
        Me.btnTopNbyScore.Size = New System.Drawing.Size(157, 17)
        Me.btnTopNbyScore.TabIndex = 0
        Me.btnTopNbyScore.TabStop = true
        Me.btnTopNbyScore.Text = "Select the ""Top n"" by score"
        Me.btnTopNbyScore.UseVisualStyleBackColor = true
        '
        'TabGenStartup
        '
        Me.TabGenStartup.Controls.Add(Me.cmdSetupImage)
        Me.TabGenStartup.Controls.Add(Me.txtSetupImage)
        Me.TabGenStartup.Controls.Add(Me.lblSetupImage)
        Me.TabGenStartup.Controls.Add(Me.Label3)
        Me.TabGenStartup.Controls.Add(Me.cmdBrowseLogo)
        Me.TabGenStartup.Controls.Add(Me.btnShowNothing)
        Me.TabGenStartup.Controls.Add(Me.Label1)
        Me.TabGenStartup.Controls.Add(Me.btnShowBlack)
        Me.TabGenStartup.Controls.Add(Me.Label2)
        Me.TabGenStartup.Controls.Add(Me.btnShowLogo)
        Me.TabGenStartup.Controls.Add(Me.Label4)
        Me.TabGenStartup.Controls.Add(Me.txtStartUp)
        Me.TabGenStartup.Controls.Add(Me.txtLogo)
        Me.TabGenStartup.Location = New System.Drawing.Point(4, 22)
        Me.TabGenStartup.Name = "TabGenStartup"
        Me.TabGenStartup.Padding = New System.Windows.Forms.Padding(3)
        Me.TabGenStartup.Size = New System.Drawing.Size(399, 374)
        Me.TabGenStartup.TabIndex = 1
        Me.TabGenStartup.Text = "Start-up"
        Me.TabGenStartup.UseVisualStyleBackColor = true
        '
        'cmdSetupImage
        '
        Me.cmdSetupImage.Location = New System.Drawing.Point(332, 269)
        Me.cmdSetupImage.Name = "cmdSetupImage"
        Me.cmdSetupImage.Size = New System.Drawing.Size(61, 23)
        Me.cmdSetupImage.TabIndex = 48
        Me.cmdSetupImage.Text = "Browse"
        Me.cmdSetupImage.UseVisualStyleBackColor = true
        '
        'txtSetupImage
        '
        Me.txtSetupImage.Location = New System.Drawing.Point(17, 271)
        Me.txtSetupImage.Name = "txtSetupImage"
        Me.txtSetupImage.Size = New System.Drawing.Size(309, 20)
        Me.txtSetupImage.TabIndex = 47
        Me.txtSetupImage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSetupImage
        '
        Me.lblSetupImage.AutoSize = true
        Me.lblSetupImage.Location = New System.Drawing.Point(14, 246)
        Me.lblSetupImage.Name = "lblSetupImage"
        Me.lblSetupImage.Size = New System.Drawing.Size(200, 13)
        Me.lblSetupImage.TabIndex = 46
        Me.lblSetupImage.Text = "Optional image file for projector alignment"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(12, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(310, 13)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "Text (which can iinclude &&Club, &&Judge, &&Name and/or &&Today)"
        '
        'cmdBrowseLogo
        '
        Me.cmdBrowseLogo.Location = New System.Drawing.Point(330, 80)
        Me.cmdBrowseLogo.Name = "cmdBrowseLogo"
        Me.cmdBrowseLogo.Size = New System.Drawing.Size(61, 23)
        Me.cmdBrowseLogo.TabIndex = 43
        Me.cmdBrowseLogo.Text = "Browse"
        Me.cmdBrowseLogo.UseVisualStyleBackColor = true
        '
        'btnShowNothing
        '
        Me.btnShowNothing.AutoSize = true
        Me.btnShowNothing.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowNothing.Location = New System.Drawing.Point(238, 56)
        Me.btnShowNothing.Name = "btnShowNothing"
        Me.btnShowNothing.Size = New System.Drawing.Size(72, 17)
        Me.btnShowNothing.TabIndex = 40
        Me.btnShowNothing.TabStop = true
        Me.btnShowNothing.Text = "or nothing"
        Me.btnShowNothing.UseVisualStyleBackColor = true
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(11, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(326, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "If you have two screens, this section controls what will be shown on"
        '
        'btnShowBlack
        '
        Me.btnShowBlack.AutoSize = true
        Me.btnShowBlack.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowBlack.Location = New System.Drawing.Point(123, 56)
        Me.btnShowBlack.Name = "btnShowBlack"
        Me.btnShowBlack.Size = New System.Drawing.Size(107, 17)
        Me.btnShowBlack.TabIndex = 39
        Me.btnShowBlack.TabStop = true
        Me.btnShowBlack.Text = "or a black screen"
        Me.btnShowBlack.UseVisualStyleBackColor = true
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(28, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(286, 13)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "the projector screen when you have selected a competition"
        '
        'btnShowLogo
        '
        Me.btnShowLogo.AutoSize = true
        Me.btnShowLogo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowLogo.Checked = true
        Me.btnShowLogo.Location = New System.Drawing.Point(31, 56)
        Me.btnShowLogo.Name = "btnShowLogo"
        Me.btnShowLogo.Size = New System.Drawing.Size(89, 17)
        Me.btnShowLogo.TabIndex = 38
        Me.btnShowLogo.TabStop = true
        Me.btnShowLogo.Text = "The logo/text"
        Me.btnShowLogo.UseVisualStyleBackColor = true
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(11, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Logo"
        '
        'txtStartUp
        '
        Me.txtStartUp.Location = New System.Drawing.Point(14, 132)
        Me.txtStartUp.Multiline = true
        Me.txtStartUp.Name = "txtStartUp"
        Me.txtStartUp.Size = New System.Drawing.Size(376, 103)
        Me.txtStartUp.TabIndex = 44
        Me.txtStartUp.Text = "&club"
        '
        'txtLogo
        '
        Me.txtLogo.Location = New System.Drawing.Point(44, 82)
        Me.txtLogo.Name = "txtLogo"
        Me.txtLogo.Size = New System.Drawing.Size(280, 20)
        Me.txtLogo.TabIndex = 42
        Me.txtLogo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tabGenAdvanced
        '
        Me.tabGenAdvanced.Controls.Add(Me.cmdTestVoice)
        Me.tabGenAdvanced.Controls.Add(Me.chkAnnounceTitle)
        Me.tabGenAdvanced.Controls.Add(Me.lblSequence)
        Me.tabGenAdvanced.Controls.Add(Me.cmdSetSequence)
        Me.tabGenAdvanced.Controls.Add(Me.chkLBdragDisable)
        Me.tabGenAdvanced.Controls.Add(Me.chkUseGenres)
        Me.tabGenAdvanced.Controls.Add(Me.cmdMarqueeColour)
        Me.tabGenAdvanced.Controls.Add(Me.lblMarqueeColour)
        Me.tabGenAdvanced.Controls.Add(Me.lblCropMarqueeColourLit)
        Me.tabGenAdvanced.Controls.Add(Me.chkByRound)
        Me.tabGenAdvanced.Controls.Add(Me.chkAllowPDICrop)
        Me.tabGenAdvanced.Controls.Add(Me.Label5)
        Me.tabGenAdvanced.Controls.Add(Me.cmdReset)
        Me.tabGenAdvanced.Controls.Add(Me.cmdRecover)
        Me.tabGenAdvanced.Controls.Add(Me.chkRecovery)
        Me.tabGenAdvanced.Controls.Add(Me.cboKeyboard)
        Me.tabGenAdvanced.Controls.Add(Me.lblKeyBoard)
        Me.tabGenAdvanced.Location = New System.Drawing.Point(4, 22)
        Me.tabGenAdvanced.Name = "tabGenAdvanced"
        Me.tabGenAdvanced.Size = New System.Drawing.Size(399, 374)
        Me.tabGenAdvanced.TabIndex = 2
        Me.tabGenAdvanced.Text = "Advanced"
        Me.tabGenAdvanced.UseVisualStyleBackColor = true
        '
        'cmdTestVoice
        '
        Me.cmdTestVoice.Location = New System.Drawing.Point(316, 267)
        Me.cmdTestVoice.Name = "cmdTestVoice"
        Me.cmdTestVoice.Size = New System.Drawing.Size(75, 23)
        Me.cmdTestVoice.TabIndex = 14
        Me.cmdTestVoice.Text = "Test"
        Me.cmdTestVoice.UseVisualStyleBackColor = true
        '
        'chkAnnounceTitle
        '
        Me.chkAnnounceTitle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAnnounceTitle.Location = New System.Drawing.Point(12, 270)
        Me.chkAnnounceTitle.Name = "chkAnnounceTitle"
        Me.chkAnnounceTitle.Size = New System.Drawing.Size(266, 18)
        Me.chkAnnounceTitle.TabIndex = 13
        Me.chkAnnounceTitle.Text = "Announce titles a with synthesised voice"
        Me.chkAnnounceTitle.UseVisualStyleBackColor = true
        '
        'lblSequence
        '
        Me.lblSequence.AutoSize = true
        Me.lblSequence.Location = New System.Drawing.Point(12, 130)
        Me.lblSequence.Name = "lblSequence"
        Me.lblSequence.Size = New System.Drawing.Size(203, 13)
        Me.lblSequence.TabIndex = 7
        Me.lblSequence.Text = "Set the presentation sequence for a class"
        '
        'cmdSetSequence
        '
        Me.cmdSetSequence.Location = New System.Drawing.Point(220, 125)
        Me.cmdSetSequence.Name = "cmdSetSequence"
        Me.cmdSetSequence.Size = New System.Drawing.Size(22, 23)
        Me.cmdSetSequence.TabIndex = 8
        Me.cmdSetSequence.UseVisualStyleBackColor = true
        '
        'chkLBdragDisable
        '
        Me.chkLBdragDisable.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLBdragDisable.Location = New System.Drawing.Point(12, 235)
        Me.chkLBdragDisable.Name = "chkLBdragDisable"
        Me.chkLBdragDisable.Size = New System.Drawing.Size(266, 18)
        Me.chkLBdragDisable.TabIndex = 12
        Me.chkLBdragDisable.Text = "Disable drag/drop for awards etc in the lightbox"
        Me.chkLBdragDisable.UseVisualStyleBackColor = true
        '
        'chkUseGenres
        '
        Me.chkUseGenres.AutoSize = true
        Me.chkUseGenres.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUseGenres.Location = New System.Drawing.Point(196, 199)
        Me.chkUseGenres.Name = "chkUseGenres"
        Me.chkUseGenres.Size = New System.Drawing.Size(82, 17)
        Me.chkUseGenres.TabIndex = 11
        Me.chkUseGenres.Text = "Use Genres"
        Me.chkUseGenres.UseVisualStyleBackColor = true
        '
        'cmdMarqueeColour
        '
        Me.cmdMarqueeColour.Location = New System.Drawing.Point(316, 160)
        Me.cmdMarqueeColour.Name = "cmdMarqueeColour"
        Me.cmdMarqueeColour.Size = New System.Drawing.Size(75, 23)
        Me.cmdMarqueeColour.TabIndex = 10
        Me.cmdMarqueeColour.Text = "Change"
        Me.cmdMarqueeColour.UseVisualStyleBackColor = true
        '
        'lblMarqueeColour
        '
        Me.lblMarqueeColour.AutoSize = true
        Me.lblMarqueeColour.Location = New System.Drawing.Point(266, 165)
        Me.lblMarqueeColour.Name = "lblMarqueeColour"
        Me.lblMarqueeColour.Size = New System.Drawing.Size(36, 13)
        Me.lblMarqueeColour.TabIndex = 9
        Me.lblMarqueeColour.Text = "colour"
        '
        'lblCropMarqueeColourLit
        '
        Me.lblCropMarqueeColourLit.AutoSize = true
        Me.lblCropMarqueeColourLit.Location = New System.Drawing.Point(195, 165)
        Me.lblCropMarqueeColourLit.Name = "lblCropMarqueeColourLit"
        Me.lblCropMarqueeColourLit.Size = New System.Drawing.Size(73, 13)
        Me.lblCropMarqueeColourLit.TabIndex = 8
        Me.lblCropMarqueeColourLit.Text = "Crop marquee"
        '
        'chkByRound
        '
        Me.chkByRound.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkByRound.Location = New System.Drawing.Point(12, 199)
        Me.chkByRound.Name = "chkByRound"
        Me.chkByRound.Size = New System.Drawing.Size(164, 17)
        Me.chkByRound.TabIndex = 7
        Me.chkByRound.Text = "Initial judging by round"
        Me.chkByRound.UseVisualStyleBackColor = true
        '
        'chkAllowPDICrop
        '
        Me.chkAllowPDICrop.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAllowPDICrop.Location = New System.Drawing.Point(12, 164)
        Me.chkAllowPDICrop.Name = "chkAllowPDICrop"
        Me.chkAllowPDICrop.Size = New System.Drawing.Size(164, 17)
        Me.chkAllowPDICrop.TabIndex = 6
        Me.chkAllowPDICrop.Text = "Allow cropping of PDI images"
        Me.chkAllowPDICrop.UseVisualStyleBackColor = true
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Location = New System.Drawing.Point(12, 99)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(141, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Reset scores etc. for a class"
        '
        'cmdReset
        '
        Me.cmdReset.Location = New System.Drawing.Point(220, 94)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(22, 23)
        Me.cmdReset.TabIndex = 5
        Me.cmdReset.UseVisualStyleBackColor = true
        '
        'cmdRecover
        '
        Me.cmdRecover.Location = New System.Drawing.Point(269, 50)
        Me.cmdRecover.Name = "cmdRecover"
        Me.cmdRecover.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecover.TabIndex = 3
        Me.cmdRecover.Text = "Recover"
        Me.cmdRecover.UseVisualStyleBackColor = true
        '
        'chkRecovery
        '
        Me.chkRecovery.AutoSize = true
        Me.chkRecovery.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRecovery.Location = New System.Drawing.Point(9, 56)
        Me.chkRecovery.Name = "chkRecovery"
        Me.chkRecovery.Size = New System.Drawing.Size(211, 17)
        Me.chkRecovery.TabIndex = 2
        Me.chkRecovery.Text = "Save scores after each image is shown"
        Me.chkRecovery.UseVisualStyleBackColor = true
        '
        'cboKeyboard
        '
        Me.cboKeyboard.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboKeyboard.FormattingEnabled = true
        Me.cboKeyboard.Items.AddRange(New Object() {"UK", "US International"})
        Me.cboKeyboard.Location = New System.Drawing.Point(133, 19)
        Me.cboKeyboard.Name = "cboKeyboard"
        Me.cboKeyboard.Size = New System.Drawing.Size(161, 21)
        Me.cboKeyboard.TabIndex = 1
        '
        'lblKeyBoard
        '
        Me.lblKeyBoard.AutoSize = true
        Me.lblKeyBoard.Location = New System.Drawing.Point(12, 22)
        Me.lblKeyBoard.Name = "lblKeyBoard"
        Me.lblKeyBoard.Size = New System.Drawing.Size(52, 13)
        Me.lblKeyBoard.TabIndex = 0
        Me.lblKeyBoard.Text = "Keyboard"
        '
        'tabOptions
        '
        Me.tabOptions.Controls.Add(Me.tabAll)
        Me.tabOptions.Controls.Add(Me.tabPDI)
        Me.tabOptions.Controls.Add(Me.tabPrints)
        Me.tabOptions.Location = New System.Drawing.Point(12, 12)
        Me.tabOptions.Name = "tabOptions"
        Me.tabOptions.SelectedIndex = 0
        Me.tabOptions.Size = New System.Drawing.Size(411, 427)
        Me.tabOptions.TabIndex = 1
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdApply.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdApply.Location = New System.Drawing.Point(348, 445)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 5
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = true
        '
        'btnResetAll
        '
        Me.btnResetAll.Location = New System.Drawing.Point(322, 5)
        Me.btnResetAll.Name = "btnResetAll"
        Me.btnResetAll.Size = New System.Drawing.Size(101, 23)
        Me.btnResetAll.TabIndex = 0
        Me.btnResetAll.Text = "Reset options"
        Me.btnResetAll.UseVisualStyleBackColor = true
        Me.btnResetAll.Visible = false
        '
        'lnkAbout
        '
        Me.lnkAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lnkAbout.AutoSize = true
        Me.lnkAbout.Location = New System.Drawing.Point(90, 452)
        Me.lnkAbout.Name = "lnkAbout"
        Me.lnkAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkAbout.TabIndex = 6
        Me.lnkAbout.TabStop = true
        Me.lnkAbout.Text = "About this page"
        '
        'CheckBox1
        '
        Me.CheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1.Location = New System.Drawing.Point(24, 59)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(290, 16)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Show the compoiste image last"
        Me.CheckBox1.UseVisualStyleBackColor = true
        '
        'CheckBox2
        '
        Me.CheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2.Location = New System.Drawing.Point(24, 36)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(290, 20)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "Show the individual images"
        Me.CheckBox2.UseVisualStyleBackColor = true
        '
        'CheckBox3
        '
        Me.CheckBox3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox3.Location = New System.Drawing.Point(24, 18)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(290, 16)
        Me.CheckBox3.TabIndex = 0
        Me.CheckBox3.Text = "Show the compoiste image first"
        Me.CheckBox3.UseVisualStyleBackColor = true
        '
        'CheckBox4
        '
        Me.CheckBox4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox4.Location = New System.Drawing.Point(24, 18)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(290, 16)
        Me.CheckBox4.TabIndex = 0
        Me.CheckBox4.Text = "Show only the compoiste image"
        Me.CheckBox4.UseVisualStyleBackColor = true
        '
        'frmUpdatePresentationOptions
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(434, 480)
        Me.Controls.Add(Me.lnkAbout)
        Me.Controls.Add(Me.btnResetAll)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.tabOptions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximumSize = New System.Drawing.Size(434, 480)
        Me.MinimumSize = New System.Drawing.Size(434, 480)
        Me.Name = "frmUpdatePresentationOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "-"
        Me.tabPrints.ResumeLayout(false)
        Me.tabSubOptions.ResumeLayout(false)
        Me.tabPrintGeneral.ResumeLayout(false)
        Me.tabPrintGeneral.PerformLayout
        Me.grpPrintPortfolio.ResumeLayout(false)
        Me.GroupBox5.ResumeLayout(false)
        Me.tabPDI.ResumeLayout(false)
        Me.tabPDICtl.ResumeLayout(false)
        Me.tabPDIGeneral.ResumeLayout(false)
        Me.grpPDIPortfolio.ResumeLayout(false)
        Me.pnlPDIBlackIfMissing.ResumeLayout(false)
        Me.pnlPDIBlackIfMissing.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GroupBox9.ResumeLayout(false)
        Me.tabPDIAll.ResumeLayout(false)
        Me.tabPDIAll.PerformLayout
        Me.GroupBox7.ResumeLayout(false)
        Me.GroupBox7.PerformLayout
        Me.pnlAllHideTitle.ResumeLayout(false)
        Me.pnlAllHideTitle.PerformLayout
        Me.GroupBox6.ResumeLayout(false)
        Me.GroupBox4.ResumeLayout(false)
        Me.tabPDITop.ResumeLayout(false)
        Me.grpPDIpfTop.ResumeLayout(false)
        Me.grpTitleLine.ResumeLayout(false)
        Me.grpTitleLine.PerformLayout
        Me.pnlTopHideTitle.ResumeLayout(false)
        Me.pnlTopHideTitle.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox10.ResumeLayout(false)
        Me.tabLightbox.ResumeLayout(false)
        Me.tabLightbox.PerformLayout
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        Me.pnlNotRemoved.ResumeLayout(false)
        Me.pnlNotRemoved.PerformLayout
        Me.pnlAssign.ResumeLayout(false)
        Me.pnlAssign.PerformLayout
        Me.tabAll.ResumeLayout(false)
        Me.TabControl2.ResumeLayout(false)
        Me.tabGenGeneral.ResumeLayout(false)
        Me.grpJudges.ResumeLayout(false)
        Me.grpJudges.PerformLayout
        Me.grpKeyPad.ResumeLayout(false)
        Me.grpKeyPad.PerformLayout
        Me.pnlUseKeypads.ResumeLayout(false)
        Me.pnlUseKeypads.PerformLayout
        Me.GroupBox11.ResumeLayout(false)
        Me.GroupBox11.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.TabGenStartup.ResumeLayout(false)
        Me.TabGenStartup.PerformLayout
        Me.tabGenAdvanced.ResumeLayout(false)
        Me.tabGenAdvanced.PerformLayout
        Me.tabOptions.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateCss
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdateCss))
        Me.lblSelectPage = New System.Windows.Forms.Label()
        Me.cboSelectPage = New System.Windows.Forms.ComboBox()
        Me.wbShow = New System.Windows.Forms.WebBrowser()
        Me.cboEmphasisedFS = New System.Windows.Forms.ComboBox()
        Me.cpEmphasised = New LaMarvin.Windows.Forms.ColorPicker()
        Me.cpSepLines = New LaMarvin.Windows.Forms.ColorPicker()
        Me.lblEmphasised = New System.Windows.Forms.Label()
        Me.lblSepLines = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboHeaderText = New System.Windows.Forms.ComboBox()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.lblHeaderBack = New System.Windows.Forms.Label()
        Me.cpHeaderBack = New LaMarvin.Windows.Forms.ColorPicker()
        Me.cboHeaderTextFS = New System.Windows.Forms.ComboBox()
        Me.cpHeaderText = New LaMarvin.Windows.Forms.ColorPicker()
        Me.lblHeaderText = New System.Windows.Forms.Label()
        Me.cboMainTextFS = New System.Windows.Forms.ComboBox()
        Me.cpMainText = New LaMarvin.Windows.Forms.ColorPicker()
        Me.lblMainText = New System.Windows.Forms.Label()
        Me.lblMainBack = New System.Windows.Forms.Label()
        Me.cpMainBack = New LaMarvin.Windows.Forms.ColorPicker()
        Me.cboMainText = New System.Windows.Forms.ComboBox()
        Me.cboErrorTextFS = New System.Windows.Forms.ComboBox()
        Me.cpErrorText = New LaMarvin.Windows.Forms.ColorPicker()
        Me.lblErrorText = New System.Windows.Forms.Label()
        Me.cboErrorText = New System.Windows.Forms.ComboBox()
        Me.cboEmphasised = New System.Windows.Forms.ComboBox()
        Me.tcPanels = New System.Windows.Forms.TabControl()
        Me.tpHeader = New System.Windows.Forms.TabPage()
        Me.grpHeader = New System.Windows.Forms.GroupBox()
        Me.grpFooter = New System.Windows.Forms.GroupBox()
        Me.cboFooterTextFS = New System.Windows.Forms.ComboBox()
        Me.cboFooterText = New System.Windows.Forms.ComboBox()
        Me.cpFooterText = New LaMarvin.Windows.Forms.ColorPicker()
        Me.cpFooterBack = New LaMarvin.Windows.Forms.ColorPicker()
        Me.lblFooterText = New System.Windows.Forms.Label()
        Me.lblFooterBack = New System.Windows.Forms.Label()
        Me.tpMain = New System.Windows.Forms.TabPage()
        Me.tpNav = New System.Windows.Forms.TabPage()
        Me.cboNavTextFS = New System.Windows.Forms.ComboBox()
        Me.cboNavText = New System.Windows.Forms.ComboBox()
        Me.cpNavText = New LaMarvin.Windows.Forms.ColorPicker()
        Me.cpNavBack = New LaMarvin.Windows.Forms.ColorPicker()
        Me.lblNavText = New System.Windows.Forms.Label()
        Me.lblNavBack = New System.Windows.Forms.Label()
        Me.lnkAbout = New System.Windows.Forms.LinkLabel()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cboDefault = New System.Windows.Forms.ComboBox()
        Me.lblSetDefault = New System.Windows.Forms.Label()
        Me.cmdAddFont = New System.Windows.Forms.Button()
        Me.tcPanels.SuspendLayout()
        Me.tpHeader.SuspendLayout()
        Me.grpHeader.SuspendLayout()
        Me.grpFooter.SuspendLayout()
        Me.tpMain.SuspendLayout()
        Me.tpNav.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSelectPage
        '
        Me.lblSelectPage.AutoSize = True
        Me.lblSelectPage.Location = New System.Drawing.Point(9, 346)
        Me.lblSelectPage.Name = "lblSelectPage"
        Me.lblSelectPage.Size = New System.Drawing.Size(73, 13)
        Me.lblSelectPage.TabIndex = 1
        Me.lblSelectPage.Text = "Select a page"
        '
        'cboSelectPage
        '
        Me.cboSelectPage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelectPage.FormattingEnabled = True
        Me.cboSelectPage.Location = New System.Drawing.Point(84, 343)
        Me.cboSelectPage.Name = "cboSelectPage"
        Me.cboSelectPage.Size = New System.Drawing.Size(106, 21)
        Me.cboSelectPage.Sorted = True
        Me.cboSelectPage.TabIndex = 2
        '
        'wbShow
        '
        Me.wbShow.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wbShow.Location = New System.Drawing.Point(207, 12)
        Me.wbShow.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbShow.Name = "wbShow"
        Me.wbShow.Size = New System.Drawing.Size(1000, 637)
        Me.wbShow.TabIndex = 4
        '
        'cboEmphasisedFS
        '
        Me.cboEmphasisedFS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboEmphasisedFS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmphasisedFS.FormattingEnabled = True
        Me.cboEmphasisedFS.Location = New System.Drawing.Point(91, 181)
        Me.cboEmphasisedFS.Name = "cboEmphasisedFS"
        Me.cboEmphasisedFS.Size = New System.Drawing.Size(41, 21)
        Me.cboEmphasisedFS.TabIndex = 23
        '
        'cpEmphasised
        '
        Me.cpEmphasised.Location = New System.Drawing.Point(138, 180)
        Me.cpEmphasised.Name = "cpEmphasised"
        Me.cpEmphasised.Size = New System.Drawing.Size(35, 23)
        Me.cpEmphasised.TabIndex = 19
        Me.cpEmphasised.TextDisplayed = False
        '
        'cpSepLines
        '
        Me.cpSepLines.Location = New System.Drawing.Point(138, 33)
        Me.cpSepLines.Name = "cpSepLines"
        Me.cpSepLines.Size = New System.Drawing.Size(35, 23)
        Me.cpSepLines.TabIndex = 15
        Me.cpSepLines.TextDisplayed = False
        '
        'lblEmphasised
        '
        Me.lblEmphasised.AutoSize = True
        Me.lblEmphasised.Location = New System.Drawing.Point(9, 184)
        Me.lblEmphasised.Name = "lblEmphasised"
        Me.lblEmphasised.Size = New System.Drawing.Size(84, 13)
        Me.lblEmphasised.TabIndex = 13
        Me.lblEmphasised.Text = "Emphasised text"
        '
        'lblSepLines
        '
        Me.lblSepLines.AutoSize = True
        Me.lblSepLines.Location = New System.Drawing.Point(9, 33)
        Me.lblSepLines.Name = "lblSepLines"
        Me.lblSepLines.Size = New System.Drawing.Size(82, 13)
        Me.lblSepLines.TabIndex = 9
        Me.lblSepLines.Text = "Separation lines"
        '
        'cboHeaderText
        '
        Me.cboHeaderText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboHeaderText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHeaderText.FormattingEnabled = True
        Me.cboHeaderText.Location = New System.Drawing.Point(7, 71)
        Me.cboHeaderText.Name = "cboHeaderText"
        Me.cboHeaderText.Size = New System.Drawing.Size(168, 21)
        Me.cboHeaderText.TabIndex = 3
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdApply.Location = New System.Drawing.Point(119, 626)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 6
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'lblHeaderBack
        '
        Me.lblHeaderBack.AutoSize = True
        Me.lblHeaderBack.Location = New System.Drawing.Point(7, 16)
        Me.lblHeaderBack.Name = "lblHeaderBack"
        Me.lblHeaderBack.Size = New System.Drawing.Size(65, 13)
        Me.lblHeaderBack.TabIndex = 0
        Me.lblHeaderBack.Text = "Background"
        '
        'cpHeaderBack
        '
        Me.cpHeaderBack.Location = New System.Drawing.Point(136, 11)
        Me.cpHeaderBack.Name = "cpHeaderBack"
        Me.cpHeaderBack.Size = New System.Drawing.Size(35, 23)
        Me.cpHeaderBack.TabIndex = 1
        Me.cpHeaderBack.TextDisplayed = False
        '
        'cboHeaderTextFS
        '
        Me.cboHeaderTextFS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboHeaderTextFS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHeaderTextFS.FormattingEnabled = True
        Me.cboHeaderTextFS.Location = New System.Drawing.Point(89, 44)
        Me.cboHeaderTextFS.Name = "cboHeaderTextFS"
        Me.cboHeaderTextFS.Size = New System.Drawing.Size(41, 21)
        Me.cboHeaderTextFS.TabIndex = 1
        '
        'cpHeaderText
        '
        Me.cpHeaderText.Location = New System.Drawing.Point(136, 44)
        Me.cpHeaderText.Name = "cpHeaderText"
        Me.cpHeaderText.Size = New System.Drawing.Size(35, 23)
        Me.cpHeaderText.TabIndex = 2
        Me.cpHeaderText.TextDisplayed = False
        '
        'lblHeaderText
        '
        Me.lblHeaderText.AutoSize = True
        Me.lblHeaderText.Location = New System.Drawing.Point(7, 47)
        Me.lblHeaderText.Name = "lblHeaderText"
        Me.lblHeaderText.Size = New System.Drawing.Size(47, 13)
        Me.lblHeaderText.TabIndex = 0
        Me.lblHeaderText.Text = "Title text"
        '
        'cboMainTextFS
        '
        Me.cboMainTextFS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboMainTextFS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMainTextFS.FormattingEnabled = True
        Me.cboMainTextFS.Location = New System.Drawing.Point(91, 64)
        Me.cboMainTextFS.Name = "cboMainTextFS"
        Me.cboMainTextFS.Size = New System.Drawing.Size(41, 21)
        Me.cboMainTextFS.TabIndex = 18
        '
        'cpMainText
        '
        Me.cpMainText.Location = New System.Drawing.Point(138, 63)
        Me.cpMainText.Name = "cpMainText"
        Me.cpMainText.Size = New System.Drawing.Size(35, 23)
        Me.cpMainText.TabIndex = 19
        Me.cpMainText.TextDisplayed = False
        '
        'lblMainText
        '
        Me.lblMainText.AutoSize = True
        Me.lblMainText.Location = New System.Drawing.Point(9, 67)
        Me.lblMainText.Name = "lblMainText"
        Me.lblMainText.Size = New System.Drawing.Size(28, 13)
        Me.lblMainText.TabIndex = 17
        Me.lblMainText.Text = "Text"
        '
        'lblMainBack
        '
        Me.lblMainBack.AutoSize = True
        Me.lblMainBack.Location = New System.Drawing.Point(9, 9)
        Me.lblMainBack.Name = "lblMainBack"
        Me.lblMainBack.Size = New System.Drawing.Size(65, 13)
        Me.lblMainBack.TabIndex = 12
        Me.lblMainBack.Text = "Background"
        '
        'cpMainBack
        '
        Me.cpMainBack.Location = New System.Drawing.Point(138, 4)
        Me.cpMainBack.Name = "cpMainBack"
        Me.cpMainBack.Size = New System.Drawing.Size(35, 23)
        Me.cpMainBack.TabIndex = 11
        Me.cpMainBack.TextDisplayed = False
        '
        'cboMainText
        '
        Me.cboMainText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboMainText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMainText.FormattingEnabled = True
        Me.cboMainText.Location = New System.Drawing.Point(6, 91)
        Me.cboMainText.Name = "cboMainText"
        Me.cboMainText.Size = New System.Drawing.Size(166, 21)
        Me.cboMainText.TabIndex = 10
        '
        'cboErrorTextFS
        '
        Me.cboErrorTextFS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboErrorTextFS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboErrorTextFS.FormattingEnabled = True
        Me.cboErrorTextFS.Location = New System.Drawing.Point(91, 123)
        Me.cboErrorTextFS.Name = "cboErrorTextFS"
        Me.cboErrorTextFS.Size = New System.Drawing.Size(41, 21)
        Me.cboErrorTextFS.TabIndex = 25
        '
        'cpErrorText
        '
        Me.cpErrorText.Location = New System.Drawing.Point(138, 122)
        Me.cpErrorText.Name = "cpErrorText"
        Me.cpErrorText.Size = New System.Drawing.Size(35, 23)
        Me.cpErrorText.TabIndex = 24
        Me.cpErrorText.TextDisplayed = False
        '
        'lblErrorText
        '
        Me.lblErrorText.AutoSize = True
        Me.lblErrorText.Location = New System.Drawing.Point(9, 126)
        Me.lblErrorText.Name = "lblErrorText"
        Me.lblErrorText.Size = New System.Drawing.Size(49, 13)
        Me.lblErrorText.TabIndex = 23
        Me.lblErrorText.Text = "Error text"
        '
        'cboErrorText
        '
        Me.cboErrorText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboErrorText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboErrorText.FormattingEnabled = True
        Me.cboErrorText.Location = New System.Drawing.Point(5, 150)
        Me.cboErrorText.Name = "cboErrorText"
        Me.cboErrorText.Size = New System.Drawing.Size(166, 21)
        Me.cboErrorText.TabIndex = 26
        '
        'cboEmphasised
        '
        Me.cboEmphasised.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboEmphasised.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmphasised.FormattingEnabled = True
        Me.cboEmphasised.Location = New System.Drawing.Point(5, 208)
        Me.cboEmphasised.Name = "cboEmphasised"
        Me.cboEmphasised.Size = New System.Drawing.Size(166, 21)
        Me.cboEmphasised.TabIndex = 27
        '
        'tcPanels
        '
        Me.tcPanels.Controls.Add(Me.tpHeader)
        Me.tcPanels.Controls.Add(Me.tpMain)
        Me.tcPanels.Controls.Add(Me.tpNav)
        Me.tcPanels.Location = New System.Drawing.Point(8, 59)
        Me.tcPanels.Name = "tcPanels"
        Me.tcPanels.SelectedIndex = 0
        Me.tcPanels.Size = New System.Drawing.Size(186, 262)
        Me.tcPanels.TabIndex = 0
        '
        'tpHeader
        '
        Me.tpHeader.Controls.Add(Me.grpHeader)
        Me.tpHeader.Controls.Add(Me.grpFooter)
        Me.tpHeader.Location = New System.Drawing.Point(4, 22)
        Me.tpHeader.Name = "tpHeader"
        Me.tpHeader.Padding = New System.Windows.Forms.Padding(3)
        Me.tpHeader.Size = New System.Drawing.Size(178, 236)
        Me.tpHeader.TabIndex = 1
        Me.tpHeader.Text = "Head/Foot"
        Me.tpHeader.UseVisualStyleBackColor = True
        '
        'grpHeader
        '
        Me.grpHeader.Controls.Add(Me.cboHeaderTextFS)
        Me.grpHeader.Controls.Add(Me.cpHeaderBack)
        Me.grpHeader.Controls.Add(Me.cboHeaderText)
        Me.grpHeader.Controls.Add(Me.lblHeaderBack)
        Me.grpHeader.Controls.Add(Me.cpHeaderText)
        Me.grpHeader.Controls.Add(Me.lblHeaderText)
        Me.grpHeader.Location = New System.Drawing.Point(0, 3)
        Me.grpHeader.Name = "grpHeader"
        Me.grpHeader.Size = New System.Drawing.Size(178, 105)
        Me.grpHeader.TabIndex = 0
        Me.grpHeader.TabStop = False
        Me.grpHeader.Text = "Header"
        '
        'grpFooter
        '
        Me.grpFooter.Controls.Add(Me.cboFooterTextFS)
        Me.grpFooter.Controls.Add(Me.cboFooterText)
        Me.grpFooter.Controls.Add(Me.cpFooterText)
        Me.grpFooter.Controls.Add(Me.cpFooterBack)
        Me.grpFooter.Controls.Add(Me.lblFooterText)
        Me.grpFooter.Controls.Add(Me.lblFooterBack)
        Me.grpFooter.Location = New System.Drawing.Point(0, 108)
        Me.grpFooter.Name = "grpFooter"
        Me.grpFooter.Size = New System.Drawing.Size(178, 100)
        Me.grpFooter.TabIndex = 0
        Me.grpFooter.TabStop = False
        Me.grpFooter.Text = "Footer"
        '
        'cboFooterTextFS
        '
        Me.cboFooterTextFS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFooterTextFS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFooterTextFS.FormattingEnabled = True
        Me.cboFooterTextFS.Location = New System.Drawing.Point(86, 44)
        Me.cboFooterTextFS.Name = "cboFooterTextFS"
        Me.cboFooterTextFS.Size = New System.Drawing.Size(41, 21)
        Me.cboFooterTextFS.TabIndex = 3
        '
        'cboFooterText
        '
        Me.cboFooterText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFooterText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFooterText.FormattingEnabled = True
        Me.cboFooterText.Location = New System.Drawing.Point(7, 73)
        Me.cboFooterText.Name = "cboFooterText"
        Me.cboFooterText.Size = New System.Drawing.Size(168, 21)
        Me.cboFooterText.TabIndex = 5
        '
        'cpFooterText
        '
        Me.cpFooterText.Location = New System.Drawing.Point(136, 43)
        Me.cpFooterText.Name = "cpFooterText"
        Me.cpFooterText.Size = New System.Drawing.Size(35, 23)
        Me.cpFooterText.TabIndex = 4
        Me.cpFooterText.TextDisplayed = False
        '
        'cpFooterBack
        '
        Me.cpFooterBack.Location = New System.Drawing.Point(136, 12)
        Me.cpFooterBack.Name = "cpFooterBack"
        Me.cpFooterBack.Size = New System.Drawing.Size(35, 23)
        Me.cpFooterBack.TabIndex = 1
        Me.cpFooterBack.TextDisplayed = False
        '
        'lblFooterText
        '
        Me.lblFooterText.AutoSize = True
        Me.lblFooterText.Location = New System.Drawing.Point(7, 47)
        Me.lblFooterText.Name = "lblFooterText"
        Me.lblFooterText.Size = New System.Drawing.Size(57, 13)
        Me.lblFooterText.TabIndex = 2
        Me.lblFooterText.Text = "Footer text"
        '
        'lblFooterBack
        '
        Me.lblFooterBack.AutoSize = True
        Me.lblFooterBack.Location = New System.Drawing.Point(7, 17)
        Me.lblFooterBack.Name = "lblFooterBack"
        Me.lblFooterBack.Size = New System.Drawing.Size(65, 13)
        Me.lblFooterBack.TabIndex = 0
        Me.lblFooterBack.Text = "Background"
        '
        'tpMain
        '
        Me.tpMain.Controls.Add(Me.cboEmphasised)
        Me.tpMain.Controls.Add(Me.cboEmphasisedFS)
        Me.tpMain.Controls.Add(Me.cboErrorText)
        Me.tpMain.Controls.Add(Me.cpSepLines)
        Me.tpMain.Controls.Add(Me.lblSepLines)
        Me.tpMain.Controls.Add(Me.cboErrorTextFS)
        Me.tpMain.Controls.Add(Me.cboMainText)
        Me.tpMain.Controls.Add(Me.cpErrorText)
        Me.tpMain.Controls.Add(Me.lblEmphasised)
        Me.tpMain.Controls.Add(Me.lblErrorText)
        Me.tpMain.Controls.Add(Me.cpMainBack)
        Me.tpMain.Controls.Add(Me.cboMainTextFS)
        Me.tpMain.Controls.Add(Me.lblMainBack)
        Me.tpMain.Controls.Add(Me.cpEmphasised)
        Me.tpMain.Controls.Add(Me.lblMainText)
        Me.tpMain.Controls.Add(Me.cpMainText)
        Me.tpMain.Location = New System.Drawing.Point(4, 22)
        Me.tpMain.Name = "tpMain"
        Me.tpMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMain.Size = New System.Drawing.Size(178, 236)
        Me.tpMain.TabIndex = 2
        Me.tpMain.Text = "Main"
        Me.tpMain.UseVisualStyleBackColor = True
        '
        'tpNav
        '
        Me.tpNav.Controls.Add(Me.cboNavTextFS)
        Me.tpNav.Controls.Add(Me.cboNavText)
        Me.tpNav.Controls.Add(Me.cpNavText)
        Me.tpNav.Controls.Add(Me.cpNavBack)
        Me.tpNav.Controls.Add(Me.lblNavText)
        Me.tpNav.Controls.Add(Me.lblNavBack)
        Me.tpNav.Location = New System.Drawing.Point(4, 22)
        Me.tpNav.Name = "tpNav"
        Me.tpNav.Padding = New System.Windows.Forms.Padding(3)
        Me.tpNav.Size = New System.Drawing.Size(178, 236)
        Me.tpNav.TabIndex = 3
        Me.tpNav.Text = "Navigation"
        Me.tpNav.UseVisualStyleBackColor = True
        '
        'cboNavTextFS
        '
        Me.cboNavTextFS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboNavTextFS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNavTextFS.FormattingEnabled = True
        Me.cboNavTextFS.Location = New System.Drawing.Point(91, 41)
        Me.cboNavTextFS.Name = "cboNavTextFS"
        Me.cboNavTextFS.Size = New System.Drawing.Size(41, 21)
        Me.cboNavTextFS.TabIndex = 24
        '
        'cboNavText
        '
        Me.cboNavText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboNavText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNavText.FormattingEnabled = True
        Me.cboNavText.Location = New System.Drawing.Point(4, 70)
        Me.cboNavText.Name = "cboNavText"
        Me.cboNavText.Size = New System.Drawing.Size(168, 21)
        Me.cboNavText.TabIndex = 20
        '
        'cpNavText
        '
        Me.cpNavText.Location = New System.Drawing.Point(138, 39)
        Me.cpNavText.Name = "cpNavText"
        Me.cpNavText.Size = New System.Drawing.Size(35, 23)
        Me.cpNavText.TabIndex = 25
        Me.cpNavText.TextDisplayed = False
        '
        'cpNavBack
        '
        Me.cpNavBack.Location = New System.Drawing.Point(138, 4)
        Me.cpNavBack.Name = "cpNavBack"
        Me.cpNavBack.Size = New System.Drawing.Size(35, 23)
        Me.cpNavBack.TabIndex = 21
        Me.cpNavBack.TextDisplayed = False
        '
        'lblNavText
        '
        Me.lblNavText.AutoSize = True
        Me.lblNavText.Location = New System.Drawing.Point(9, 44)
        Me.lblNavText.Name = "lblNavText"
        Me.lblNavText.Size = New System.Drawing.Size(78, 13)
        Me.lblNavText.TabIndex = 23
        Me.lblNavText.Text = "Navigation text"
        '
        'lblNavBack
        '
        Me.lblNavBack.AutoSize = True
        Me.lblNavBack.Location = New System.Drawing.Point(9, 9)
        Me.lblNavBack.Name = "lblNavBack"
        Me.lblNavBack.Size = New System.Drawing.Size(65, 13)
        Me.lblNavBack.TabIndex = 22
        Me.lblNavBack.Text = "Background"
        '
        'lnkAbout
        '
        Me.lnkAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAbout.AutoSize = True
        Me.lnkAbout.Location = New System.Drawing.Point(5, 594)
        Me.lnkAbout.Name = "lnkAbout"
        Me.lnkAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkAbout.TabIndex = 4
        Me.lnkAbout.TabStop = True
        Me.lnkAbout.Text = "About this page"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(8, 626)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cboDefault
        '
        Me.cboDefault.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefault.FormattingEnabled = True
        Me.cboDefault.Location = New System.Drawing.Point(82, 20)
        Me.cboDefault.Name = "cboDefault"
        Me.cboDefault.Size = New System.Drawing.Size(106, 21)
        Me.cboDefault.TabIndex = 1
        '
        'lblSetDefault
        '
        Me.lblSetDefault.AutoSize = True
        Me.lblSetDefault.Location = New System.Drawing.Point(9, 23)
        Me.lblSetDefault.Name = "lblSetDefault"
        Me.lblSetDefault.Size = New System.Drawing.Size(67, 13)
        Me.lblSetDefault.TabIndex = 0
        Me.lblSetDefault.Text = "Set a default"
        '
        'cmdAddFont
        '
        Me.cmdAddFont.Location = New System.Drawing.Point(52, 395)
        Me.cmdAddFont.Name = "cmdAddFont"
        Me.cmdAddFont.Size = New System.Drawing.Size(101, 23)
        Me.cmdAddFont.TabIndex = 3
        Me.cmdAddFont.Text = "Additional fonts"
        Me.cmdAddFont.UseVisualStyleBackColor = True
        '
        'frmUpdateCss
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(1210, 661)
        Me.Controls.Add(Me.cmdAddFont)
        Me.Controls.Add(Me.cboDefault)
        Me.Controls.Add(Me.cboSelectPage)
        Me.Controls.Add(Me.lblSetDefault)
        Me.Controls.Add(Me.lblSelectPage)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lnkAbout)
        Me.Controls.Add(Me.tcPanels)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.wbShow)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUpdateCss"
        Me.Text = "PCS_WebFormDesign"
        Me.tcPanels.ResumeLayout(False)
        Me.tpHeader.ResumeLayout(False)
        Me.grpHeader.ResumeLayout(False)
        Me.grpHeader.PerformLayout()
        Me.grpFooter.ResumeLayout(False)
        Me.grpFooter.PerformLayout()
        Me.tpMain.ResumeLayout(False)
        Me.tpMain.PerformLayout()
        Me.tpNav.ResumeLayout(False)
        Me.tpNav.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSelectPage As System.Windows.Forms.Label
    Friend WithEvents cboSelectPage As System.Windows.Forms.ComboBox
    Friend WithEvents wbShow As System.Windows.Forms.WebBrowser
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblSepLines As System.Windows.Forms.Label
    Friend WithEvents cpEmphasised As LaMarvin.Windows.Forms.ColorPicker
    Friend WithEvents cpSepLines As LaMarvin.Windows.Forms.ColorPicker
    Friend WithEvents lblEmphasised As System.Windows.Forms.Label
    Friend WithEvents cboHeaderText As System.Windows.Forms.ComboBox
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cboEmphasisedFS As System.Windows.Forms.ComboBox
    Friend WithEvents cboHeaderTextFS As System.Windows.Forms.ComboBox
    Friend WithEvents cpHeaderText As LaMarvin.Windows.Forms.ColorPicker
    Friend WithEvents lblHeaderText As System.Windows.Forms.Label
    Friend WithEvents lblHeaderBack As System.Windows.Forms.Label
    Friend WithEvents cpHeaderBack As LaMarvin.Windows.Forms.ColorPicker
    Friend WithEvents cboMainTextFS As System.Windows.Forms.ComboBox
    Friend WithEvents cpMainText As LaMarvin.Windows.Forms.ColorPicker
    Friend WithEvents lblMainText As System.Windows.Forms.Label
    Friend WithEvents lblMainBack As System.Windows.Forms.Label
    Friend WithEvents cpMainBack As LaMarvin.Windows.Forms.ColorPicker
    Friend WithEvents cboMainText As System.Windows.Forms.ComboBox
    Friend WithEvents cboEmphasised As System.Windows.Forms.ComboBox
    Friend WithEvents cboErrorText As System.Windows.Forms.ComboBox
    Friend WithEvents cboErrorTextFS As System.Windows.Forms.ComboBox
    Friend WithEvents cpErrorText As LaMarvin.Windows.Forms.ColorPicker
    Friend WithEvents lblErrorText As System.Windows.Forms.Label
    Friend WithEvents tcPanels As System.Windows.Forms.TabControl
    Friend WithEvents tpHeader As System.Windows.Forms.TabPage
    Friend WithEvents tpMain As System.Windows.Forms.TabPage
    Friend WithEvents tpNav As System.Windows.Forms.TabPage
    Friend WithEvents cboNavTextFS As System.Windows.Forms.ComboBox
    Friend WithEvents cboNavText As System.Windows.Forms.ComboBox
    Friend WithEvents cpNavText As LaMarvin.Windows.Forms.ColorPicker
    Friend WithEvents cpNavBack As LaMarvin.Windows.Forms.ColorPicker
    Friend WithEvents lblNavText As System.Windows.Forms.Label
    Friend WithEvents lblNavBack As System.Windows.Forms.Label
    Friend WithEvents lnkAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents grpHeader As System.Windows.Forms.GroupBox
    Friend WithEvents grpFooter As System.Windows.Forms.GroupBox
    Friend WithEvents cboFooterTextFS As System.Windows.Forms.ComboBox
    Friend WithEvents cboFooterText As System.Windows.Forms.ComboBox
    Friend WithEvents cpFooterText As LaMarvin.Windows.Forms.ColorPicker
    Friend WithEvents cpFooterBack As LaMarvin.Windows.Forms.ColorPicker
    Friend WithEvents lblFooterText As System.Windows.Forms.Label
    Friend WithEvents lblFooterBack As System.Windows.Forms.Label
    Friend WithEvents cboDefault As System.Windows.Forms.ComboBox
    Friend WithEvents lblSetDefault As System.Windows.Forms.Label
    Friend WithEvents cmdAddFont As System.Windows.Forms.Button

End Class

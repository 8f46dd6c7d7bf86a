<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportImages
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
    Me.chkExportByClass = New System.Windows.Forms.CheckBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.txtImgW = New System.Windows.Forms.TextBox()
    Me.txtImgH = New System.Windows.Forms.TextBox()
    Me.txtMaxImages = New System.Windows.Forms.TextBox()
    Me.lblFontLit = New System.Windows.Forms.Label()
    Me.cboFont = New System.Windows.Forms.ComboBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.cboFontSize = New System.Windows.Forms.ComboBox()
    Me.chkBold = New System.Windows.Forms.CheckBox()
    Me.chkTitle = New System.Windows.Forms.CheckBox()
    Me.chkClass = New System.Windows.Forms.CheckBox()
    Me.chkAward = New System.Windows.Forms.CheckBox()
    Me.chkCopyright = New System.Windows.Forms.CheckBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.cmdCancel = New System.Windows.Forms.Button()
    Me.cmdCreate = New System.Windows.Forms.Button()
    Me.cpBackground = New LaMarvin.Windows.Forms.ColorPicker()
    Me.cpText = New LaMarvin.Windows.Forms.ColorPicker()
    Me.cpKeyLine = New LaMarvin.Windows.Forms.ColorPicker()
    Me.cmdTest = New System.Windows.Forms.Button()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.chkSortCountry = New System.Windows.Forms.CheckBox()
    Me.btnAwardsLast = New System.Windows.Forms.RadioButton()
    Me.btnAwardsFirst = New System.Windows.Forms.RadioButton()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.btnAwardsCombined = New System.Windows.Forms.RadioButton()
    Me.pnlPortrait = New System.Windows.Forms.Panel()
    Me.btnPortraitB = New System.Windows.Forms.RadioButton()
    Me.btnPortraitT = New System.Windows.Forms.RadioButton()
    Me.btnPortraitR = New System.Windows.Forms.RadioButton()
    Me.btnPortraitL = New System.Windows.Forms.RadioButton()
    Me.pgrBar = New System.Windows.Forms.ProgressBar()
    Me.pnlLandscape = New System.Windows.Forms.Panel()
    Me.btnLandscapeB = New System.Windows.Forms.RadioButton()
    Me.btnLandscapeT = New System.Windows.Forms.RadioButton()
    Me.lnkAbout = New System.Windows.Forms.LinkLabel()
    Me.chkCrossFade = New System.Windows.Forms.CheckBox()
    Me.chkCountry = New System.Windows.Forms.CheckBox()
    Me.chkName = New System.Windows.Forms.CheckBox()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.chkScore = New System.Windows.Forms.CheckBox()
    Me.chkGroup = New System.Windows.Forms.CheckBox()
    Me.Panel1.SuspendLayout()
    Me.pnlPortrait.SuspendLayout()
    Me.pnlLandscape.SuspendLayout()
    Me.SuspendLayout()
    '
    'chkExportByClass
    '
    Me.chkExportByClass.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkExportByClass.Location = New System.Drawing.Point(12, 12)
    Me.chkExportByClass.Name = "chkExportByClass"
    Me.chkExportByClass.Size = New System.Drawing.Size(225, 24)
    Me.chkExportByClass.TabIndex = 0
    Me.chkExportByClass.Text = "Export each class in a separate folder"
    Me.chkExportByClass.UseVisualStyleBackColor = True
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(13, 43)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(249, 13)
    Me.Label1.TabIndex = 3
    Me.Label1.Text = "Size of the images:                   px  by                   px"
    '
    'txtImgW
    '
    Me.txtImgW.Location = New System.Drawing.Point(113, 40)
    Me.txtImgW.Name = "txtImgW"
    Me.txtImgW.Size = New System.Drawing.Size(37, 20)
    Me.txtImgW.TabIndex = 4
    Me.txtImgW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txtImgH
    '
    Me.txtImgH.Location = New System.Drawing.Point(200, 40)
    Me.txtImgH.Name = "txtImgH"
    Me.txtImgH.Size = New System.Drawing.Size(37, 20)
    Me.txtImgH.TabIndex = 5
    Me.txtImgH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txtMaxImages
    '
    Me.txtMaxImages.Location = New System.Drawing.Point(401, 14)
    Me.txtMaxImages.Name = "txtMaxImages"
    Me.txtMaxImages.Size = New System.Drawing.Size(37, 20)
    Me.txtMaxImages.TabIndex = 2
    Me.txtMaxImages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'lblFontLit
    '
    Me.lblFontLit.AutoSize = True
    Me.lblFontLit.Location = New System.Drawing.Point(13, 76)
    Me.lblFontLit.Name = "lblFontLit"
    Me.lblFontLit.Size = New System.Drawing.Size(67, 13)
    Me.lblFontLit.TabIndex = 6
    Me.lblFontLit.Text = "Font for titles"
    '
    'cboFont
    '
    Me.cboFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboFont.FormattingEnabled = True
    Me.cboFont.Location = New System.Drawing.Point(86, 73)
    Me.cboFont.Name = "cboFont"
    Me.cboFont.Size = New System.Drawing.Size(259, 21)
    Me.cboFont.TabIndex = 7
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(351, 76)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(27, 13)
    Me.Label3.TabIndex = 8
    Me.Label3.Text = "Size"
    '
    'cboFontSize
    '
    Me.cboFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboFontSize.FormattingEnabled = True
    Me.cboFontSize.Location = New System.Drawing.Point(384, 73)
    Me.cboFontSize.Name = "cboFontSize"
    Me.cboFontSize.Size = New System.Drawing.Size(41, 21)
    Me.cboFontSize.TabIndex = 9
    '
    'chkBold
    '
    Me.chkBold.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkBold.Location = New System.Drawing.Point(435, 71)
    Me.chkBold.Name = "chkBold"
    Me.chkBold.Size = New System.Drawing.Size(49, 24)
    Me.chkBold.TabIndex = 10
    Me.chkBold.Text = "Bold"
    Me.chkBold.UseVisualStyleBackColor = True
    '
    'chkTitle
    '
    Me.chkTitle.AutoSize = True
    Me.chkTitle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkTitle.Location = New System.Drawing.Point(174, 102)
    Me.chkTitle.Name = "chkTitle"
    Me.chkTitle.Size = New System.Drawing.Size(73, 17)
    Me.chkTitle.TabIndex = 13
    Me.chkTitle.Text = "image title"
    Me.chkTitle.UseVisualStyleBackColor = True
    '
    'chkClass
    '
    Me.chkClass.AutoSize = True
    Me.chkClass.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkClass.Location = New System.Drawing.Point(268, 102)
    Me.chkClass.Name = "chkClass"
    Me.chkClass.Size = New System.Drawing.Size(50, 17)
    Me.chkClass.TabIndex = 14
    Me.chkClass.Text = "class"
    Me.chkClass.UseVisualStyleBackColor = True
    '
    'chkAward
    '
    Me.chkAward.AutoSize = True
    Me.chkAward.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkAward.Location = New System.Drawing.Point(138, 119)
    Me.chkAward.Name = "chkAward"
    Me.chkAward.Size = New System.Drawing.Size(55, 17)
    Me.chkAward.TabIndex = 16
    Me.chkAward.Text = "award"
    Me.chkAward.UseVisualStyleBackColor = True
    '
    'chkCopyright
    '
    Me.chkCopyright.AutoSize = True
    Me.chkCopyright.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkCopyright.Location = New System.Drawing.Point(219, 119)
    Me.chkCopyright.Name = "chkCopyright"
    Me.chkCopyright.Size = New System.Drawing.Size(69, 17)
    Me.chkCopyright.TabIndex = 18
    Me.chkCopyright.Text = "copyright"
    Me.chkCopyright.UseVisualStyleBackColor = True
    '
    'Label4
    '
    Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(24, 262)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(91, 13)
    Me.Label4.TabIndex = 23
    Me.Label4.Text = "Backgrond colour"
    '
    'Label5
    '
    Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(200, 262)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(60, 13)
    Me.Label5.TabIndex = 25
    Me.Label5.Text = "Text colour"
    '
    'Label6
    '
    Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Label6.AutoSize = True
    Me.Label6.Location = New System.Drawing.Point(352, 262)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(73, 13)
    Me.Label6.TabIndex = 27
    Me.Label6.Text = "Keyline colour"
    '
    'cmdCancel
    '
    Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCancel.Location = New System.Drawing.Point(11, 316)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
    Me.cmdCancel.TabIndex = 30
    Me.cmdCancel.Text = "Cancel"
    Me.cmdCancel.UseVisualStyleBackColor = True
    '
    'cmdCreate
    '
    Me.cmdCreate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdCreate.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCreate.Location = New System.Drawing.Point(409, 316)
    Me.cmdCreate.Name = "cmdCreate"
    Me.cmdCreate.Size = New System.Drawing.Size(75, 23)
    Me.cmdCreate.TabIndex = 33
    Me.cmdCreate.Text = "Create"
    Me.cmdCreate.UseVisualStyleBackColor = True
    '
    'cpBackground
    '
    Me.cpBackground.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.cpBackground.Location = New System.Drawing.Point(121, 258)
    Me.cpBackground.Name = "cpBackground"
    Me.cpBackground.Size = New System.Drawing.Size(49, 23)
    Me.cpBackground.TabIndex = 24
    Me.cpBackground.TextDisplayed = False
    '
    'cpText
    '
    Me.cpText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.cpText.Location = New System.Drawing.Point(266, 258)
    Me.cpText.Name = "cpText"
    Me.cpText.Size = New System.Drawing.Size(49, 23)
    Me.cpText.TabIndex = 26
    Me.cpText.TextDisplayed = False
    '
    'cpKeyLine
    '
    Me.cpKeyLine.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.cpKeyLine.Location = New System.Drawing.Point(431, 258)
    Me.cpKeyLine.Name = "cpKeyLine"
    Me.cpKeyLine.Size = New System.Drawing.Size(49, 23)
    Me.cpKeyLine.TabIndex = 28
    Me.cpKeyLine.TextDisplayed = False
    '
    'cmdTest
    '
    Me.cmdTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdTest.Location = New System.Drawing.Point(301, 316)
    Me.cmdTest.Name = "cmdTest"
    Me.cmdTest.Size = New System.Drawing.Size(75, 23)
    Me.cmdTest.TabIndex = 32
    Me.cmdTest.Text = "Test"
    Me.cmdTest.UseVisualStyleBackColor = True
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Location = New System.Drawing.Point(249, 17)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(146, 13)
    Me.Label7.TabIndex = 1
    Me.Label7.Text = "Limit images to a maximum of "
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.chkSortCountry)
    Me.Panel1.Controls.Add(Me.btnAwardsLast)
    Me.Panel1.Controls.Add(Me.btnAwardsFirst)
    Me.Panel1.Controls.Add(Me.Label2)
    Me.Panel1.Controls.Add(Me.btnAwardsCombined)
    Me.Panel1.Location = New System.Drawing.Point(11, 136)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(444, 35)
    Me.Panel1.TabIndex = 19
    '
    'chkSortCountry
    '
    Me.chkSortCountry.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkSortCountry.Location = New System.Drawing.Point(353, 6)
    Me.chkSortCountry.Name = "chkSortCountry"
    Me.chkSortCountry.Size = New System.Drawing.Size(85, 24)
    Me.chkSortCountry.TabIndex = 4
    Me.chkSortCountry.Text = "by country"
    Me.chkSortCountry.UseVisualStyleBackColor = True
    '
    'btnAwardsLast
    '
    Me.btnAwardsLast.AutoSize = True
    Me.btnAwardsLast.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnAwardsLast.Location = New System.Drawing.Point(263, 9)
    Me.btnAwardsLast.Name = "btnAwardsLast"
    Me.btnAwardsLast.Size = New System.Drawing.Size(79, 17)
    Me.btnAwardsLast.TabIndex = 3
    Me.btnAwardsLast.Text = "Awards last"
    Me.btnAwardsLast.UseVisualStyleBackColor = True
    '
    'btnAwardsFirst
    '
    Me.btnAwardsFirst.AutoSize = True
    Me.btnAwardsFirst.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnAwardsFirst.Location = New System.Drawing.Point(163, 9)
    Me.btnAwardsFirst.Name = "btnAwardsFirst"
    Me.btnAwardsFirst.Size = New System.Drawing.Size(79, 17)
    Me.btnAwardsFirst.TabIndex = 2
    Me.btnAwardsFirst.Text = "Awards first"
    Me.btnAwardsFirst.UseVisualStyleBackColor = True
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(4, 11)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(59, 13)
    Me.Label2.TabIndex = 0
    Me.Label2.Text = "Sequence:"
    '
    'btnAwardsCombined
    '
    Me.btnAwardsCombined.AutoSize = True
    Me.btnAwardsCombined.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnAwardsCombined.Checked = True
    Me.btnAwardsCombined.Location = New System.Drawing.Point(69, 9)
    Me.btnAwardsCombined.Name = "btnAwardsCombined"
    Me.btnAwardsCombined.Size = New System.Drawing.Size(72, 17)
    Me.btnAwardsCombined.TabIndex = 1
    Me.btnAwardsCombined.TabStop = True
    Me.btnAwardsCombined.Text = "Combined"
    Me.btnAwardsCombined.UseVisualStyleBackColor = True
    '
    'pnlPortrait
    '
    Me.pnlPortrait.Controls.Add(Me.btnPortraitB)
    Me.pnlPortrait.Controls.Add(Me.btnPortraitT)
    Me.pnlPortrait.Controls.Add(Me.btnPortraitR)
    Me.pnlPortrait.Controls.Add(Me.btnPortraitL)
    Me.pnlPortrait.Location = New System.Drawing.Point(11, 171)
    Me.pnlPortrait.Name = "pnlPortrait"
    Me.pnlPortrait.Size = New System.Drawing.Size(443, 32)
    Me.pnlPortrait.TabIndex = 20
    '
    'btnPortraitB
    '
    Me.btnPortraitB.AutoSize = True
    Me.btnPortraitB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnPortraitB.Location = New System.Drawing.Point(326, 6)
    Me.btnPortraitB.Name = "btnPortraitB"
    Me.btnPortraitB.Size = New System.Drawing.Size(58, 17)
    Me.btnPortraitB.TabIndex = 3
    Me.btnPortraitB.Text = "Bottom"
    Me.btnPortraitB.UseVisualStyleBackColor = True
    '
    'btnPortraitT
    '
    Me.btnPortraitT.AutoSize = True
    Me.btnPortraitT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnPortraitT.Location = New System.Drawing.Point(263, 6)
    Me.btnPortraitT.Name = "btnPortraitT"
    Me.btnPortraitT.Size = New System.Drawing.Size(44, 17)
    Me.btnPortraitT.TabIndex = 2
    Me.btnPortraitT.Text = "Top"
    Me.btnPortraitT.UseVisualStyleBackColor = True
    '
    'btnPortraitR
    '
    Me.btnPortraitR.AutoSize = True
    Me.btnPortraitR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnPortraitR.Location = New System.Drawing.Point(199, 6)
    Me.btnPortraitR.Name = "btnPortraitR"
    Me.btnPortraitR.Size = New System.Drawing.Size(50, 17)
    Me.btnPortraitR.TabIndex = 1
    Me.btnPortraitR.Text = "Right"
    Me.btnPortraitR.UseVisualStyleBackColor = True
    '
    'btnPortraitL
    '
    Me.btnPortraitL.AutoSize = True
    Me.btnPortraitL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnPortraitL.Checked = True
    Me.btnPortraitL.Location = New System.Drawing.Point(3, 6)
    Me.btnPortraitL.Name = "btnPortraitL"
    Me.btnPortraitL.Size = New System.Drawing.Size(189, 17)
    Me.btnPortraitL.TabIndex = 0
    Me.btnPortraitL.TabStop = True
    Me.btnPortraitL.Text = "Caption for portrait images        Left"
    Me.btnPortraitL.UseVisualStyleBackColor = True
    '
    'pgrBar
    '
    Me.pgrBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.pgrBar.Location = New System.Drawing.Point(11, 287)
    Me.pgrBar.Name = "pgrBar"
    Me.pgrBar.Size = New System.Drawing.Size(472, 23)
    Me.pgrBar.TabIndex = 29
    Me.pgrBar.Visible = False
    '
    'pnlLandscape
    '
    Me.pnlLandscape.Controls.Add(Me.btnLandscapeB)
    Me.pnlLandscape.Controls.Add(Me.btnLandscapeT)
    Me.pnlLandscape.Location = New System.Drawing.Point(11, 203)
    Me.pnlLandscape.Name = "pnlLandscape"
    Me.pnlLandscape.Size = New System.Drawing.Size(443, 32)
    Me.pnlLandscape.TabIndex = 21
    '
    'btnLandscapeB
    '
    Me.btnLandscapeB.AutoSize = True
    Me.btnLandscapeB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnLandscapeB.Location = New System.Drawing.Point(199, 6)
    Me.btnLandscapeB.Name = "btnLandscapeB"
    Me.btnLandscapeB.Size = New System.Drawing.Size(58, 17)
    Me.btnLandscapeB.TabIndex = 1
    Me.btnLandscapeB.Text = "Bottom"
    Me.btnLandscapeB.UseVisualStyleBackColor = True
    '
    'btnLandscapeT
    '
    Me.btnLandscapeT.AutoSize = True
    Me.btnLandscapeT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnLandscapeT.Checked = True
    Me.btnLandscapeT.Location = New System.Drawing.Point(3, 6)
    Me.btnLandscapeT.Name = "btnLandscapeT"
    Me.btnLandscapeT.Size = New System.Drawing.Size(189, 17)
    Me.btnLandscapeT.TabIndex = 0
    Me.btnLandscapeT.TabStop = True
    Me.btnLandscapeT.Text = "Caption for landscape images  Top"
    Me.btnLandscapeT.UseVisualStyleBackColor = True
    '
    'lnkAbout
    '
    Me.lnkAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.lnkAbout.AutoSize = True
    Me.lnkAbout.Location = New System.Drawing.Point(92, 321)
    Me.lnkAbout.Name = "lnkAbout"
    Me.lnkAbout.Size = New System.Drawing.Size(81, 13)
    Me.lnkAbout.TabIndex = 31
    Me.lnkAbout.TabStop = True
    Me.lnkAbout.Text = "About this page"
    '
    'chkCrossFade
    '
    Me.chkCrossFade.AutoSize = True
    Me.chkCrossFade.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkCrossFade.Location = New System.Drawing.Point(16, 238)
    Me.chkCrossFade.Name = "chkCrossFade"
    Me.chkCrossFade.Size = New System.Drawing.Size(142, 17)
    Me.chkCrossFade.TabIndex = 22
    Me.chkCrossFade.Text = "Make cross-fade version"
    Me.chkCrossFade.UseVisualStyleBackColor = True
    '
    'chkCountry
    '
    Me.chkCountry.AutoSize = True
    Me.chkCountry.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkCountry.Location = New System.Drawing.Point(334, 102)
    Me.chkCountry.Name = "chkCountry"
    Me.chkCountry.Size = New System.Drawing.Size(61, 17)
    Me.chkCountry.TabIndex = 17
    Me.chkCountry.Text = "country"
    Me.chkCountry.UseVisualStyleBackColor = True
    '
    'chkName
    '
    Me.chkName.AutoSize = True
    Me.chkName.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkName.Location = New System.Drawing.Point(70, 102)
    Me.chkName.Name = "chkName"
    Me.chkName.Size = New System.Drawing.Size(88, 17)
    Me.chkName.TabIndex = 12
    Me.chkName.Text = "entrant name"
    Me.chkName.UseVisualStyleBackColor = True
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Location = New System.Drawing.Point(12, 103)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(46, 13)
    Me.Label8.TabIndex = 11
    Me.Label8.Text = "Show... "
    '
    'chkScore
    '
    Me.chkScore.AutoSize = True
    Me.chkScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkScore.Location = New System.Drawing.Point(70, 119)
    Me.chkScore.Name = "chkScore"
    Me.chkScore.Size = New System.Drawing.Size(52, 17)
    Me.chkScore.TabIndex = 15
    Me.chkScore.Text = "score"
    Me.chkScore.UseVisualStyleBackColor = True
    '
    'chkGroup
    '
    Me.chkGroup.AutoSize = True
    Me.chkGroup.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkGroup.Location = New System.Drawing.Point(409, 102)
    Me.chkGroup.Name = "chkGroup"
    Me.chkGroup.Size = New System.Drawing.Size(46, 17)
    Me.chkGroup.TabIndex = 18
    Me.chkGroup.Text = "club"
    Me.chkGroup.UseVisualStyleBackColor = True
    '
    'frmExportImages
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
    Me.CancelButton = Me.cmdCancel
    Me.ClientSize = New System.Drawing.Size(499, 351)
    Me.Controls.Add(Me.chkGroup)
    Me.Controls.Add(Me.chkScore)
    Me.Controls.Add(Me.Label8)
    Me.Controls.Add(Me.chkName)
    Me.Controls.Add(Me.chkCountry)
    Me.Controls.Add(Me.chkCrossFade)
    Me.Controls.Add(Me.lnkAbout)
    Me.Controls.Add(Me.pnlLandscape)
    Me.Controls.Add(Me.pgrBar)
    Me.Controls.Add(Me.pnlPortrait)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.cmdTest)
    Me.Controls.Add(Me.cpKeyLine)
    Me.Controls.Add(Me.cpText)
    Me.Controls.Add(Me.cpBackground)
    Me.Controls.Add(Me.cmdCreate)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.chkCopyright)
    Me.Controls.Add(Me.chkAward)
    Me.Controls.Add(Me.chkClass)
    Me.Controls.Add(Me.chkTitle)
    Me.Controls.Add(Me.chkBold)
    Me.Controls.Add(Me.cboFontSize)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.cboFont)
    Me.Controls.Add(Me.lblFontLit)
    Me.Controls.Add(Me.txtMaxImages)
    Me.Controls.Add(Me.txtImgH)
    Me.Controls.Add(Me.txtImgW)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.chkExportByClass)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Name = "frmExportImages"
    Me.Text = "frmExportedImageOptions"
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.pnlPortrait.ResumeLayout(False)
    Me.pnlPortrait.PerformLayout()
    Me.pnlLandscape.ResumeLayout(False)
    Me.pnlLandscape.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents chkExportByClass As CheckBox
  Friend WithEvents Label1 As Label
  Friend WithEvents txtImgW As TextBox
  Friend WithEvents txtImgH As TextBox
  Friend WithEvents txtMaxImages As TextBox
  Friend WithEvents lblFontLit As Label
  Friend WithEvents cboFont As ComboBox
  Friend WithEvents Label3 As Label
  Friend WithEvents cboFontSize As ComboBox
  Friend WithEvents chkBold As CheckBox
  Friend WithEvents chkTitle As CheckBox
  Friend WithEvents chkClass As CheckBox
  Friend WithEvents chkAward As CheckBox
  Friend WithEvents chkCopyright As CheckBox
  Friend WithEvents Label4 As Label
  Friend WithEvents Label5 As Label
  Friend WithEvents Label6 As Label
  Friend WithEvents cmdCancel As Button
  Friend WithEvents cmdCreate As Button
  Friend WithEvents cpBackground As LaMarvin.Windows.Forms.ColorPicker
  Friend WithEvents cpText As LaMarvin.Windows.Forms.ColorPicker
  Friend WithEvents cpKeyLine As LaMarvin.Windows.Forms.ColorPicker
  Friend WithEvents cmdTest As Button
  Friend WithEvents Label7 As Label
  Friend WithEvents Panel1 As Panel
  Friend WithEvents btnAwardsLast As RadioButton
  Friend WithEvents btnAwardsFirst As RadioButton
  Friend WithEvents Label2 As Label
  Friend WithEvents btnAwardsCombined As RadioButton
  Friend WithEvents pnlPortrait As Panel
  Friend WithEvents btnPortraitT As RadioButton
  Friend WithEvents btnPortraitR As RadioButton
  Friend WithEvents btnPortraitL As RadioButton
  Friend WithEvents pgrBar As ProgressBar
  Friend WithEvents pnlLandscape As Panel
  Friend WithEvents btnLandscapeB As RadioButton
  Friend WithEvents btnLandscapeT As RadioButton
  Friend WithEvents btnPortraitB As RadioButton
  Friend WithEvents lnkAbout As LinkLabel
  Friend WithEvents chkCrossFade As CheckBox
  Friend WithEvents chkSortCountry As CheckBox
  Friend WithEvents chkCountry As CheckBox
  Friend WithEvents chkName As CheckBox
  Friend WithEvents Label8 As Label
  Friend WithEvents chkScore As CheckBox
  Friend WithEvents chkGroup As CheckBox
End Class

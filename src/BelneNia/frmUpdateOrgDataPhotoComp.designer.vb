<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateOrgDataPhotoComp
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
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblClub = New System.Windows.Forms.Label()
        Me.cboClubs = New System.Windows.Forms.ComboBox()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboDayOfWeek = New System.Windows.Forms.ComboBox()
        Me.lblDOW = New System.Windows.Forms.Label()
        Me.lblWebSite = New System.Windows.Forms.Label()
        Me.txtWebSite = New System.Windows.Forms.TextBox()
        Me.lnkShowAbout = New System.Windows.Forms.LinkLabel()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.lblScore = New System.Windows.Forms.Label()
        Me.txtScore = New System.Windows.Forms.TextBox()
        Me.chkHalfMarks = New System.Windows.Forms.CheckBox()
        Me.lblScoring = New System.Windows.Forms.Label()
        Me.txtClubCode = New System.Windows.Forms.TextBox()
        Me.lblAbbreviatedName = New System.Windows.Forms.Label()
        Me.chkWarnIfUnpaid = New System.Windows.Forms.CheckBox()
        Me.lblClubAddress = New System.Windows.Forms.Label()
        Me.txtClubAddress = New System.Windows.Forms.TextBox()
        Me.lblLeadTime = New System.Windows.Forms.Label()
        Me.txtLeadTime = New System.Windows.Forms.TextBox()
        Me.lblLeadTimeDays = New System.Windows.Forms.Label()
        Me.lblAwards = New System.Windows.Forms.Label()
        Me.cmdAwards = New System.Windows.Forms.Button()
        Me.lblSample = New System.Windows.Forms.Label()
        Me.chkShowHalves = New System.Windows.Forms.CheckBox()
        Me.lblClubPattern = New System.Windows.Forms.Label()
        Me.lblPhotographerPattern = New System.Windows.Forms.Label()
        Me.lblEntryOption = New System.Windows.Forms.Label()
        Me.lblPhotographerOption = New System.Windows.Forms.Label()
        Me.lblSampleLit = New System.Windows.Forms.Label()
        Me.cboEntryOption = New System.Windows.Forms.ComboBox()
        Me.cboPhotographerPattern = New System.Windows.Forms.ComboBox()
        Me.cboPhotographerOption = New System.Windows.Forms.ComboBox()
        Me.cboClubPattern = New System.Windows.Forms.ComboBox()
        Me.cboClubOption = New System.Windows.Forms.ComboBox()
        Me.lblClubOption = New System.Windows.Forms.Label()
        Me.grpDefaultSeq = New System.Windows.Forms.GroupBox()
        Me.grpPDI = New System.Windows.Forms.GroupBox()
        Me.txtResY = New System.Windows.Forms.TextBox()
        Me.lblPermitted = New System.Windows.Forms.Label()
        Me.lblPreferredFileType = New System.Windows.Forms.Label()
        Me.cboPreferredFileType = New System.Windows.Forms.ComboBox()
        Me.chkJpg = New System.Windows.Forms.CheckBox()
        Me.chkTif = New System.Windows.Forms.CheckBox()
        Me.chkPng = New System.Windows.Forms.CheckBox()
        Me.chkGif = New System.Windows.Forms.CheckBox()
        Me.chkBmp = New System.Windows.Forms.CheckBox()
        Me.lblProjectorRes = New System.Windows.Forms.Label()
        Me.lblByLit = New System.Windows.Forms.Label()
        Me.lblPixLit = New System.Windows.Forms.Label()
        Me.lblMaxFileSize = New System.Windows.Forms.Label()
        Me.lblMbytesLit = New System.Windows.Forms.Label()
        Me.txtMaxFileSize = New System.Windows.Forms.TextBox()
        Me.txtResX = New System.Windows.Forms.TextBox()
        Me.lblLogoLit = New System.Windows.Forms.Label()
        Me.cmdBrowseLogo = New System.Windows.Forms.Button()
        Me.lblLogo = New System.Windows.Forms.Label()
        Me.lblTimeZone = New System.Windows.Forms.Label()
        Me.cboTimeZone = New System.Windows.Forms.ComboBox()
        Me.txtOrgCode = New System.Windows.Forms.TextBox()
        Me.lblOrgCode = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.txtEntryPassword = New System.Windows.Forms.TextBox()
        Me.lblEntryPassword = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grpDefaultSeq.SuspendLayout()
        Me.grpPDI.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.CausesValidation = False
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(22, 576)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 39
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblClub
        '
        Me.lblClub.AutoSize = True
        Me.lblClub.Location = New System.Drawing.Point(12, 16)
        Me.lblClub.Name = "lblClub"
        Me.lblClub.Size = New System.Drawing.Size(70, 13)
        Me.lblClub.TabIndex = 0
        Me.lblClub.Text = "Organisation*"
        '
        'cboClubs
        '
        Me.cboClubs.AllowDrop = True
        Me.cboClubs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboClubs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboClubs.FormattingEnabled = True
        Me.cboClubs.Location = New System.Drawing.Point(118, 13)
        Me.cboClubs.Name = "cboClubs"
        Me.cboClubs.Size = New System.Drawing.Size(504, 21)
        Me.cboClubs.TabIndex = 1
        '
        'cboCountry
        '
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(118, 160)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(304, 21)
        Me.cboCountry.TabIndex = 8
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Location = New System.Drawing.Point(12, 163)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(47, 13)
        Me.lblCountry.TabIndex = 7
        Me.lblCountry.Text = "Country*"
        '
        'cboDayOfWeek
        '
        Me.cboDayOfWeek.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboDayOfWeek.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboDayOfWeek.FormattingEnabled = True
        Me.cboDayOfWeek.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.cboDayOfWeek.Location = New System.Drawing.Point(215, 294)
        Me.cboDayOfWeek.Name = "cboDayOfWeek"
        Me.cboDayOfWeek.Size = New System.Drawing.Size(120, 21)
        Me.cboDayOfWeek.TabIndex = 25
        '
        'lblDOW
        '
        Me.lblDOW.AutoSize = True
        Me.lblDOW.Location = New System.Drawing.Point(12, 297)
        Me.lblDOW.Name = "lblDOW"
        Me.lblDOW.Size = New System.Drawing.Size(197, 13)
        Me.lblDOW.TabIndex = 24
        Me.lblDOW.Text = "Which day does your club usually meet?"
        '
        'lblWebSite
        '
        Me.lblWebSite.AutoSize = True
        Me.lblWebSite.Location = New System.Drawing.Point(12, 227)
        Me.lblWebSite.Name = "lblWebSite"
        Me.lblWebSite.Size = New System.Drawing.Size(89, 13)
        Me.lblWebSite.TabIndex = 13
        Me.lblWebSite.Text = "Web site address"
        '
        'txtWebSite
        '
        Me.txtWebSite.Location = New System.Drawing.Point(118, 224)
        Me.txtWebSite.Name = "txtWebSite"
        Me.txtWebSite.Size = New System.Drawing.Size(504, 20)
        Me.txtWebSite.TabIndex = 14
        '
        'lnkShowAbout
        '
        Me.lnkShowAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkShowAbout.AutoSize = True
        Me.lnkShowAbout.Location = New System.Drawing.Point(116, 581)
        Me.lnkShowAbout.Name = "lnkShowAbout"
        Me.lnkShowAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkShowAbout.TabIndex = 40
        Me.lnkShowAbout.TabStop = True
        Me.lnkShowAbout.Text = "About this page"
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(545, 576)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(77, 23)
        Me.cmdApply.TabIndex = 41
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'lblScore
        '
        Me.lblScore.AutoSize = True
        Me.lblScore.Location = New System.Drawing.Point(101, 329)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(63, 13)
        Me.lblScore.TabIndex = 30
        Me.lblScore.Text = "score out of"
        '
        'txtScore
        '
        Me.txtScore.Location = New System.Drawing.Point(169, 326)
        Me.txtScore.Name = "txtScore"
        Me.txtScore.Size = New System.Drawing.Size(28, 20)
        Me.txtScore.TabIndex = 31
        '
        'chkHalfMarks
        '
        Me.chkHalfMarks.AutoSize = True
        Me.chkHalfMarks.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHalfMarks.Location = New System.Drawing.Point(211, 328)
        Me.chkHalfMarks.Name = "chkHalfMarks"
        Me.chkHalfMarks.Size = New System.Drawing.Size(94, 17)
        Me.chkHalfMarks.TabIndex = 32
        Me.chkHalfMarks.Text = "use half marks"
        Me.chkHalfMarks.UseVisualStyleBackColor = True
        '
        'lblScoring
        '
        Me.lblScoring.AutoSize = True
        Me.lblScoring.Location = New System.Drawing.Point(12, 329)
        Me.lblScoring.Name = "lblScoring"
        Me.lblScoring.Size = New System.Drawing.Size(82, 13)
        Me.lblScoring.TabIndex = 29
        Me.lblScoring.Text = "When scoring..."
        '
        'txtClubCode
        '
        Me.txtClubCode.Location = New System.Drawing.Point(554, 161)
        Me.txtClubCode.Name = "txtClubCode"
        Me.txtClubCode.Size = New System.Drawing.Size(68, 20)
        Me.txtClubCode.TabIndex = 10
        '
        'lblAbbreviatedName
        '
        Me.lblAbbreviatedName.AutoSize = True
        Me.lblAbbreviatedName.Location = New System.Drawing.Point(447, 164)
        Me.lblAbbreviatedName.Name = "lblAbbreviatedName"
        Me.lblAbbreviatedName.Size = New System.Drawing.Size(84, 13)
        Me.lblAbbreviatedName.TabIndex = 9
        Me.lblAbbreviatedName.Text = "Short club name"
        '
        'chkWarnIfUnpaid
        '
        Me.chkWarnIfUnpaid.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWarnIfUnpaid.Location = New System.Drawing.Point(455, 326)
        Me.chkWarnIfUnpaid.Name = "chkWarnIfUnpaid"
        Me.chkWarnIfUnpaid.Size = New System.Drawing.Size(169, 20)
        Me.chkWarnIfUnpaid.TabIndex = 35
        Me.chkWarnIfUnpaid.Text = "Warn if member has not paid?"
        Me.chkWarnIfUnpaid.UseVisualStyleBackColor = True
        '
        'lblClubAddress
        '
        Me.lblClubAddress.AutoSize = True
        Me.lblClubAddress.Location = New System.Drawing.Point(12, 76)
        Me.lblClubAddress.Name = "lblClubAddress"
        Me.lblClubAddress.Size = New System.Drawing.Size(45, 13)
        Me.lblClubAddress.TabIndex = 5
        Me.lblClubAddress.Text = "Address"
        '
        'txtClubAddress
        '
        Me.txtClubAddress.Location = New System.Drawing.Point(118, 73)
        Me.txtClubAddress.Multiline = True
        Me.txtClubAddress.Name = "txtClubAddress"
        Me.txtClubAddress.Size = New System.Drawing.Size(504, 75)
        Me.txtClubAddress.TabIndex = 6
        '
        'lblLeadTime
        '
        Me.lblLeadTime.AutoSize = True
        Me.lblLeadTime.Location = New System.Drawing.Point(367, 297)
        Me.lblLeadTime.Name = "lblLeadTime"
        Me.lblLeadTime.Size = New System.Drawing.Size(70, 13)
        Me.lblLeadTime.TabIndex = 26
        Me.lblLeadTime.Text = "Entries close "
        '
        'txtLeadTime
        '
        Me.txtLeadTime.Location = New System.Drawing.Point(441, 294)
        Me.txtLeadTime.Name = "txtLeadTime"
        Me.txtLeadTime.Size = New System.Drawing.Size(34, 20)
        Me.txtLeadTime.TabIndex = 27
        Me.txtLeadTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLeadTimeDays
        '
        Me.lblLeadTimeDays.AutoSize = True
        Me.lblLeadTimeDays.Location = New System.Drawing.Point(481, 297)
        Me.lblLeadTimeDays.Name = "lblLeadTimeDays"
        Me.lblLeadTimeDays.Size = New System.Drawing.Size(137, 13)
        Me.lblLeadTimeDays.TabIndex = 28
        Me.lblLeadTimeDays.Text = "days before the competition"
        '
        'lblAwards
        '
        Me.lblAwards.AutoSize = True
        Me.lblAwards.Location = New System.Drawing.Point(320, 329)
        Me.lblAwards.Name = "lblAwards"
        Me.lblAwards.Size = New System.Drawing.Size(83, 13)
        Me.lblAwards.TabIndex = 33
        Me.lblAwards.Text = "Manage awards"
        '
        'cmdAwards
        '
        Me.cmdAwards.Location = New System.Drawing.Point(409, 324)
        Me.cmdAwards.Name = "cmdAwards"
        Me.cmdAwards.Size = New System.Drawing.Size(33, 23)
        Me.cmdAwards.TabIndex = 34
        Me.cmdAwards.UseVisualStyleBackColor = True
        '
        'lblSample
        '
        Me.lblSample.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSample.Location = New System.Drawing.Point(257, 90)
        Me.lblSample.Name = "lblSample"
        Me.lblSample.Size = New System.Drawing.Size(353, 22)
        Me.lblSample.TabIndex = 11
        '
        'chkShowHalves
        '
        Me.chkShowHalves.AutoSize = True
        Me.chkShowHalves.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowHalves.Location = New System.Drawing.Point(411, 25)
        Me.chkShowHalves.Name = "chkShowHalves"
        Me.chkShowHalves.Size = New System.Drawing.Size(97, 17)
        Me.chkShowHalves.TabIndex = 12
        Me.chkShowHalves.Text = "Half-time break"
        Me.chkShowHalves.UseVisualStyleBackColor = True
        '
        'lblClubPattern
        '
        Me.lblClubPattern.AutoSize = True
        Me.lblClubPattern.Location = New System.Drawing.Point(209, 24)
        Me.lblClubPattern.Name = "lblClubPattern"
        Me.lblClubPattern.Size = New System.Drawing.Size(41, 13)
        Me.lblClubPattern.TabIndex = 2
        Me.lblClubPattern.Text = "Pattern"
        '
        'lblPhotographerPattern
        '
        Me.lblPhotographerPattern.AutoSize = True
        Me.lblPhotographerPattern.Location = New System.Drawing.Point(209, 56)
        Me.lblPhotographerPattern.Name = "lblEntrantPattern"
        Me.lblPhotographerPattern.Size = New System.Drawing.Size(41, 13)
        Me.lblPhotographerPattern.TabIndex = 6
        Me.lblPhotographerPattern.Text = "Pattern"
        '
        'lblEntryOption
        '
        Me.lblEntryOption.AutoSize = True
        Me.lblEntryOption.Location = New System.Drawing.Point(7, 91)
        Me.lblEntryOption.Name = "lblEntryOption"
        Me.lblEntryOption.Size = New System.Drawing.Size(31, 13)
        Me.lblEntryOption.TabIndex = 8
        Me.lblEntryOption.Text = "Entry"
        '
        'lblPhotographerOption
        '
        Me.lblPhotographerOption.AutoSize = True
        Me.lblPhotographerOption.Location = New System.Drawing.Point(7, 56)
        Me.lblPhotographerOption.Name = "lblEntrantOption"
        Me.lblPhotographerOption.Size = New System.Drawing.Size(41, 13)
        Me.lblPhotographerOption.TabIndex = 4
        Me.lblPhotographerOption.Text = "Entrant"
        '
        'lblSampleLit
        '
        Me.lblSampleLit.AutoSize = True
        Me.lblSampleLit.Location = New System.Drawing.Point(209, 91)
        Me.lblSampleLit.Name = "lblSampleLit"
        Me.lblSampleLit.Size = New System.Drawing.Size(42, 13)
        Me.lblSampleLit.TabIndex = 10
        Me.lblSampleLit.Text = "Sample"
        '
        'cboEntryOption
        '
        Me.cboEntryOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEntryOption.FormattingEnabled = True
        Me.cboEntryOption.Location = New System.Drawing.Point(84, 88)
        Me.cboEntryOption.Name = "cboEntryOption"
        Me.cboEntryOption.Size = New System.Drawing.Size(119, 21)
        Me.cboEntryOption.TabIndex = 9
        '
        'cboPhotographerPattern
        '
        Me.cboPhotographerPattern.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPhotographerPattern.FormattingEnabled = True
        Me.cboPhotographerPattern.Location = New System.Drawing.Point(256, 53)
        Me.cboPhotographerPattern.Name = "cboEntrantPattern"
        Me.cboPhotographerPattern.Size = New System.Drawing.Size(119, 21)
        Me.cboPhotographerPattern.TabIndex = 7
        '
        'cboPhotographerOption
        '
        Me.cboPhotographerOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPhotographerOption.FormattingEnabled = True
        Me.cboPhotographerOption.Location = New System.Drawing.Point(84, 53)
        Me.cboPhotographerOption.Name = "cboEntrantOption"
        Me.cboPhotographerOption.Size = New System.Drawing.Size(119, 21)
        Me.cboPhotographerOption.TabIndex = 5
        '
        'cboClubPattern
        '
        Me.cboClubPattern.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClubPattern.FormattingEnabled = True
        Me.cboClubPattern.Location = New System.Drawing.Point(256, 21)
        Me.cboClubPattern.Name = "cboClubPattern"
        Me.cboClubPattern.Size = New System.Drawing.Size(119, 21)
        Me.cboClubPattern.TabIndex = 3
        '
        'cboClubOption
        '
        Me.cboClubOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClubOption.FormattingEnabled = True
        Me.cboClubOption.Location = New System.Drawing.Point(84, 21)
        Me.cboClubOption.Name = "cboClubOption"
        Me.cboClubOption.Size = New System.Drawing.Size(119, 21)
        Me.cboClubOption.TabIndex = 1
        '
        'lblClubOption
        '
        Me.lblClubOption.AutoSize = True
        Me.lblClubOption.Location = New System.Drawing.Point(7, 24)
        Me.lblClubOption.Name = "lblClubOption"
        Me.lblClubOption.Size = New System.Drawing.Size(28, 13)
        Me.lblClubOption.TabIndex = 0
        Me.lblClubOption.Text = "Club"
        '
        'grpDefaultSeq
        '
        Me.grpDefaultSeq.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpDefaultSeq.Controls.Add(Me.lblSample)
        Me.grpDefaultSeq.Controls.Add(Me.cboPhotographerOption)
        Me.grpDefaultSeq.Controls.Add(Me.lblClubOption)
        Me.grpDefaultSeq.Controls.Add(Me.chkShowHalves)
        Me.grpDefaultSeq.Controls.Add(Me.cboClubOption)
        Me.grpDefaultSeq.Controls.Add(Me.lblClubPattern)
        Me.grpDefaultSeq.Controls.Add(Me.cboClubPattern)
        Me.grpDefaultSeq.Controls.Add(Me.lblPhotographerPattern)
        Me.grpDefaultSeq.Controls.Add(Me.cboPhotographerPattern)
        Me.grpDefaultSeq.Controls.Add(Me.lblEntryOption)
        Me.grpDefaultSeq.Controls.Add(Me.cboEntryOption)
        Me.grpDefaultSeq.Controls.Add(Me.lblPhotographerOption)
        Me.grpDefaultSeq.Controls.Add(Me.lblSampleLit)
        Me.grpDefaultSeq.Location = New System.Drawing.Point(12, 446)
        Me.grpDefaultSeq.Name = "grpDefaultSeq"
        Me.grpDefaultSeq.Size = New System.Drawing.Size(623, 124)
        Me.grpDefaultSeq.TabIndex = 38
        Me.grpDefaultSeq.TabStop = False
        Me.grpDefaultSeq.Text = "Default presentation sequence"
        '
        'grpPDI
        '
        Me.grpPDI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpPDI.Controls.Add(Me.txtResY)
        Me.grpPDI.Controls.Add(Me.lblPermitted)
        Me.grpPDI.Controls.Add(Me.lblPreferredFileType)
        Me.grpPDI.Controls.Add(Me.cboPreferredFileType)
        Me.grpPDI.Controls.Add(Me.chkJpg)
        Me.grpPDI.Controls.Add(Me.chkTif)
        Me.grpPDI.Controls.Add(Me.chkPng)
        Me.grpPDI.Controls.Add(Me.chkGif)
        Me.grpPDI.Controls.Add(Me.chkBmp)
        Me.grpPDI.Controls.Add(Me.lblProjectorRes)
        Me.grpPDI.Controls.Add(Me.lblByLit)
        Me.grpPDI.Controls.Add(Me.lblPixLit)
        Me.grpPDI.Controls.Add(Me.lblMaxFileSize)
        Me.grpPDI.Controls.Add(Me.lblMbytesLit)
        Me.grpPDI.Controls.Add(Me.txtMaxFileSize)
        Me.grpPDI.Controls.Add(Me.txtResX)
        Me.grpPDI.Location = New System.Drawing.Point(6, 357)
        Me.grpPDI.Name = "grpPDI"
        Me.grpPDI.Size = New System.Drawing.Size(623, 83)
        Me.grpPDI.TabIndex = 37
        Me.grpPDI.TabStop = False
        Me.grpPDI.Text = "For PDI competitions"
        '
        'txtResY
        '
        Me.txtResY.Location = New System.Drawing.Point(204, 53)
        Me.txtResY.Name = "txtResY"
        Me.txtResY.Size = New System.Drawing.Size(38, 20)
        Me.txtResY.TabIndex = 11
        Me.txtResY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPermitted
        '
        Me.lblPermitted.AutoSize = True
        Me.lblPermitted.Location = New System.Drawing.Point(12, 26)
        Me.lblPermitted.Name = "lblPermitted"
        Me.lblPermitted.Size = New System.Drawing.Size(98, 13)
        Me.lblPermitted.TabIndex = 0
        Me.lblPermitted.Text = "Permitted file types:"
        '
        'lblPreferredFileType
        '
        Me.lblPreferredFileType.AutoSize = True
        Me.lblPreferredFileType.Location = New System.Drawing.Point(439, 26)
        Me.lblPreferredFileType.Name = "lblPreferredFileType"
        Me.lblPreferredFileType.Size = New System.Drawing.Size(92, 13)
        Me.lblPreferredFileType.TabIndex = 6
        Me.lblPreferredFileType.Text = "Preferred file type:"
        '
        'cboPreferredFileType
        '
        Me.cboPreferredFileType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPreferredFileType.FormattingEnabled = True
        Me.cboPreferredFileType.Location = New System.Drawing.Point(537, 23)
        Me.cboPreferredFileType.Name = "cboPreferredFileType"
        Me.cboPreferredFileType.Size = New System.Drawing.Size(73, 21)
        Me.cboPreferredFileType.TabIndex = 7
        '
        'chkJpg
        '
        Me.chkJpg.AutoSize = True
        Me.chkJpg.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkJpg.Location = New System.Drawing.Point(138, 25)
        Me.chkJpg.Name = "chkJpg"
        Me.chkJpg.Size = New System.Drawing.Size(65, 17)
        Me.chkJpg.TabIndex = 1
        Me.chkJpg.Text = "jpg/jpeg"
        Me.chkJpg.UseVisualStyleBackColor = True
        '
        'chkTif
        '
        Me.chkTif.AutoSize = True
        Me.chkTif.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTif.Location = New System.Drawing.Point(215, 25)
        Me.chkTif.Name = "chkTif"
        Me.chkTif.Size = New System.Drawing.Size(50, 17)
        Me.chkTif.TabIndex = 2
        Me.chkTif.Text = "tif/tiff"
        Me.chkTif.UseVisualStyleBackColor = True
        '
        'chkPng
        '
        Me.chkPng.AutoSize = True
        Me.chkPng.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPng.Location = New System.Drawing.Point(277, 25)
        Me.chkPng.Name = "chkPng"
        Me.chkPng.Size = New System.Drawing.Size(44, 17)
        Me.chkPng.TabIndex = 3
        Me.chkPng.Text = "png"
        Me.chkPng.UseVisualStyleBackColor = True
        '
        'chkGif
        '
        Me.chkGif.AutoSize = True
        Me.chkGif.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGif.Location = New System.Drawing.Point(333, 25)
        Me.chkGif.Name = "chkGif"
        Me.chkGif.Size = New System.Drawing.Size(37, 17)
        Me.chkGif.TabIndex = 4
        Me.chkGif.Text = "gif"
        Me.chkGif.UseVisualStyleBackColor = True
        '
        'chkBmp
        '
        Me.chkBmp.AutoSize = True
        Me.chkBmp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBmp.Location = New System.Drawing.Point(382, 25)
        Me.chkBmp.Name = "chkBmp"
        Me.chkBmp.Size = New System.Drawing.Size(46, 17)
        Me.chkBmp.TabIndex = 5
        Me.chkBmp.Text = "bmp"
        Me.chkBmp.UseVisualStyleBackColor = True
        '
        'lblProjectorRes
        '
        Me.lblProjectorRes.AutoSize = True
        Me.lblProjectorRes.Location = New System.Drawing.Point(12, 56)
        Me.lblProjectorRes.Name = "lblProjectorRes"
        Me.lblProjectorRes.Size = New System.Drawing.Size(106, 13)
        Me.lblProjectorRes.TabIndex = 8
        Me.lblProjectorRes.Text = "Maximum dimensions"
        '
        'lblByLit
        '
        Me.lblByLit.Location = New System.Drawing.Point(182, 56)
        Me.lblByLit.Name = "lblByLit"
        Me.lblByLit.Size = New System.Drawing.Size(20, 17)
        Me.lblByLit.TabIndex = 10
        Me.lblByLit.Text = "by"
        Me.lblByLit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPixLit
        '
        Me.lblPixLit.AutoSize = True
        Me.lblPixLit.Location = New System.Drawing.Point(248, 56)
        Me.lblPixLit.Name = "lblPixLit"
        Me.lblPixLit.Size = New System.Drawing.Size(33, 13)
        Me.lblPixLit.TabIndex = 12
        Me.lblPixLit.Text = "pixels"
        '
        'lblMaxFileSize
        '
        Me.lblMaxFileSize.AutoSize = True
        Me.lblMaxFileSize.Location = New System.Drawing.Point(320, 56)
        Me.lblMaxFileSize.Name = "lblMaxFileSize"
        Me.lblMaxFileSize.Size = New System.Drawing.Size(88, 13)
        Me.lblMaxFileSize.TabIndex = 13
        Me.lblMaxFileSize.Text = "Maximum file size"
        '
        'lblMbytesLit
        '
        Me.lblMbytesLit.AutoSize = True
        Me.lblMbytesLit.Location = New System.Drawing.Point(459, 56)
        Me.lblMbytesLit.Name = "lblMbytesLit"
        Me.lblMbytesLit.Size = New System.Drawing.Size(41, 13)
        Me.lblMbytesLit.TabIndex = 15
        Me.lblMbytesLit.Text = "Mbytes"
        '
        'txtMaxFileSize
        '
        Me.txtMaxFileSize.Location = New System.Drawing.Point(414, 53)
        Me.txtMaxFileSize.Name = "txtMaxFileSize"
        Me.txtMaxFileSize.Size = New System.Drawing.Size(40, 20)
        Me.txtMaxFileSize.TabIndex = 14
        Me.txtMaxFileSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtResX
        '
        Me.txtResX.Location = New System.Drawing.Point(137, 53)
        Me.txtResX.Name = "txtResX"
        Me.txtResX.Size = New System.Drawing.Size(39, 20)
        Me.txtResX.TabIndex = 9
        Me.txtResX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLogoLit
        '
        Me.lblLogoLit.AutoSize = True
        Me.lblLogoLit.Location = New System.Drawing.Point(12, 261)
        Me.lblLogoLit.Name = "lblLogoLit"
        Me.lblLogoLit.Size = New System.Drawing.Size(31, 13)
        Me.lblLogoLit.TabIndex = 15
        Me.lblLogoLit.Text = "Logo"
        '
        'cmdBrowseLogo
        '
        Me.cmdBrowseLogo.Location = New System.Drawing.Point(549, 256)
        Me.cmdBrowseLogo.Name = "cmdBrowseLogo"
        Me.cmdBrowseLogo.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowseLogo.TabIndex = 17
        Me.cmdBrowseLogo.Text = "Browse"
        Me.cmdBrowseLogo.UseVisualStyleBackColor = True
        '
        'lblLogo
        '
        Me.lblLogo.BackColor = System.Drawing.SystemColors.Window
        Me.lblLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLogo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLogo.Location = New System.Drawing.Point(118, 257)
        Me.lblLogo.Name = "lblLogo"
        Me.lblLogo.Size = New System.Drawing.Size(411, 20)
        Me.lblLogo.TabIndex = 16
        Me.lblLogo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTimeZone
        '
        Me.lblTimeZone.AutoSize = True
        Me.lblTimeZone.Location = New System.Drawing.Point(12, 193)
        Me.lblTimeZone.Name = "lblTimeZone"
        Me.lblTimeZone.Size = New System.Drawing.Size(59, 13)
        Me.lblTimeZone.TabIndex = 11
        Me.lblTimeZone.Text = "TimeZone*"
        '
        'cboTimeZone
        '
        Me.cboTimeZone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeZone.FormattingEnabled = True
        Me.cboTimeZone.Location = New System.Drawing.Point(118, 191)
        Me.cboTimeZone.Name = "cboTimeZone"
        Me.cboTimeZone.Size = New System.Drawing.Size(504, 21)
        Me.cboTimeZone.TabIndex = 12
        '
        'txtOrgCode
        '
        Me.txtOrgCode.Location = New System.Drawing.Point(118, 42)
        Me.txtOrgCode.Name = "txtOrgCode"
        Me.txtOrgCode.Size = New System.Drawing.Size(100, 20)
        Me.txtOrgCode.TabIndex = 3
        '
        'lblOrgCode
        '
        Me.lblOrgCode.AutoSize = True
        Me.lblOrgCode.Location = New System.Drawing.Point(12, 45)
        Me.lblOrgCode.Name = "lblOrgCode"
        Me.lblOrgCode.Size = New System.Drawing.Size(93, 13)
        Me.lblOrgCode.TabIndex = 2
        Me.lblOrgCode.Text = "Organisation code"
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus.Location = New System.Drawing.Point(219, 578)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(312, 18)
        Me.lblStatus.TabIndex = 42
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEntryPassword
        '
        Me.txtEntryPassword.Location = New System.Drawing.Point(311, 42)
        Me.txtEntryPassword.Name = "txtEntryPassword"
        Me.txtEntryPassword.Size = New System.Drawing.Size(137, 20)
        Me.txtEntryPassword.TabIndex = 45
        '
        'lblEntryPassword
        '
        Me.lblEntryPassword.AutoSize = True
        Me.lblEntryPassword.Location = New System.Drawing.Point(227, 45)
        Me.lblEntryPassword.Name = "lblEntryPassword"
        Me.lblEntryPassword.Size = New System.Drawing.Size(78, 13)
        Me.lblEntryPassword.TabIndex = 44
        Me.lblEntryPassword.Text = "Web password"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(454, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(175, 13)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "<-- supplied by LanmeVia"
        '
        'frmUpdateOrgDataPhotoComp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(652, 613)
        Me.Controls.Add(Me.txtEntryPassword)
        Me.Controls.Add(Me.lblEntryPassword)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.txtOrgCode)
        Me.Controls.Add(Me.lblOrgCode)
        Me.Controls.Add(Me.chkWarnIfUnpaid)
        Me.Controls.Add(Me.cboDayOfWeek)
        Me.Controls.Add(Me.lblDOW)
        Me.Controls.Add(Me.lblAwards)
        Me.Controls.Add(Me.txtClubCode)
        Me.Controls.Add(Me.cmdAwards)
        Me.Controls.Add(Me.lblScore)
        Me.Controls.Add(Me.lblLeadTimeDays)
        Me.Controls.Add(Me.txtScore)
        Me.Controls.Add(Me.txtLeadTime)
        Me.Controls.Add(Me.chkHalfMarks)
        Me.Controls.Add(Me.cboTimeZone)
        Me.Controls.Add(Me.lblScoring)
        Me.Controls.Add(Me.lblLeadTime)
        Me.Controls.Add(Me.lblAbbreviatedName)
        Me.Controls.Add(Me.lblTimeZone)
        Me.Controls.Add(Me.grpPDI)
        Me.Controls.Add(Me.lblLogo)
        Me.Controls.Add(Me.cmdBrowseLogo)
        Me.Controls.Add(Me.lblLogoLit)
        Me.Controls.Add(Me.grpDefaultSeq)
        Me.Controls.Add(Me.txtClubAddress)
        Me.Controls.Add(Me.lblClubAddress)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.lnkShowAbout)
        Me.Controls.Add(Me.lblWebSite)
        Me.Controls.Add(Me.txtWebSite)
        Me.Controls.Add(Me.cboCountry)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.cboClubs)
        Me.Controls.Add(Me.lblClub)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUpdateOrgDataPhotoComp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmUpdateOrganisationData"
        Me.grpDefaultSeq.ResumeLayout(False)
        Me.grpDefaultSeq.PerformLayout()
        Me.grpPDI.ResumeLayout(False)
        Me.grpPDI.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblClub As System.Windows.Forms.Label
    Friend WithEvents cboClubs As System.Windows.Forms.ComboBox
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cboDayOfWeek As System.Windows.Forms.ComboBox
    Friend WithEvents lblDOW As System.Windows.Forms.Label
    Friend WithEvents lblWebSite As System.Windows.Forms.Label
    Friend WithEvents txtWebSite As System.Windows.Forms.TextBox
    Friend WithEvents lnkShowAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents lblScore As System.Windows.Forms.Label
    Friend WithEvents txtScore As System.Windows.Forms.TextBox
    Friend WithEvents chkHalfMarks As System.Windows.Forms.CheckBox
    Friend WithEvents lblScoring As System.Windows.Forms.Label
    Friend WithEvents txtClubCode As System.Windows.Forms.TextBox
    Friend WithEvents lblAbbreviatedName As System.Windows.Forms.Label
    Friend WithEvents chkWarnIfUnpaid As System.Windows.Forms.CheckBox
    Friend WithEvents lblClubAddress As System.Windows.Forms.Label
    Friend WithEvents txtClubAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblLeadTime As System.Windows.Forms.Label
    Friend WithEvents txtLeadTime As System.Windows.Forms.TextBox
    Friend WithEvents lblLeadTimeDays As System.Windows.Forms.Label
    Friend WithEvents lblAwards As System.Windows.Forms.Label
    Friend WithEvents cmdAwards As System.Windows.Forms.Button
    Friend WithEvents lblSample As System.Windows.Forms.Label
    Friend WithEvents chkShowHalves As System.Windows.Forms.CheckBox
    Friend WithEvents lblClubPattern As System.Windows.Forms.Label
    Friend WithEvents lblPhotographerPattern As System.Windows.Forms.Label
    Friend WithEvents lblEntryOption As System.Windows.Forms.Label
    Friend WithEvents lblPhotographerOption As System.Windows.Forms.Label
    Friend WithEvents lblSampleLit As System.Windows.Forms.Label
    Friend WithEvents cboEntryOption As System.Windows.Forms.ComboBox
    Friend WithEvents cboPhotographerPattern As System.Windows.Forms.ComboBox
    Friend WithEvents cboPhotographerOption As System.Windows.Forms.ComboBox
    Friend WithEvents cboClubPattern As System.Windows.Forms.ComboBox
    Friend WithEvents cboClubOption As System.Windows.Forms.ComboBox
    Friend WithEvents lblClubOption As System.Windows.Forms.Label
    Friend WithEvents grpDefaultSeq As System.Windows.Forms.GroupBox
    Friend WithEvents lblLogoLit As System.Windows.Forms.Label
    Friend WithEvents cmdBrowseLogo As System.Windows.Forms.Button
    Friend WithEvents lblLogo As System.Windows.Forms.Label
    Friend WithEvents lblTimeZone As System.Windows.Forms.Label
    Friend WithEvents cboTimeZone As System.Windows.Forms.ComboBox
    Friend WithEvents grpPDI As System.Windows.Forms.GroupBox
    Friend WithEvents txtResY As System.Windows.Forms.TextBox
    Friend WithEvents lblPermitted As System.Windows.Forms.Label
    Friend WithEvents lblPreferredFileType As System.Windows.Forms.Label
    Friend WithEvents cboPreferredFileType As System.Windows.Forms.ComboBox
    Friend WithEvents chkJpg As System.Windows.Forms.CheckBox
    Friend WithEvents chkTif As System.Windows.Forms.CheckBox
    Friend WithEvents chkPng As System.Windows.Forms.CheckBox
    Friend WithEvents chkGif As System.Windows.Forms.CheckBox
    Friend WithEvents chkBmp As System.Windows.Forms.CheckBox
    Friend WithEvents lblProjectorRes As System.Windows.Forms.Label
    Friend WithEvents lblByLit As System.Windows.Forms.Label
    Friend WithEvents lblPixLit As System.Windows.Forms.Label
    Friend WithEvents lblMaxFileSize As System.Windows.Forms.Label
    Friend WithEvents lblMbytesLit As System.Windows.Forms.Label
    Friend WithEvents txtMaxFileSize As System.Windows.Forms.TextBox
    Friend WithEvents txtResX As System.Windows.Forms.TextBox
    Friend WithEvents txtOrgCode As System.Windows.Forms.TextBox
    Friend WithEvents lblOrgCode As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents txtEntryPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblEntryPassword As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateOrgDataPhotEx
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
        Me.lblTimeZone = New System.Windows.Forms.Label()
        Me.txtResY = New System.Windows.Forms.TextBox()
        Me.grpPDI = New System.Windows.Forms.GroupBox()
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
        Me.cboTimeZone = New System.Windows.Forms.ComboBox()
        Me.lblLogo = New System.Windows.Forms.Label()
        Me.cmdBrowseLogo = New System.Windows.Forms.Button()
        Me.lblLogoLit = New System.Windows.Forms.Label()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.lnkShowAbout = New System.Windows.Forms.LinkLabel()
        Me.lblWebSite = New System.Windows.Forms.Label()
        Me.txtWebSite = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.lblOrgName = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.txtClubAddress = New System.Windows.Forms.TextBox()
        Me.lblClubAddress = New System.Windows.Forms.Label()
        Me.lblOrgCode = New System.Windows.Forms.Label()
        Me.txtOrgCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.txtCCYcode = New System.Windows.Forms.TextBox()
        Me.lblCCYcode = New System.Windows.Forms.Label()
        Me.txtCCYSymbol = New System.Windows.Forms.TextBox()
        Me.lblDefultCCY = New System.Windows.Forms.Label()
        Me.txtOrgName = New System.Windows.Forms.TextBox()
        Me.txtEntryPassword = New System.Windows.Forms.TextBox()
        Me.lblEntryPassword = New System.Windows.Forms.Label()
        Me.grpPDI.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTimeZone
        '
        Me.lblTimeZone.AutoSize = True
        Me.lblTimeZone.Location = New System.Drawing.Point(21, 201)
        Me.lblTimeZone.Name = "lblTimeZone"
        Me.lblTimeZone.Size = New System.Drawing.Size(59, 13)
        Me.lblTimeZone.TabIndex = 13
        Me.lblTimeZone.Text = "TimeZone*"
        '
        'txtResY
        '
        Me.txtResY.Location = New System.Drawing.Point(204, 53)
        Me.txtResY.Name = "txtResY"
        Me.txtResY.Size = New System.Drawing.Size(38, 20)
        Me.txtResY.TabIndex = 11
        Me.txtResY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.grpPDI.Location = New System.Drawing.Point(12, 301)
        Me.grpPDI.Name = "grpPDI"
        Me.grpPDI.Size = New System.Drawing.Size(629, 90)
        Me.grpPDI.TabIndex = 27
        Me.grpPDI.TabStop = False
        Me.grpPDI.Text = "For PDI competitions"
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
        Me.lblPreferredFileType.Location = New System.Drawing.Point(448, 26)
        Me.lblPreferredFileType.Name = "lblPreferredFileType"
        Me.lblPreferredFileType.Size = New System.Drawing.Size(92, 13)
        Me.lblPreferredFileType.TabIndex = 6
        Me.lblPreferredFileType.Text = "Preferred file type:"
        '
        'cboPreferredFileType
        '
        Me.cboPreferredFileType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPreferredFileType.FormattingEnabled = True
        Me.cboPreferredFileType.Location = New System.Drawing.Point(546, 23)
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
        Me.txtResX.Location = New System.Drawing.Point(138, 53)
        Me.txtResX.Name = "txtResX"
        Me.txtResX.Size = New System.Drawing.Size(39, 20)
        Me.txtResX.TabIndex = 9
        Me.txtResX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboTimeZone
        '
        Me.cboTimeZone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeZone.FormattingEnabled = True
        Me.cboTimeZone.Location = New System.Drawing.Point(127, 198)
        Me.cboTimeZone.Name = "cboTimeZone"
        Me.cboTimeZone.Size = New System.Drawing.Size(504, 21)
        Me.cboTimeZone.TabIndex = 14
        '
        'lblLogo
        '
        Me.lblLogo.BackColor = System.Drawing.SystemColors.Window
        Me.lblLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLogo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLogo.Location = New System.Drawing.Point(127, 270)
        Me.lblLogo.Name = "lblLogo"
        Me.lblLogo.Size = New System.Drawing.Size(423, 20)
        Me.lblLogo.TabIndex = 18
        Me.lblLogo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBrowseLogo
        '
        Me.cmdBrowseLogo.Location = New System.Drawing.Point(556, 269)
        Me.cmdBrowseLogo.Name = "cmdBrowseLogo"
        Me.cmdBrowseLogo.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowseLogo.TabIndex = 19
        Me.cmdBrowseLogo.Text = "Browse"
        Me.cmdBrowseLogo.UseVisualStyleBackColor = True
        '
        'lblLogoLit
        '
        Me.lblLogoLit.AutoSize = True
        Me.lblLogoLit.Location = New System.Drawing.Point(21, 274)
        Me.lblLogoLit.Name = "lblLogoLit"
        Me.lblLogoLit.Size = New System.Drawing.Size(31, 13)
        Me.lblLogoLit.TabIndex = 17
        Me.lblLogoLit.Text = "Logo"
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(554, 397)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(77, 23)
        Me.cmdApply.TabIndex = 31
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'lnkShowAbout
        '
        Me.lnkShowAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkShowAbout.AutoSize = True
        Me.lnkShowAbout.Location = New System.Drawing.Point(128, 402)
        Me.lnkShowAbout.Name = "lnkShowAbout"
        Me.lnkShowAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkShowAbout.TabIndex = 29
        Me.lnkShowAbout.TabStop = True
        Me.lnkShowAbout.Text = "About this page"
        '
        'lblWebSite
        '
        Me.lblWebSite.AutoSize = True
        Me.lblWebSite.Location = New System.Drawing.Point(21, 234)
        Me.lblWebSite.Name = "lblWebSite"
        Me.lblWebSite.Size = New System.Drawing.Size(89, 13)
        Me.lblWebSite.TabIndex = 15
        Me.lblWebSite.Text = "Web site address"
        '
        'txtWebSite
        '
        Me.txtWebSite.Location = New System.Drawing.Point(127, 231)
        Me.txtWebSite.Name = "txtWebSite"
        Me.txtWebSite.Size = New System.Drawing.Size(504, 20)
        Me.txtWebSite.TabIndex = 16
        '
        'cboCountry
        '
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(127, 166)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(271, 21)
        Me.cboCountry.TabIndex = 8
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Location = New System.Drawing.Point(21, 169)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(47, 13)
        Me.lblCountry.TabIndex = 7
        Me.lblCountry.Text = "Country*"
        '
        'lblOrgName
        '
        Me.lblOrgName.AutoSize = True
        Me.lblOrgName.Location = New System.Drawing.Point(21, 19)
        Me.lblOrgName.Name = "lblOrgName"
        Me.lblOrgName.Size = New System.Drawing.Size(70, 13)
        Me.lblOrgName.TabIndex = 0
        Me.lblOrgName.Text = "Organisation*"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.CausesValidation = False
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(27, 397)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 28
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'txtClubAddress
        '
        Me.txtClubAddress.Location = New System.Drawing.Point(127, 79)
        Me.txtClubAddress.Multiline = True
        Me.txtClubAddress.Name = "txtClubAddress"
        Me.txtClubAddress.Size = New System.Drawing.Size(504, 75)
        Me.txtClubAddress.TabIndex = 6
        '
        'lblClubAddress
        '
        Me.lblClubAddress.AutoSize = True
        Me.lblClubAddress.Location = New System.Drawing.Point(21, 82)
        Me.lblClubAddress.Name = "lblClubAddress"
        Me.lblClubAddress.Size = New System.Drawing.Size(45, 13)
        Me.lblClubAddress.TabIndex = 5
        Me.lblClubAddress.Text = "Address"
        '
        'lblOrgCode
        '
        Me.lblOrgCode.AutoSize = True
        Me.lblOrgCode.Location = New System.Drawing.Point(21, 50)
        Me.lblOrgCode.Name = "lblOrgCode"
        Me.lblOrgCode.Size = New System.Drawing.Size(93, 13)
        Me.lblOrgCode.TabIndex = 2
        Me.lblOrgCode.Text = "Organisation code"
        '
        'txtOrgCode
        '
        Me.txtOrgCode.Location = New System.Drawing.Point(127, 47)
        Me.txtOrgCode.Name = "txtOrgCode"
        Me.txtOrgCode.Size = New System.Drawing.Size(100, 20)
        Me.txtOrgCode.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(460, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(175, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "<-- supplied by LanmeVia"
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus.Location = New System.Drawing.Point(231, 399)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(312, 18)
        Me.lblStatus.TabIndex = 30
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCCYcode
        '
        Me.txtCCYcode.Location = New System.Drawing.Point(598, 166)
        Me.txtCCYcode.Name = "txtCCYcode"
        Me.txtCCYcode.Size = New System.Drawing.Size(33, 20)
        Me.txtCCYcode.TabIndex = 12
        '
        'lblCCYcode
        '
        Me.lblCCYcode.AutoSize = True
        Me.lblCCYcode.Location = New System.Drawing.Point(568, 169)
        Me.lblCCYcode.Name = "lblCCYcode"
        Me.lblCCYcode.Size = New System.Drawing.Size(31, 13)
        Me.lblCCYcode.TabIndex = 11
        Me.lblCCYcode.Text = "code"
        '
        'txtCCYSymbol
        '
        Me.txtCCYSymbol.Location = New System.Drawing.Point(533, 166)
        Me.txtCCYSymbol.Name = "txtCCYSymbol"
        Me.txtCCYSymbol.Size = New System.Drawing.Size(29, 20)
        Me.txtCCYSymbol.TabIndex = 10
        '
        'lblDefultCCY
        '
        Me.lblDefultCCY.AutoSize = True
        Me.lblDefultCCY.Location = New System.Drawing.Point(404, 169)
        Me.lblDefultCCY.Name = "lblDefultCCY"
        Me.lblDefultCCY.Size = New System.Drawing.Size(129, 13)
        Me.lblDefultCCY.TabIndex = 9
        Me.lblDefultCCY.Text = "Default currency :  symbol"
        '
        'txtOrgName
        '
        Me.txtOrgName.Location = New System.Drawing.Point(129, 16)
        Me.txtOrgName.Name = "txtOrgName"
        Me.txtOrgName.Size = New System.Drawing.Size(502, 20)
        Me.txtOrgName.TabIndex = 32
        '
        'txtEntryPassword
        '
        Me.txtEntryPassword.Location = New System.Drawing.Point(317, 47)
        Me.txtEntryPassword.Name = "txtEntryPassword"
        Me.txtEntryPassword.Size = New System.Drawing.Size(137, 20)
        Me.txtEntryPassword.TabIndex = 34
        '
        'lblEntryPassword
        '
        Me.lblEntryPassword.AutoSize = True
        Me.lblEntryPassword.Location = New System.Drawing.Point(233, 50)
        Me.lblEntryPassword.Name = "lblEntryPassword"
        Me.lblEntryPassword.Size = New System.Drawing.Size(78, 13)
        Me.lblEntryPassword.TabIndex = 33
        Me.lblEntryPassword.Text = "Web password"
        '
        'frmUpdateOrgDataPhotEx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(650, 432)
        Me.Controls.Add(Me.txtEntryPassword)
        Me.Controls.Add(Me.lblEntryPassword)
        Me.Controls.Add(Me.txtOrgName)
        Me.Controls.Add(Me.txtCCYcode)
        Me.Controls.Add(Me.lblCCYcode)
        Me.Controls.Add(Me.txtCCYSymbol)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblDefultCCY)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtOrgCode)
        Me.Controls.Add(Me.lblOrgCode)
        Me.Controls.Add(Me.lblTimeZone)
        Me.Controls.Add(Me.cboTimeZone)
        Me.Controls.Add(Me.lblLogo)
        Me.Controls.Add(Me.grpPDI)
        Me.Controls.Add(Me.cmdBrowseLogo)
        Me.Controls.Add(Me.lblLogoLit)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.lnkShowAbout)
        Me.Controls.Add(Me.lblWebSite)
        Me.Controls.Add(Me.txtWebSite)
        Me.Controls.Add(Me.cboCountry)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.lblOrgName)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.txtClubAddress)
        Me.Controls.Add(Me.lblClubAddress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUpdateOrgDataPhotEx"
        Me.Text = "frmUpdateOrgDataPho"
        Me.grpPDI.ResumeLayout(False)
        Me.grpPDI.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTimeZone As Label
    Friend WithEvents txtResY As TextBox
    Friend WithEvents grpPDI As GroupBox
    Friend WithEvents lblPermitted As Label
    Friend WithEvents lblPreferredFileType As Label
    Friend WithEvents cboPreferredFileType As ComboBox
    Friend WithEvents chkJpg As CheckBox
    Friend WithEvents chkTif As CheckBox
    Friend WithEvents chkPng As CheckBox
    Friend WithEvents chkGif As CheckBox
    Friend WithEvents chkBmp As CheckBox
    Friend WithEvents lblProjectorRes As Label
    Friend WithEvents lblByLit As Label
    Friend WithEvents lblPixLit As Label
    Friend WithEvents lblMaxFileSize As Label
    Friend WithEvents lblMbytesLit As Label
    Friend WithEvents txtMaxFileSize As TextBox
    Friend WithEvents txtResX As TextBox
    Friend WithEvents cboTimeZone As ComboBox
    Friend WithEvents lblLogo As Label
    Friend WithEvents cmdBrowseLogo As Button
    Friend WithEvents lblLogoLit As Label
    Friend WithEvents cmdApply As Button
    Friend WithEvents lnkShowAbout As LinkLabel
    Friend WithEvents lblWebSite As Label
    Friend WithEvents txtWebSite As TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cboCountry As ComboBox
    Friend WithEvents lblCountry As Label
    Friend WithEvents lblOrgName As Label
    Friend WithEvents cmdCancel As Button
    Friend WithEvents txtClubAddress As TextBox
    Friend WithEvents lblClubAddress As Label
    Friend WithEvents lblOrgCode As Label
    Friend WithEvents txtOrgCode As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents lblStatus As Label
    Friend WithEvents txtCCYcode As TextBox
    Friend WithEvents lblCCYcode As Label
    Friend WithEvents txtCCYSymbol As TextBox
    Friend WithEvents lblDefultCCY As Label
    Friend WithEvents txtOrgName As TextBox
    Friend WithEvents txtEntryPassword As TextBox
    Friend WithEvents lblEntryPassword As Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCellSpec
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
    Me.pnlDefaultFont = New System.Windows.Forms.Panel()
    Me.cpDefaultFontColour = New LaMarvin.Windows.Forms.ColorPicker()
    Me.lblSelectedFont = New System.Windows.Forms.Label()
    Me.cmdSetFont = New System.Windows.Forms.Button()
    Me.pnlPage = New System.Windows.Forms.Panel()
    Me.lblCanvasType = New System.Windows.Forms.Label()
    Me.cboCanvasType = New System.Windows.Forms.ComboBox()
    Me.pnlSize = New System.Windows.Forms.Panel()
    Me.pnlUserSize = New System.Windows.Forms.Panel()
    Me.cboCanvasUnits = New System.Windows.Forms.ComboBox()
    Me.txtCanvasHeight = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.txtCanvasWidth = New System.Windows.Forms.TextBox()
    Me.lblCanvasSize = New System.Windows.Forms.Label()
    Me.lblMarqueeColour = New System.Windows.Forms.Label()
    Me.cpMarqueeColour = New LaMarvin.Windows.Forms.ColorPicker()
    Me.cpDefaultBackColour = New LaMarvin.Windows.Forms.ColorPicker()
    Me.pnlBackground = New System.Windows.Forms.Panel()
    Me.lblBackgroundLit = New System.Windows.Forms.Label()
    Me.cmdSelectBackground = New System.Windows.Forms.Button()
    Me.lblBackgroundImage = New System.Windows.Forms.Label()
    Me.cmdDesign = New System.Windows.Forms.Button()
    Me.lnkAbout = New System.Windows.Forms.LinkLabel()
    Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
    Me.cmdCancel = New System.Windows.Forms.Button()
    Me.pnlDefaultFont.SuspendLayout()
    Me.pnlPage.SuspendLayout()
    Me.pnlSize.SuspendLayout()
    Me.pnlUserSize.SuspendLayout()
    Me.pnlBackground.SuspendLayout()
    Me.SuspendLayout()
    '
    'pnlDefaultFont
    '
    Me.pnlDefaultFont.Controls.Add(Me.cpDefaultFontColour)
    Me.pnlDefaultFont.Controls.Add(Me.lblSelectedFont)
    Me.pnlDefaultFont.Controls.Add(Me.cmdSetFont)
    Me.pnlDefaultFont.Enabled = False
    Me.pnlDefaultFont.Location = New System.Drawing.Point(12, 105)
    Me.pnlDefaultFont.Name = "pnlDefaultFont"
    Me.pnlDefaultFont.Size = New System.Drawing.Size(557, 31)
    Me.pnlDefaultFont.TabIndex = 4
    '
    'cpDefaultFontColour
    '
    Me.cpDefaultFontColour.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
    Me.cpDefaultFontColour.Location = New System.Drawing.Point(474, 5)
    Me.cpDefaultFontColour.Name = "cpDefaultFontColour"
    Me.cpDefaultFontColour.Size = New System.Drawing.Size(75, 23)
    Me.cpDefaultFontColour.TabIndex = 5
    '
    'lblSelectedFont
    '
    Me.lblSelectedFont.AutoSize = True
    Me.lblSelectedFont.Location = New System.Drawing.Point(8, 10)
    Me.lblSelectedFont.Name = "lblSelectedFont"
    Me.lblSelectedFont.Size = New System.Drawing.Size(111, 13)
    Me.lblSelectedFont.TabIndex = 4
    Me.lblSelectedFont.Text = "This is the default font"
    '
    'cmdSetFont
    '
    Me.cmdSetFont.Location = New System.Drawing.Point(393, 5)
    Me.cmdSetFont.Name = "cmdSetFont"
    Me.cmdSetFont.Size = New System.Drawing.Size(75, 23)
    Me.cmdSetFont.TabIndex = 3
    Me.cmdSetFont.Text = "Change"
    Me.cmdSetFont.UseVisualStyleBackColor = True
    '
    'pnlPage
    '
    Me.pnlPage.Controls.Add(Me.lblCanvasType)
    Me.pnlPage.Controls.Add(Me.cboCanvasType)
    Me.pnlPage.Location = New System.Drawing.Point(12, 12)
    Me.pnlPage.Name = "pnlPage"
    Me.pnlPage.Size = New System.Drawing.Size(557, 31)
    Me.pnlPage.TabIndex = 3
    '
    'lblCanvasType
    '
    Me.lblCanvasType.AutoSize = True
    Me.lblCanvasType.Location = New System.Drawing.Point(8, 7)
    Me.lblCanvasType.Name = "lblCanvasType"
    Me.lblCanvasType.Size = New System.Drawing.Size(66, 13)
    Me.lblCanvasType.TabIndex = 52
    Me.lblCanvasType.Text = "Canvas type"
    '
    'cboCanvasType
    '
    Me.cboCanvasType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboCanvasType.FormattingEnabled = True
    Me.cboCanvasType.Location = New System.Drawing.Point(80, 4)
    Me.cboCanvasType.Name = "cboCanvasType"
    Me.cboCanvasType.Size = New System.Drawing.Size(469, 21)
    Me.cboCanvasType.TabIndex = 51
    '
    'pnlSize
    '
    Me.pnlSize.Controls.Add(Me.pnlUserSize)
    Me.pnlSize.Controls.Add(Me.lblMarqueeColour)
    Me.pnlSize.Controls.Add(Me.cpMarqueeColour)
    Me.pnlSize.Controls.Add(Me.cpDefaultBackColour)
    Me.pnlSize.Location = New System.Drawing.Point(12, 43)
    Me.pnlSize.Name = "pnlSize"
    Me.pnlSize.Size = New System.Drawing.Size(557, 31)
    Me.pnlSize.TabIndex = 2
    '
    'pnlUserSize
    '
    Me.pnlUserSize.Controls.Add(Me.cboCanvasUnits)
    Me.pnlUserSize.Controls.Add(Me.txtCanvasHeight)
    Me.pnlUserSize.Controls.Add(Me.Label2)
    Me.pnlUserSize.Controls.Add(Me.txtCanvasWidth)
    Me.pnlUserSize.Controls.Add(Me.lblCanvasSize)
    Me.pnlUserSize.Location = New System.Drawing.Point(8, 4)
    Me.pnlUserSize.Name = "pnlUserSize"
    Me.pnlUserSize.Size = New System.Drawing.Size(286, 23)
    Me.pnlUserSize.TabIndex = 8
    '
    'cboCanvasUnits
    '
    Me.cboCanvasUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboCanvasUnits.FormattingEnabled = True
    Me.cboCanvasUnits.Items.AddRange(New Object() {"mm", "cm", "inches", "pixels"})
    Me.cboCanvasUnits.Location = New System.Drawing.Point(70, 1)
    Me.cboCanvasUnits.Name = "cboCanvasUnits"
    Me.cboCanvasUnits.Size = New System.Drawing.Size(54, 21)
    Me.cboCanvasUnits.TabIndex = 1
    '
    'txtCanvasHeight
    '
    Me.txtCanvasHeight.Location = New System.Drawing.Point(216, 1)
    Me.txtCanvasHeight.Name = "txtCanvasHeight"
    Me.txtCanvasHeight.Size = New System.Drawing.Size(33, 20)
    Me.txtCanvasHeight.TabIndex = 4
    Me.txtCanvasHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(175, 4)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(105, 13)
    Me.Label2.TabIndex = 3
    Me.Label2.Text = "wide by              high"
    '
    'txtCanvasWidth
    '
    Me.txtCanvasWidth.Location = New System.Drawing.Point(140, 1)
    Me.txtCanvasWidth.Name = "txtCanvasWidth"
    Me.txtCanvasWidth.Size = New System.Drawing.Size(33, 20)
    Me.txtCanvasWidth.TabIndex = 2
    Me.txtCanvasWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'lblCanvasSize
    '
    Me.lblCanvasSize.AutoSize = True
    Me.lblCanvasSize.Location = New System.Drawing.Point(0, 4)
    Me.lblCanvasSize.Name = "lblCanvasSize"
    Me.lblCanvasSize.Size = New System.Drawing.Size(64, 13)
    Me.lblCanvasSize.TabIndex = 0
    Me.lblCanvasSize.Text = "Canvas size"
    '
    'lblMarqueeColour
    '
    Me.lblMarqueeColour.AutoSize = True
    Me.lblMarqueeColour.Location = New System.Drawing.Point(419, 8)
    Me.lblMarqueeColour.Name = "lblMarqueeColour"
    Me.lblMarqueeColour.Size = New System.Drawing.Size(49, 13)
    Me.lblMarqueeColour.TabIndex = 6
    Me.lblMarqueeColour.Text = "Marquee"
    '
    'cpMarqueeColour
    '
    Me.cpMarqueeColour.Color = System.Drawing.Color.Orange
    Me.cpMarqueeColour.Location = New System.Drawing.Point(474, 5)
    Me.cpMarqueeColour.Name = "cpMarqueeColour"
    Me.cpMarqueeColour.Size = New System.Drawing.Size(75, 23)
    Me.cpMarqueeColour.TabIndex = 7
    '
    'cpDefaultBackColour
    '
    Me.cpDefaultBackColour.Color = System.Drawing.Color.White
    Me.cpDefaultBackColour.Location = New System.Drawing.Point(300, 5)
    Me.cpDefaultBackColour.Name = "cpDefaultBackColour"
    Me.cpDefaultBackColour.Size = New System.Drawing.Size(75, 23)
    Me.cpDefaultBackColour.TabIndex = 5
    '
    'pnlBackground
    '
    Me.pnlBackground.Controls.Add(Me.lblBackgroundLit)
    Me.pnlBackground.Controls.Add(Me.cmdSelectBackground)
    Me.pnlBackground.Controls.Add(Me.lblBackgroundImage)
    Me.pnlBackground.Enabled = False
    Me.pnlBackground.Location = New System.Drawing.Point(12, 74)
    Me.pnlBackground.Name = "pnlBackground"
    Me.pnlBackground.Size = New System.Drawing.Size(557, 31)
    Me.pnlBackground.TabIndex = 0
    '
    'lblBackgroundLit
    '
    Me.lblBackgroundLit.AutoSize = True
    Me.lblBackgroundLit.Location = New System.Drawing.Point(8, 10)
    Me.lblBackgroundLit.Name = "lblBackgroundLit"
    Me.lblBackgroundLit.Size = New System.Drawing.Size(90, 13)
    Me.lblBackgroundLit.TabIndex = 6
    Me.lblBackgroundLit.Text = "Bacground image"
    '
    'cmdSelectBackground
    '
    Me.cmdSelectBackground.Location = New System.Drawing.Point(474, 3)
    Me.cmdSelectBackground.Name = "cmdSelectBackground"
    Me.cmdSelectBackground.Size = New System.Drawing.Size(75, 23)
    Me.cmdSelectBackground.TabIndex = 1
    Me.cmdSelectBackground.Text = "Select"
    Me.cmdSelectBackground.UseVisualStyleBackColor = True
    '
    'lblBackgroundImage
    '
    Me.lblBackgroundImage.BackColor = System.Drawing.SystemColors.ControlLightLight
    Me.lblBackgroundImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblBackgroundImage.Location = New System.Drawing.Point(104, 3)
    Me.lblBackgroundImage.Name = "lblBackgroundImage"
    Me.lblBackgroundImage.Size = New System.Drawing.Size(364, 23)
    Me.lblBackgroundImage.TabIndex = 0
    Me.lblBackgroundImage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'cmdDesign
    '
    Me.cmdDesign.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdDesign.Enabled = False
    Me.cmdDesign.Location = New System.Drawing.Point(494, 146)
    Me.cmdDesign.Name = "cmdDesign"
    Me.cmdDesign.Size = New System.Drawing.Size(75, 23)
    Me.cmdDesign.TabIndex = 50
    Me.cmdDesign.Text = "Design"
    Me.cmdDesign.UseVisualStyleBackColor = True
    '
    'lnkAbout
    '
    Me.lnkAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.lnkAbout.AutoSize = True
    Me.lnkAbout.Location = New System.Drawing.Point(266, 151)
    Me.lnkAbout.Name = "lnkAbout"
    Me.lnkAbout.Size = New System.Drawing.Size(81, 13)
    Me.lnkAbout.TabIndex = 52
    Me.lnkAbout.TabStop = True
    Me.lnkAbout.Text = "About this page"
    '
    'cmdCancel
    '
    Me.cmdCancel.Location = New System.Drawing.Point(12, 145)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
    Me.cmdCancel.TabIndex = 53
    Me.cmdCancel.Text = "Cancel"
    Me.cmdCancel.UseVisualStyleBackColor = True
    '
    'frmCellSpec
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
    Me.ClientSize = New System.Drawing.Size(580, 180)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.pnlDefaultFont)
    Me.Controls.Add(Me.lnkAbout)
    Me.Controls.Add(Me.pnlPage)
    Me.Controls.Add(Me.pnlSize)
    Me.Controls.Add(Me.pnlBackground)
    Me.Controls.Add(Me.cmdDesign)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Name = "frmCellSpec"
    Me.Text = "frmCellSpec"
    Me.pnlDefaultFont.ResumeLayout(False)
    Me.pnlDefaultFont.PerformLayout()
    Me.pnlPage.ResumeLayout(False)
    Me.pnlPage.PerformLayout()
    Me.pnlSize.ResumeLayout(False)
    Me.pnlSize.PerformLayout()
    Me.pnlUserSize.ResumeLayout(False)
    Me.pnlUserSize.PerformLayout()
    Me.pnlBackground.ResumeLayout(False)
    Me.pnlBackground.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

  Friend WithEvents pnlDefaultFont As System.Windows.Forms.Panel
  Friend WithEvents cpDefaultFontColour As LaMarvin.Windows.Forms.ColorPicker
  Friend WithEvents lblSelectedFont As System.Windows.Forms.Label
  Friend WithEvents cmdSetFont As System.Windows.Forms.Button
  Friend WithEvents pnlPage As System.Windows.Forms.Panel
  Friend WithEvents lblCanvasType As System.Windows.Forms.Label
  Friend WithEvents cboCanvasType As System.Windows.Forms.ComboBox
  Friend WithEvents pnlSize As System.Windows.Forms.Panel
  Friend WithEvents lblMarqueeColour As System.Windows.Forms.Label
  Friend WithEvents cpMarqueeColour As LaMarvin.Windows.Forms.ColorPicker
  Friend WithEvents cpDefaultBackColour As LaMarvin.Windows.Forms.ColorPicker
  Friend WithEvents cboCanvasUnits As System.Windows.Forms.ComboBox
  Friend WithEvents txtCanvasHeight As System.Windows.Forms.TextBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtCanvasWidth As System.Windows.Forms.TextBox
  Friend WithEvents lblCanvasSize As System.Windows.Forms.Label
  Friend WithEvents pnlBackground As System.Windows.Forms.Panel
  Friend WithEvents lblBackgroundLit As System.Windows.Forms.Label
  Friend WithEvents cmdSelectBackground As System.Windows.Forms.Button
  Friend WithEvents lblBackgroundImage As System.Windows.Forms.Label
  Friend WithEvents cmdDesign As System.Windows.Forms.Button
  Friend WithEvents lnkAbout As System.Windows.Forms.LinkLabel
  Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
  Friend WithEvents cmdCancel As System.Windows.Forms.Button
  Friend WithEvents pnlUserSize As System.Windows.Forms.Panel
End Class

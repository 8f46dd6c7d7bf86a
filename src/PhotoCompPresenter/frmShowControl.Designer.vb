<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowControl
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
    Me.lblAd = New System.Windows.Forms.Label()
    Me.lblCompTitle = New System.Windows.Forms.Label()
    Me.grpControl = New System.Windows.Forms.GroupBox()
    Me.cboClass = New System.Windows.Forms.ComboBox()
    Me.cboMedium = New System.Windows.Forms.ComboBox()
    Me.pnlPDI = New System.Windows.Forms.Panel()
    Me.chkLightbox = New System.Windows.Forms.CheckBox()
    Me.chkContinuous = New System.Windows.Forms.CheckBox()
    Me.txtDelay = New System.Windows.Forms.TextBox()
    Me.grpSelect = New System.Windows.Forms.GroupBox()
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.lblEntryCount = New System.Windows.Forms.Label()
    Me.txtTopN = New System.Windows.Forms.TextBox()
    Me.btnTop = New System.Windows.Forms.RadioButton()
    Me.btnHeldBack = New System.Windows.Forms.RadioButton()
    Me.btnAll = New System.Windows.Forms.RadioButton()
    Me.chkLoop = New System.Windows.Forms.CheckBox()
    Me.txtInterval = New System.Windows.Forms.Label()
    Me.pnlControls = New System.Windows.Forms.Panel()
    Me.cmdExit = New System.Windows.Forms.Button()
    Me.cmdShow = New System.Windows.Forms.Button()
    Me.lblEvaluationOnly = New System.Windows.Forms.Label()
    Me.lblHelp = New System.Windows.Forms.Label()
    Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
    Me.CMlogo = New cmImage.CMimage()
    Me.cmdOptions = New System.Windows.Forms.Button()
    Me.cmdAwards = New System.Windows.Forms.Button()
    Me.grpCDND = New System.Windows.Forms.GroupBox()
    Me.lblCDNDclass = New System.Windows.Forms.Label()
    Me.btnCDND4 = New System.Windows.Forms.RadioButton()
    Me.btnCDND3 = New System.Windows.Forms.RadioButton()
    Me.btnCDND2 = New System.Windows.Forms.RadioButton()
    Me.btnCDND1 = New System.Windows.Forms.RadioButton()
    Me.btnCDND5 = New System.Windows.Forms.RadioButton()
    Me.grpControl.SuspendLayout()
    Me.pnlPDI.SuspendLayout()
    Me.grpSelect.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    Me.pnlControls.SuspendLayout()
    CType(Me.CMlogo,System.ComponentModel.ISupportInitialize).BeginInit
    Me.grpCDND.SuspendLayout
    Me.SuspendLayout
    '
    'lblAd
    '
    Me.lblAd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
    Me.lblAd.AutoSize = true
    Me.lblAd.BackColor = System.Drawing.Color.Black
    Me.lblAd.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lblAd.ForeColor = System.Drawing.Color.White
    Me.lblAd.Location = New System.Drawing.Point(27, 693)
    Me.lblAd.Name = "lblAd"
    Me.lblAd.Size = New System.Drawing.Size(233, 23)
    Me.lblAd.TabIndex = 3
    Me.lblAd.Text = "showvendor.example"
    '
    'lblCompTitle
    '
    Me.lblCompTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.lblCompTitle.BackColor = System.Drawing.Color.Black
    Me.lblCompTitle.Font = New System.Drawing.Font("Arial", 36!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lblCompTitle.ForeColor = System.Drawing.Color.White
    Me.lblCompTitle.Location = New System.Drawing.Point(1, 462)
    Me.lblCompTitle.Name = "lblCompTitle"
    Me.lblCompTitle.Size = New System.Drawing.Size(659, 58)
    Me.lblCompTitle.TabIndex = 4
    Me.lblCompTitle.Text = "Competition Title"
    Me.lblCompTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'grpControl
    '
    Me.grpControl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.grpControl.BackColor = System.Drawing.Color.Black
    Me.grpControl.Controls.Add(Me.cboClass)
    Me.grpControl.Controls.Add(Me.cboMedium)
    Me.grpControl.Controls.Add(Me.pnlPDI)
    Me.grpControl.Controls.Add(Me.pnlControls)
    Me.grpControl.Location = New System.Drawing.Point(430, 522)
    Me.grpControl.Name = "grpControl"
    Me.grpControl.Size = New System.Drawing.Size(202, 211)
    Me.grpControl.TabIndex = 5
    Me.grpControl.TabStop = false
    '
    'cboClass
    '
    Me.cboClass.BackColor = System.Drawing.Color.Black
    Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboClass.ForeColor = System.Drawing.Color.White
    Me.cboClass.FormattingEnabled = true
    Me.cboClass.Location = New System.Drawing.Point(6, 39)
    Me.cboClass.Name = "cboClass"
    Me.cboClass.Size = New System.Drawing.Size(190, 21)
    Me.cboClass.TabIndex = 2
    '
    'cboMedium
    '
    Me.cboMedium.BackColor = System.Drawing.Color.Black
    Me.cboMedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboMedium.ForeColor = System.Drawing.Color.White
    Me.cboMedium.FormattingEnabled = true
    Me.cboMedium.Location = New System.Drawing.Point(6, 13)
    Me.cboMedium.Name = "cboMedium"
    Me.cboMedium.Size = New System.Drawing.Size(190, 21)
    Me.cboMedium.TabIndex = 0
    '
    'pnlPDI
    '
    Me.pnlPDI.Controls.Add(Me.chkLightbox)
    Me.pnlPDI.Controls.Add(Me.chkContinuous)
    Me.pnlPDI.Controls.Add(Me.txtDelay)
    Me.pnlPDI.Controls.Add(Me.grpSelect)
    Me.pnlPDI.Controls.Add(Me.chkLoop)
    Me.pnlPDI.Controls.Add(Me.txtInterval)
    Me.pnlPDI.Location = New System.Drawing.Point(6, 58)
    Me.pnlPDI.Name = "pnlPDI"
    Me.pnlPDI.Size = New System.Drawing.Size(190, 117)
    Me.pnlPDI.TabIndex = 7
    '
    'chkLightbox
    '
    Me.chkLightbox.AutoSize = true
    Me.chkLightbox.ForeColor = System.Drawing.Color.White
    Me.chkLightbox.Location = New System.Drawing.Point(103, 93)
    Me.chkLightbox.Name = "chkLightbox"
    Me.chkLightbox.Size = New System.Drawing.Size(84, 17)
    Me.chkLightbox.TabIndex = 0
    Me.chkLightbox.Text = "Use lightbox"
    Me.chkLightbox.UseVisualStyleBackColor = true
    '
    'chkContinuous
    '
    Me.chkContinuous.AutoSize = true
    Me.chkContinuous.BackColor = System.Drawing.Color.Black
    Me.chkContinuous.ForeColor = System.Drawing.Color.White
    Me.chkContinuous.Location = New System.Drawing.Point(10, 71)
    Me.chkContinuous.Name = "chkContinuous"
    Me.chkContinuous.Size = New System.Drawing.Size(108, 17)
    Me.chkContinuous.TabIndex = 4
    Me.chkContinuous.Text = "Continuous every"
    Me.chkContinuous.UseVisualStyleBackColor = false
    '
    'txtDelay
    '
    Me.txtDelay.Location = New System.Drawing.Point(119, 69)
    Me.txtDelay.Name = "txtDelay"
    Me.txtDelay.Size = New System.Drawing.Size(23, 20)
    Me.txtDelay.TabIndex = 5
    Me.txtDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'grpSelect
    '
    Me.grpSelect.Controls.Add(Me.GroupBox3)
    Me.grpSelect.Controls.Add(Me.txtTopN)
    Me.grpSelect.Controls.Add(Me.btnTop)
    Me.grpSelect.Controls.Add(Me.btnHeldBack)
    Me.grpSelect.Controls.Add(Me.btnAll)
    Me.grpSelect.Location = New System.Drawing.Point(0, 1)
    Me.grpSelect.Name = "grpSelect"
    Me.grpSelect.Size = New System.Drawing.Size(190, 65)
    Me.grpSelect.TabIndex = 3
    Me.grpSelect.TabStop = false
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.lblEntryCount)
    Me.GroupBox3.Location = New System.Drawing.Point(123, 8)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(60, 48)
    Me.GroupBox3.TabIndex = 4
    Me.GroupBox3.TabStop = false
    '
    'lblEntryCount
    '
    Me.lblEntryCount.BackColor = System.Drawing.Color.Black
    Me.lblEntryCount.Font = New System.Drawing.Font("Arial", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lblEntryCount.ForeColor = System.Drawing.Color.White
    Me.lblEntryCount.Location = New System.Drawing.Point(5, 8)
    Me.lblEntryCount.Name = "lblEntryCount"
    Me.lblEntryCount.Size = New System.Drawing.Size(54, 36)
    Me.lblEntryCount.TabIndex = 0
    Me.lblEntryCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtTopN
    '
    Me.txtTopN.Location = New System.Drawing.Point(93, 38)
    Me.txtTopN.Name = "txtTopN"
    Me.txtTopN.Size = New System.Drawing.Size(20, 20)
    Me.txtTopN.TabIndex = 3
    Me.txtTopN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'btnTop
    '
    Me.btnTop.AutoSize = true
    Me.btnTop.BackColor = System.Drawing.Color.Black
    Me.btnTop.ForeColor = System.Drawing.Color.White
    Me.btnTop.Location = New System.Drawing.Point(31, 39)
    Me.btnTop.Name = "btnTop"
    Me.btnTop.Size = New System.Drawing.Size(60, 17)
    Me.btnTop.TabIndex = 2
    Me.btnTop.Text = "Awards"
    Me.btnTop.UseVisualStyleBackColor = false
    '
    'btnHeldBack
    '
    Me.btnHeldBack.AutoSize = true
    Me.btnHeldBack.BackColor = System.Drawing.Color.Black
    Me.btnHeldBack.ForeColor = System.Drawing.Color.White
    Me.btnHeldBack.Location = New System.Drawing.Point(52, 16)
    Me.btnHeldBack.Name = "btnHeldBack"
    Me.btnHeldBack.Size = New System.Drawing.Size(74, 17)
    Me.btnHeldBack.TabIndex = 1
    Me.btnHeldBack.Text = "Held back"
    Me.btnHeldBack.UseVisualStyleBackColor = false
    '
    'btnAll
    '
    Me.btnAll.AutoSize = true
    Me.btnAll.BackColor = System.Drawing.Color.Black
    Me.btnAll.ForeColor = System.Drawing.Color.White
    Me.btnAll.Location = New System.Drawing.Point(10, 16)
    Me.btnAll.Name = "btnAll"
    Me.btnAll.Size = New System.Drawing.Size(36, 17)
    Me.btnAll.TabIndex = 0
    Me.btnAll.Text = "All"
    Me.btnAll.UseVisualStyleBackColor = false
    '
    'chkLoop
    '
    Me.chkLoop.AutoSize = true
    Me.chkLoop.BackColor = System.Drawing.Color.Black
    Me.chkLoop.ForeColor = System.Drawing.Color.White
    Me.chkLoop.Location = New System.Drawing.Point(29, 93)
    Me.chkLoop.Name = "chkLoop"
    Me.chkLoop.Size = New System.Drawing.Size(50, 17)
    Me.chkLoop.TabIndex = 7
    Me.chkLoop.Text = "Loop"
    Me.chkLoop.UseVisualStyleBackColor = false
    '
    'txtInterval
    '
    Me.txtInterval.AutoSize = true
    Me.txtInterval.BackColor = System.Drawing.Color.Black
    Me.txtInterval.ForeColor = System.Drawing.Color.White
    Me.txtInterval.Location = New System.Drawing.Point(145, 72)
    Me.txtInterval.Name = "txtInterval"
    Me.txtInterval.Size = New System.Drawing.Size(47, 13)
    Me.txtInterval.TabIndex = 6
    Me.txtInterval.Text = "seconds"
    '
    'pnlControls
    '
    Me.pnlControls.Controls.Add(Me.cmdExit)
    Me.pnlControls.Controls.Add(Me.cmdShow)
    Me.pnlControls.Location = New System.Drawing.Point(6, 181)
    Me.pnlControls.Name = "pnlControls"
    Me.pnlControls.Size = New System.Drawing.Size(192, 25)
    Me.pnlControls.TabIndex = 10
    '
    'cmdExit
    '
    Me.cmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
    Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdExit.FlatAppearance.BorderColor = System.Drawing.Color.White
    Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdExit.ForeColor = System.Drawing.Color.White
    Me.cmdExit.Location = New System.Drawing.Point(0, 0)
    Me.cmdExit.Name = "cmdExit"
    Me.cmdExit.Size = New System.Drawing.Size(75, 23)
    Me.cmdExit.TabIndex = 11
    Me.cmdExit.Text = "Exit"
    Me.cmdExit.UseVisualStyleBackColor = false
    '
    'cmdShow
    '
    Me.cmdShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
    Me.cmdShow.FlatAppearance.BorderColor = System.Drawing.Color.White
    Me.cmdShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdShow.ForeColor = System.Drawing.Color.White
    Me.cmdShow.Location = New System.Drawing.Point(117, 0)
    Me.cmdShow.Name = "cmdShow"
    Me.cmdShow.Size = New System.Drawing.Size(75, 23)
    Me.cmdShow.TabIndex = 10
    Me.cmdShow.Text = "Show"
    Me.cmdShow.UseVisualStyleBackColor = false
    '
    'lblEvaluationOnly
    '
    Me.lblEvaluationOnly.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.lblEvaluationOnly.AutoSize = true
    Me.lblEvaluationOnly.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lblEvaluationOnly.ForeColor = System.Drawing.Color.Red
    Me.lblEvaluationOnly.Location = New System.Drawing.Point(433, 9)
    Me.lblEvaluationOnly.Name = "lblEvaluationOnly"
    Me.lblEvaluationOnly.Size = New System.Drawing.Size(199, 31)
    Me.lblEvaluationOnly.TabIndex = 6
    Me.lblEvaluationOnly.Text = "Evaluation only"
    '
    'lblHelp
    '
    Me.lblHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
    Me.lblHelp.AutoSize = true
    Me.lblHelp.ForeColor = System.Drawing.Color.White
    Me.lblHelp.Location = New System.Drawing.Point(8, 723)
    Me.lblHelp.Name = "lblHelp"
    Me.lblHelp.Size = New System.Drawing.Size(13, 13)
    Me.lblHelp.TabIndex = 8
    Me.lblHelp.Text = "?"
    '
    'CMlogo
    '
    Me.CMlogo.AllowDrop = true
    Me.CMlogo.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.CMlogo.FilePathTextBox = Nothing
    Me.CMlogo.Location = New System.Drawing.Point(83, 92)
    Me.CMlogo.Name = "CMlogo"
    Me.CMlogo.Size = New System.Drawing.Size(495, 366)
    Me.CMlogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.CMlogo.TabIndex = 9
    Me.CMlogo.TabStop = false
    '
    'cmdOptions
    '
    Me.cmdOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
    Me.cmdOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
    Me.cmdOptions.FlatAppearance.BorderColor = System.Drawing.Color.White
    Me.cmdOptions.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdOptions.ForeColor = System.Drawing.Color.White
    Me.cmdOptions.Location = New System.Drawing.Point(31, 652)
    Me.cmdOptions.Name = "cmdOptions"
    Me.cmdOptions.Size = New System.Drawing.Size(75, 23)
    Me.cmdOptions.TabIndex = 10
    Me.cmdOptions.Text = "Options"
    Me.cmdOptions.UseVisualStyleBackColor = false
    '
    'cmdAwards
    '
    Me.cmdAwards.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
    Me.cmdAwards.BackColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
    Me.cmdAwards.FlatAppearance.BorderColor = System.Drawing.Color.White
    Me.cmdAwards.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdAwards.ForeColor = System.Drawing.Color.White
    Me.cmdAwards.Location = New System.Drawing.Point(31, 614)
    Me.cmdAwards.Name = "cmdAwards"
    Me.cmdAwards.Size = New System.Drawing.Size(75, 23)
    Me.cmdAwards.TabIndex = 11
    Me.cmdAwards.Text = "Awards"
    Me.cmdAwards.UseVisualStyleBackColor = false
    Me.cmdAwards.Visible = false
    '
    'grpCDND
    '
    Me.grpCDND.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.grpCDND.BackColor = System.Drawing.Color.Black
    Me.grpCDND.Controls.Add(Me.btnCDND5)
    Me.grpCDND.Controls.Add(Me.lblCDNDclass)
    Me.grpCDND.Controls.Add(Me.btnCDND4)
    Me.grpCDND.Controls.Add(Me.btnCDND3)
    Me.grpCDND.Controls.Add(Me.btnCDND2)
    Me.grpCDND.Controls.Add(Me.btnCDND1)
    Me.grpCDND.Location = New System.Drawing.Point(205, 522)
    Me.grpCDND.Name = "grpCDND"
    Me.grpCDND.Size = New System.Drawing.Size(202, 211)
    Me.grpCDND.TabIndex = 11
    Me.grpCDND.TabStop = false
    '
    'lblCDNDclass
    '
    Me.lblCDNDclass.AutoSize = true
    Me.lblCDNDclass.ForeColor = System.Drawing.Color.White
    Me.lblCDNDclass.Location = New System.Drawing.Point(18, 13)
    Me.lblCDNDclass.Name = "lblCDNDclass"
    Me.lblCDNDclass.Size = New System.Drawing.Size(85, 13)
    Me.lblCDNDclass.TabIndex = 4
    Me.lblCDNDclass.Text = "Select a class ->"
    '
    'btnCDND4
    '
    Me.btnCDND4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnCDND4.ForeColor = System.Drawing.Color.White
    Me.btnCDND4.Location = New System.Drawing.Point(18, 148)
    Me.btnCDND4.Name = "btnCDND4"
    Me.btnCDND4.Size = New System.Drawing.Size(160, 17)
    Me.btnCDND4.TabIndex = 3
    Me.btnCDND4.TabStop = true
    Me.btnCDND4.Text = "Assigning awards"
    Me.btnCDND4.UseVisualStyleBackColor = true
    '
    'btnCDND3
    '
    Me.btnCDND3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnCDND3.ForeColor = System.Drawing.Color.White
    Me.btnCDND3.Location = New System.Drawing.Point(18, 113)
    Me.btnCDND3.Name = "btnCDND3"
    Me.btnCDND3.Size = New System.Drawing.Size(160, 17)
    Me.btnCDND3.TabIndex = 2
    Me.btnCDND3.TabStop = true
    Me.btnCDND3.Text = "Second score round"
    Me.btnCDND3.UseVisualStyleBackColor = true
    '
    'btnCDND2
    '
    Me.btnCDND2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnCDND2.ForeColor = System.Drawing.Color.White
    Me.btnCDND2.Location = New System.Drawing.Point(18, 78)
    Me.btnCDND2.Name = "btnCDND2"
    Me.btnCDND2.Size = New System.Drawing.Size(160, 17)
    Me.btnCDND2.TabIndex = 1
    Me.btnCDND2.TabStop = true
    Me.btnCDND2.Text = "First score round"
    Me.btnCDND2.UseVisualStyleBackColor = true
    '
    'btnCDND1
    '
    Me.btnCDND1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnCDND1.ForeColor = System.Drawing.Color.White
    Me.btnCDND1.Location = New System.Drawing.Point(18, 39)
    Me.btnCDND1.Name = "btnCDND1"
    Me.btnCDND1.Size = New System.Drawing.Size(160, 21)
    Me.btnCDND1.TabIndex = 0
    Me.btnCDND1.TabStop = true
    Me.btnCDND1.Text = "Run-through"
    Me.btnCDND1.UseVisualStyleBackColor = true
    '
    'btnCDND5
    '
    Me.btnCDND5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnCDND5.ForeColor = System.Drawing.Color.White
    Me.btnCDND5.Location = New System.Drawing.Point(18, 184)
    Me.btnCDND5.Name = "btnCDND5"
    Me.btnCDND5.Size = New System.Drawing.Size(160, 17)
    Me.btnCDND5.TabIndex = 4
    Me.btnCDND5.TabStop = true
    Me.btnCDND5.Text = "Assign ""Best in Show"""
    Me.btnCDND5.UseVisualStyleBackColor = true
    '
    'frmShowControl
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.Black
    Me.CancelButton = Me.cmdExit
    Me.ClientSize = New System.Drawing.Size(661, 745)
    Me.Controls.Add(Me.grpCDND)
    Me.Controls.Add(Me.cmdAwards)
    Me.Controls.Add(Me.cmdOptions)
    Me.Controls.Add(Me.CMlogo)
    Me.Controls.Add(Me.lblHelp)
    Me.Controls.Add(Me.lblEvaluationOnly)
    Me.Controls.Add(Me.grpControl)
    Me.Controls.Add(Me.lblCompTitle)
    Me.Controls.Add(Me.lblAd)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Name = "frmShowControl"
    Me.ShowInTaskbar = false
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "frmShow"
    Me.grpControl.ResumeLayout(false)
    Me.pnlPDI.ResumeLayout(false)
    Me.pnlPDI.PerformLayout
    Me.grpSelect.ResumeLayout(false)
    Me.grpSelect.PerformLayout
    Me.GroupBox3.ResumeLayout(false)
    Me.pnlControls.ResumeLayout(false)
    CType(Me.CMlogo,System.ComponentModel.ISupportInitialize).EndInit
    Me.grpCDND.ResumeLayout(false)
    Me.grpCDND.PerformLayout
    Me.ResumeLayout(false)
    Me.PerformLayout

End Sub
  Friend WithEvents lblAd As System.Windows.Forms.Label
  Friend WithEvents lblCompTitle As System.Windows.Forms.Label
  Friend WithEvents grpControl As System.Windows.Forms.GroupBox
  Friend WithEvents grpSelect As System.Windows.Forms.GroupBox
  Friend WithEvents btnTop As System.Windows.Forms.RadioButton
  Friend WithEvents btnHeldBack As System.Windows.Forms.RadioButton
  Friend WithEvents btnAll As System.Windows.Forms.RadioButton
  Friend WithEvents cboClass As System.Windows.Forms.ComboBox
  Friend WithEvents cboMedium As System.Windows.Forms.ComboBox
  Friend WithEvents chkContinuous As System.Windows.Forms.CheckBox
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents lblEntryCount As System.Windows.Forms.Label
  Friend WithEvents txtTopN As System.Windows.Forms.TextBox
  Friend WithEvents chkLoop As System.Windows.Forms.CheckBox
  Friend WithEvents txtInterval As System.Windows.Forms.Label
  Friend WithEvents txtDelay As System.Windows.Forms.TextBox
  Friend WithEvents lblEvaluationOnly As System.Windows.Forms.Label
  Friend WithEvents pnlControls As System.Windows.Forms.Panel
  Friend WithEvents pnlPDI As System.Windows.Forms.Panel
  Friend WithEvents cmdExit As System.Windows.Forms.Button
  Friend WithEvents cmdShow As System.Windows.Forms.Button
  Friend WithEvents lblHelp As System.Windows.Forms.Label
  Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
  Friend WithEvents chkLightbox As System.Windows.Forms.CheckBox
  Friend WithEvents CMlogo As cmImage.CMimage
  Friend WithEvents cmdOptions As System.Windows.Forms.Button
  Friend WithEvents cmdAwards As System.Windows.Forms.Button
  Friend WithEvents grpCDND As System.Windows.Forms.GroupBox
  Friend WithEvents btnCDND4 As System.Windows.Forms.RadioButton
  Friend WithEvents btnCDND3 As System.Windows.Forms.RadioButton
  Friend WithEvents btnCDND2 As System.Windows.Forms.RadioButton
  Friend WithEvents btnCDND1 As System.Windows.Forms.RadioButton
  Friend WithEvents btnCDND5 As System.Windows.Forms.RadioButton
  Friend WithEvents lblCDNDclass As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInterClub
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
        Me.cboClass = New System.Windows.Forms.ComboBox()
        Me.lblCLass = New System.Windows.Forms.Label()
        Me.cboMedium = New System.Windows.Forms.ComboBox()
        Me.lblMedium = New System.Windows.Forms.Label()
        Me.lblAction = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdUpdateClubList = New System.Windows.Forms.Button()
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.cmdTestEmail = New System.Windows.Forms.Button()
        Me.pgrBar = New System.Windows.Forms.ProgressBar()
        Me.cmdAction = New System.Windows.Forms.Button()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.pnlExport = New System.Windows.Forms.Panel()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.chkDetail = New System.Windows.Forms.CheckBox()
        Me.chkSummary = New System.Windows.Forms.CheckBox()
        Me.pnlCommands.SuspendLayout()
        Me.pnlExport.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboClass
        '
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.FormattingEnabled = True
        Me.cboClass.Location = New System.Drawing.Point(290, 83)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(165, 21)
        Me.cboClass.TabIndex = 6
        '
        'lblCLass
        '
        Me.lblCLass.AutoSize = True
        Me.lblCLass.Location = New System.Drawing.Point(220, 86)
        Me.lblCLass.Name = "lblCLass"
        Me.lblCLass.Size = New System.Drawing.Size(64, 13)
        Me.lblCLass.TabIndex = 5
        Me.lblCLass.Text = "Select class"
        '
        'cboMedium
        '
        Me.cboMedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMedium.FormattingEnabled = True
        Me.cboMedium.Location = New System.Drawing.Point(112, 83)
        Me.cboMedium.Name = "cboMedium"
        Me.cboMedium.Size = New System.Drawing.Size(93, 21)
        Me.cboMedium.TabIndex = 4
        '
        'lblMedium
        '
        Me.lblMedium.AutoSize = True
        Me.lblMedium.Location = New System.Drawing.Point(30, 86)
        Me.lblMedium.Name = "lblMedium"
        Me.lblMedium.Size = New System.Drawing.Size(76, 13)
        Me.lblMedium.TabIndex = 3
        Me.lblMedium.Text = "Select medium"
        '
        'lblAction
        '
        Me.lblAction.AutoSize = True
        Me.lblAction.Location = New System.Drawing.Point(18, 9)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(114, 13)
        Me.lblAction.TabIndex = 0
        Me.lblAction.Text = "Interclub competition - "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(65, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(268, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Update club representatives details and/or club awards"
        '
        'cmdUpdateClubList
        '
        Me.cmdUpdateClubList.Location = New System.Drawing.Point(350, 38)
        Me.cmdUpdateClubList.Name = "cmdUpdateClubList"
        Me.cmdUpdateClubList.Size = New System.Drawing.Size(23, 23)
        Me.cmdUpdateClubList.TabIndex = 2
        Me.cmdUpdateClubList.UseVisualStyleBackColor = True
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.cmdTestEmail)
        Me.pnlCommands.Controls.Add(Me.pgrBar)
        Me.pnlCommands.Controls.Add(Me.cmdAction)
        Me.pnlCommands.Controls.Add(Me.cmdFinish)
        Me.pnlCommands.Location = New System.Drawing.Point(1, 164)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(542, 42)
        Me.pnlCommands.TabIndex = 8
        '
        'cmdTestEmail
        '
        Me.cmdTestEmail.Location = New System.Drawing.Point(375, 7)
        Me.cmdTestEmail.Name = "cmdTestEmail"
        Me.cmdTestEmail.Size = New System.Drawing.Size(75, 23)
        Me.cmdTestEmail.TabIndex = 3
        Me.cmdTestEmail.Text = "Test"
        Me.cmdTestEmail.UseVisualStyleBackColor = True
        Me.cmdTestEmail.Visible = False
        '
        'pgrBar
        '
        Me.pgrBar.Location = New System.Drawing.Point(101, 10)
        Me.pgrBar.Name = "pgrBar"
        Me.pgrBar.Size = New System.Drawing.Size(271, 18)
        Me.pgrBar.TabIndex = 2
        Me.pgrBar.Visible = False
        '
        'cmdAction
        '
        Me.cmdAction.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAction.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAction.Location = New System.Drawing.Point(456, 7)
        Me.cmdAction.Name = "cmdAction"
        Me.cmdAction.Size = New System.Drawing.Size(75, 23)
        Me.cmdAction.TabIndex = 1
        Me.cmdAction.Text = "action"
        Me.cmdAction.UseVisualStyleBackColor = True
        '
        'cmdFinish
        '
        Me.cmdFinish.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdFinish.Location = New System.Drawing.Point(20, 7)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 0
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'pnlExport
        '
        Me.pnlExport.Controls.Add(Me.chkAll)
        Me.pnlExport.Controls.Add(Me.chkDetail)
        Me.pnlExport.Controls.Add(Me.chkSummary)
        Me.pnlExport.Location = New System.Drawing.Point(1, 120)
        Me.pnlExport.Name = "pnlExport"
        Me.pnlExport.Size = New System.Drawing.Size(542, 45)
        Me.pnlExport.TabIndex = 7
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAll.Checked = True
        Me.chkAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAll.Location = New System.Drawing.Point(234, 14)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(100, 17)
        Me.chkAll.TabIndex = 2
        Me.chkAll.Text = "All entries sheet"
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'chkDetail
        '
        Me.chkDetail.AutoSize = True
        Me.chkDetail.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDetail.Checked = True
        Me.chkDetail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDetail.Location = New System.Drawing.Point(347, 14)
        Me.chkDetail.Name = "chkDetail"
        Me.chkDetail.Size = New System.Drawing.Size(184, 17)
        Me.chkDetail.TabIndex = 1
        Me.chkDetail.Text = "Detail sheets (one sheet per club)"
        Me.chkDetail.UseVisualStyleBackColor = True
        '
        'chkSummary
        '
        Me.chkSummary.AutoSize = True
        Me.chkSummary.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSummary.Checked = True
        Me.chkSummary.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSummary.Location = New System.Drawing.Point(31, 14)
        Me.chkSummary.Name = "chkSummary"
        Me.chkSummary.Size = New System.Drawing.Size(185, 17)
        Me.chkSummary.TabIndex = 0
        Me.chkSummary.Text = "Summary sheet (one line per club)"
        Me.chkSummary.UseVisualStyleBackColor = True
        '
        'frmInterClub
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdFinish
        Me.ClientSize = New System.Drawing.Size(544, 208)
        Me.Controls.Add(Me.pnlExport)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.cmdUpdateClubList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblAction)
        Me.Controls.Add(Me.cboClass)
        Me.Controls.Add(Me.lblCLass)
        Me.Controls.Add(Me.cboMedium)
        Me.Controls.Add(Me.lblMedium)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmInterClub"
        Me.Text = "frmInterClub"
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlExport.ResumeLayout(False)
        Me.pnlExport.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboClass As System.Windows.Forms.ComboBox
    Friend WithEvents lblCLass As System.Windows.Forms.Label
    Friend WithEvents cboMedium As System.Windows.Forms.ComboBox
    Friend WithEvents lblMedium As System.Windows.Forms.Label
    Friend WithEvents lblAction As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdUpdateClubList As System.Windows.Forms.Button
    Friend WithEvents pnlCommands As System.Windows.Forms.Panel
    Friend WithEvents cmdAction As System.Windows.Forms.Button
    Friend WithEvents cmdFinish As System.Windows.Forms.Button
    Friend WithEvents pnlExport As System.Windows.Forms.Panel
    Friend WithEvents chkDetail As System.Windows.Forms.CheckBox
    Friend WithEvents chkSummary As System.Windows.Forms.CheckBox
    Friend WithEvents pgrBar As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdTestEmail As System.Windows.Forms.Button
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
End Class

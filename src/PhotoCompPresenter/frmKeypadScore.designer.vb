<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKeypadScore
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
        Me.txtKPTotalScore = New System.Windows.Forms.TextBox()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.grpScores = New System.Windows.Forms.GroupBox()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.chkAuto = New System.Windows.Forms.CheckBox()
        Me.pnlScores = New System.Windows.Forms.Panel()
        Me.lblEquals = New System.Windows.Forms.Label()
        Me.pnlAverage = New System.Windows.Forms.Panel()
        Me.lblKPTotalAverage = New System.Windows.Forms.Label()
        Me.lblAverage = New System.Windows.Forms.Label()
        Me.timSim = New System.Windows.Forms.Timer(Me.components)
        Me.grpScores.SuspendLayout()
        Me.pnlScores.SuspendLayout()
        Me.pnlAverage.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtKPTotalScore
        '
        Me.txtKPTotalScore.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKPTotalScore.Location = New System.Drawing.Point(3, 3)
        Me.txtKPTotalScore.Name = "txtKPTotalScore"
        Me.txtKPTotalScore.Size = New System.Drawing.Size(45, 32)
        Me.txtKPTotalScore.TabIndex = 0
        Me.txtKPTotalScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.AutoSize = True
        Me.cmdApply.Location = New System.Drawing.Point(111, 66)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 3
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'grpScores
        '
        Me.grpScores.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpScores.BackColor = System.Drawing.SystemColors.Control
        Me.grpScores.Controls.Add(Me.cmdReset)
        Me.grpScores.Controls.Add(Me.chkAuto)
        Me.grpScores.Controls.Add(Me.pnlScores)
        Me.grpScores.Controls.Add(Me.cmdApply)
        Me.grpScores.Controls.Add(Me.pnlAverage)
        Me.grpScores.Location = New System.Drawing.Point(3, 3)
        Me.grpScores.Name = "grpScores"
        Me.grpScores.Size = New System.Drawing.Size(192, 98)
        Me.grpScores.TabIndex = 0
        Me.grpScores.TabStop = False
        '
        'cmdReset
        '
        Me.cmdReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdReset.Location = New System.Drawing.Point(8, 66)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(49, 25)
        Me.cmdReset.TabIndex = 4
        Me.cmdReset.Text = "Reset"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'chkAuto
        '
        Me.chkAuto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAuto.AutoSize = True
        Me.chkAuto.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAuto.Location = New System.Drawing.Point(57, 70)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(48, 17)
        Me.chkAuto.TabIndex = 2
        Me.chkAuto.Text = "Auto"
        Me.chkAuto.UseVisualStyleBackColor = True
        '
        'pnlScores
        '
        Me.pnlScores.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlScores.Controls.Add(Me.lblEquals)
        Me.pnlScores.Controls.Add(Me.txtKPTotalScore)
        Me.pnlScores.Location = New System.Drawing.Point(7, 19)
        Me.pnlScores.Name = "pnlScores"
        Me.pnlScores.Size = New System.Drawing.Size(179, 39)
        Me.pnlScores.TabIndex = 0
        '
        'lblEquals
        '
        Me.lblEquals.AutoSize = True
        Me.lblEquals.Location = New System.Drawing.Point(54, 12)
        Me.lblEquals.Name = "lblEquals"
        Me.lblEquals.Size = New System.Drawing.Size(13, 13)
        Me.lblEquals.TabIndex = 1
        Me.lblEquals.Text = "="
        '
        'pnlAverage
        '
        Me.pnlAverage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAverage.Controls.Add(Me.lblKPTotalAverage)
        Me.pnlAverage.Controls.Add(Me.lblAverage)
        Me.pnlAverage.Location = New System.Drawing.Point(10, 60)
        Me.pnlAverage.Name = "pnlAverage"
        Me.pnlAverage.Size = New System.Drawing.Size(176, 36)
        Me.pnlAverage.TabIndex = 3
        '
        'lblKPTotalAverage
        '
        Me.lblKPTotalAverage.BackColor = System.Drawing.SystemColors.Window
        Me.lblKPTotalAverage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKPTotalAverage.Location = New System.Drawing.Point(10, 14)
        Me.lblKPTotalAverage.Name = "lblKPTotalAverage"
        Me.lblKPTotalAverage.Size = New System.Drawing.Size(25, 20)
        Me.lblKPTotalAverage.TabIndex = 1
        Me.lblKPTotalAverage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAverage
        '
        Me.lblAverage.AutoSize = True
        Me.lblAverage.Location = New System.Drawing.Point(-3, 0)
        Me.lblAverage.Name = "lblAverage"
        Me.lblAverage.Size = New System.Drawing.Size(47, 13)
        Me.lblAverage.TabIndex = 0
        Me.lblAverage.Text = "Average"
        '
        'frmKeypadScore
        '
        Me.AcceptButton = Me.cmdApply
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(198, 105)
        Me.Controls.Add(Me.grpScores)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmKeypadScore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmKeyPadScore"
        Me.TopMost = True
        Me.grpScores.ResumeLayout(False)
        Me.grpScores.PerformLayout()
        Me.pnlScores.ResumeLayout(False)
        Me.pnlScores.PerformLayout()
        Me.pnlAverage.ResumeLayout(False)
        Me.pnlAverage.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtKPTotalScore As System.Windows.Forms.TextBox
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents grpScores As System.Windows.Forms.GroupBox
    Friend WithEvents pnlScores As System.Windows.Forms.Panel
    Friend WithEvents pnlAverage As System.Windows.Forms.Panel
    Friend WithEvents lblAverage As System.Windows.Forms.Label
    Friend WithEvents lblEquals As System.Windows.Forms.Label
    Friend WithEvents lblKPTotalAverage As System.Windows.Forms.Label
    Friend WithEvents chkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents timSim As System.Windows.Forms.Timer
End Class

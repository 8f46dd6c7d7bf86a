<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApplyReview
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboClass = New System.Windows.Forms.ComboBox()
        Me.lblCLass = New System.Windows.Forms.Label()
        Me.cboMedium = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlMultiple = New System.Windows.Forms.Panel()
        Me.chkAvScore = New System.Windows.Forms.CheckBox()
        Me.chkNoScoreAverage = New System.Windows.Forms.CheckBox()
        Me.chkTotScore = New System.Windows.Forms.CheckBox()
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblNext = New System.Windows.Forms.Label()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.lblJudgeStatus = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.pnlMultiple.SuspendLayout()
        Me.pnlCommands.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboClass)
        Me.Panel1.Controls.Add(Me.lblCLass)
        Me.Panel1.Controls.Add(Me.cboMedium)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(462, 36)
        Me.Panel1.TabIndex = 1
        '
        'cboClass
        '
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.FormattingEnabled = True
        Me.cboClass.Location = New System.Drawing.Point(294, 5)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(151, 21)
        Me.cboClass.TabIndex = 3
        '
        'lblCLass
        '
        Me.lblCLass.AutoSize = True
        Me.lblCLass.Location = New System.Drawing.Point(259, 8)
        Me.lblCLass.Name = "lblCLass"
        Me.lblCLass.Size = New System.Drawing.Size(31, 13)
        Me.lblCLass.TabIndex = 2
        Me.lblCLass.Text = "class"
        '
        'cboMedium
        '
        Me.cboMedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMedium.FormattingEnabled = True
        Me.cboMedium.Location = New System.Drawing.Point(88, 5)
        Me.cboMedium.Name = "cboMedium"
        Me.cboMedium.Size = New System.Drawing.Size(151, 21)
        Me.cboMedium.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select medium"
        '
        'pnlMultiple
        '
        Me.pnlMultiple.Controls.Add(Me.chkAvScore)
        Me.pnlMultiple.Controls.Add(Me.chkNoScoreAverage)
        Me.pnlMultiple.Controls.Add(Me.chkTotScore)
        Me.pnlMultiple.Location = New System.Drawing.Point(48, 67)
        Me.pnlMultiple.Name = "pnlMultiple"
        Me.pnlMultiple.Size = New System.Drawing.Size(397, 85)
        Me.pnlMultiple.TabIndex = 3
        Me.pnlMultiple.Visible = False
        '
        'chkAvScore
        '
        Me.chkAvScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAvScore.Checked = True
        Me.chkAvScore.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAvScore.Location = New System.Drawing.Point(19, 55)
        Me.chkAvScore.Name = "chkAvScore"
        Me.chkAvScore.Size = New System.Drawing.Size(363, 21)
        Me.chkAvScore.TabIndex = 2
        Me.chkAvScore.Text = "Average the ratings and apply as the score for the entry"
        Me.chkAvScore.UseVisualStyleBackColor = True
        '
        'chkNoScoreAverage
        '
        Me.chkNoScoreAverage.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNoScoreAverage.Location = New System.Drawing.Point(41, 29)
        Me.chkNoScoreAverage.Name = "chkNoScoreAverage"
        Me.chkNoScoreAverage.Size = New System.Drawing.Size(341, 21)
        Me.chkNoScoreAverage.TabIndex = 1
        Me.chkNoScoreAverage.Text = "Use the average if a judge has not rated a image"
        Me.chkNoScoreAverage.UseVisualStyleBackColor = True
        '
        'chkTotScore
        '
        Me.chkTotScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTotScore.Location = New System.Drawing.Point(19, 3)
        Me.chkTotScore.Name = "chkTotScore"
        Me.chkTotScore.Size = New System.Drawing.Size(363, 21)
        Me.chkTotScore.TabIndex = 0
        Me.chkTotScore.Text = "Sum the ratings and apply as the score for the entry"
        Me.chkTotScore.UseVisualStyleBackColor = True
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.cmdCancel)
        Me.pnlCommands.Controls.Add(Me.lblNext)
        Me.pnlCommands.Controls.Add(Me.cmdFinish)
        Me.pnlCommands.Controls.Add(Me.cmdApply)
        Me.pnlCommands.Location = New System.Drawing.Point(-2, 155)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(487, 37)
        Me.pnlCommands.TabIndex = 6
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(11, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblNext
        '
        Me.lblNext.AutoSize = True
        Me.lblNext.Location = New System.Drawing.Point(181, 8)
        Me.lblNext.Name = "lblNext"
        Me.lblNext.Size = New System.Drawing.Size(103, 13)
        Me.lblNext.TabIndex = 1
        Me.lblNext.Text = "Select another class"
        Me.lblNext.Visible = False
        '
        'cmdFinish
        '
        Me.cmdFinish.Location = New System.Drawing.Point(393, 3)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 3
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(292, 3)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 2
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'lblJudgeStatus
        '
        Me.lblJudgeStatus.AutoSize = True
        Me.lblJudgeStatus.Location = New System.Drawing.Point(54, 51)
        Me.lblJudgeStatus.Name = "lblJudgeStatus"
        Me.lblJudgeStatus.Size = New System.Drawing.Size(64, 13)
        Me.lblJudgeStatus.TabIndex = 7
        Me.lblJudgeStatus.Text = "judge status"
        '
        'frmApplyReview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 194)
        Me.Controls.Add(Me.lblJudgeStatus)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.pnlMultiple)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmApplyReview"
        Me.Text = "Form2"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlMultiple.ResumeLayout(False)
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlCommands.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As Panel
    Public WithEvents cboClass As ComboBox
    Friend WithEvents lblCLass As Label
    Public WithEvents cboMedium As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents pnlMultiple As Panel
    Friend WithEvents chkAvScore As CheckBox
    Friend WithEvents chkNoScoreAverage As CheckBox
    Friend WithEvents chkTotScore As CheckBox
    Friend WithEvents pnlCommands As Panel
    Friend WithEvents cmdCancel As Button
    Friend WithEvents lblNext As Label
    Friend WithEvents cmdFinish As Button
    Friend WithEvents cmdApply As Button
    Friend WithEvents lblJudgeStatus As Label
    Friend WithEvents ToolTip As ToolTip
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmApplyReviewEX
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlMultiple = New System.Windows.Forms.Panel()
        Me.chkAvScore = New System.Windows.Forms.CheckBox()
        Me.chkNoScoreAverage = New System.Windows.Forms.CheckBox()
        Me.chkTotScore = New System.Windows.Forms.CheckBox()
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.lblNext = New System.Windows.Forms.Label()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboClass = New System.Windows.Forms.ComboBox()
        Me.lblCLass = New System.Windows.Forms.Label()
        Me.cboMedium = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlAccept = New System.Windows.Forms.Panel()
        Me.cboJudges = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlAcceptByScore = New System.Windows.Forms.Panel()
        Me.pnlSplit = New System.Windows.Forms.Panel()
        Me.cmdSplit = New System.Windows.Forms.Button()
        Me.txtBand = New System.Windows.Forms.TextBox()
        Me.lblBand = New System.Windows.Forms.Label()
        Me.cmdAccept = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdShowStats = New System.Windows.Forms.Button()
        Me.lblShowStats = New System.Windows.Forms.Label()
        Me.lblReminder = New System.Windows.Forms.Label()
        Me.lblJudgeStatus = New System.Windows.Forms.Label()
        Me.cmdAwards = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.pnlMultiple.SuspendLayout()
        Me.pnlCommands.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlAccept.SuspendLayout()
        Me.pnlAcceptByScore.SuspendLayout()
        Me.pnlSplit.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMultiple
        '
        Me.pnlMultiple.Controls.Add(Me.chkAvScore)
        Me.pnlMultiple.Controls.Add(Me.chkNoScoreAverage)
        Me.pnlMultiple.Controls.Add(Me.chkTotScore)
        Me.pnlMultiple.Location = New System.Drawing.Point(52, 67)
        Me.pnlMultiple.Name = "pnlMultiple"
        Me.pnlMultiple.Size = New System.Drawing.Size(397, 80)
        Me.pnlMultiple.TabIndex = 2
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
        Me.pnlCommands.Location = New System.Drawing.Point(1, 265)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(484, 37)
        Me.pnlCommands.TabIndex = 5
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
        Me.cmdApply.Enabled = False
        Me.cmdApply.Location = New System.Drawing.Point(292, 3)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 2
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboClass)
        Me.Panel1.Controls.Add(Me.lblCLass)
        Me.Panel1.Controls.Add(Me.cboMedium)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(22, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(462, 36)
        Me.Panel1.TabIndex = 0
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
        'pnlAccept
        '
        Me.pnlAccept.Controls.Add(Me.cboJudges)
        Me.pnlAccept.Controls.Add(Me.Label3)
        Me.pnlAccept.Location = New System.Drawing.Point(52, 153)
        Me.pnlAccept.Name = "pnlAccept"
        Me.pnlAccept.Size = New System.Drawing.Size(397, 31)
        Me.pnlAccept.TabIndex = 3
        Me.pnlAccept.Visible = False
        '
        'cboJudges
        '
        Me.cboJudges.FormattingEnabled = True
        Me.cboJudges.Location = New System.Drawing.Point(111, 7)
        Me.cboJudges.Name = "cboJudges"
        Me.cboJudges.Size = New System.Drawing.Size(35, 21)
        Me.cboJudges.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(214, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Accept an entry if                judges include it"
        '
        'pnlAcceptByScore
        '
        Me.pnlAcceptByScore.Controls.Add(Me.pnlSplit)
        Me.pnlAcceptByScore.Controls.Add(Me.cmdAccept)
        Me.pnlAcceptByScore.Controls.Add(Me.Label2)
        Me.pnlAcceptByScore.Controls.Add(Me.cmdShowStats)
        Me.pnlAcceptByScore.Controls.Add(Me.lblShowStats)
        Me.pnlAcceptByScore.Location = New System.Drawing.Point(22, 190)
        Me.pnlAcceptByScore.Name = "pnlAcceptByScore"
        Me.pnlAcceptByScore.Size = New System.Drawing.Size(462, 38)
        Me.pnlAcceptByScore.TabIndex = 4
        Me.pnlAcceptByScore.Visible = False
        '
        'pnlSplit
        '
        Me.pnlSplit.Controls.Add(Me.cmdSplit)
        Me.pnlSplit.Controls.Add(Me.txtBand)
        Me.pnlSplit.Controls.Add(Me.lblBand)
        Me.pnlSplit.Location = New System.Drawing.Point(281, 3)
        Me.pnlSplit.Name = "pnlSplit"
        Me.pnlSplit.Size = New System.Drawing.Size(165, 35)
        Me.pnlSplit.TabIndex = 4
        Me.pnlSplit.Visible = False
        '
        'cmdSplit
        '
        Me.cmdSplit.Location = New System.Drawing.Point(129, 5)
        Me.cmdSplit.Name = "cmdSplit"
        Me.cmdSplit.Size = New System.Drawing.Size(23, 23)
        Me.cmdSplit.TabIndex = 2
        Me.cmdSplit.UseVisualStyleBackColor = True
        '
        'txtBand
        '
        Me.txtBand.Location = New System.Drawing.Point(91, 6)
        Me.txtBand.Name = "txtBand"
        Me.txtBand.Size = New System.Drawing.Size(32, 20)
        Me.txtBand.TabIndex = 1
        Me.txtBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBand
        '
        Me.lblBand.AutoSize = True
        Me.lblBand.Location = New System.Drawing.Point(3, 9)
        Me.lblBand.Name = "lblBand"
        Me.lblBand.Size = New System.Drawing.Size(82, 13)
        Me.lblBand.TabIndex = 0
        Me.lblBand.Text = "Split score bsnd"
        '
        'cmdAccept
        '
        Me.cmdAccept.Location = New System.Drawing.Point(247, 9)
        Me.cmdAccept.Name = "cmdAccept"
        Me.cmdAccept.Size = New System.Drawing.Size(23, 23)
        Me.cmdAccept.TabIndex = 3
        Me.cmdAccept.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(123, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Accept entries by score"
        '
        'cmdShowStats
        '
        Me.cmdShowStats.Location = New System.Drawing.Point(85, 8)
        Me.cmdShowStats.Name = "cmdShowStats"
        Me.cmdShowStats.Size = New System.Drawing.Size(23, 23)
        Me.cmdShowStats.TabIndex = 1
        Me.cmdShowStats.UseVisualStyleBackColor = True
        '
        'lblShowStats
        '
        Me.lblShowStats.AutoSize = True
        Me.lblShowStats.Location = New System.Drawing.Point(2, 13)
        Me.lblShowStats.Name = "lblShowStats"
        Me.lblShowStats.Size = New System.Drawing.Size(77, 13)
        Me.lblShowStats.TabIndex = 0
        Me.lblShowStats.Text = "Show statistics"
        '
        'lblReminder
        '
        Me.lblReminder.AutoSize = True
        Me.lblReminder.Location = New System.Drawing.Point(145, 231)
        Me.lblReminder.Name = "lblReminder"
        Me.lblReminder.Size = New System.Drawing.Size(53, 13)
        Me.lblReminder.TabIndex = 5
        Me.lblReminder.Text = "(reminder)"
        '
        'lblJudgeStatus
        '
        Me.lblJudgeStatus.AutoSize = True
        Me.lblJudgeStatus.Location = New System.Drawing.Point(88, 51)
        Me.lblJudgeStatus.Name = "lblJudgeStatus"
        Me.lblJudgeStatus.Size = New System.Drawing.Size(64, 13)
        Me.lblJudgeStatus.TabIndex = 1
        Me.lblJudgeStatus.Text = "judge status"
        '
        'cmdAwards
        '
        Me.cmdAwards.Location = New System.Drawing.Point(393, 234)
        Me.cmdAwards.Name = "cmdAwards"
        Me.cmdAwards.Size = New System.Drawing.Size(75, 23)
        Me.cmdAwards.TabIndex = 6
        Me.cmdAwards.Text = "Awards"
        Me.cmdAwards.UseVisualStyleBackColor = True
        Me.cmdAwards.Visible = False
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
        'frmApplyReview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 303)
        Me.Controls.Add(Me.cmdAwards)
        Me.Controls.Add(Me.lblReminder)
        Me.Controls.Add(Me.lblJudgeStatus)
        Me.Controls.Add(Me.pnlAcceptByScore)
        Me.Controls.Add(Me.pnlAccept)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlMultiple)
        Me.Controls.Add(Me.pnlCommands)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmApplyReview"
        Me.Text = "frmApplyReviewEX"
        Me.pnlMultiple.ResumeLayout(False)
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlCommands.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlAccept.ResumeLayout(False)
        Me.pnlAccept.PerformLayout()
        Me.pnlAcceptByScore.ResumeLayout(False)
        Me.pnlAcceptByScore.PerformLayout()
        Me.pnlSplit.ResumeLayout(False)
        Me.pnlSplit.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMultiple As System.Windows.Forms.Panel
    Friend WithEvents chkAvScore As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoScoreAverage As System.Windows.Forms.CheckBox
    Friend WithEvents chkTotScore As System.Windows.Forms.CheckBox
    Friend WithEvents pnlCommands As System.Windows.Forms.Panel
    Friend WithEvents cmdFinish As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents cboClass As System.Windows.Forms.ComboBox
    Friend WithEvents lblCLass As System.Windows.Forms.Label
    Public WithEvents cboMedium As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents pnlAccept As System.Windows.Forms.Panel
    Friend WithEvents pnlAcceptByScore As System.Windows.Forms.Panel
    Friend WithEvents cmdShowStats As System.Windows.Forms.Button
    Friend WithEvents lblShowStats As System.Windows.Forms.Label
    Friend WithEvents cmdAccept As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblJudgeStatus As System.Windows.Forms.Label
    Friend WithEvents pnlSplit As System.Windows.Forms.Panel
    Friend WithEvents txtBand As System.Windows.Forms.TextBox
    Friend WithEvents lblBand As System.Windows.Forms.Label
    Friend WithEvents lblNext As System.Windows.Forms.Label
    Friend WithEvents lblReminder As System.Windows.Forms.Label
    Friend WithEvents cmdSplit As System.Windows.Forms.Button
    Friend WithEvents cboJudges As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdAwards As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class

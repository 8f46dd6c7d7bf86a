<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEntryStatus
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
        Me.lblRound = New System.Windows.Forms.Label()
        Me.cboRound = New System.Windows.Forms.ComboBox()
        Me.chkForJudging = New System.Windows.Forms.CheckBox()
        Me.pnlScore = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkHeldBack = New System.Windows.Forms.CheckBox()
        Me.chkHasStar = New System.Windows.Forms.CheckBox()
        Me.cboScorePass = New System.Windows.Forms.ComboBox()
        Me.lblUserRank = New System.Windows.Forms.Label()
        Me.txtUserRank = New System.Windows.Forms.TextBox()
        Me.lblScorePass = New System.Windows.Forms.Label()
        Me.txtScore = New System.Windows.Forms.TextBox()
        Me.pnlExhibition = New System.Windows.Forms.Panel()
        Me.chkDisqualified = New System.Windows.Forms.CheckBox()
        Me.chkIsAccepted = New System.Windows.Forms.CheckBox()
        Me.txtSeqNo = New System.Windows.Forms.TextBox()
        Me.lblSeqNo = New System.Windows.Forms.Label()
        Me.lblAwards = New System.Windows.Forms.Label()
        Me.cboAwards = New System.Windows.Forms.ComboBox()
        Me.cmdChangeAward = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.pnlAwards = New System.Windows.Forms.Panel()
        Me.pnlControls = New System.Windows.Forms.Panel()
        Me.pnlScore.SuspendLayout()
        Me.pnlExhibition.SuspendLayout()
        Me.pnlAwards.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblRound
        '
        Me.lblRound.AutoSize = True
        Me.lblRound.Location = New System.Drawing.Point(11, 18)
        Me.lblRound.Name = "lblRound"
        Me.lblRound.Size = New System.Drawing.Size(39, 13)
        Me.lblRound.TabIndex = 0
        Me.lblRound.Text = "Round"
        '
        'cboRound
        '
        Me.cboRound.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRound.FormattingEnabled = True
        Me.cboRound.Location = New System.Drawing.Point(67, 15)
        Me.cboRound.Name = "cboRound"
        Me.cboRound.Size = New System.Drawing.Size(35, 21)
        Me.cboRound.TabIndex = 1
        '
        'chkForJudging
        '
        Me.chkForJudging.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkForJudging.Location = New System.Drawing.Point(-2, 0)
        Me.chkForJudging.Name = "chkForJudging"
        Me.chkForJudging.Size = New System.Drawing.Size(100, 17)
        Me.chkForJudging.TabIndex = 2
        Me.chkForJudging.Text = "For judging"
        Me.chkForJudging.UseVisualStyleBackColor = True
        '
        'pnlScore
        '
        Me.pnlScore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlScore.Controls.Add(Me.Label1)
        Me.pnlScore.Controls.Add(Me.chkHeldBack)
        Me.pnlScore.Controls.Add(Me.chkHasStar)
        Me.pnlScore.Controls.Add(Me.cboScorePass)
        Me.pnlScore.Controls.Add(Me.lblUserRank)
        Me.pnlScore.Controls.Add(Me.txtUserRank)
        Me.pnlScore.Controls.Add(Me.lblScorePass)
        Me.pnlScore.Controls.Add(Me.txtScore)
        Me.pnlScore.Location = New System.Drawing.Point(45, 51)
        Me.pnlScore.Name = "pnlScore"
        Me.pnlScore.Size = New System.Drawing.Size(227, 136)
        Me.pnlScore.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(37, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Score"
        '
        'chkHeldBack
        '
        Me.chkHeldBack.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHeldBack.Location = New System.Drawing.Point(35, 78)
        Me.chkHeldBack.Name = "chkHeldBack"
        Me.chkHeldBack.Size = New System.Drawing.Size(100, 20)
        Me.chkHeldBack.TabIndex = 7
        Me.chkHeldBack.Text = "Held back"
        Me.chkHeldBack.UseVisualStyleBackColor = True
        '
        'chkHasStar
        '
        Me.chkHasStar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHasStar.Location = New System.Drawing.Point(35, 104)
        Me.chkHasStar.Name = "chkHasStar"
        Me.chkHasStar.Size = New System.Drawing.Size(100, 17)
        Me.chkHasStar.TabIndex = 8
        Me.chkHasStar.Text = "Has star"
        Me.chkHasStar.UseVisualStyleBackColor = True
        '
        'cboScorePass
        '
        Me.cboScorePass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScorePass.FormattingEnabled = True
        Me.cboScorePass.Location = New System.Drawing.Point(89, 0)
        Me.cboScorePass.Name = "cboScorePass"
        Me.cboScorePass.Size = New System.Drawing.Size(35, 21)
        Me.cboScorePass.TabIndex = 8
        '
        'lblUserRank
        '
        Me.lblUserRank.AutoSize = True
        Me.lblUserRank.Location = New System.Drawing.Point(35, 57)
        Me.lblUserRank.Name = "lblUserRank"
        Me.lblUserRank.Size = New System.Drawing.Size(53, 13)
        Me.lblUserRank.TabIndex = 10
        Me.lblUserRank.Text = "User rank"
        '
        'txtUserRank
        '
        Me.txtUserRank.Location = New System.Drawing.Point(148, 54)
        Me.txtUserRank.Name = "txtUserRank"
        Me.txtUserRank.Size = New System.Drawing.Size(48, 20)
        Me.txtUserRank.TabIndex = 9
        Me.txtUserRank.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblScorePass
        '
        Me.lblScorePass.AutoSize = True
        Me.lblScorePass.Location = New System.Drawing.Point(0, 3)
        Me.lblScorePass.Name = "lblScorePass"
        Me.lblScorePass.Size = New System.Drawing.Size(72, 13)
        Me.lblScorePass.TabIndex = 8
        Me.lblScorePass.Text = "Score ... pass"
        '
        'txtScore
        '
        Me.txtScore.Location = New System.Drawing.Point(148, 28)
        Me.txtScore.Name = "txtScore"
        Me.txtScore.Size = New System.Drawing.Size(48, 20)
        Me.txtScore.TabIndex = 7
        Me.txtScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlExhibition
        '
        Me.pnlExhibition.Controls.Add(Me.chkDisqualified)
        Me.pnlExhibition.Controls.Add(Me.chkIsAccepted)
        Me.pnlExhibition.Controls.Add(Me.chkForJudging)
        Me.pnlExhibition.Location = New System.Drawing.Point(14, 243)
        Me.pnlExhibition.Name = "pnlExhibition"
        Me.pnlExhibition.Size = New System.Drawing.Size(228, 48)
        Me.pnlExhibition.TabIndex = 4
        '
        'chkDisqualified
        '
        Me.chkDisqualified.AutoSize = True
        Me.chkDisqualified.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDisqualified.Location = New System.Drawing.Point(121, 23)
        Me.chkDisqualified.Name = "chkDisqualified"
        Me.chkDisqualified.Size = New System.Drawing.Size(80, 17)
        Me.chkDisqualified.TabIndex = 4
        Me.chkDisqualified.Text = "Disqualified"
        Me.chkDisqualified.UseVisualStyleBackColor = True
        '
        'chkIsAccepted
        '
        Me.chkIsAccepted.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsAccepted.Location = New System.Drawing.Point(-2, 23)
        Me.chkIsAccepted.Name = "chkIsAccepted"
        Me.chkIsAccepted.Size = New System.Drawing.Size(100, 17)
        Me.chkIsAccepted.TabIndex = 3
        Me.chkIsAccepted.Text = "Accepted"
        Me.chkIsAccepted.UseVisualStyleBackColor = True
        '
        'txtSeqNo
        '
        Me.txtSeqNo.Location = New System.Drawing.Point(259, 15)
        Me.txtSeqNo.Name = "txtSeqNo"
        Me.txtSeqNo.Size = New System.Drawing.Size(48, 20)
        Me.txtSeqNo.TabIndex = 5
        Me.txtSeqNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSeqNo
        '
        Me.lblSeqNo.AutoSize = True
        Me.lblSeqNo.Location = New System.Drawing.Point(159, 18)
        Me.lblSeqNo.Name = "lblSeqNo"
        Me.lblSeqNo.Size = New System.Drawing.Size(94, 13)
        Me.lblSeqNo.TabIndex = 6
        Me.lblSeqNo.Text = "Sequence number"
        '
        'lblAwards
        '
        Me.lblAwards.AutoSize = True
        Me.lblAwards.Location = New System.Drawing.Point(-3, 0)
        Me.lblAwards.Name = "lblAwards"
        Me.lblAwards.Size = New System.Drawing.Size(42, 13)
        Me.lblAwards.TabIndex = 7
        Me.lblAwards.Text = "Awards"
        '
        'cboAwards
        '
        Me.cboAwards.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAwards.FormattingEnabled = True
        Me.cboAwards.Location = New System.Drawing.Point(0, 14)
        Me.cboAwards.Name = "cboAwards"
        Me.cboAwards.Size = New System.Drawing.Size(195, 21)
        Me.cboAwards.TabIndex = 8
        '
        'cmdChangeAward
        '
        Me.cmdChangeAward.Location = New System.Drawing.Point(216, 14)
        Me.cmdChangeAward.Name = "cmdChangeAward"
        Me.cmdChangeAward.Size = New System.Drawing.Size(75, 23)
        Me.cmdChangeAward.TabIndex = 9
        Me.cmdChangeAward.Text = "Change"
        Me.cmdChangeAward.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(17, 14)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(232, 14)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 11
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'pnlAwards
        '
        Me.pnlAwards.Controls.Add(Me.cboAwards)
        Me.pnlAwards.Controls.Add(Me.lblAwards)
        Me.pnlAwards.Controls.Add(Me.cmdChangeAward)
        Me.pnlAwards.Location = New System.Drawing.Point(16, 193)
        Me.pnlAwards.Name = "pnlAwards"
        Me.pnlAwards.Size = New System.Drawing.Size(309, 50)
        Me.pnlAwards.TabIndex = 12
        '
        'pnlControls
        '
        Me.pnlControls.Controls.Add(Me.cmdApply)
        Me.pnlControls.Controls.Add(Me.cmdCancel)
        Me.pnlControls.Location = New System.Drawing.Point(-1, 291)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(325, 52)
        Me.pnlControls.TabIndex = 13
        '
        'frmEntryStatus
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(322, 337)
        Me.Controls.Add(Me.pnlControls)
        Me.Controls.Add(Me.pnlAwards)
        Me.Controls.Add(Me.lblSeqNo)
        Me.Controls.Add(Me.txtSeqNo)
        Me.Controls.Add(Me.cboRound)
        Me.Controls.Add(Me.lblRound)
        Me.Controls.Add(Me.pnlExhibition)
        Me.Controls.Add(Me.pnlScore)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEntryStatus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmEntryStatus"
        Me.pnlScore.ResumeLayout(False)
        Me.pnlScore.PerformLayout()
        Me.pnlExhibition.ResumeLayout(False)
        Me.pnlExhibition.PerformLayout()
        Me.pnlAwards.ResumeLayout(False)
        Me.pnlAwards.PerformLayout()
        Me.pnlControls.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblRound As System.Windows.Forms.Label
    Friend WithEvents cboRound As System.Windows.Forms.ComboBox
    Friend WithEvents chkForJudging As System.Windows.Forms.CheckBox
    Friend WithEvents pnlScore As System.Windows.Forms.Panel
    Friend WithEvents pnlExhibition As System.Windows.Forms.Panel
    Friend WithEvents chkIsAccepted As System.Windows.Forms.CheckBox
    Friend WithEvents txtSeqNo As System.Windows.Forms.TextBox
    Friend WithEvents lblSeqNo As System.Windows.Forms.Label
    Friend WithEvents lblUserRank As System.Windows.Forms.Label
    Friend WithEvents txtUserRank As System.Windows.Forms.TextBox
    Friend WithEvents lblScorePass As System.Windows.Forms.Label
    Friend WithEvents txtScore As System.Windows.Forms.TextBox
    Friend WithEvents chkHasStar As System.Windows.Forms.CheckBox
    Friend WithEvents chkHeldBack As System.Windows.Forms.CheckBox
    Friend WithEvents lblAwards As System.Windows.Forms.Label
    Friend WithEvents cboScorePass As System.Windows.Forms.ComboBox
    Friend WithEvents cboAwards As System.Windows.Forms.ComboBox
    Friend WithEvents cmdChangeAward As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents pnlAwards As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents chkDisqualified As System.Windows.Forms.CheckBox
End Class

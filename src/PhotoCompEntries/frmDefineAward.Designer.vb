<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDefineAward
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDefineAward))
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.lblAwardName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblReportSeq = New System.Windows.Forms.Label()
        Me.txtReportSequence = New System.Windows.Forms.TextBox()
        Me.lblScoreValue = New System.Windows.Forms.Label()
        Me.txtScoreValue = New System.Windows.Forms.TextBox()
        Me.pnlAwdMembers = New System.Windows.Forms.Panel()
        Me.btnMembersFalse = New System.Windows.Forms.RadioButton()
        Me.btnMembersTrue = New System.Windows.Forms.RadioButton()
        Me.btnMembersAll = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnAwdQualifiedFalse = New System.Windows.Forms.RadioButton()
        Me.btnAwdQualifiedTrue = New System.Windows.Forms.RadioButton()
        Me.btnAwdQualifiedAll = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnAwdAgeLimitFalse = New System.Windows.Forms.RadioButton()
        Me.btnAwdAgeLimitTrue = New System.Windows.Forms.RadioButton()
        Me.btnAwdAgeLimitAll = New System.Windows.Forms.RadioButton()
        Me.txtMaxAvailable = New System.Windows.Forms.TextBox()
        Me.lblMaxAvailable = New System.Windows.Forms.Label()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.chkIsCommended = New System.Windows.Forms.CheckBox()
        Me.pnlAwdMembers.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 158)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(490, 158)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 13
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'lblAwardName
        '
        Me.lblAwardName.AutoSize = True
        Me.lblAwardName.Location = New System.Drawing.Point(9, 19)
        Me.lblAwardName.Name = "lblAwardName"
        Me.lblAwardName.Size = New System.Drawing.Size(66, 13)
        Me.lblAwardName.TabIndex = 0
        Me.lblAwardName.Text = "Award name"
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(81, 16)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(484, 20)
        Me.txtName.TabIndex = 1
        '
        'lblReportSeq
        '
        Me.lblReportSeq.AutoSize = True
        Me.lblReportSeq.Location = New System.Drawing.Point(9, 53)
        Me.lblReportSeq.Name = "lblReportSeq"
        Me.lblReportSeq.Size = New System.Drawing.Size(89, 13)
        Me.lblReportSeq.TabIndex = 2
        Me.lblReportSeq.Text = "Report sequence"
        '
        'txtReportSequence
        '
        Me.txtReportSequence.Location = New System.Drawing.Point(107, 50)
        Me.txtReportSequence.Name = "txtReportSequence"
        Me.txtReportSequence.Size = New System.Drawing.Size(45, 20)
        Me.txtReportSequence.TabIndex = 3
        Me.txtReportSequence.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblScoreValue
        '
        Me.lblScoreValue.AutoSize = True
        Me.lblScoreValue.Location = New System.Drawing.Point(165, 53)
        Me.lblScoreValue.Name = "lblScoreValue"
        Me.lblScoreValue.Size = New System.Drawing.Size(65, 13)
        Me.lblScoreValue.TabIndex = 4
        Me.lblScoreValue.Text = "Points value"
        '
        'txtScoreValue
        '
        Me.txtScoreValue.Location = New System.Drawing.Point(235, 50)
        Me.txtScoreValue.Name = "txtScoreValue"
        Me.txtScoreValue.Size = New System.Drawing.Size(45, 20)
        Me.txtScoreValue.TabIndex = 5
        Me.txtScoreValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlAwdMembers
        '
        Me.pnlAwdMembers.Controls.Add(Me.btnMembersFalse)
        Me.pnlAwdMembers.Controls.Add(Me.btnMembersTrue)
        Me.pnlAwdMembers.Controls.Add(Me.btnMembersAll)
        Me.pnlAwdMembers.Location = New System.Drawing.Point(65, 76)
        Me.pnlAwdMembers.Name = "pnlAwdMembers"
        Me.pnlAwdMembers.Size = New System.Drawing.Size(432, 21)
        Me.pnlAwdMembers.TabIndex = 8
        '
        'btnMembersFalse
        '
        Me.btnMembersFalse.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMembersFalse.Location = New System.Drawing.Point(276, 1)
        Me.btnMembersFalse.Name = "btnMembersFalse"
        Me.btnMembersFalse.Size = New System.Drawing.Size(144, 17)
        Me.btnMembersFalse.TabIndex = 2
        Me.btnMembersFalse.Text = "... to non-members only"
        Me.btnMembersFalse.UseVisualStyleBackColor = True
        '
        'btnMembersTrue
        '
        Me.btnMembersTrue.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMembersTrue.Location = New System.Drawing.Point(148, 1)
        Me.btnMembersTrue.Name = "btnMembersTrue"
        Me.btnMembersTrue.Size = New System.Drawing.Size(122, 17)
        Me.btnMembersTrue.TabIndex = 1
        Me.btnMembersTrue.Text = "... to members only"
        Me.btnMembersTrue.UseVisualStyleBackColor = True
        '
        'btnMembersAll
        '
        Me.btnMembersAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMembersAll.Checked = True
        Me.btnMembersAll.Location = New System.Drawing.Point(3, 1)
        Me.btnMembersAll.Name = "btnMembersAll"
        Me.btnMembersAll.Size = New System.Drawing.Size(140, 17)
        Me.btnMembersAll.TabIndex = 0
        Me.btnMembersAll.TabStop = True
        Me.btnMembersAll.Text = "Award available to ...  all"
        Me.btnMembersAll.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnAwdQualifiedFalse)
        Me.Panel1.Controls.Add(Me.btnAwdQualifiedTrue)
        Me.Panel1.Controls.Add(Me.btnAwdQualifiedAll)
        Me.Panel1.Location = New System.Drawing.Point(65, 100)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(432, 21)
        Me.Panel1.TabIndex = 9
        '
        'btnAwdQualifiedFalse
        '
        Me.btnAwdQualifiedFalse.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAwdQualifiedFalse.Location = New System.Drawing.Point(276, 1)
        Me.btnAwdQualifiedFalse.Name = "btnAwdQualifiedFalse"
        Me.btnAwdQualifiedFalse.Size = New System.Drawing.Size(144, 17)
        Me.btnAwdQualifiedFalse.TabIndex = 2
        Me.btnAwdQualifiedFalse.Text = "... to non-qualified entries"
        Me.btnAwdQualifiedFalse.UseVisualStyleBackColor = True
        '
        'btnAwdQualifiedTrue
        '
        Me.btnAwdQualifiedTrue.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAwdQualifiedTrue.Location = New System.Drawing.Point(148, 1)
        Me.btnAwdQualifiedTrue.Name = "btnAwdQualifiedTrue"
        Me.btnAwdQualifiedTrue.Size = New System.Drawing.Size(122, 18)
        Me.btnAwdQualifiedTrue.TabIndex = 1
        Me.btnAwdQualifiedTrue.Text = "... to qualified entries"
        Me.btnAwdQualifiedTrue.UseVisualStyleBackColor = True
        '
        'btnAwdQualifiedAll
        '
        Me.btnAwdQualifiedAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAwdQualifiedAll.Checked = True
        Me.btnAwdQualifiedAll.Location = New System.Drawing.Point(3, 1)
        Me.btnAwdQualifiedAll.Name = "btnAwdQualifiedAll"
        Me.btnAwdQualifiedAll.Size = New System.Drawing.Size(140, 17)
        Me.btnAwdQualifiedAll.TabIndex = 0
        Me.btnAwdQualifiedAll.TabStop = True
        Me.btnAwdQualifiedAll.Text = "Award available to ...  all"
        Me.btnAwdQualifiedAll.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnAwdAgeLimitFalse)
        Me.Panel2.Controls.Add(Me.btnAwdAgeLimitTrue)
        Me.Panel2.Controls.Add(Me.btnAwdAgeLimitAll)
        Me.Panel2.Location = New System.Drawing.Point(65, 124)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(432, 21)
        Me.Panel2.TabIndex = 10
        '
        'btnAwdAgeLimitFalse
        '
        Me.btnAwdAgeLimitFalse.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAwdAgeLimitFalse.Location = New System.Drawing.Point(276, 1)
        Me.btnAwdAgeLimitFalse.Name = "btnAwdAgeLimitFalse"
        Me.btnAwdAgeLimitFalse.Size = New System.Drawing.Size(144, 17)
        Me.btnAwdAgeLimitFalse.TabIndex = 2
        Me.btnAwdAgeLimitFalse.Text = "... if over age limit"
        Me.btnAwdAgeLimitFalse.UseVisualStyleBackColor = True
        '
        'btnAwdAgeLimitTrue
        '
        Me.btnAwdAgeLimitTrue.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAwdAgeLimitTrue.Location = New System.Drawing.Point(148, 1)
        Me.btnAwdAgeLimitTrue.Name = "btnAwdAgeLimitTrue"
        Me.btnAwdAgeLimitTrue.Size = New System.Drawing.Size(122, 17)
        Me.btnAwdAgeLimitTrue.TabIndex = 1
        Me.btnAwdAgeLimitTrue.Text = "... if under age limit"
        Me.btnAwdAgeLimitTrue.UseVisualStyleBackColor = True
        '
        'btnAwdAgeLimitAll
        '
        Me.btnAwdAgeLimitAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAwdAgeLimitAll.Checked = True
        Me.btnAwdAgeLimitAll.Location = New System.Drawing.Point(3, 1)
        Me.btnAwdAgeLimitAll.Name = "btnAwdAgeLimitAll"
        Me.btnAwdAgeLimitAll.Size = New System.Drawing.Size(140, 17)
        Me.btnAwdAgeLimitAll.TabIndex = 0
        Me.btnAwdAgeLimitAll.TabStop = True
        Me.btnAwdAgeLimitAll.Text = "Award available to ...  all"
        Me.btnAwdAgeLimitAll.UseVisualStyleBackColor = True
        '
        'txtMaxAvailable
        '
        Me.txtMaxAvailable.Location = New System.Drawing.Point(393, 50)
        Me.txtMaxAvailable.Name = "txtMaxAvailable"
        Me.txtMaxAvailable.Size = New System.Drawing.Size(45, 20)
        Me.txtMaxAvailable.TabIndex = 7
        Me.txtMaxAvailable.Text = "1"
        Me.txtMaxAvailable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMaxAvailable
        '
        Me.lblMaxAvailable.AutoSize = True
        Me.lblMaxAvailable.Location = New System.Drawing.Point(291, 54)
        Me.lblMaxAvailable.Name = "lblMaxAvailable"
        Me.lblMaxAvailable.Size = New System.Drawing.Size(96, 13)
        Me.lblMaxAvailable.TabIndex = 6
        Me.lblMaxAvailable.Text = "Maximum available"
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(113, 163)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 12
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'chkIsCommended
        '
        Me.chkIsCommended.AutoSize = True
        Me.chkIsCommended.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsCommended.Location = New System.Drawing.Point(455, 53)
        Me.chkIsCommended.Name = "chkIsCommended"
        Me.chkIsCommended.Size = New System.Drawing.Size(105, 17)
        Me.chkIsCommended.TabIndex = 14
        Me.chkIsCommended.Text = "is ""Commended"""
        Me.chkIsCommended.UseVisualStyleBackColor = True
        '
        'frmDefineAward
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(577, 193)
        Me.Controls.Add(Me.chkIsCommended)
        Me.Controls.Add(Me.lnkAboutThisPage)
        Me.Controls.Add(Me.txtMaxAvailable)
        Me.Controls.Add(Me.lblMaxAvailable)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlAwdMembers)
        Me.Controls.Add(Me.txtScoreValue)
        Me.Controls.Add(Me.lblScoreValue)
        Me.Controls.Add(Me.txtReportSequence)
        Me.Controls.Add(Me.lblReportSeq)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblAwardName)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDefineAward"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmDefineAward"
        Me.pnlAwdMembers.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents lblAwardName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblReportSeq As System.Windows.Forms.Label
    Friend WithEvents txtReportSequence As System.Windows.Forms.TextBox
    Friend WithEvents lblScoreValue As System.Windows.Forms.Label
    Friend WithEvents txtScoreValue As System.Windows.Forms.TextBox
    Friend WithEvents pnlAwdMembers As System.Windows.Forms.Panel
    Friend WithEvents btnMembersAll As System.Windows.Forms.RadioButton
    Friend WithEvents btnMembersFalse As System.Windows.Forms.RadioButton
    Friend WithEvents btnMembersTrue As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAwdQualifiedFalse As System.Windows.Forms.RadioButton
    Friend WithEvents btnAwdQualifiedTrue As System.Windows.Forms.RadioButton
    Friend WithEvents btnAwdQualifiedAll As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnAwdAgeLimitFalse As System.Windows.Forms.RadioButton
    Friend WithEvents btnAwdAgeLimitTrue As System.Windows.Forms.RadioButton
    Friend WithEvents btnAwdAgeLimitAll As System.Windows.Forms.RadioButton
    Friend WithEvents txtMaxAvailable As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxAvailable As System.Windows.Forms.Label
    Friend WithEvents lnkAboutThisPage As System.Windows.Forms.LinkLabel
    Friend WithEvents chkIsCommended As System.Windows.Forms.CheckBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectEntrants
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
        Me.lnkAbout = New System.Windows.Forms.LinkLabel()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.grpSelection = New System.Windows.Forms.GroupBox()
        Me.pnlSelectionCriteria = New System.Windows.Forms.Panel()
        Me.pnlMember = New System.Windows.Forms.Panel()
        Me.btnClubMemberAny = New System.Windows.Forms.RadioButton()
        Me.btnClubMemberFalse = New System.Windows.Forms.RadioButton()
        Me.btnClubMemberTrue = New System.Windows.Forms.RadioButton()
        Me.pnlAgeLimit = New System.Windows.Forms.Panel()
        Me.btnAgeAny = New System.Windows.Forms.RadioButton()
        Me.btnAgeOver = New System.Windows.Forms.RadioButton()
        Me.btnAgeUnder = New System.Windows.Forms.RadioButton()
        Me.pnlForward = New System.Windows.Forms.Panel()
        Me.btnForwardingAny = New System.Windows.Forms.RadioButton()
        Me.btnForwardingFalse = New System.Windows.Forms.RadioButton()
        Me.btnForwardingTrue = New System.Windows.Forms.RadioButton()
        Me.pnlAward = New System.Windows.Forms.Panel()
        Me.chkIncludeCommendeds = New System.Windows.Forms.CheckBox()
        Me.btnHasAwardFalse = New System.Windows.Forms.RadioButton()
        Me.btnhasAwardAny = New System.Windows.Forms.RadioButton()
        Me.btnHasAwardTrue = New System.Windows.Forms.RadioButton()
        Me.pnlAccepted = New System.Windows.Forms.Panel()
        Me.btnAcceptedTrue = New System.Windows.Forms.RadioButton()
        Me.btnAcceptedAny = New System.Windows.Forms.RadioButton()
        Me.btnAcceptedFalse = New System.Windows.Forms.RadioButton()
        Me.grpSequence = New System.Windows.Forms.GroupBox()
        Me.cboSeq4 = New System.Windows.Forms.ComboBox()
        Me.chkNP3 = New System.Windows.Forms.CheckBox()
        Me.cboSeq3 = New System.Windows.Forms.ComboBox()
        Me.chkNP2 = New System.Windows.Forms.CheckBox()
        Me.cboSeq2 = New System.Windows.Forms.ComboBox()
        Me.chkNP1 = New System.Windows.Forms.CheckBox()
        Me.cboSeq1 = New System.Windows.Forms.ComboBox()
        Me.grpSelection.SuspendLayout()
        Me.pnlSelectionCriteria.SuspendLayout()
        Me.pnlMember.SuspendLayout()
        Me.pnlAgeLimit.SuspendLayout()
        Me.pnlForward.SuspendLayout()
        Me.pnlAward.SuspendLayout()
        Me.pnlAccepted.SuspendLayout()
        Me.grpSequence.SuspendLayout()
        Me.SuspendLayout()
        '
        'lnkAbout
        '
        Me.lnkAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAbout.AutoSize = True
        Me.lnkAbout.Location = New System.Drawing.Point(122, 230)
        Me.lnkAbout.Name = "lnkAbout"
        Me.lnkAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkAbout.TabIndex = 72
        Me.lnkAbout.TabStop = True
        Me.lnkAbout.Text = "About this page"
        '
        'cmdSelect
        '
        Me.cmdSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSelect.Location = New System.Drawing.Point(573, 225)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(75, 23)
        Me.cmdSelect.TabIndex = 71
        Me.cmdSelect.Text = "Select"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(19, 225)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 70
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'grpSelection
        '
        Me.grpSelection.Controls.Add(Me.pnlSelectionCriteria)
        Me.grpSelection.Location = New System.Drawing.Point(52, 12)
        Me.grpSelection.Name = "grpSelection"
        Me.grpSelection.Size = New System.Drawing.Size(559, 142)
        Me.grpSelection.TabIndex = 69
        Me.grpSelection.TabStop = False
        Me.grpSelection.Text = "Select entants"
        '
        'pnlSelectionCriteria
        '
        Me.pnlSelectionCriteria.Controls.Add(Me.pnlMember)
        Me.pnlSelectionCriteria.Controls.Add(Me.pnlAgeLimit)
        Me.pnlSelectionCriteria.Controls.Add(Me.pnlForward)
        Me.pnlSelectionCriteria.Controls.Add(Me.pnlAward)
        Me.pnlSelectionCriteria.Controls.Add(Me.pnlAccepted)
        Me.pnlSelectionCriteria.Location = New System.Drawing.Point(7, 16)
        Me.pnlSelectionCriteria.Name = "pnlSelectionCriteria"
        Me.pnlSelectionCriteria.Size = New System.Drawing.Size(543, 120)
        Me.pnlSelectionCriteria.TabIndex = 2
        '
        'pnlMember
        '
        Me.pnlMember.Controls.Add(Me.btnClubMemberAny)
        Me.pnlMember.Controls.Add(Me.btnClubMemberFalse)
        Me.pnlMember.Controls.Add(Me.btnClubMemberTrue)
        Me.pnlMember.Location = New System.Drawing.Point(0, 50)
        Me.pnlMember.Name = "pnlMember"
        Me.pnlMember.Size = New System.Drawing.Size(542, 18)
        Me.pnlMember.TabIndex = 7
        '
        'btnClubMemberAny
        '
        Me.btnClubMemberAny.AutoSize = True
        Me.btnClubMemberAny.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClubMemberAny.Checked = True
        Me.btnClubMemberAny.Location = New System.Drawing.Point(12, 0)
        Me.btnClubMemberAny.Name = "btnClubMemberAny"
        Me.btnClubMemberAny.Size = New System.Drawing.Size(43, 17)
        Me.btnClubMemberAny.TabIndex = 0
        Me.btnClubMemberAny.TabStop = True
        Me.btnClubMemberAny.Text = "Any"
        Me.btnClubMemberAny.UseVisualStyleBackColor = True
        '
        'btnClubMemberFalse
        '
        Me.btnClubMemberFalse.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClubMemberFalse.Location = New System.Drawing.Point(201, 0)
        Me.btnClubMemberFalse.Name = "btnClubMemberFalse"
        Me.btnClubMemberFalse.Size = New System.Drawing.Size(121, 18)
        Me.btnClubMemberFalse.TabIndex = 2
        Me.btnClubMemberFalse.Text = "Is not club member"
        Me.btnClubMemberFalse.UseVisualStyleBackColor = True
        '
        'btnClubMemberTrue
        '
        Me.btnClubMemberTrue.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClubMemberTrue.Location = New System.Drawing.Point(74, 0)
        Me.btnClubMemberTrue.Name = "btnClubMemberTrue"
        Me.btnClubMemberTrue.Size = New System.Drawing.Size(109, 17)
        Me.btnClubMemberTrue.TabIndex = 1
        Me.btnClubMemberTrue.Text = "Is club member"
        Me.btnClubMemberTrue.UseVisualStyleBackColor = True
        '
        'pnlAgeLimit
        '
        Me.pnlAgeLimit.Controls.Add(Me.btnAgeAny)
        Me.pnlAgeLimit.Controls.Add(Me.btnAgeOver)
        Me.pnlAgeLimit.Controls.Add(Me.btnAgeUnder)
        Me.pnlAgeLimit.Location = New System.Drawing.Point(0, 74)
        Me.pnlAgeLimit.Name = "pnlAgeLimit"
        Me.pnlAgeLimit.Size = New System.Drawing.Size(542, 18)
        Me.pnlAgeLimit.TabIndex = 5
        '
        'btnAgeAny
        '
        Me.btnAgeAny.AutoSize = True
        Me.btnAgeAny.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAgeAny.Checked = True
        Me.btnAgeAny.Location = New System.Drawing.Point(12, 0)
        Me.btnAgeAny.Name = "btnAgeAny"
        Me.btnAgeAny.Size = New System.Drawing.Size(43, 17)
        Me.btnAgeAny.TabIndex = 0
        Me.btnAgeAny.TabStop = True
        Me.btnAgeAny.Text = "Any"
        Me.btnAgeAny.UseVisualStyleBackColor = True
        '
        'btnAgeOver
        '
        Me.btnAgeOver.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAgeOver.Location = New System.Drawing.Point(201, 0)
        Me.btnAgeOver.Name = "btnAgeOver"
        Me.btnAgeOver.Size = New System.Drawing.Size(121, 18)
        Me.btnAgeOver.TabIndex = 2
        Me.btnAgeOver.Text = "Over age limit"
        Me.btnAgeOver.UseVisualStyleBackColor = True
        '
        'btnAgeUnder
        '
        Me.btnAgeUnder.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAgeUnder.Location = New System.Drawing.Point(74, 0)
        Me.btnAgeUnder.Name = "btnAgeUnder"
        Me.btnAgeUnder.Size = New System.Drawing.Size(109, 17)
        Me.btnAgeUnder.TabIndex = 1
        Me.btnAgeUnder.Text = "Under age limit"
        Me.btnAgeUnder.UseVisualStyleBackColor = True
        '
        'pnlForward
        '
        Me.pnlForward.Controls.Add(Me.btnForwardingAny)
        Me.pnlForward.Controls.Add(Me.btnForwardingFalse)
        Me.pnlForward.Controls.Add(Me.btnForwardingTrue)
        Me.pnlForward.Location = New System.Drawing.Point(0, 96)
        Me.pnlForward.Name = "pnlForward"
        Me.pnlForward.Size = New System.Drawing.Size(542, 18)
        Me.pnlForward.TabIndex = 7
        '
        'btnForwardingAny
        '
        Me.btnForwardingAny.AutoSize = True
        Me.btnForwardingAny.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnForwardingAny.Checked = True
        Me.btnForwardingAny.Location = New System.Drawing.Point(12, 0)
        Me.btnForwardingAny.Name = "btnForwardingAny"
        Me.btnForwardingAny.Size = New System.Drawing.Size(43, 17)
        Me.btnForwardingAny.TabIndex = 0
        Me.btnForwardingAny.TabStop = True
        Me.btnForwardingAny.Text = "Any"
        Me.btnForwardingAny.UseVisualStyleBackColor = True
        '
        'btnForwardingFalse
        '
        Me.btnForwardingFalse.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnForwardingFalse.Location = New System.Drawing.Point(201, 0)
        Me.btnForwardingFalse.Name = "btnForwardingFalse"
        Me.btnForwardingFalse.Size = New System.Drawing.Size(121, 18)
        Me.btnForwardingFalse.TabIndex = 2
        Me.btnForwardingFalse.Text = "Not for forwarding"
        Me.btnForwardingFalse.UseVisualStyleBackColor = True
        '
        'btnForwardingTrue
        '
        Me.btnForwardingTrue.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnForwardingTrue.Location = New System.Drawing.Point(74, 0)
        Me.btnForwardingTrue.Name = "btnForwardingTrue"
        Me.btnForwardingTrue.Size = New System.Drawing.Size(109, 17)
        Me.btnForwardingTrue.TabIndex = 1
        Me.btnForwardingTrue.Text = "For forwarding"
        Me.btnForwardingTrue.UseVisualStyleBackColor = True
        '
        'pnlAward
        '
        Me.pnlAward.Controls.Add(Me.chkIncludeCommendeds)
        Me.pnlAward.Controls.Add(Me.btnHasAwardFalse)
        Me.pnlAward.Controls.Add(Me.btnhasAwardAny)
        Me.pnlAward.Controls.Add(Me.btnHasAwardTrue)
        Me.pnlAward.Location = New System.Drawing.Point(0, 27)
        Me.pnlAward.Name = "pnlAward"
        Me.pnlAward.Size = New System.Drawing.Size(542, 18)
        Me.pnlAward.TabIndex = 4
        '
        'chkIncludeCommendeds
        '
        Me.chkIncludeCommendeds.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIncludeCommendeds.Checked = True
        Me.chkIncludeCommendeds.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeCommendeds.Enabled = False
        Me.chkIncludeCommendeds.Location = New System.Drawing.Point(335, 0)
        Me.chkIncludeCommendeds.Name = "chkIncludeCommendeds"
        Me.chkIncludeCommendeds.Size = New System.Drawing.Size(138, 17)
        Me.chkIncludeCommendeds.TabIndex = 9
        Me.chkIncludeCommendeds.Text = "Include ""Commendeds"""
        Me.chkIncludeCommendeds.UseVisualStyleBackColor = True
        '
        'btnHasAwardFalse
        '
        Me.btnHasAwardFalse.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHasAwardFalse.Location = New System.Drawing.Point(201, 0)
        Me.btnHasAwardFalse.Name = "btnHasAwardFalse"
        Me.btnHasAwardFalse.Size = New System.Drawing.Size(121, 18)
        Me.btnHasAwardFalse.TabIndex = 2
        Me.btnHasAwardFalse.Text = "Has no award"
        Me.btnHasAwardFalse.UseVisualStyleBackColor = True
        '
        'btnhasAwardAny
        '
        Me.btnhasAwardAny.AutoSize = True
        Me.btnhasAwardAny.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnhasAwardAny.Checked = True
        Me.btnhasAwardAny.Location = New System.Drawing.Point(12, 0)
        Me.btnhasAwardAny.Name = "btnhasAwardAny"
        Me.btnhasAwardAny.Size = New System.Drawing.Size(43, 17)
        Me.btnhasAwardAny.TabIndex = 0
        Me.btnhasAwardAny.TabStop = True
        Me.btnhasAwardAny.Text = "Any"
        Me.btnhasAwardAny.UseVisualStyleBackColor = True
        '
        'btnHasAwardTrue
        '
        Me.btnHasAwardTrue.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHasAwardTrue.Location = New System.Drawing.Point(74, 0)
        Me.btnHasAwardTrue.Name = "btnHasAwardTrue"
        Me.btnHasAwardTrue.Size = New System.Drawing.Size(109, 17)
        Me.btnHasAwardTrue.TabIndex = 1
        Me.btnHasAwardTrue.Text = "Has award"
        Me.btnHasAwardTrue.UseVisualStyleBackColor = True
        '
        'pnlAccepted
        '
        Me.pnlAccepted.Controls.Add(Me.btnAcceptedTrue)
        Me.pnlAccepted.Controls.Add(Me.btnAcceptedAny)
        Me.pnlAccepted.Controls.Add(Me.btnAcceptedFalse)
        Me.pnlAccepted.Location = New System.Drawing.Point(0, 5)
        Me.pnlAccepted.Name = "pnlAccepted"
        Me.pnlAccepted.Size = New System.Drawing.Size(542, 18)
        Me.pnlAccepted.TabIndex = 1
        '
        'btnAcceptedTrue
        '
        Me.btnAcceptedTrue.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAcceptedTrue.Location = New System.Drawing.Point(74, -2)
        Me.btnAcceptedTrue.Name = "btnAcceptedTrue"
        Me.btnAcceptedTrue.Size = New System.Drawing.Size(109, 17)
        Me.btnAcceptedTrue.TabIndex = 1
        Me.btnAcceptedTrue.Text = "Has acceptance"
        Me.btnAcceptedTrue.UseVisualStyleBackColor = True
        '
        'btnAcceptedAny
        '
        Me.btnAcceptedAny.AutoSize = True
        Me.btnAcceptedAny.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAcceptedAny.Checked = True
        Me.btnAcceptedAny.Location = New System.Drawing.Point(12, -2)
        Me.btnAcceptedAny.Name = "btnAcceptedAny"
        Me.btnAcceptedAny.Size = New System.Drawing.Size(43, 17)
        Me.btnAcceptedAny.TabIndex = 0
        Me.btnAcceptedAny.TabStop = True
        Me.btnAcceptedAny.Text = "Any"
        Me.btnAcceptedAny.UseVisualStyleBackColor = True
        '
        'btnAcceptedFalse
        '
        Me.btnAcceptedFalse.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAcceptedFalse.Location = New System.Drawing.Point(201, -2)
        Me.btnAcceptedFalse.Name = "btnAcceptedFalse"
        Me.btnAcceptedFalse.Size = New System.Drawing.Size(121, 18)
        Me.btnAcceptedFalse.TabIndex = 2
        Me.btnAcceptedFalse.Text = "Has no acceptance"
        Me.btnAcceptedFalse.UseVisualStyleBackColor = True
        '
        'grpSequence
        '
        Me.grpSequence.Controls.Add(Me.cboSeq4)
        Me.grpSequence.Controls.Add(Me.chkNP3)
        Me.grpSequence.Controls.Add(Me.cboSeq3)
        Me.grpSequence.Controls.Add(Me.chkNP2)
        Me.grpSequence.Controls.Add(Me.cboSeq2)
        Me.grpSequence.Controls.Add(Me.chkNP1)
        Me.grpSequence.Controls.Add(Me.cboSeq1)
        Me.grpSequence.Location = New System.Drawing.Point(12, 160)
        Me.grpSequence.Name = "grpSequence"
        Me.grpSequence.Size = New System.Drawing.Size(636, 53)
        Me.grpSequence.TabIndex = 73
        Me.grpSequence.TabStop = False
        Me.grpSequence.Text = "Output sequence"
        '
        'cboSeq4
        '
        Me.cboSeq4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeq4.FormattingEnabled = True
        Me.cboSeq4.Location = New System.Drawing.Point(530, 19)
        Me.cboSeq4.Name = "cboSeq4"
        Me.cboSeq4.Size = New System.Drawing.Size(94, 21)
        Me.cboSeq4.TabIndex = 6
        '
        'chkNP3
        '
        Me.chkNP3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNP3.Location = New System.Drawing.Point(450, 13)
        Me.chkNP3.Name = "chkNP3"
        Me.chkNP3.Size = New System.Drawing.Size(54, 34)
        Me.chkNP3.TabIndex = 5
        Me.chkNP3.Text = "New page"
        Me.chkNP3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkNP3.UseVisualStyleBackColor = True
        '
        'cboSeq3
        '
        Me.cboSeq3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeq3.FormattingEnabled = True
        Me.cboSeq3.Location = New System.Drawing.Point(350, 19)
        Me.cboSeq3.Name = "cboSeq3"
        Me.cboSeq3.Size = New System.Drawing.Size(94, 21)
        Me.cboSeq3.TabIndex = 4
        '
        'chkNP2
        '
        Me.chkNP2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNP2.Location = New System.Drawing.Point(278, 13)
        Me.chkNP2.Name = "chkNP2"
        Me.chkNP2.Size = New System.Drawing.Size(54, 34)
        Me.chkNP2.TabIndex = 3
        Me.chkNP2.Text = "New page"
        Me.chkNP2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkNP2.UseVisualStyleBackColor = True
        '
        'cboSeq2
        '
        Me.cboSeq2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeq2.FormattingEnabled = True
        Me.cboSeq2.Location = New System.Drawing.Point(178, 19)
        Me.cboSeq2.Name = "cboSeq2"
        Me.cboSeq2.Size = New System.Drawing.Size(94, 21)
        Me.cboSeq2.TabIndex = 2
        '
        'chkNP1
        '
        Me.chkNP1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNP1.Location = New System.Drawing.Point(106, 13)
        Me.chkNP1.Name = "chkNP1"
        Me.chkNP1.Size = New System.Drawing.Size(54, 34)
        Me.chkNP1.TabIndex = 1
        Me.chkNP1.Text = "New page"
        Me.chkNP1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkNP1.UseVisualStyleBackColor = True
        '
        'cboSeq1
        '
        Me.cboSeq1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeq1.FormattingEnabled = True
        Me.cboSeq1.Location = New System.Drawing.Point(7, 20)
        Me.cboSeq1.Name = "cboSeq1"
        Me.cboSeq1.Size = New System.Drawing.Size(94, 21)
        Me.cboSeq1.TabIndex = 0
        '
        'frmSelectEntrants
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(660, 257)
        Me.Controls.Add(Me.grpSequence)
        Me.Controls.Add(Me.lnkAbout)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.grpSelection)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSelectEntrants"
        Me.Text = "frmSelectEntrants"
        Me.grpSelection.ResumeLayout(False)
        Me.pnlSelectionCriteria.ResumeLayout(False)
        Me.pnlMember.ResumeLayout(False)
        Me.pnlMember.PerformLayout()
        Me.pnlAgeLimit.ResumeLayout(False)
        Me.pnlAgeLimit.PerformLayout()
        Me.pnlForward.ResumeLayout(False)
        Me.pnlForward.PerformLayout()
        Me.pnlAward.ResumeLayout(False)
        Me.pnlAward.PerformLayout()
        Me.pnlAccepted.ResumeLayout(False)
        Me.pnlAccepted.PerformLayout()
        Me.grpSequence.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lnkAbout As LinkLabel
    Friend WithEvents cmdSelect As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents grpSelection As GroupBox
    Friend WithEvents pnlSelectionCriteria As Panel
    Friend WithEvents pnlMember As Panel
    Public WithEvents btnClubMemberAny As RadioButton
    Public WithEvents btnClubMemberFalse As RadioButton
    Public WithEvents btnClubMemberTrue As RadioButton
    Friend WithEvents pnlAgeLimit As Panel
    Public WithEvents btnAgeAny As RadioButton
    Public WithEvents btnAgeOver As RadioButton
    Public WithEvents btnAgeUnder As RadioButton
    Friend WithEvents pnlForward As Panel
    Public WithEvents btnForwardingAny As RadioButton
    Public WithEvents btnForwardingFalse As RadioButton
    Public WithEvents btnForwardingTrue As RadioButton
    Friend WithEvents pnlAward As Panel
    Public WithEvents chkIncludeCommendeds As CheckBox
    Public WithEvents btnHasAwardFalse As RadioButton
    Public WithEvents btnhasAwardAny As RadioButton
    Public WithEvents btnHasAwardTrue As RadioButton
    Friend WithEvents pnlAccepted As Panel
    Public WithEvents btnAcceptedTrue As RadioButton
    Public WithEvents btnAcceptedAny As RadioButton
    Public WithEvents btnAcceptedFalse As RadioButton
    Friend WithEvents grpSequence As GroupBox
    Friend WithEvents cboSeq4 As ComboBox
    Friend WithEvents chkNP3 As CheckBox
    Friend WithEvents cboSeq3 As ComboBox
    Friend WithEvents chkNP2 As CheckBox
    Friend WithEvents cboSeq2 As ComboBox
    Friend WithEvents chkNP1 As CheckBox
    Friend WithEvents cboSeq1 As ComboBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectEntries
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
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
        Me.pnlQual = New System.Windows.Forms.Panel()
        Me.btnQualifiedAny = New System.Windows.Forms.RadioButton()
        Me.btnQualifiedFalse = New System.Windows.Forms.RadioButton()
        Me.btnQualifiedTrue = New System.Windows.Forms.RadioButton()
        Me.pnlAward = New System.Windows.Forms.Panel()
        Me.chkIncludeCommendeds = New System.Windows.Forms.CheckBox()
        Me.btnHasAwardFalse = New System.Windows.Forms.RadioButton()
        Me.btnhasAwardAny = New System.Windows.Forms.RadioButton()
        Me.btnHasAwardTrue = New System.Windows.Forms.RadioButton()
        Me.pnlAccepted = New System.Windows.Forms.Panel()
        Me.btnAcceptedTrue = New System.Windows.Forms.RadioButton()
        Me.btnAcceptedAny = New System.Windows.Forms.RadioButton()
        Me.btnAcceptedFalse = New System.Windows.Forms.RadioButton()
        Me.pnlHeld = New System.Windows.Forms.Panel()
        Me.btnHeldBackAny = New System.Windows.Forms.RadioButton()
        Me.btnHeldBackFalse = New System.Windows.Forms.RadioButton()
        Me.btnHeldBackTrue = New System.Windows.Forms.RadioButton()
        Me.pnlScore = New System.Windows.Forms.Panel()
        Me.cboScoreLimitLow = New System.Windows.Forms.ComboBox()
        Me.cboScoreLimitHigh = New System.Windows.Forms.ComboBox()
        Me.lblHasScoreLit = New System.Windows.Forms.Label()
        Me.btnHasScoreLimits = New System.Windows.Forms.RadioButton()
        Me.btnHasScoreAny = New System.Windows.Forms.RadioButton()
        Me.btnHasScoreFalse = New System.Windows.Forms.RadioButton()
        Me.btnHasScoreTrue = New System.Windows.Forms.RadioButton()
        Me.cboClass = New System.Windows.Forms.ComboBox()
        Me.lblCLass = New System.Windows.Forms.Label()
        Me.cboMedium = New System.Windows.Forms.ComboBox()
        Me.lblMedium = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.lnkAbout = New System.Windows.Forms.LinkLabel()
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
        Me.pnlQual.SuspendLayout()
        Me.pnlAward.SuspendLayout()
        Me.pnlAccepted.SuspendLayout()
        Me.pnlHeld.SuspendLayout()
        Me.pnlScore.SuspendLayout()
        Me.grpSequence.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSelection
        '
        Me.grpSelection.Controls.Add(Me.pnlSelectionCriteria)
        Me.grpSelection.Location = New System.Drawing.Point(61, 52)
        Me.grpSelection.Name = "grpSelection"
        Me.grpSelection.Size = New System.Drawing.Size(559, 197)
        Me.grpSelection.TabIndex = 65
        Me.grpSelection.TabStop = False
        Me.grpSelection.Text = "Select entries"
        '
        'pnlSelectionCriteria
        '
        Me.pnlSelectionCriteria.Controls.Add(Me.pnlMember)
        Me.pnlSelectionCriteria.Controls.Add(Me.pnlAgeLimit)
        Me.pnlSelectionCriteria.Controls.Add(Me.pnlForward)
        Me.pnlSelectionCriteria.Controls.Add(Me.pnlQual)
        Me.pnlSelectionCriteria.Controls.Add(Me.pnlAward)
        Me.pnlSelectionCriteria.Controls.Add(Me.pnlAccepted)
        Me.pnlSelectionCriteria.Controls.Add(Me.pnlHeld)
        Me.pnlSelectionCriteria.Controls.Add(Me.pnlScore)
        Me.pnlSelectionCriteria.Location = New System.Drawing.Point(7, 16)
        Me.pnlSelectionCriteria.Name = "pnlSelectionCriteria"
        Me.pnlSelectionCriteria.Size = New System.Drawing.Size(543, 177)
        Me.pnlSelectionCriteria.TabIndex = 2
        '
        'pnlMember
        '
        Me.pnlMember.Controls.Add(Me.btnClubMemberAny)
        Me.pnlMember.Controls.Add(Me.btnClubMemberFalse)
        Me.pnlMember.Controls.Add(Me.btnClubMemberTrue)
        Me.pnlMember.Location = New System.Drawing.Point(0, 93)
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
        Me.btnClubMemberFalse.Size = New System.Drawing.Size(114, 18)
        Me.btnClubMemberFalse.TabIndex = 2
        Me.btnClubMemberFalse.Text = "Is not club member"
        Me.btnClubMemberFalse.UseVisualStyleBackColor = True
        '
        'btnClubMemberTrue
        '
        Me.btnClubMemberTrue.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClubMemberTrue.Location = New System.Drawing.Point(74, 0)
        Me.btnClubMemberTrue.Name = "btnClubMemberTrue"
        Me.btnClubMemberTrue.Size = New System.Drawing.Size(100, 17)
        Me.btnClubMemberTrue.TabIndex = 1
        Me.btnClubMemberTrue.Text = "Is club member"
        Me.btnClubMemberTrue.UseVisualStyleBackColor = True
        '
        'pnlAgeLimit
        '
        Me.pnlAgeLimit.Controls.Add(Me.btnAgeAny)
        Me.pnlAgeLimit.Controls.Add(Me.btnAgeOver)
        Me.pnlAgeLimit.Controls.Add(Me.btnAgeUnder)
        Me.pnlAgeLimit.Location = New System.Drawing.Point(0, 114)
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
        Me.btnAgeOver.Size = New System.Drawing.Size(114, 18)
        Me.btnAgeOver.TabIndex = 2
        Me.btnAgeOver.Text = "Over age limit"
        Me.btnAgeOver.UseVisualStyleBackColor = True
        '
        'btnAgeUnder
        '
        Me.btnAgeUnder.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAgeUnder.Location = New System.Drawing.Point(74, 0)
        Me.btnAgeUnder.Name = "btnAgeUnder"
        Me.btnAgeUnder.Size = New System.Drawing.Size(100, 17)
        Me.btnAgeUnder.TabIndex = 1
        Me.btnAgeUnder.Text = "Under age limit"
        Me.btnAgeUnder.UseVisualStyleBackColor = True
        '
        'pnlForward
        '
        Me.pnlForward.Controls.Add(Me.btnForwardingAny)
        Me.pnlForward.Controls.Add(Me.btnForwardingFalse)
        Me.pnlForward.Controls.Add(Me.btnForwardingTrue)
        Me.pnlForward.Location = New System.Drawing.Point(0, 156)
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
        Me.btnForwardingFalse.Size = New System.Drawing.Size(114, 18)
        Me.btnForwardingFalse.TabIndex = 2
        Me.btnForwardingFalse.Text = "Not for forwarding"
        Me.btnForwardingFalse.UseVisualStyleBackColor = True
        '
        'btnForwardingTrue
        '
        Me.btnForwardingTrue.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnForwardingTrue.Location = New System.Drawing.Point(74, 0)
        Me.btnForwardingTrue.Name = "btnForwardingTrue"
        Me.btnForwardingTrue.Size = New System.Drawing.Size(100, 17)
        Me.btnForwardingTrue.TabIndex = 1
        Me.btnForwardingTrue.Text = "For forwarding"
        Me.btnForwardingTrue.UseVisualStyleBackColor = True
        '
        'pnlQual
        '
        Me.pnlQual.Controls.Add(Me.btnQualifiedAny)
        Me.pnlQual.Controls.Add(Me.btnQualifiedFalse)
        Me.pnlQual.Controls.Add(Me.btnQualifiedTrue)
        Me.pnlQual.Location = New System.Drawing.Point(0, 135)
        Me.pnlQual.Name = "pnlQual"
        Me.pnlQual.Size = New System.Drawing.Size(542, 18)
        Me.pnlQual.TabIndex = 6
        '
        'btnQualifiedAny
        '
        Me.btnQualifiedAny.AutoSize = True
        Me.btnQualifiedAny.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQualifiedAny.Checked = True
        Me.btnQualifiedAny.Location = New System.Drawing.Point(12, 0)
        Me.btnQualifiedAny.Name = "btnQualifiedAny"
        Me.btnQualifiedAny.Size = New System.Drawing.Size(43, 17)
        Me.btnQualifiedAny.TabIndex = 0
        Me.btnQualifiedAny.TabStop = True
        Me.btnQualifiedAny.Text = "Any"
        Me.btnQualifiedAny.UseVisualStyleBackColor = True
        '
        'btnQualifiedFalse
        '
        Me.btnQualifiedFalse.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQualifiedFalse.Location = New System.Drawing.Point(201, 0)
        Me.btnQualifiedFalse.Name = "btnQualifiedFalse"
        Me.btnQualifiedFalse.Size = New System.Drawing.Size(114, 18)
        Me.btnQualifiedFalse.TabIndex = 2
        Me.btnQualifiedFalse.Text = "Is not qualified"
        Me.btnQualifiedFalse.UseVisualStyleBackColor = True
        '
        'btnQualifiedTrue
        '
        Me.btnQualifiedTrue.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQualifiedTrue.Location = New System.Drawing.Point(74, 0)
        Me.btnQualifiedTrue.Name = "btnQualifiedTrue"
        Me.btnQualifiedTrue.Size = New System.Drawing.Size(100, 17)
        Me.btnQualifiedTrue.TabIndex = 1
        Me.btnQualifiedTrue.Text = "Is qualified"
        Me.btnQualifiedTrue.UseVisualStyleBackColor = True
        '
        'pnlAward
        '
        Me.pnlAward.Controls.Add(Me.chkIncludeCommendeds)
        Me.pnlAward.Controls.Add(Me.btnHasAwardFalse)
        Me.pnlAward.Controls.Add(Me.btnhasAwardAny)
        Me.pnlAward.Controls.Add(Me.btnHasAwardTrue)
        Me.pnlAward.Location = New System.Drawing.Point(0, 71)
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
        Me.chkIncludeCommendeds.Location = New System.Drawing.Point(321, 0)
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
        Me.btnHasAwardFalse.Size = New System.Drawing.Size(114, 18)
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
        Me.btnHasAwardTrue.Size = New System.Drawing.Size(100, 17)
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
        Me.btnAcceptedTrue.Size = New System.Drawing.Size(100, 17)
        Me.btnAcceptedTrue.TabIndex = 1
        Me.btnAcceptedTrue.Text = "Accepted"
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
        Me.btnAcceptedFalse.Size = New System.Drawing.Size(114, 18)
        Me.btnAcceptedFalse.TabIndex = 2
        Me.btnAcceptedFalse.Text = "Not accepted"
        Me.btnAcceptedFalse.UseVisualStyleBackColor = True
        '
        'pnlHeld
        '
        Me.pnlHeld.Controls.Add(Me.btnHeldBackAny)
        Me.pnlHeld.Controls.Add(Me.btnHeldBackFalse)
        Me.pnlHeld.Controls.Add(Me.btnHeldBackTrue)
        Me.pnlHeld.Location = New System.Drawing.Point(0, 50)
        Me.pnlHeld.Name = "pnlHeld"
        Me.pnlHeld.Size = New System.Drawing.Size(542, 18)
        Me.pnlHeld.TabIndex = 3
        '
        'btnHeldBackAny
        '
        Me.btnHeldBackAny.AutoSize = True
        Me.btnHeldBackAny.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHeldBackAny.Checked = True
        Me.btnHeldBackAny.Location = New System.Drawing.Point(12, 0)
        Me.btnHeldBackAny.Name = "btnHeldBackAny"
        Me.btnHeldBackAny.Size = New System.Drawing.Size(43, 17)
        Me.btnHeldBackAny.TabIndex = 0
        Me.btnHeldBackAny.TabStop = True
        Me.btnHeldBackAny.Text = "Any"
        Me.btnHeldBackAny.UseVisualStyleBackColor = True
        '
        'btnHeldBackFalse
        '
        Me.btnHeldBackFalse.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHeldBackFalse.Location = New System.Drawing.Point(201, 0)
        Me.btnHeldBackFalse.Name = "btnHeldBackFalse"
        Me.btnHeldBackFalse.Size = New System.Drawing.Size(114, 18)
        Me.btnHeldBackFalse.TabIndex = 2
        Me.btnHeldBackFalse.Text = "Is not held back"
        Me.btnHeldBackFalse.UseVisualStyleBackColor = True
        '
        'btnHeldBackTrue
        '
        Me.btnHeldBackTrue.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHeldBackTrue.Location = New System.Drawing.Point(74, 0)
        Me.btnHeldBackTrue.Name = "btnHeldBackTrue"
        Me.btnHeldBackTrue.Size = New System.Drawing.Size(100, 17)
        Me.btnHeldBackTrue.TabIndex = 1
        Me.btnHeldBackTrue.Text = "Is held back"
        Me.btnHeldBackTrue.UseVisualStyleBackColor = True
        '
        'pnlScore
        '
        Me.pnlScore.Controls.Add(Me.cboScoreLimitLow)
        Me.pnlScore.Controls.Add(Me.cboScoreLimitHigh)
        Me.pnlScore.Controls.Add(Me.lblHasScoreLit)
        Me.pnlScore.Controls.Add(Me.btnHasScoreLimits)
        Me.pnlScore.Controls.Add(Me.btnHasScoreAny)
        Me.pnlScore.Controls.Add(Me.btnHasScoreFalse)
        Me.pnlScore.Controls.Add(Me.btnHasScoreTrue)
        Me.pnlScore.Location = New System.Drawing.Point(0, 26)
        Me.pnlScore.Name = "pnlScore"
        Me.pnlScore.Size = New System.Drawing.Size(542, 21)
        Me.pnlScore.TabIndex = 2
        '
        'cboScoreLimitLow
        '
        Me.cboScoreLimitLow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScoreLimitLow.FormattingEnabled = True
        Me.cboScoreLimitLow.Location = New System.Drawing.Point(430, 0)
        Me.cboScoreLimitLow.Name = "cboScoreLimitLow"
        Me.cboScoreLimitLow.Size = New System.Drawing.Size(45, 21)
        Me.cboScoreLimitLow.TabIndex = 10
        '
        'cboScoreLimitHigh
        '
        Me.cboScoreLimitHigh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScoreLimitHigh.FormattingEnabled = True
        Me.cboScoreLimitHigh.Location = New System.Drawing.Point(500, 0)
        Me.cboScoreLimitHigh.Name = "cboScoreLimitHigh"
        Me.cboScoreLimitHigh.Size = New System.Drawing.Size(42, 21)
        Me.cboScoreLimitHigh.TabIndex = 13
        '
        'lblHasScoreLit
        '
        Me.lblHasScoreLit.AutoSize = True
        Me.lblHasScoreLit.Location = New System.Drawing.Point(476, 3)
        Me.lblHasScoreLit.Name = "lblHasScoreLit"
        Me.lblHasScoreLit.Size = New System.Drawing.Size(25, 13)
        Me.lblHasScoreLit.TabIndex = 12
        Me.lblHasScoreLit.Text = "and"
        '
        'btnHasScoreLimits
        '
        Me.btnHasScoreLimits.AutoSize = True
        Me.btnHasScoreLimits.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHasScoreLimits.Location = New System.Drawing.Point(321, 1)
        Me.btnHasScoreLimits.Name = "btnHasScoreLimits"
        Me.btnHasScoreLimits.Size = New System.Drawing.Size(102, 17)
        Me.btnHasScoreLimits.TabIndex = 9
        Me.btnHasScoreLimits.Text = "Scores between"
        Me.btnHasScoreLimits.UseVisualStyleBackColor = True
        '
        'btnHasScoreAny
        '
        Me.btnHasScoreAny.AutoSize = True
        Me.btnHasScoreAny.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHasScoreAny.Checked = True
        Me.btnHasScoreAny.Location = New System.Drawing.Point(12, 1)
        Me.btnHasScoreAny.Name = "btnHasScoreAny"
        Me.btnHasScoreAny.Size = New System.Drawing.Size(43, 17)
        Me.btnHasScoreAny.TabIndex = 0
        Me.btnHasScoreAny.TabStop = True
        Me.btnHasScoreAny.Text = "Any"
        Me.btnHasScoreAny.UseVisualStyleBackColor = True
        '
        'btnHasScoreFalse
        '
        Me.btnHasScoreFalse.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHasScoreFalse.Location = New System.Drawing.Point(74, 0)
        Me.btnHasScoreFalse.Name = "btnHasScoreFalse"
        Me.btnHasScoreFalse.Size = New System.Drawing.Size(100, 17)
        Me.btnHasScoreFalse.TabIndex = 1
        Me.btnHasScoreFalse.Text = "No score"
        Me.btnHasScoreFalse.UseVisualStyleBackColor = True
        '
        'btnHasScoreTrue
        '
        Me.btnHasScoreTrue.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHasScoreTrue.Location = New System.Drawing.Point(201, 1)
        Me.btnHasScoreTrue.Name = "btnHasScoreTrue"
        Me.btnHasScoreTrue.Size = New System.Drawing.Size(114, 18)
        Me.btnHasScoreTrue.TabIndex = 2
        Me.btnHasScoreTrue.Text = "Has any score"
        Me.btnHasScoreTrue.UseVisualStyleBackColor = True
        '
        'cboClass
        '
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.FormattingEnabled = True
        Me.cboClass.Location = New System.Drawing.Point(248, 19)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(165, 21)
        Me.cboClass.TabIndex = 64
        '
        'lblCLass
        '
        Me.lblCLass.AutoSize = True
        Me.lblCLass.Location = New System.Drawing.Point(211, 22)
        Me.lblCLass.Name = "lblCLass"
        Me.lblCLass.Size = New System.Drawing.Size(31, 13)
        Me.lblCLass.TabIndex = 63
        Me.lblCLass.Text = "class"
        '
        'cboMedium
        '
        Me.cboMedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMedium.FormattingEnabled = True
        Me.cboMedium.Location = New System.Drawing.Point(104, 19)
        Me.cboMedium.Name = "cboMedium"
        Me.cboMedium.Size = New System.Drawing.Size(93, 21)
        Me.cboMedium.TabIndex = 62
        '
        'lblMedium
        '
        Me.lblMedium.AutoSize = True
        Me.lblMedium.Location = New System.Drawing.Point(22, 22)
        Me.lblMedium.Name = "lblMedium"
        Me.lblMedium.Size = New System.Drawing.Size(76, 13)
        Me.lblMedium.TabIndex = 61
        Me.lblMedium.Text = "Select medium"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(15, 315)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 66
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdSelect
        '
        Me.cmdSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSelect.Location = New System.Drawing.Point(576, 315)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(75, 23)
        Me.cmdSelect.TabIndex = 67
        Me.cmdSelect.Text = "Select"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'lnkAbout
        '
        Me.lnkAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAbout.AutoSize = True
        Me.lnkAbout.Location = New System.Drawing.Point(125, 320)
        Me.lnkAbout.Name = "lnkAbout"
        Me.lnkAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkAbout.TabIndex = 68
        Me.lnkAbout.TabStop = True
        Me.lnkAbout.Text = "About this page"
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
        Me.grpSequence.Location = New System.Drawing.Point(15, 255)
        Me.grpSequence.Name = "grpSequence"
        Me.grpSequence.Size = New System.Drawing.Size(636, 53)
        Me.grpSequence.TabIndex = 74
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
        'frmSelectEntries
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(665, 352)
        Me.Controls.Add(Me.grpSequence)
        Me.Controls.Add(Me.lnkAbout)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.grpSelection)
        Me.Controls.Add(Me.cboClass)
        Me.Controls.Add(Me.lblCLass)
        Me.Controls.Add(Me.cboMedium)
        Me.Controls.Add(Me.lblMedium)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSelectEntries"
        Me.Text = "frmSelectEntries"
        Me.grpSelection.ResumeLayout(False)
        Me.pnlSelectionCriteria.ResumeLayout(False)
        Me.pnlMember.ResumeLayout(False)
        Me.pnlMember.PerformLayout()
        Me.pnlAgeLimit.ResumeLayout(False)
        Me.pnlAgeLimit.PerformLayout()
        Me.pnlForward.ResumeLayout(False)
        Me.pnlForward.PerformLayout()
        Me.pnlQual.ResumeLayout(False)
        Me.pnlQual.PerformLayout()
        Me.pnlAward.ResumeLayout(False)
        Me.pnlAward.PerformLayout()
        Me.pnlAccepted.ResumeLayout(False)
        Me.pnlAccepted.PerformLayout()
        Me.pnlHeld.ResumeLayout(False)
        Me.pnlHeld.PerformLayout()
        Me.pnlScore.ResumeLayout(False)
        Me.pnlScore.PerformLayout()
        Me.grpSequence.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpSelection As System.Windows.Forms.GroupBox
    Friend WithEvents pnlSelectionCriteria As System.Windows.Forms.Panel
    Friend WithEvents pnlMember As System.Windows.Forms.Panel
    Public WithEvents btnClubMemberAny As System.Windows.Forms.RadioButton
    Public WithEvents btnClubMemberFalse As System.Windows.Forms.RadioButton
    Public WithEvents btnClubMemberTrue As System.Windows.Forms.RadioButton
    Friend WithEvents pnlAgeLimit As System.Windows.Forms.Panel
    Public WithEvents btnAgeAny As System.Windows.Forms.RadioButton
    Public WithEvents btnAgeOver As System.Windows.Forms.RadioButton
    Public WithEvents btnAgeUnder As System.Windows.Forms.RadioButton
    Friend WithEvents pnlForward As System.Windows.Forms.Panel
    Public WithEvents btnForwardingAny As System.Windows.Forms.RadioButton
    Public WithEvents btnForwardingFalse As System.Windows.Forms.RadioButton
    Public WithEvents btnForwardingTrue As System.Windows.Forms.RadioButton
    Friend WithEvents pnlQual As System.Windows.Forms.Panel
    Public WithEvents btnQualifiedAny As System.Windows.Forms.RadioButton
    Public WithEvents btnQualifiedFalse As System.Windows.Forms.RadioButton
    Public WithEvents btnQualifiedTrue As System.Windows.Forms.RadioButton
    Friend WithEvents pnlAward As System.Windows.Forms.Panel
    Public WithEvents chkIncludeCommendeds As System.Windows.Forms.CheckBox
    Public WithEvents btnHasAwardFalse As System.Windows.Forms.RadioButton
    Public WithEvents btnhasAwardAny As System.Windows.Forms.RadioButton
    Public WithEvents btnHasAwardTrue As System.Windows.Forms.RadioButton
    Friend WithEvents pnlAccepted As System.Windows.Forms.Panel
    Public WithEvents btnAcceptedTrue As System.Windows.Forms.RadioButton
    Public WithEvents btnAcceptedAny As System.Windows.Forms.RadioButton
    Public WithEvents btnAcceptedFalse As System.Windows.Forms.RadioButton
    Friend WithEvents pnlHeld As System.Windows.Forms.Panel
    Public WithEvents btnHeldBackAny As System.Windows.Forms.RadioButton
    Public WithEvents btnHeldBackFalse As System.Windows.Forms.RadioButton
    Public WithEvents btnHeldBackTrue As System.Windows.Forms.RadioButton
    Friend WithEvents pnlScore As System.Windows.Forms.Panel
    Public WithEvents cboScoreLimitLow As System.Windows.Forms.ComboBox
    Public WithEvents cboScoreLimitHigh As System.Windows.Forms.ComboBox
    Friend WithEvents lblHasScoreLit As System.Windows.Forms.Label
    Public WithEvents btnHasScoreLimits As System.Windows.Forms.RadioButton
    Public WithEvents btnHasScoreAny As System.Windows.Forms.RadioButton
    Public WithEvents btnHasScoreFalse As System.Windows.Forms.RadioButton
    Public WithEvents btnHasScoreTrue As System.Windows.Forms.RadioButton
    Public WithEvents cboClass As System.Windows.Forms.ComboBox
    Friend WithEvents lblCLass As System.Windows.Forms.Label
    Public WithEvents cboMedium As System.Windows.Forms.ComboBox
    Friend WithEvents lblMedium As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents lnkAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents grpSequence As System.Windows.Forms.GroupBox
    Friend WithEvents cboSeq4 As System.Windows.Forms.ComboBox
    Friend WithEvents chkNP3 As System.Windows.Forms.CheckBox
    Friend WithEvents cboSeq3 As System.Windows.Forms.ComboBox
    Friend WithEvents chkNP2 As System.Windows.Forms.CheckBox
    Friend WithEvents cboSeq2 As System.Windows.Forms.ComboBox
    Friend WithEvents chkNP1 As System.Windows.Forms.CheckBox
    Friend WithEvents cboSeq1 As System.Windows.Forms.ComboBox
End Class

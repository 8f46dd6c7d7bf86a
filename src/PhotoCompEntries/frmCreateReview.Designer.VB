<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateReview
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
        Me.pnlOptsBase = New System.Windows.Forms.Panel()
        Me.pnlMaxScore = New System.Windows.Forms.Panel()
        Me.txtMaxScore = New System.Windows.Forms.TextBox()
        Me.lblMaxReview = New System.Windows.Forms.Label()
        Me.btnAwards = New System.Windows.Forms.RadioButton()
        Me.txtInstructions = New System.Windows.Forms.TextBox()
        Me.btnScoreAll = New System.Windows.Forms.RadioButton()
        Me.btnScore = New System.Windows.Forms.RadioButton()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.btnHoldBack = New System.Windows.Forms.RadioButton()
        Me.btnReview = New System.Windows.Forms.RadioButton()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.pgrBar = New System.Windows.Forms.ProgressBar()
        Me.lnkShowAbout = New System.Windows.Forms.LinkLabel()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblReviewersLit = New System.Windows.Forms.Label()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.dgvReviewers = New System.Windows.Forms.DataGridView()
        Me.colFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLastName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEmail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colThreshold = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblMakeLink = New System.Windows.Forms.Label()
        Me.cmdMakeLink = New System.Windows.Forms.Button()
        Me.chkReviewTitles = New System.Windows.Forms.CheckBox()
        Me.chkOwnImage = New System.Windows.Forms.CheckBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.pnlOptsBase.SuspendLayout()
        Me.pnlMaxScore.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        CType(Me.dgvReviewers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlOptsBase
        '
        Me.pnlOptsBase.Controls.Add(Me.pnlMaxScore)
        Me.pnlOptsBase.Controls.Add(Me.btnAwards)
        Me.pnlOptsBase.Controls.Add(Me.txtInstructions)
        Me.pnlOptsBase.Controls.Add(Me.btnScoreAll)
        Me.pnlOptsBase.Controls.Add(Me.btnScore)
        Me.pnlOptsBase.Controls.Add(Me.lblInstructions)
        Me.pnlOptsBase.Controls.Add(Me.btnHoldBack)
        Me.pnlOptsBase.Controls.Add(Me.btnReview)
        Me.pnlOptsBase.Location = New System.Drawing.Point(0, 6)
        Me.pnlOptsBase.Name = "pnlOptsBase"
        Me.pnlOptsBase.Size = New System.Drawing.Size(675, 246)
        Me.pnlOptsBase.TabIndex = 0
        '
        'pnlMaxScore
        '
        Me.pnlMaxScore.Controls.Add(Me.txtMaxScore)
        Me.pnlMaxScore.Controls.Add(Me.lblMaxReview)
        Me.pnlMaxScore.Location = New System.Drawing.Point(392, 72)
        Me.pnlMaxScore.Name = "pnlMaxScore"
        Me.pnlMaxScore.Size = New System.Drawing.Size(200, 24)
        Me.pnlMaxScore.TabIndex = 4
        Me.pnlMaxScore.Visible = False
        '
        'txtMaxScore
        '
        Me.txtMaxScore.Location = New System.Drawing.Point(126, 2)
        Me.txtMaxScore.Name = "txtMaxScore"
        Me.txtMaxScore.Size = New System.Drawing.Size(32, 20)
        Me.txtMaxScore.TabIndex = 1
        '
        'lblMaxReview
        '
        Me.lblMaxReview.AutoSize = True
        Me.lblMaxReview.Location = New System.Drawing.Point(3, 5)
        Me.lblMaxReview.Name = "lblMaxReview"
        Me.lblMaxReview.Size = New System.Drawing.Size(117, 13)
        Me.lblMaxReview.TabIndex = 0
        Me.lblMaxReview.Text = "Max score per reviewer"
        '
        'btnAwards
        '
        Me.btnAwards.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAwards.Enabled = False
        Me.btnAwards.Location = New System.Drawing.Point(90, 111)
        Me.btnAwards.Name = "btnAwards"
        Me.btnAwards.Size = New System.Drawing.Size(283, 24)
        Me.btnAwards.TabIndex = 5
        Me.btnAwards.TabStop = True
        Me.btnAwards.Text = "Awards"
        Me.btnAwards.UseVisualStyleBackColor = True
        '
        'txtInstructions
        '
        Me.txtInstructions.Location = New System.Drawing.Point(24, 159)
        Me.txtInstructions.Multiline = True
        Me.txtInstructions.Name = "txtInstructions"
        Me.txtInstructions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInstructions.Size = New System.Drawing.Size(628, 79)
        Me.txtInstructions.TabIndex = 7
        '
        'btnScoreAll
        '
        Me.btnScoreAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScoreAll.Location = New System.Drawing.Point(90, 84)
        Me.btnScoreAll.Name = "btnScoreAll"
        Me.btnScoreAll.Size = New System.Drawing.Size(283, 24)
        Me.btnScoreAll.TabIndex = 3
        Me.btnScoreAll.TabStop = True
        Me.btnScoreAll.Text = "Give scores to all entries"
        Me.btnScoreAll.UseVisualStyleBackColor = True
        '
        'btnScore
        '
        Me.btnScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScore.Location = New System.Drawing.Point(90, 57)
        Me.btnScore.Name = "btnScore"
        Me.btnScore.Size = New System.Drawing.Size(283, 24)
        Me.btnScore.TabIndex = 2
        Me.btnScore.TabStop = True
        Me.btnScore.Text = "Give scores to some entries"
        Me.btnScore.UseVisualStyleBackColor = True
        '
        'lblInstructions
        '
        Me.lblInstructions.AutoSize = True
        Me.lblInstructions.Location = New System.Drawing.Point(21, 143)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(185, 13)
        Me.lblInstructions.TabIndex = 6
        Me.lblInstructions.Text = "Description and additional instructions"
        '
        'btnHoldBack
        '
        Me.btnHoldBack.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHoldBack.Location = New System.Drawing.Point(90, 30)
        Me.btnHoldBack.Name = "btnHoldBack"
        Me.btnHoldBack.Size = New System.Drawing.Size(283, 24)
        Me.btnHoldBack.TabIndex = 1
        Me.btnHoldBack.Text = "Hold back"
        Me.btnHoldBack.UseVisualStyleBackColor = True
        '
        'btnReview
        '
        Me.btnReview.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReview.Checked = True
        Me.btnReview.Location = New System.Drawing.Point(90, 3)
        Me.btnReview.Name = "btnReview"
        Me.btnReview.Size = New System.Drawing.Size(283, 24)
        Me.btnReview.TabIndex = 0
        Me.btnReview.TabStop = True
        Me.btnReview.Text = "Review only"
        Me.btnReview.UseVisualStyleBackColor = True
        '
        'pnlButtons
        '
        Me.pnlButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlButtons.Controls.Add(Me.pgrBar)
        Me.pnlButtons.Controls.Add(Me.lnkShowAbout)
        Me.pnlButtons.Controls.Add(Me.cmdApply)
        Me.pnlButtons.Controls.Add(Me.cmdCancel)
        Me.pnlButtons.Location = New System.Drawing.Point(0, 406)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(675, 43)
        Me.pnlButtons.TabIndex = 11
        '
        'pgrBar
        '
        Me.pgrBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pgrBar.Location = New System.Drawing.Point(208, 12)
        Me.pgrBar.Name = "pgrBar"
        Me.pgrBar.Size = New System.Drawing.Size(359, 22)
        Me.pgrBar.TabIndex = 2
        Me.pgrBar.Visible = False
        '
        'lnkShowAbout
        '
        Me.lnkShowAbout.AutoSize = True
        Me.lnkShowAbout.Location = New System.Drawing.Point(112, 12)
        Me.lnkShowAbout.Name = "lnkShowAbout"
        Me.lnkShowAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkShowAbout.TabIndex = 1
        Me.lnkShowAbout.TabStop = True
        Me.lnkShowAbout.Text = "About this page"
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(589, 11)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 3
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 12)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblReviewersLit
        '
        Me.lblReviewersLit.AutoSize = True
        Me.lblReviewersLit.Location = New System.Drawing.Point(9, 276)
        Me.lblReviewersLit.Name = "lblReviewersLit"
        Me.lblReviewersLit.Size = New System.Drawing.Size(57, 13)
        Me.lblReviewersLit.TabIndex = 4
        Me.lblReviewersLit.Text = "Reviewers"
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(588, 292)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 6
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Enabled = False
        Me.cmdUpdate.Location = New System.Drawing.Point(589, 321)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpdate.TabIndex = 7
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdRemove
        '
        Me.cmdRemove.Enabled = False
        Me.cmdRemove.Location = New System.Drawing.Point(589, 351)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemove.TabIndex = 8
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'dgvReviewers
        '
        Me.dgvReviewers.AllowUserToAddRows = False
        Me.dgvReviewers.AllowUserToDeleteRows = False
        Me.dgvReviewers.AllowUserToOrderColumns = True
        Me.dgvReviewers.AllowUserToResizeRows = False
        Me.dgvReviewers.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.dgvReviewers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReviewers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFirstName, Me.colLastName, Me.colEmail, Me.colThreshold})
        Me.dgvReviewers.Location = New System.Drawing.Point(24, 295)
        Me.dgvReviewers.Name = "dgvReviewers"
        Me.dgvReviewers.ReadOnly = True
        Me.dgvReviewers.RowHeadersVisible = False
        Me.dgvReviewers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvReviewers.Size = New System.Drawing.Size(558, 79)
        Me.dgvReviewers.TabIndex = 5
        '
        'colFirstName
        '
        Me.colFirstName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colFirstName.HeaderText = "First name"
        Me.colFirstName.Name = "colFirstName"
        Me.colFirstName.ReadOnly = True
        Me.colFirstName.Width = 80
        '
        'colLastName
        '
        Me.colLastName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colLastName.HeaderText = "Last name"
        Me.colLastName.Name = "colLastName"
        Me.colLastName.ReadOnly = True
        '
        'colEmail
        '
        Me.colEmail.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colEmail.HeaderText = "Email"
        Me.colEmail.Name = "colEmail"
        Me.colEmail.ReadOnly = True
        Me.colEmail.Width = 57
        '
        'colThreshold
        '
        Me.colThreshold.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colThreshold.HeaderText = "ET"
        Me.colThreshold.Name = "colThreshold"
        Me.colThreshold.ReadOnly = True
        Me.colThreshold.Width = 46
        '
        'lblMakeLink
        '
        Me.lblMakeLink.AutoSize = True
        Me.lblMakeLink.Location = New System.Drawing.Point(21, 385)
        Me.lblMakeLink.Name = "lblMakeLink"
        Me.lblMakeLink.Size = New System.Drawing.Size(222, 13)
        Me.lblMakeLink.TabIndex = 9
        Me.lblMakeLink.Text = "Put the link to the review site on the clipboard"
        '
        'cmdMakeLink
        '
        Me.cmdMakeLink.Location = New System.Drawing.Point(250, 381)
        Me.cmdMakeLink.Name = "cmdMakeLink"
        Me.cmdMakeLink.Size = New System.Drawing.Size(23, 23)
        Me.cmdMakeLink.TabIndex = 10
        Me.cmdMakeLink.UseVisualStyleBackColor = True
        '
        'chkReviewTitles
        '
        Me.chkReviewTitles.AutoSize = True
        Me.chkReviewTitles.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkReviewTitles.Checked = True
        Me.chkReviewTitles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkReviewTitles.Location = New System.Drawing.Point(24, 256)
        Me.chkReviewTitles.Name = "chkReviewTitles"
        Me.chkReviewTitles.Size = New System.Drawing.Size(137, 17)
        Me.chkReviewTitles.TabIndex = 3
        Me.chkReviewTitles.Text = "Show titles to reviewers"
        Me.chkReviewTitles.UseVisualStyleBackColor = True
        '
        'chkOwnImage
        '
        Me.chkOwnImage.AutoSize = True
        Me.chkOwnImage.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOwnImage.Location = New System.Drawing.Point(179, 256)
        Me.chkOwnImage.Name = "chkOwnImage"
        Me.chkOwnImage.Size = New System.Drawing.Size(183, 17)
        Me.chkOwnImage.TabIndex = 12
        Me.chkOwnImage.Text = "Show reviewers their own images"
        Me.chkOwnImage.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(293, 385)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(37, 13)
        Me.lblStatus.TabIndex = 15
        Me.lblStatus.Text = "Status"
        '
        'frmCreateReview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(676, 449)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.chkOwnImage)
        Me.Controls.Add(Me.chkReviewTitles)
        Me.Controls.Add(Me.cmdMakeLink)
        Me.Controls.Add(Me.lblMakeLink)
        Me.Controls.Add(Me.dgvReviewers)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.lblReviewersLit)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.pnlOptsBase)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCreateReview"
        Me.Text = "frmCreateReview"
        Me.pnlOptsBase.ResumeLayout(False)
        Me.pnlOptsBase.PerformLayout()
        Me.pnlMaxScore.ResumeLayout(False)
        Me.pnlMaxScore.PerformLayout()
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlButtons.PerformLayout()
        CType(Me.dgvReviewers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlOptsBase As System.Windows.Forms.Panel
    Friend WithEvents btnScore As System.Windows.Forms.RadioButton
    Friend WithEvents btnHoldBack As System.Windows.Forms.RadioButton
    Friend WithEvents btnReview As System.Windows.Forms.RadioButton
    Friend WithEvents btnScoreAll As System.Windows.Forms.RadioButton
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents txtInstructions As System.Windows.Forms.TextBox
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents lnkShowAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents pgrBar As System.Windows.Forms.ProgressBar
    Friend WithEvents btnAwards As System.Windows.Forms.RadioButton
    Friend WithEvents pnlMaxScore As System.Windows.Forms.Panel
    Friend WithEvents txtMaxScore As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxReview As System.Windows.Forms.Label
    Friend WithEvents lblReviewersLit As System.Windows.Forms.Label
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents dgvReviewers As System.Windows.Forms.DataGridView
    Friend WithEvents lblMakeLink As System.Windows.Forms.Label
    Friend WithEvents cmdMakeLink As System.Windows.Forms.Button
    Friend WithEvents chkReviewTitles As System.Windows.Forms.CheckBox
    Friend WithEvents chkOwnImage As System.Windows.Forms.CheckBox
    Friend WithEvents colFirstName As DataGridViewTextBoxColumn
    Friend WithEvents colLastName As DataGridViewTextBoxColumn
    Friend WithEvents colEmail As DataGridViewTextBoxColumn
    Friend WithEvents colThreshold As DataGridViewTextBoxColumn
    Friend WithEvents lblStatus As Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateReviewEX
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
        Me.lblMakeLink = New System.Windows.Forms.Label()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.lblReviewersLit = New System.Windows.Forms.Label()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.lblJudgeCount = New System.Windows.Forms.Label()
        Me.pgrBar = New System.Windows.Forms.ProgressBar()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.txtInstructions = New System.Windows.Forms.TextBox()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.txtMaxScore = New System.Windows.Forms.TextBox()
        Me.lblMaxScore = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboClass = New System.Windows.Forms.ComboBox()
        Me.lblCLass = New System.Windows.Forms.Label()
        Me.cboMedium = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvJudges = New System.Windows.Forms.DataGridView()
        Me.colFirst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLast = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEmail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInclude = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.chkOwnImage = New System.Windows.Forms.CheckBox()
        Me.chkReviewTitles = New System.Windows.Forms.CheckBox()
        Me.cmdMakeLink = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlButtons.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvJudges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMakeLink
        '
        Me.lblMakeLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMakeLink.AutoSize = True
        Me.lblMakeLink.Location = New System.Drawing.Point(22, 404)
        Me.lblMakeLink.Name = "lblMakeLink"
        Me.lblMakeLink.Size = New System.Drawing.Size(222, 13)
        Me.lblMakeLink.TabIndex = 12
        Me.lblMakeLink.Text = "Put the link to the review site on the clipboard"
        '
        'cmdRemove
        '
        Me.cmdRemove.Enabled = False
        Me.cmdRemove.Location = New System.Drawing.Point(592, 308)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemove.TabIndex = 11
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        Me.cmdRemove.Visible = False
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Enabled = False
        Me.cmdUpdate.Location = New System.Drawing.Point(592, 278)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpdate.TabIndex = 10
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(591, 249)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 9
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'lblReviewersLit
        '
        Me.lblReviewersLit.AutoSize = True
        Me.lblReviewersLit.Location = New System.Drawing.Point(26, 223)
        Me.lblReviewersLit.Name = "lblReviewersLit"
        Me.lblReviewersLit.Size = New System.Drawing.Size(102, 13)
        Me.lblReviewersLit.TabIndex = 7
        Me.lblReviewersLit.Text = "Judges for this class"
        '
        'pnlButtons
        '
        Me.pnlButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlButtons.Controls.Add(Me.lblJudgeCount)
        Me.pnlButtons.Controls.Add(Me.pgrBar)
        Me.pnlButtons.Controls.Add(Me.cmdFinish)
        Me.pnlButtons.Controls.Add(Me.cmdCancel)
        Me.pnlButtons.Location = New System.Drawing.Point(13, 423)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(663, 43)
        Me.pnlButtons.TabIndex = 15
        '
        'lblJudgeCount
        '
        Me.lblJudgeCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblJudgeCount.AutoSize = True
        Me.lblJudgeCount.Location = New System.Drawing.Point(479, 16)
        Me.lblJudgeCount.Name = "lblJudgeCount"
        Me.lblJudgeCount.Size = New System.Drawing.Size(61, 13)
        Me.lblJudgeCount.TabIndex = 2
        Me.lblJudgeCount.Text = "judgeCount"
        '
        'pgrBar
        '
        Me.pgrBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pgrBar.Location = New System.Drawing.Point(104, 12)
        Me.pgrBar.Name = "pgrBar"
        Me.pgrBar.Size = New System.Drawing.Size(463, 22)
        Me.pgrBar.TabIndex = 1
        Me.pgrBar.Visible = False
        '
        'cmdFinish
        '
        Me.cmdFinish.Location = New System.Drawing.Point(579, 11)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 3
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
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
        'txtInstructions
        '
        Me.txtInstructions.Location = New System.Drawing.Point(38, 124)
        Me.txtInstructions.Multiline = True
        Me.txtInstructions.Name = "txtInstructions"
        Me.txtInstructions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInstructions.Size = New System.Drawing.Size(628, 79)
        Me.txtInstructions.TabIndex = 6
        '
        'lblInstructions
        '
        Me.lblInstructions.AutoSize = True
        Me.lblInstructions.Location = New System.Drawing.Point(26, 108)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(185, 13)
        Me.lblInstructions.TabIndex = 5
        Me.lblInstructions.Text = "Description and additional instructions"
        '
        'txtMaxScore
        '
        Me.txtMaxScore.Location = New System.Drawing.Point(165, 69)
        Me.txtMaxScore.Name = "txtMaxScore"
        Me.txtMaxScore.Size = New System.Drawing.Size(32, 20)
        Me.txtMaxScore.TabIndex = 2
        Me.txtMaxScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMaxScore
        '
        Me.lblMaxScore.AutoSize = True
        Me.lblMaxScore.Location = New System.Drawing.Point(26, 72)
        Me.lblMaxScore.Name = "lblMaxScore"
        Me.lblMaxScore.Size = New System.Drawing.Size(127, 13)
        Me.lblMaxScore.TabIndex = 1
        Me.lblMaxScore.Text = "Maximum score per judge"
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
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboClass)
        Me.Panel1.Controls.Add(Me.lblCLass)
        Me.Panel1.Controls.Add(Me.cboMedium)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(29, 21)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(638, 36)
        Me.Panel1.TabIndex = 0
        '
        'dgvJudges
        '
        Me.dgvJudges.AllowUserToAddRows = False
        Me.dgvJudges.AllowUserToDeleteRows = False
        Me.dgvJudges.AllowUserToResizeColumns = False
        Me.dgvJudges.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvJudges.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvJudges.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFirst, Me.colLast, Me.colEmail, Me.colInclude})
        Me.dgvJudges.Location = New System.Drawing.Point(38, 249)
        Me.dgvJudges.Name = "dgvJudges"
        Me.dgvJudges.RowHeadersVisible = False
        Me.dgvJudges.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvJudges.Size = New System.Drawing.Size(542, 132)
        Me.dgvJudges.TabIndex = 8
        '
        'colFirst
        '
        Me.colFirst.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colFirst.HeaderText = "First name"
        Me.colFirst.Name = "colFirst"
        Me.colFirst.ReadOnly = True
        Me.colFirst.Width = 80
        '
        'colLast
        '
        Me.colLast.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colLast.HeaderText = "Last name"
        Me.colLast.Name = "colLast"
        Me.colLast.ReadOnly = True
        '
        'colEmail
        '
        Me.colEmail.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colEmail.HeaderText = "Email"
        Me.colEmail.Name = "colEmail"
        Me.colEmail.Width = 57
        '
        'colInclude
        '
        Me.colInclude.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colInclude.HeaderText = ""
        Me.colInclude.Name = "colInclude"
        Me.colInclude.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colInclude.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colInclude.Width = 19
        '
        'chkOwnImage
        '
        Me.chkOwnImage.AutoSize = True
        Me.chkOwnImage.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOwnImage.Location = New System.Drawing.Point(369, 71)
        Me.chkOwnImage.Name = "chkOwnImage"
        Me.chkOwnImage.Size = New System.Drawing.Size(169, 17)
        Me.chkOwnImage.TabIndex = 4
        Me.chkOwnImage.Text = "Show judges their own images"
        Me.chkOwnImage.UseVisualStyleBackColor = True
        '
        'chkReviewTitles
        '
        Me.chkReviewTitles.AutoSize = True
        Me.chkReviewTitles.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkReviewTitles.Location = New System.Drawing.Point(221, 71)
        Me.chkReviewTitles.Name = "chkReviewTitles"
        Me.chkReviewTitles.Size = New System.Drawing.Size(123, 17)
        Me.chkReviewTitles.TabIndex = 3
        Me.chkReviewTitles.Text = "Show titles to judges"
        Me.chkReviewTitles.UseVisualStyleBackColor = True
        '
        'cmdMakeLink
        '
        Me.cmdMakeLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdMakeLink.Location = New System.Drawing.Point(250, 399)
        Me.cmdMakeLink.Name = "cmdMakeLink"
        Me.cmdMakeLink.Size = New System.Drawing.Size(23, 23)
        Me.cmdMakeLink.TabIndex = 13
        Me.cmdMakeLink.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(288, 404)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(37, 13)
        Me.lblStatus.TabIndex = 14
        Me.lblStatus.Text = "Status"
        '
        'frmCreateReviewEX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(688, 480)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cmdMakeLink)
        Me.Controls.Add(Me.chkOwnImage)
        Me.Controls.Add(Me.chkReviewTitles)
        Me.Controls.Add(Me.dgvJudges)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtMaxScore)
        Me.Controls.Add(Me.lblMaxScore)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.txtInstructions)
        Me.Controls.Add(Me.lblMakeLink)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.lblReviewersLit)
        Me.Controls.Add(Me.pnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCreateReviewEX"
        Me.Text = "frmCreateReviewEX"
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlButtons.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvJudges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMakeLink As System.Windows.Forms.Label
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents lblReviewersLit As System.Windows.Forms.Label
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents pgrBar As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdFinish As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents txtInstructions As System.Windows.Forms.TextBox
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents txtMaxScore As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxScore As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cboClass As System.Windows.Forms.ComboBox
    Friend WithEvents lblCLass As System.Windows.Forms.Label
    Public WithEvents cboMedium As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvJudges As System.Windows.Forms.DataGridView
    Friend WithEvents chkOwnImage As System.Windows.Forms.CheckBox
    Friend WithEvents chkReviewTitles As System.Windows.Forms.CheckBox
    Friend WithEvents cmdMakeLink As System.Windows.Forms.Button
    Friend WithEvents lblJudgeCount As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents colFirst As DataGridViewTextBoxColumn
    Friend WithEvents colLast As DataGridViewTextBoxColumn
    Friend WithEvents colEmail As DataGridViewTextBoxColumn
    Friend WithEvents colInclude As DataGridViewCheckBoxColumn
End Class

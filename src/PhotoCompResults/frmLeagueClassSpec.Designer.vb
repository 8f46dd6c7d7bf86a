<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLeagueClassSpec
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.chkIgnore = New System.Windows.Forms.CheckBox()
        Me.lblMergeWith = New System.Windows.Forms.Label()
        Me.cboMergeWith = New System.Windows.Forms.ComboBox()
        Me.btnPoints = New System.Windows.Forms.RadioButton()
        Me.btnScore = New System.Windows.Forms.RadioButton()
        Me.btnBoth = New System.Windows.Forms.RadioButton()
        Me.chkHalfMarks = New System.Windows.Forms.CheckBox()
        Me.grpLimits = New System.Windows.Forms.GroupBox()
        Me.lblMaxEntries = New System.Windows.Forms.Label()
        Me.nudMaxEntries = New System.Windows.Forms.NumericUpDown()
        Me.lblIncludeHighEntries = New System.Windows.Forms.Label()
        Me.nudIncludeHighEntries = New System.Windows.Forms.NumericUpDown()
        Me.lblExcludeLowEntries = New System.Windows.Forms.Label()
        Me.nudExcludeLowEntries = New System.Windows.Forms.NumericUpDown()
        Me.lblIncludeHighComps = New System.Windows.Forms.Label()
        Me.nudIncludeHighComps = New System.Windows.Forms.NumericUpDown()
        Me.lblExcludeLowComps = New System.Windows.Forms.Label()
        Me.nudExcludeLowComps = New System.Windows.Forms.NumericUpDown()
        Me.lblMinScore = New System.Windows.Forms.Label()
        Me.nudMinScore = New System.Windows.Forms.NumericUpDown()
        Me.lblMaxRank = New System.Windows.Forms.Label()
        Me.nudMaxRank = New System.Windows.Forms.NumericUpDown()
        Me.lblMaxScore = New System.Windows.Forms.Label()
        Me.nudMaxScore = New System.Windows.Forms.NumericUpDown()
        Me.lblMaxClassScore = New System.Windows.Forms.Label()
        Me.nudMaxClassScore = New System.Windows.Forms.NumericUpDown()
        Me.lblNoAwardPoints = New System.Windows.Forms.Label()
        Me.nudNoAwardPoints = New System.Windows.Forms.NumericUpDown()
        Me.lblAwards = New System.Windows.Forms.Label()
        Me.dgvAwards = New System.Windows.Forms.DataGridView()
        Me.colAward = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPoints = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(12, 12)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(65, 13)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Class name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(110, 9)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(250, 20)
        Me.txtName.TabIndex = 1
        '
        'chkIgnore
        '
        Me.chkIgnore.AutoSize = True
        Me.chkIgnore.Location = New System.Drawing.Point(12, 40)
        Me.chkIgnore.Name = "chkIgnore"
        Me.chkIgnore.Size = New System.Drawing.Size(250, 17)
        Me.chkIgnore.TabIndex = 2
        Me.chkIgnore.Text = "Leave this class out of the league"
        '
        'lblMergeWith
        '
        Me.lblMergeWith.AutoSize = True
        Me.lblMergeWith.Location = New System.Drawing.Point(12, 68)
        Me.lblMergeWith.Name = "lblMergeWith"
        Me.lblMergeWith.Size = New System.Drawing.Size(65, 13)
        Me.lblMergeWith.TabIndex = 3
        Me.lblMergeWith.Text = "Merge with"
        '
        'cboMergeWith
        '
        Me.cboMergeWith.Location = New System.Drawing.Point(110, 65)
        Me.cboMergeWith.Name = "cboMergeWith"
        Me.cboMergeWith.Size = New System.Drawing.Size(250, 21)
        Me.cboMergeWith.TabIndex = 4
        '
        'btnPoints
        '
        Me.btnPoints.AutoSize = True
        Me.btnPoints.Location = New System.Drawing.Point(12, 96)
        Me.btnPoints.Name = "btnPoints"
        Me.btnPoints.Size = New System.Drawing.Size(70, 17)
        Me.btnPoints.TabIndex = 5
        Me.btnPoints.Text = "Points"
        '
        'btnScore
        '
        Me.btnScore.AutoSize = True
        Me.btnScore.Location = New System.Drawing.Point(100, 96)
        Me.btnScore.Name = "btnScore"
        Me.btnScore.Size = New System.Drawing.Size(70, 17)
        Me.btnScore.TabIndex = 6
        Me.btnScore.Text = "Score"
        '
        'btnBoth
        '
        Me.btnBoth.AutoSize = True
        Me.btnBoth.Location = New System.Drawing.Point(190, 96)
        Me.btnBoth.Name = "btnBoth"
        Me.btnBoth.Size = New System.Drawing.Size(150, 17)
        Me.btnBoth.TabIndex = 7
        Me.btnBoth.Text = "Points and score"
        '
        'chkHalfMarks
        '
        Me.chkHalfMarks.AutoSize = True
        Me.chkHalfMarks.Location = New System.Drawing.Point(12, 122)
        Me.chkHalfMarks.Name = "chkHalfMarks"
        Me.chkHalfMarks.Size = New System.Drawing.Size(150, 17)
        Me.chkHalfMarks.TabIndex = 8
        Me.chkHalfMarks.Text = "Use half marks"
        '
        'grpLimits
        '
        Me.grpLimits.Location = New System.Drawing.Point(12, 148)
        Me.grpLimits.Name = "grpLimits"
        Me.grpLimits.Size = New System.Drawing.Size(500, 155)
        Me.grpLimits.Text = "Limits (0 = none)"
        Me.lblMaxEntries.Location = New System.Drawing.Point(8, 22)
        Me.lblMaxEntries.Name = "lblMaxEntries"
        Me.lblMaxEntries.Size = New System.Drawing.Size(175, 13)
        Me.lblMaxEntries.Text = "Entries counted per competition"
        Me.nudMaxEntries.Location = New System.Drawing.Point(188, 20)
        Me.nudMaxEntries.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudMaxEntries.Name = "nudMaxEntries"
        Me.nudMaxEntries.Size = New System.Drawing.Size(55, 20)
        Me.nudMaxEntries.Tag = "MaxEntries"
        Me.grpLimits.Controls.Add(Me.lblMaxEntries)
        Me.grpLimits.Controls.Add(Me.nudMaxEntries)
        Me.lblIncludeHighEntries.Location = New System.Drawing.Point(8, 48)
        Me.lblIncludeHighEntries.Name = "lblIncludeHighEntries"
        Me.lblIncludeHighEntries.Size = New System.Drawing.Size(175, 13)
        Me.lblIncludeHighEntries.Text = "Best entries counted"
        Me.nudIncludeHighEntries.Location = New System.Drawing.Point(188, 46)
        Me.nudIncludeHighEntries.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudIncludeHighEntries.Name = "nudIncludeHighEntries"
        Me.nudIncludeHighEntries.Size = New System.Drawing.Size(55, 20)
        Me.nudIncludeHighEntries.Tag = "IncludeHighEntries"
        Me.grpLimits.Controls.Add(Me.lblIncludeHighEntries)
        Me.grpLimits.Controls.Add(Me.nudIncludeHighEntries)
        Me.lblExcludeLowEntries.Location = New System.Drawing.Point(8, 74)
        Me.lblExcludeLowEntries.Name = "lblExcludeLowEntries"
        Me.lblExcludeLowEntries.Size = New System.Drawing.Size(175, 13)
        Me.lblExcludeLowEntries.Text = "Lowest entries left out"
        Me.nudExcludeLowEntries.Location = New System.Drawing.Point(188, 72)
        Me.nudExcludeLowEntries.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudExcludeLowEntries.Name = "nudExcludeLowEntries"
        Me.nudExcludeLowEntries.Size = New System.Drawing.Size(55, 20)
        Me.nudExcludeLowEntries.Tag = "ExcludeLowEntries"
        Me.grpLimits.Controls.Add(Me.lblExcludeLowEntries)
        Me.grpLimits.Controls.Add(Me.nudExcludeLowEntries)
        Me.lblIncludeHighComps.Location = New System.Drawing.Point(8, 100)
        Me.lblIncludeHighComps.Name = "lblIncludeHighComps"
        Me.lblIncludeHighComps.Size = New System.Drawing.Size(175, 13)
        Me.lblIncludeHighComps.Text = "Best competitions counted"
        Me.nudIncludeHighComps.Location = New System.Drawing.Point(188, 98)
        Me.nudIncludeHighComps.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudIncludeHighComps.Name = "nudIncludeHighComps"
        Me.nudIncludeHighComps.Size = New System.Drawing.Size(55, 20)
        Me.nudIncludeHighComps.Tag = "IncludeHighComps"
        Me.grpLimits.Controls.Add(Me.lblIncludeHighComps)
        Me.grpLimits.Controls.Add(Me.nudIncludeHighComps)
        Me.lblExcludeLowComps.Location = New System.Drawing.Point(8, 126)
        Me.lblExcludeLowComps.Name = "lblExcludeLowComps"
        Me.lblExcludeLowComps.Size = New System.Drawing.Size(175, 13)
        Me.lblExcludeLowComps.Text = "Lowest competitions left out"
        Me.nudExcludeLowComps.Location = New System.Drawing.Point(188, 124)
        Me.nudExcludeLowComps.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudExcludeLowComps.Name = "nudExcludeLowComps"
        Me.nudExcludeLowComps.Size = New System.Drawing.Size(55, 20)
        Me.nudExcludeLowComps.Tag = "ExcludeLowComps"
        Me.grpLimits.Controls.Add(Me.lblExcludeLowComps)
        Me.grpLimits.Controls.Add(Me.nudExcludeLowComps)
        Me.lblMinScore.Location = New System.Drawing.Point(258, 22)
        Me.lblMinScore.Name = "lblMinScore"
        Me.lblMinScore.Size = New System.Drawing.Size(175, 13)
        Me.lblMinScore.Text = "Least score that earns points"
        Me.nudMinScore.Location = New System.Drawing.Point(438, 20)
        Me.nudMinScore.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudMinScore.Name = "nudMinScore"
        Me.nudMinScore.Size = New System.Drawing.Size(55, 20)
        Me.nudMinScore.Tag = "MinScore"
        Me.grpLimits.Controls.Add(Me.lblMinScore)
        Me.grpLimits.Controls.Add(Me.nudMinScore)
        Me.lblMaxRank.Location = New System.Drawing.Point(258, 48)
        Me.lblMaxRank.Name = "lblMaxRank"
        Me.lblMaxRank.Size = New System.Drawing.Size(175, 13)
        Me.lblMaxRank.Text = "Points only down to rank"
        Me.nudMaxRank.Location = New System.Drawing.Point(438, 46)
        Me.nudMaxRank.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudMaxRank.Name = "nudMaxRank"
        Me.nudMaxRank.Size = New System.Drawing.Size(55, 20)
        Me.nudMaxRank.Tag = "MaxRank"
        Me.grpLimits.Controls.Add(Me.lblMaxRank)
        Me.grpLimits.Controls.Add(Me.nudMaxRank)
        Me.lblMaxScore.Location = New System.Drawing.Point(258, 74)
        Me.lblMaxScore.Name = "lblMaxScore"
        Me.lblMaxScore.Size = New System.Drawing.Size(175, 13)
        Me.lblMaxScore.Text = "Highest score of an entry"
        Me.nudMaxScore.Location = New System.Drawing.Point(438, 72)
        Me.nudMaxScore.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudMaxScore.Name = "nudMaxScore"
        Me.nudMaxScore.Size = New System.Drawing.Size(55, 20)
        Me.nudMaxScore.Tag = "MaxScore"
        Me.grpLimits.Controls.Add(Me.lblMaxScore)
        Me.grpLimits.Controls.Add(Me.nudMaxScore)
        Me.lblMaxClassScore.Location = New System.Drawing.Point(258, 100)
        Me.lblMaxClassScore.Name = "lblMaxClassScore"
        Me.lblMaxClassScore.Size = New System.Drawing.Size(175, 13)
        Me.lblMaxClassScore.Text = "Scaled to at most"
        Me.nudMaxClassScore.Location = New System.Drawing.Point(438, 98)
        Me.nudMaxClassScore.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudMaxClassScore.Name = "nudMaxClassScore"
        Me.nudMaxClassScore.Size = New System.Drawing.Size(55, 20)
        Me.nudMaxClassScore.Tag = "MaxClassScore"
        Me.grpLimits.Controls.Add(Me.lblMaxClassScore)
        Me.grpLimits.Controls.Add(Me.nudMaxClassScore)
        Me.lblNoAwardPoints.Location = New System.Drawing.Point(258, 126)
        Me.lblNoAwardPoints.Name = "lblNoAwardPoints"
        Me.lblNoAwardPoints.Size = New System.Drawing.Size(175, 13)
        Me.lblNoAwardPoints.Text = "Points for an entry without award"
        Me.nudNoAwardPoints.Location = New System.Drawing.Point(438, 124)
        Me.nudNoAwardPoints.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudNoAwardPoints.Name = "nudNoAwardPoints"
        Me.nudNoAwardPoints.Size = New System.Drawing.Size(55, 20)
        Me.nudNoAwardPoints.Tag = "NoAwardPoints"
        Me.grpLimits.Controls.Add(Me.lblNoAwardPoints)
        Me.grpLimits.Controls.Add(Me.nudNoAwardPoints)
        '
        'lblAwards
        '
        Me.lblAwards.AutoSize = True
        Me.lblAwards.Location = New System.Drawing.Point(12, 312)
        Me.lblAwards.Name = "lblAwards"
        Me.lblAwards.Text = "Points for each award (none listed: points from the score)"
        '
        'dgvAwards
        '
        Me.dgvAwards.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAward, Me.colPoints})
        Me.dgvAwards.Location = New System.Drawing.Point(12, 330)
        Me.dgvAwards.Name = "dgvAwards"
        Me.dgvAwards.RowHeadersVisible = False
        Me.dgvAwards.Size = New System.Drawing.Size(500, 100)
        Me.colAward.HeaderText = "Award"
        Me.colAward.Name = "colAward"
        Me.colAward.Width = 340
        Me.colPoints.HeaderText = "Points"
        Me.colPoints.Name = "colPoints"
        Me.colPoints.Width = 100
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(12, 442)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(437, 442)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 10
        Me.cmdApply.Text = "Apply"
        '
        'frmLeagueClassSpec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(524, 477)
        Me.Controls.Add(Me.dgvAwards)
        Me.Controls.Add(Me.lblAwards)
        Me.Controls.Add(Me.grpLimits)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.chkHalfMarks)
        Me.Controls.Add(Me.btnBoth)
        Me.Controls.Add(Me.btnScore)
        Me.Controls.Add(Me.btnPoints)
        Me.Controls.Add(Me.cboMergeWith)
        Me.Controls.Add(Me.lblMergeWith)
        Me.Controls.Add(Me.chkIgnore)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblName)
        Me.Name = "frmLeagueClassSpec"
        Me.Text = "frmLeagueClassSpec"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents chkIgnore As System.Windows.Forms.CheckBox
    Friend WithEvents lblMergeWith As System.Windows.Forms.Label
    Friend WithEvents cboMergeWith As System.Windows.Forms.ComboBox
    Friend WithEvents btnPoints As System.Windows.Forms.RadioButton
    Friend WithEvents btnScore As System.Windows.Forms.RadioButton
    Friend WithEvents btnBoth As System.Windows.Forms.RadioButton
    Friend WithEvents chkHalfMarks As System.Windows.Forms.CheckBox
    Friend WithEvents grpLimits As System.Windows.Forms.GroupBox
    Friend WithEvents lblMaxEntries As System.Windows.Forms.Label
    Friend WithEvents nudMaxEntries As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblIncludeHighEntries As System.Windows.Forms.Label
    Friend WithEvents nudIncludeHighEntries As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblExcludeLowEntries As System.Windows.Forms.Label
    Friend WithEvents nudExcludeLowEntries As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblIncludeHighComps As System.Windows.Forms.Label
    Friend WithEvents nudIncludeHighComps As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblExcludeLowComps As System.Windows.Forms.Label
    Friend WithEvents nudExcludeLowComps As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMinScore As System.Windows.Forms.Label
    Friend WithEvents nudMinScore As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMaxRank As System.Windows.Forms.Label
    Friend WithEvents nudMaxRank As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMaxScore As System.Windows.Forms.Label
    Friend WithEvents nudMaxScore As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMaxClassScore As System.Windows.Forms.Label
    Friend WithEvents nudMaxClassScore As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNoAwardPoints As System.Windows.Forms.Label
    Friend WithEvents nudNoAwardPoints As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAwards As System.Windows.Forms.Label
    Friend WithEvents dgvAwards As System.Windows.Forms.DataGridView
    Friend WithEvents colAward As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPoints As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
End Class

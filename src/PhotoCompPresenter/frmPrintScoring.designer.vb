<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintScoring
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.lblClockTime = New System.Windows.Forms.Label()
        Me.lblUnscored = New System.Windows.Forms.Label()
        Me.timClockSeq = New System.Windows.Forms.Timer(Me.components)
        Me.cmdFind = New System.Windows.Forms.Button()
        Me.pnlSequence = New System.Windows.Forms.Panel()
        Me.cmdSequence = New System.Windows.Forms.Button()
        Me.lblSequence = New System.Windows.Forms.Label()
        Me.chkAutoAdvance = New System.Windows.Forms.CheckBox()
        Me.dgvPrints = New System.Windows.Forms.DataGridView()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colScore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEntrant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.cmdStart = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.pnlSequence.SuspendLayout()
        CType(Me.dgvPrints, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdFinish
        '
        Me.cmdFinish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFinish.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdFinish.Location = New System.Drawing.Point(580, 90)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 4
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        Me.cmdFinish.Visible = False
        '
        'lblClockTime
        '
        Me.lblClockTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblClockTime.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClockTime.ForeColor = System.Drawing.Color.Gray
        Me.lblClockTime.Location = New System.Drawing.Point(1, 88)
        Me.lblClockTime.Name = "lblClockTime"
        Me.lblClockTime.Size = New System.Drawing.Size(75, 30)
        Me.lblClockTime.TabIndex = 1
        Me.lblClockTime.Text = "20:30"
        Me.lblClockTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblClockTime.Visible = False
        '
        'lblUnscored
        '
        Me.lblUnscored.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUnscored.AutoSize = True
        Me.lblUnscored.Location = New System.Drawing.Point(73, 98)
        Me.lblUnscored.Name = "lblUnscored"
        Me.lblUnscored.Size = New System.Drawing.Size(0, 13)
        Me.lblUnscored.TabIndex = 2
        '
        'timClockSeq
        '
        Me.timClockSeq.Enabled = True
        Me.timClockSeq.Interval = 500
        '
        'cmdFind
        '
        Me.cmdFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFind.Location = New System.Drawing.Point(475, 90)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(75, 23)
        Me.cmdFind.TabIndex = 3
        Me.cmdFind.Text = "Find"
        Me.cmdFind.UseVisualStyleBackColor = True
        '
        'pnlSequence
        '
        Me.pnlSequence.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlSequence.Controls.Add(Me.cmdSequence)
        Me.pnlSequence.Controls.Add(Me.lblSequence)
        Me.pnlSequence.Location = New System.Drawing.Point(76, 88)
        Me.pnlSequence.Name = "pnlSequence"
        Me.pnlSequence.Size = New System.Drawing.Size(175, 30)
        Me.pnlSequence.TabIndex = 5
        Me.pnlSequence.Visible = False
        '
        'cmdSequence
        '
        Me.cmdSequence.Location = New System.Drawing.Point(146, 3)
        Me.cmdSequence.Name = "cmdSequence"
        Me.cmdSequence.Size = New System.Drawing.Size(26, 23)
        Me.cmdSequence.TabIndex = 1
        Me.cmdSequence.UseVisualStyleBackColor = True
        '
        'lblSequence
        '
        Me.lblSequence.AutoSize = True
        Me.lblSequence.Location = New System.Drawing.Point(6, 7)
        Me.lblSequence.Name = "lblSequence"
        Me.lblSequence.Size = New System.Drawing.Size(119, 13)
        Me.lblSequence.TabIndex = 0
        Me.lblSequence.Text = "Show in rank sequence"
        '
        'chkAutoAdvance
        '
        Me.chkAutoAdvance.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAutoAdvance.AutoSize = True
        Me.chkAutoAdvance.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoAdvance.Checked = True
        Me.chkAutoAdvance.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoAdvance.Location = New System.Drawing.Point(314, 94)
        Me.chkAutoAdvance.Name = "chkAutoAdvance"
        Me.chkAutoAdvance.Size = New System.Drawing.Size(93, 17)
        Me.chkAutoAdvance.TabIndex = 6
        Me.chkAutoAdvance.Text = "Auto-advance"
        Me.chkAutoAdvance.UseVisualStyleBackColor = True
        '
        'dgvPrints
        '
        Me.dgvPrints.AllowUserToAddRows = False
        Me.dgvPrints.AllowUserToDeleteRows = False
        Me.dgvPrints.AllowUserToOrderColumns = True
        Me.dgvPrints.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvPrints.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvPrints.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvPrints.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvPrints.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPrints.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colRank, Me.colScore, Me.colEntrant, Me.colTitle})
        Me.dgvPrints.Location = New System.Drawing.Point(6, 24)
        Me.dgvPrints.MultiSelect = False
        Me.dgvPrints.Name = "dgvPrints"
        Me.dgvPrints.ReadOnly = True
        Me.dgvPrints.RowHeadersVisible = False
        Me.dgvPrints.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvPrints.Size = New System.Drawing.Size(649, 21)
        Me.dgvPrints.TabIndex = 7
        '
        'colID
        '
        Me.colID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colID.DefaultCellStyle = DataGridViewCellStyle1
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Width = 43
        '
        'colRank
        '
        Me.colRank.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colRank.DefaultCellStyle = DataGridViewCellStyle2
        Me.colRank.HeaderText = "Rank"
        Me.colRank.Name = "colRank"
        Me.colRank.ReadOnly = True
        Me.colRank.Width = 40
        '
        'colScore
        '
        Me.colScore.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colScore.DefaultCellStyle = DataGridViewCellStyle3
        Me.colScore.HeaderText = "Score"
        Me.colScore.Name = "colScore"
        Me.colScore.ReadOnly = True
        Me.colScore.Width = 40
        '
        'colEntrant
        '
        Me.colEntrant.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colEntrant.HeaderText = "Entrant"
        Me.colEntrant.Name = "colEntrant"
        Me.colEntrant.ReadOnly = True
        Me.colEntrant.Width = 66
        '
        'colTitle
        '
        Me.colTitle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colTitle.HeaderText = "Title"
        Me.colTitle.Name = "colTitle"
        Me.colTitle.ReadOnly = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(577, 8)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(81, 13)
        Me.LinkLabel1.TabIndex = 8
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "About this page"
        '
        'cmdStart
        '
        Me.cmdStart.Location = New System.Drawing.Point(580, 61)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(75, 23)
        Me.cmdStart.TabIndex = 9
        Me.cmdStart.Text = "Start"
        Me.cmdStart.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(10, 9)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(79, 13)
        Me.lblStatus.TabIndex = 10
        Me.lblStatus.Text = "Loading entries"
        '
        'frmPrintScoring
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(662, 120)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.dgvPrints)
        Me.Controls.Add(Me.chkAutoAdvance)
        Me.Controls.Add(Me.pnlSequence)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.lblUnscored)
        Me.Controls.Add(Me.lblClockTime)
        Me.Controls.Add(Me.cmdFinish)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MinimumSize = New System.Drawing.Size(419, 120)
        Me.Name = "frmPrintScoring"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmScoring"
        Me.pnlSequence.ResumeLayout(False)
        Me.pnlSequence.PerformLayout()
        CType(Me.dgvPrints, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdFinish As System.Windows.Forms.Button
    Friend WithEvents lblClockTime As System.Windows.Forms.Label
    Friend WithEvents lblUnscored As System.Windows.Forms.Label
    Friend WithEvents timClockSeq As System.Windows.Forms.Timer
    Friend WithEvents cmdFind As System.Windows.Forms.Button
    Friend WithEvents pnlSequence As System.Windows.Forms.Panel
    Friend WithEvents cmdSequence As System.Windows.Forms.Button
    Friend WithEvents lblSequence As System.Windows.Forms.Label
    Friend WithEvents chkAutoAdvance As System.Windows.Forms.CheckBox
    Friend WithEvents dgvPrints As System.Windows.Forms.DataGridView
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colScore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEntrant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
End Class

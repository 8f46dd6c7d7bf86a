<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScoreStatistics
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvStats = New System.Windows.Forms.DataGridView()
        Me.colScore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPercent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCumTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colComPercent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblAccepted = New System.Windows.Forms.Label()
        Me.lblRound = New System.Windows.Forms.Label()
        Me.lblUnscored = New System.Windows.Forms.Label()
        CType(Me.dgvStats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvStats
        '
        Me.dgvStats.AllowUserToAddRows = False
        Me.dgvStats.AllowUserToDeleteRows = False
        Me.dgvStats.AllowUserToResizeColumns = False
        Me.dgvStats.AllowUserToResizeRows = False
        Me.dgvStats.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStats.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colScore, Me.colTotal, Me.colPercent, Me.colCumTotal, Me.colComPercent})
        Me.dgvStats.Location = New System.Drawing.Point(12, 24)
        Me.dgvStats.Name = "dgvStats"
        Me.dgvStats.RowHeadersVisible = False
        Me.dgvStats.Size = New System.Drawing.Size(274, 45)
        Me.dgvStats.TabIndex = 0
        '
        'colScore
        '
        Me.colScore.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colScore.DefaultCellStyle = DataGridViewCellStyle1
        Me.colScore.HeaderText = "Score"
        Me.colScore.Name = "colScore"
        Me.colScore.ReadOnly = True
        Me.colScore.Width = 60
        '
        'colTotal
        '
        Me.colTotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colTotal.DefaultCellStyle = DataGridViewCellStyle2
        Me.colTotal.HeaderText = "Total"
        Me.colTotal.Name = "colTotal"
        Me.colTotal.ReadOnly = True
        Me.colTotal.Width = 50
        '
        'colPercent
        '
        Me.colPercent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colPercent.DefaultCellStyle = DataGridViewCellStyle3
        Me.colPercent.HeaderText = "%"
        Me.colPercent.Name = "colPercent"
        Me.colPercent.ReadOnly = True
        Me.colPercent.Width = 50
        '
        'colCumTotal
        '
        Me.colCumTotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colCumTotal.DefaultCellStyle = DataGridViewCellStyle4
        Me.colCumTotal.HeaderText = "Cumulative"
        Me.colCumTotal.Name = "colCumTotal"
        Me.colCumTotal.ReadOnly = True
        Me.colCumTotal.Width = 60
        '
        'colComPercent
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colComPercent.DefaultCellStyle = DataGridViewCellStyle5
        Me.colComPercent.HeaderText = "%"
        Me.colComPercent.Name = "colComPercent"
        Me.colComPercent.Width = 50
        '
        'lblAccepted
        '
        Me.lblAccepted.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblAccepted.AutoSize = True
        Me.lblAccepted.Location = New System.Drawing.Point(5, 97)
        Me.lblAccepted.Name = "lblAccepted"
        Me.lblAccepted.Size = New System.Drawing.Size(53, 13)
        Me.lblAccepted.TabIndex = 1
        Me.lblAccepted.Text = "Accepted"
        '
        'lblRound
        '
        Me.lblRound.AutoSize = True
        Me.lblRound.Location = New System.Drawing.Point(12, 5)
        Me.lblRound.Name = "lblRound"
        Me.lblRound.Size = New System.Drawing.Size(39, 13)
        Me.lblRound.TabIndex = 2
        Me.lblRound.Text = "Label1"
        '
        'lblUnscored
        '
        Me.lblUnscored.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUnscored.AutoSize = True
        Me.lblUnscored.Location = New System.Drawing.Point(5, 79)
        Me.lblUnscored.Name = "lblUnscored"
        Me.lblUnscored.Size = New System.Drawing.Size(53, 13)
        Me.lblUnscored.TabIndex = 3
        Me.lblUnscored.Text = "Unscored"
        '
        'frmScoreStatistics
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(295, 119)
        Me.Controls.Add(Me.lblUnscored)
        Me.Controls.Add(Me.lblRound)
        Me.Controls.Add(Me.lblAccepted)
        Me.Controls.Add(Me.dgvStats)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmScoreStatistics"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Score statistics"
        CType(Me.dgvStats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvStats As DataGridView
    Friend WithEvents lblAccepted As Label
    Friend WithEvents colScore As DataGridViewTextBoxColumn
    Friend WithEvents colTotal As DataGridViewTextBoxColumn
    Friend WithEvents colPercent As DataGridViewTextBoxColumn
    Friend WithEvents colCumTotal As DataGridViewTextBoxColumn
    Friend WithEvents colComPercent As DataGridViewTextBoxColumn
    Friend WithEvents lblRound As Label
    Friend WithEvents lblUnscored As Label
End Class

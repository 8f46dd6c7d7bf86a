<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReview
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
        Me.dgvReview = New System.Windows.Forms.DataGridView()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOpens = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCloses = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colJudged = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colJudge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvReview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvReview
        '
        Me.dgvReview.AllowUserToAddRows = False
        Me.dgvReview.AllowUserToDeleteRows = False
        Me.dgvReview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvReview.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReview.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colName, Me.colOpens, Me.colCloses, Me.colJudged, Me.colJudge, Me.colDescription, Me.colTitle})
        Me.dgvReview.Location = New System.Drawing.Point(12, 12)
        Me.dgvReview.Name = "dgvReview"
        Me.dgvReview.RowHeadersVisible = False
        Me.dgvReview.Size = New System.Drawing.Size(1345, 23)
        Me.dgvReview.TabIndex = 0
        '
        'cmdReturn
        '
        Me.cmdReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReturn.Location = New System.Drawing.Point(1282, 52)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(75, 23)
        Me.cmdReturn.TabIndex = 1
        Me.cmdReturn.Text = "Return"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'colName
        '
        Me.colName.HeaderText = "Name"
        Me.colName.Name = "colName"
        Me.colName.Width = 200
        '
        'colOpens
        '
        Me.colOpens.HeaderText = "Opens"
        Me.colOpens.Name = "colOpens"
        '
        'colCloses
        '
        Me.colCloses.HeaderText = "Closes"
        Me.colCloses.Name = "colCloses"
        '
        'colJudged
        '
        Me.colJudged.HeaderText = "Judged"
        Me.colJudged.Name = "colJudged"
        '
        'colJudge
        '
        Me.colJudge.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colJudge.HeaderText = "Judge"
        Me.colJudge.Name = "colJudge"
        '
        'colDescription
        '
        Me.colDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.Width = 85
        '
        'colTitle
        '
        Me.colTitle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colTitle.HeaderText = "Title"
        Me.colTitle.Name = "colTitle"
        Me.colTitle.Width = 52
        '
        'frmReview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1369, 87)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.dgvReview)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmReview"
        Me.Text = "frmReview"
        CType(Me.dgvReview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvReview As DataGridView
    Friend WithEvents cmdReturn As Button
    Friend WithEvents colName As DataGridViewTextBoxColumn
    Friend WithEvents colOpens As DataGridViewTextBoxColumn
    Friend WithEvents colCloses As DataGridViewTextBoxColumn
    Friend WithEvents colJudged As DataGridViewTextBoxColumn
    Friend WithEvents colJudge As DataGridViewTextBoxColumn
    Friend WithEvents colDescription As DataGridViewTextBoxColumn
    Friend WithEvents colTitle As DataGridViewTextBoxColumn
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEntrantList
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
        Me.dgvEntrants = New System.Windows.Forms.DataGridView()
        Me.colLastName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEntries = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlControls = New System.Windows.Forms.Panel()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.lblEntrantCount = New System.Windows.Forms.Label()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.pgrBar = New System.Windows.Forms.ProgressBar()
        CType(Me.dgvEntrants, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvEntrants
        '
        Me.dgvEntrants.AllowUserToAddRows = False
        Me.dgvEntrants.AllowUserToDeleteRows = False
        Me.dgvEntrants.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgvEntrants.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEntrants.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colLastName, Me.colFirstName, Me.colEntries})
        Me.dgvEntrants.Location = New System.Drawing.Point(13, 13)
        Me.dgvEntrants.Name = "dgvEntrants"
        Me.dgvEntrants.ReadOnly = True
        Me.dgvEntrants.RowHeadersVisible = False
        Me.dgvEntrants.Size = New System.Drawing.Size(775, 508)
        Me.dgvEntrants.TabIndex = 0
        '
        'colLastName
        '
        Me.colLastName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colLastName.HeaderText = "Last name"
        Me.colLastName.Name = "colLastName"
        Me.colLastName.ReadOnly = True
        Me.colLastName.Width = 81
        '
        'colFirstName
        '
        Me.colFirstName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colFirstName.HeaderText = "First name"
        Me.colFirstName.Name = "colFirstName"
        Me.colFirstName.ReadOnly = True
        Me.colFirstName.Width = 80
        '
        'colEntries
        '
        Me.colEntries.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colEntries.HeaderText = "Entries"
        Me.colEntries.Name = "colEntries"
        Me.colEntries.ReadOnly = True
        '
        'pnlControls
        '
        Me.pnlControls.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlControls.Controls.Add(Me.pgrBar)
        Me.pnlControls.Controls.Add(Me.cmdExport)
        Me.pnlControls.Controls.Add(Me.lblEntrantCount)
        Me.pnlControls.Controls.Add(Me.cmdPrint)
        Me.pnlControls.Controls.Add(Me.cmdReturn)
        Me.pnlControls.Location = New System.Drawing.Point(0, 527)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(800, 46)
        Me.pnlControls.TabIndex = 1
        '
        'cmdExport
        '
        Me.cmdExport.Location = New System.Drawing.Point(485, 10)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(75, 23)
        Me.cmdExport.TabIndex = 1
        Me.cmdExport.Text = "Export"
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'lblEntrantCount
        '
        Me.lblEntrantCount.AutoSize = True
        Me.lblEntrantCount.Location = New System.Drawing.Point(10, 15)
        Me.lblEntrantCount.Name = "lblEntrantCount"
        Me.lblEntrantCount.Size = New System.Drawing.Size(45, 13)
        Me.lblEntrantCount.TabIndex = 0
        Me.lblEntrantCount.Text = "entrants"
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(580, 10)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(75, 23)
        Me.cmdPrint.TabIndex = 2
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdReturn
        '
        Me.cmdReturn.Location = New System.Drawing.Point(713, 10)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(75, 23)
        Me.cmdReturn.TabIndex = 3
        Me.cmdReturn.Text = "Return"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'pgrBar
        '
        Me.pgrBar.Location = New System.Drawing.Point(88, 12)
        Me.pgrBar.Name = "pgrBar"
        Me.pgrBar.Size = New System.Drawing.Size(355, 16)
        Me.pgrBar.TabIndex = 4
        Me.pgrBar.Visible = False
        '
        'frmEntrantList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 573)
        Me.Controls.Add(Me.pnlControls)
        Me.Controls.Add(Me.dgvEntrants)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmEntrantList"
        Me.Text = "frmEntrantList"
        CType(Me.dgvEntrants, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvEntrants As System.Windows.Forms.DataGridView
    Friend WithEvents colLastName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEntries As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdReturn As System.Windows.Forms.Button
    Friend WithEvents lblEntrantCount As System.Windows.Forms.Label
    Friend WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents pgrBar As System.Windows.Forms.ProgressBar
End Class

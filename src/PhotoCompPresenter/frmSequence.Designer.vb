<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSequence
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
        Me.dgvSeq = New System.Windows.Forms.DataGridView()
        Me.lblSequence = New System.Windows.Forms.Label()
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.colMedium = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClass = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEntry = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colRandom = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.dgvSeq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCommands.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvSeq
        '
        Me.dgvSeq.AllowUserToAddRows = False
        Me.dgvSeq.AllowUserToDeleteRows = False
        Me.dgvSeq.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvSeq.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSeq.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMedium, Me.colClass, Me.colEntry, Me.colRandom})
        Me.dgvSeq.Location = New System.Drawing.Point(12, 34)
        Me.dgvSeq.Name = "dgvSeq"
        Me.dgvSeq.RowHeadersVisible = False
        Me.dgvSeq.Size = New System.Drawing.Size(415, 46)
        Me.dgvSeq.TabIndex = 0
        '
        'lblSequence
        '
        Me.lblSequence.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSequence.Location = New System.Drawing.Point(307, 13)
        Me.lblSequence.Name = "lblSequence"
        Me.lblSequence.Size = New System.Drawing.Size(119, 18)
        Me.lblSequence.TabIndex = 1
        Me.lblSequence.Text = "Sequence"
        Me.lblSequence.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.cmdApply)
        Me.pnlCommands.Controls.Add(Me.cmdCancel)
        Me.pnlCommands.Location = New System.Drawing.Point(0, 81)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(439, 42)
        Me.pnlCommands.TabIndex = 2
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(351, 7)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 1
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 7)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'colMedium
        '
        Me.colMedium.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colMedium.HeaderText = "Medium"
        Me.colMedium.Name = "colMedium"
        Me.colMedium.ReadOnly = True
        '
        'colClass
        '
        Me.colClass.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colClass.HeaderText = "Class"
        Me.colClass.Name = "colClass"
        Me.colClass.ReadOnly = True
        '
        'colEntry
        '
        Me.colEntry.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colEntry.HeaderText = "Entry"
        Me.colEntry.Name = "colEntry"
        Me.colEntry.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEntry.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colEntry.Width = 56
        '
        'colRandom
        '
        Me.colRandom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colRandom.HeaderText = "Random"
        Me.colRandom.Name = "colRandom"
        Me.colRandom.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colRandom.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colRandom.Width = 72
        '
        'frmSequence
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(439, 123)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.lblSequence)
        Me.Controls.Add(Me.dgvSeq)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSequence"
        Me.Text = "frmSequence"
        CType(Me.dgvSeq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCommands.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvSeq As System.Windows.Forms.DataGridView
    Friend WithEvents lblSequence As System.Windows.Forms.Label
    Friend WithEvents pnlCommands As System.Windows.Forms.Panel
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents colMedium As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEntry As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colRandom As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class

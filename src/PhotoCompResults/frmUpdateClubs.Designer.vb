<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateClubs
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
        Me.dgvClubs = New System.Windows.Forms.DataGridView()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.colClub = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRep = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEmail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAward = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvClubs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCommands.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvClubs
        '
        Me.dgvClubs.AllowUserToAddRows = False
        Me.dgvClubs.AllowUserToDeleteRows = False
        Me.dgvClubs.AllowUserToOrderColumns = True
        Me.dgvClubs.AllowUserToResizeColumns = False
        Me.dgvClubs.AllowUserToResizeRows = False
        Me.dgvClubs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvClubs.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.dgvClubs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvClubs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colClub, Me.colRep, Me.colEmail, Me.colAward})
        Me.dgvClubs.Location = New System.Drawing.Point(12, 25)
        Me.dgvClubs.MinimumSize = New System.Drawing.Size(725, 68)
        Me.dgvClubs.Name = "dgvClubs"
        Me.dgvClubs.RowHeadersVisible = False
        Me.dgvClubs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvClubs.Size = New System.Drawing.Size(725, 68)
        Me.dgvClubs.TabIndex = 15
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Enabled = False
        Me.cmdUpdate.Location = New System.Drawing.Point(755, 65)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpdate.TabIndex = 13
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(755, 25)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 12
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(744, 10)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 1
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(185, 15)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 0
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(0, 10)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.cmdCancel)
        Me.pnlCommands.Controls.Add(Me.lnkAboutThisPage)
        Me.pnlCommands.Controls.Add(Me.cmdApply)
        Me.pnlCommands.Location = New System.Drawing.Point(12, 98)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(829, 43)
        Me.pnlCommands.TabIndex = 14
        '
        'colClub
        '
        Me.colClub.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colClub.HeaderText = "Club name"
        Me.colClub.Name = "colClub"
        Me.colClub.ReadOnly = True
        Me.colClub.Width = 82
        '
        'colRep
        '
        Me.colRep.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colRep.HeaderText = "Representative"
        Me.colRep.Name = "colRep"
        Me.colRep.ReadOnly = True
        '
        'colEmail
        '
        Me.colEmail.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colEmail.HeaderText = "Email"
        Me.colEmail.Name = "colEmail"
        Me.colEmail.ReadOnly = True
        '
        'colAward
        '
        Me.colAward.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colAward.HeaderText = "Award"
        Me.colAward.Name = "colAward"
        Me.colAward.ReadOnly = True
        Me.colAward.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAward.Width = 62
        '
        'frmUpdateClubs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(852, 153)
        Me.Controls.Add(Me.dgvClubs)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.cmdAdd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUpdateClubs"
        Me.Text = "frmUpdateClubs"
        CType(Me.dgvClubs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlCommands.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvClubs As DataGridView
    Friend WithEvents cmdUpdate As Button
    Friend WithEvents cmdAdd As Button
    Friend WithEvents cmdApply As Button
    Friend WithEvents lnkAboutThisPage As LinkLabel
    Friend WithEvents cmdCancel As Button
    Friend WithEvents pnlCommands As Panel
    Friend WithEvents colClub As DataGridViewTextBoxColumn
    Friend WithEvents colRep As DataGridViewTextBoxColumn
    Friend WithEvents colEmail As DataGridViewTextBoxColumn
    Friend WithEvents colAward As DataGridViewTextBoxColumn
End Class

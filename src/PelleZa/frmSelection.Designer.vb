<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelection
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
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.lnkAbout = New System.Windows.Forms.LinkLabel()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.dgvSpec = New System.Windows.Forms.DataGridView()
        Me.colCriterion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.lblProduce = New System.Windows.Forms.Label()
        Me.tcSelection = New System.Windows.Forms.TabControl()
        Me.tpClubSchool = New System.Windows.Forms.TabPage()
        Me.tpPackage = New System.Windows.Forms.TabPage()
        Me.tpGroup = New System.Windows.Forms.TabPage()
        Me.tpMedium = New System.Windows.Forms.TabPage()
        Me.tpClass = New System.Windows.Forms.TabPage()
        Me.tpEntrant = New System.Windows.Forms.TabPage()
        Me.tpEntry = New System.Windows.Forms.TabPage()
        Me.pnlCommands.SuspendLayout()
        CType(Me.dgvSpec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcSelection.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.lnkAbout)
        Me.pnlCommands.Controls.Add(Me.cmdApply)
        Me.pnlCommands.Controls.Add(Me.cmdCancel)
        Me.pnlCommands.Location = New System.Drawing.Point(0, 149)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(478, 39)
        Me.pnlCommands.TabIndex = 5
        '
        'lnkAbout
        '
        Me.lnkAbout.AutoSize = True
        Me.lnkAbout.Location = New System.Drawing.Point(96, 11)
        Me.lnkAbout.Name = "lnkAbout"
        Me.lnkAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkAbout.TabIndex = 2
        Me.lnkAbout.TabStop = True
        Me.lnkAbout.Text = "About this page"
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(400, 6)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 1
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Location = New System.Drawing.Point(401, 92)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpdate.TabIndex = 17
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        Me.cmdUpdate.Visible = False
        '
        'dgvSpec
        '
        Me.dgvSpec.AllowUserToAddRows = False
        Me.dgvSpec.AllowUserToDeleteRows = False
        Me.dgvSpec.AllowUserToOrderColumns = True
        Me.dgvSpec.AllowUserToResizeRows = False
        Me.dgvSpec.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.dgvSpec.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSpec.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCriterion})
        Me.dgvSpec.Location = New System.Drawing.Point(9, 63)
        Me.dgvSpec.MinimumSize = New System.Drawing.Size(0, 81)
        Me.dgvSpec.Name = "dgvSpec"
        Me.dgvSpec.ReadOnly = True
        Me.dgvSpec.RowHeadersVisible = False
        Me.dgvSpec.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSpec.Size = New System.Drawing.Size(378, 81)
        Me.dgvSpec.TabIndex = 11
        '
        'colCriterion
        '
        Me.colCriterion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colCriterion.HeaderText = "Criterion"
        Me.colCriterion.Name = "colCriterion"
        Me.colCriterion.ReadOnly = True
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemove.Location = New System.Drawing.Point(401, 121)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemove.TabIndex = 16
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        Me.cmdRemove.Visible = False
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(400, 63)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 15
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'lblProduce
        '
        Me.lblProduce.AutoSize = True
        Me.lblProduce.Location = New System.Drawing.Point(12, 9)
        Me.lblProduce.Name = "lblProduce"
        Me.lblProduce.Size = New System.Drawing.Size(113, 13)
        Me.lblProduce.TabIndex = 14
        Me.lblProduce.Text = "Select at each level...."
        '
        'tcSelection
        '
        Me.tcSelection.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcSelection.Controls.Add(Me.tpClubSchool)
        Me.tcSelection.Controls.Add(Me.tpPackage)
        Me.tcSelection.Controls.Add(Me.tpGroup)
        Me.tcSelection.Controls.Add(Me.tpMedium)
        Me.tcSelection.Controls.Add(Me.tpClass)
        Me.tcSelection.Controls.Add(Me.tpEntrant)
        Me.tcSelection.Controls.Add(Me.tpEntry)
        Me.tcSelection.Location = New System.Drawing.Point(9, 35)
        Me.tcSelection.Name = "tcSelection"
        Me.tcSelection.SelectedIndex = 0
        Me.tcSelection.Size = New System.Drawing.Size(350, 23)
        Me.tcSelection.TabIndex = 13
        '
        'tpClubSchool
        '
        Me.tpClubSchool.Location = New System.Drawing.Point(4, 22)
        Me.tpClubSchool.Name = "tpClubSchool"
        Me.tpClubSchool.Padding = New System.Windows.Forms.Padding(3)
        Me.tpClubSchool.Size = New System.Drawing.Size(342, 0)
        Me.tpClubSchool.TabIndex = 0
        Me.tpClubSchool.Text = "Club/School"
        Me.tpClubSchool.UseVisualStyleBackColor = True
        '
        'tpPackage
        '
        Me.tpPackage.Location = New System.Drawing.Point(4, 22)
        Me.tpPackage.Name = "tpPackage"
        Me.tpPackage.Padding = New System.Windows.Forms.Padding(3)
        Me.tpPackage.Size = New System.Drawing.Size(342, 0)
        Me.tpPackage.TabIndex = 5
        Me.tpPackage.Text = "Package"
        Me.tpPackage.UseVisualStyleBackColor = True
        '
        'tpGroup
        '
        Me.tpGroup.Location = New System.Drawing.Point(4, 22)
        Me.tpGroup.Name = "tpGroup"
        Me.tpGroup.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGroup.Size = New System.Drawing.Size(342, 0)
        Me.tpGroup.TabIndex = 6
        Me.tpGroup.Text = "Group"
        Me.tpGroup.UseVisualStyleBackColor = True
        '
        'tpMedium
        '
        Me.tpMedium.Location = New System.Drawing.Point(4, 22)
        Me.tpMedium.Name = "tpMedium"
        Me.tpMedium.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMedium.Size = New System.Drawing.Size(342, 0)
        Me.tpMedium.TabIndex = 2
        Me.tpMedium.Text = "Medium"
        Me.tpMedium.UseVisualStyleBackColor = True
        '
        'tpClass
        '
        Me.tpClass.Location = New System.Drawing.Point(4, 22)
        Me.tpClass.Name = "tpClass"
        Me.tpClass.Padding = New System.Windows.Forms.Padding(3)
        Me.tpClass.Size = New System.Drawing.Size(342, 0)
        Me.tpClass.TabIndex = 3
        Me.tpClass.Text = "Class"
        Me.tpClass.UseVisualStyleBackColor = True
        '
        'tpEntrant
        '
        Me.tpEntrant.Location = New System.Drawing.Point(4, 22)
        Me.tpEntrant.Name = "tpEntrant"
        Me.tpEntrant.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEntrant.Size = New System.Drawing.Size(342, 0)
        Me.tpEntrant.TabIndex = 1
        Me.tpEntrant.Text = "Entrant"
        Me.tpEntrant.UseVisualStyleBackColor = True
        '
        'tpEntry
        '
        Me.tpEntry.Location = New System.Drawing.Point(4, 22)
        Me.tpEntry.Name = "tpEntry"
        Me.tpEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEntry.Size = New System.Drawing.Size(342, 0)
        Me.tpEntry.TabIndex = 4
        Me.tpEntry.Text = "Entry"
        Me.tpEntry.UseVisualStyleBackColor = True
        '
        'frmSelection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(478, 188)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.dgvSpec)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.lblProduce)
        Me.Controls.Add(Me.tcSelection)
        Me.Controls.Add(Me.pnlCommands)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximumSize = New System.Drawing.Size(478, 188)
        Me.Name = "frmSelection"
        Me.Text = "frmSelection"
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlCommands.PerformLayout()
        CType(Me.dgvSpec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcSelection.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlCommands As Panel
    Friend WithEvents lnkAbout As LinkLabel
    Friend WithEvents cmdApply As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents cmdUpdate As Button
    Friend WithEvents dgvSpec As DataGridView
    Friend WithEvents cmdRemove As Button
    Friend WithEvents cmdAdd As Button
    Friend WithEvents lblProduce As Label
    Friend WithEvents tcSelection As TabControl
    Friend WithEvents tpClubSchool As TabPage
    Friend WithEvents tpPackage As TabPage
    Friend WithEvents tpGroup As TabPage
    Friend WithEvents tpEntrant As TabPage
    Friend WithEvents tpMedium As TabPage
    Friend WithEvents tpClass As TabPage
    Friend WithEvents tpEntry As TabPage
    Friend WithEvents colCriterion As DataGridViewTextBoxColumn
End Class

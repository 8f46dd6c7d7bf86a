<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpec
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
        Me.grpDefaults = New System.Windows.Forms.GroupBox()
        Me.txtDefaultFalse = New System.Windows.Forms.TextBox()
        Me.lblIfFalse = New System.Windows.Forms.Label()
        Me.txtDefaultTrue = New System.Windows.Forms.TextBox()
        Me.lblIfTrue = New System.Windows.Forms.Label()
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.lnkAbout = New System.Windows.Forms.LinkLabel()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.chkZeroSupp = New System.Windows.Forms.CheckBox()
        Me.tcSelection = New System.Windows.Forms.TabControl()
        Me.tpComp = New System.Windows.Forms.TabPage()
        Me.tpClubSchool = New System.Windows.Forms.TabPage()
        Me.tpPackage = New System.Windows.Forms.TabPage()
        Me.tpGroup = New System.Windows.Forms.TabPage()
        Me.tpMedium = New System.Windows.Forms.TabPage()
        Me.tpClass = New System.Windows.Forms.TabPage()
        Me.tpEntrant = New System.Windows.Forms.TabPage()
        Me.tpEntry = New System.Windows.Forms.TabPage()
        Me.lblProduce = New System.Windows.Forms.Label()
        Me.cmdResequence = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.lblFirstColumn = New System.Windows.Forms.Label()
        Me.txtFirstColumn = New System.Windows.Forms.TextBox()
        Me.dgvSpec = New System.Windows.Forms.DataGridView()
        Me.ColColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colField = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.chkHeader = New System.Windows.Forms.CheckBox()
        Me.grpDefaults.SuspendLayout()
        Me.pnlCommands.SuspendLayout()
        Me.tcSelection.SuspendLayout()
        CType(Me.dgvSpec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpDefaults
        '
        Me.grpDefaults.Controls.Add(Me.txtDefaultFalse)
        Me.grpDefaults.Controls.Add(Me.lblIfFalse)
        Me.grpDefaults.Controls.Add(Me.txtDefaultTrue)
        Me.grpDefaults.Controls.Add(Me.lblIfTrue)
        Me.grpDefaults.Location = New System.Drawing.Point(9, 6)
        Me.grpDefaults.Name = "grpDefaults"
        Me.grpDefaults.Size = New System.Drawing.Size(374, 38)
        Me.grpDefaults.TabIndex = 0
        Me.grpDefaults.TabStop = False
        Me.grpDefaults.Text = "Default True/False values"
        '
        'txtDefaultFalse
        '
        Me.txtDefaultFalse.Location = New System.Drawing.Point(264, 16)
        Me.txtDefaultFalse.Name = "txtDefaultFalse"
        Me.txtDefaultFalse.Size = New System.Drawing.Size(100, 20)
        Me.txtDefaultFalse.TabIndex = 3
        '
        'lblIfFalse
        '
        Me.lblIfFalse.AutoSize = True
        Me.lblIfFalse.Location = New System.Drawing.Point(195, 19)
        Me.lblIfFalse.Name = "lblIfFalse"
        Me.lblIfFalse.Size = New System.Drawing.Size(65, 13)
        Me.lblIfFalse.TabIndex = 2
        Me.lblIfFalse.Text = "if false show"
        '
        'txtDefaultTrue
        '
        Me.txtDefaultTrue.Location = New System.Drawing.Point(84, 16)
        Me.txtDefaultTrue.Name = "txtDefaultTrue"
        Me.txtDefaultTrue.Size = New System.Drawing.Size(100, 20)
        Me.txtDefaultTrue.TabIndex = 1
        '
        'lblIfTrue
        '
        Me.lblIfTrue.AutoSize = True
        Me.lblIfTrue.Location = New System.Drawing.Point(14, 18)
        Me.lblIfTrue.Name = "lblIfTrue"
        Me.lblIfTrue.Size = New System.Drawing.Size(64, 13)
        Me.lblIfTrue.TabIndex = 0
        Me.lblIfTrue.Text = "if true, show"
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.lnkAbout)
        Me.pnlCommands.Controls.Add(Me.cmdApply)
        Me.pnlCommands.Controls.Add(Me.cmdCancel)
        Me.pnlCommands.Location = New System.Drawing.Point(0, 253)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(515, 39)
        Me.pnlCommands.TabIndex = 12
        '
        'lnkAbout
        '
        Me.lnkAbout.AutoSize = True
        Me.lnkAbout.Location = New System.Drawing.Point(112, 11)
        Me.lnkAbout.Name = "lnkAbout"
        Me.lnkAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkAbout.TabIndex = 1
        Me.lnkAbout.TabStop = True
        Me.lnkAbout.Text = "About this page"
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(432, 6)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 2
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
        'chkZeroSupp
        '
        Me.chkZeroSupp.AutoSize = True
        Me.chkZeroSupp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkZeroSupp.Checked = True
        Me.chkZeroSupp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkZeroSupp.Location = New System.Drawing.Point(389, 23)
        Me.chkZeroSupp.Name = "chkZeroSupp"
        Me.chkZeroSupp.Size = New System.Drawing.Size(119, 17)
        Me.chkZeroSupp.TabIndex = 1
        Me.chkZeroSupp.Text = "Show zero as blank"
        Me.chkZeroSupp.UseVisualStyleBackColor = True
        '
        'tcSelection
        '
        Me.tcSelection.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcSelection.Controls.Add(Me.tpComp)
        Me.tcSelection.Controls.Add(Me.tpClubSchool)
        Me.tcSelection.Controls.Add(Me.tpPackage)
        Me.tcSelection.Controls.Add(Me.tpGroup)
        Me.tcSelection.Controls.Add(Me.tpMedium)
        Me.tcSelection.Controls.Add(Me.tpClass)
        Me.tcSelection.Controls.Add(Me.tpEntrant)
        Me.tcSelection.Controls.Add(Me.tpEntry)
        Me.tcSelection.Location = New System.Drawing.Point(9, 74)
        Me.tcSelection.Name = "tcSelection"
        Me.tcSelection.SelectedIndex = 0
        Me.tcSelection.Size = New System.Drawing.Size(418, 23)
        Me.tcSelection.TabIndex = 3
        '
        'tpComp
        '
        Me.tpComp.Location = New System.Drawing.Point(4, 22)
        Me.tpComp.Name = "tpComp"
        Me.tpComp.Padding = New System.Windows.Forms.Padding(3)
        Me.tpComp.Size = New System.Drawing.Size(410, 0)
        Me.tpComp.TabIndex = 7
        Me.tpComp.Text = "Competition"
        Me.tpComp.UseVisualStyleBackColor = True
        '
        'tpClubSchool
        '
        Me.tpClubSchool.Location = New System.Drawing.Point(4, 22)
        Me.tpClubSchool.Name = "tpClubSchool"
        Me.tpClubSchool.Padding = New System.Windows.Forms.Padding(3)
        Me.tpClubSchool.Size = New System.Drawing.Size(410, 0)
        Me.tpClubSchool.TabIndex = 0
        Me.tpClubSchool.Text = "Club/School"
        Me.tpClubSchool.UseVisualStyleBackColor = True
        '
        'tpPackage
        '
        Me.tpPackage.Location = New System.Drawing.Point(4, 22)
        Me.tpPackage.Name = "tpPackage"
        Me.tpPackage.Padding = New System.Windows.Forms.Padding(3)
        Me.tpPackage.Size = New System.Drawing.Size(410, 0)
        Me.tpPackage.TabIndex = 5
        Me.tpPackage.Text = "Package"
        Me.tpPackage.UseVisualStyleBackColor = True
        '
        'tpGroup
        '
        Me.tpGroup.Location = New System.Drawing.Point(4, 22)
        Me.tpGroup.Name = "tpGroup"
        Me.tpGroup.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGroup.Size = New System.Drawing.Size(410, 0)
        Me.tpGroup.TabIndex = 6
        Me.tpGroup.Text = "Group"
        Me.tpGroup.UseVisualStyleBackColor = True
        '
        'tpMedium
        '
        Me.tpMedium.Location = New System.Drawing.Point(4, 22)
        Me.tpMedium.Name = "tpMedium"
        Me.tpMedium.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMedium.Size = New System.Drawing.Size(410, 0)
        Me.tpMedium.TabIndex = 2
        Me.tpMedium.Text = "Medium"
        Me.tpMedium.UseVisualStyleBackColor = True
        '
        'tpClass
        '
        Me.tpClass.Location = New System.Drawing.Point(4, 22)
        Me.tpClass.Name = "tpClass"
        Me.tpClass.Padding = New System.Windows.Forms.Padding(3)
        Me.tpClass.Size = New System.Drawing.Size(410, 0)
        Me.tpClass.TabIndex = 3
        Me.tpClass.Text = "Class"
        Me.tpClass.UseVisualStyleBackColor = True
        '
        'tpEntrant
        '
        Me.tpEntrant.Location = New System.Drawing.Point(4, 22)
        Me.tpEntrant.Name = "tpEntrant"
        Me.tpEntrant.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEntrant.Size = New System.Drawing.Size(410, 0)
        Me.tpEntrant.TabIndex = 1
        Me.tpEntrant.Text = "Entrant"
        Me.tpEntrant.UseVisualStyleBackColor = True
        '
        'tpEntry
        '
        Me.tpEntry.Location = New System.Drawing.Point(4, 22)
        Me.tpEntry.Name = "tpEntry"
        Me.tpEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEntry.Size = New System.Drawing.Size(410, 0)
        Me.tpEntry.TabIndex = 4
        Me.tpEntry.Text = "Entry"
        Me.tpEntry.UseVisualStyleBackColor = True
        '
        'lblProduce
        '
        Me.lblProduce.AutoSize = True
        Me.lblProduce.Location = New System.Drawing.Point(6, 51)
        Me.lblProduce.Name = "lblProduce"
        Me.lblProduce.Size = New System.Drawing.Size(131, 13)
        Me.lblProduce.TabIndex = 2
        Me.lblProduce.Text = "Produce output for each..."
        '
        'cmdResequence
        '
        Me.cmdResequence.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdResequence.Location = New System.Drawing.Point(423, 224)
        Me.cmdResequence.Name = "cmdResequence"
        Me.cmdResequence.Size = New System.Drawing.Size(84, 23)
        Me.cmdResequence.TabIndex = 11
        Me.cmdResequence.Text = "Resequence"
        Me.cmdResequence.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(423, 132)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 8
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemove.Location = New System.Drawing.Point(424, 190)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemove.TabIndex = 10
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        Me.cmdRemove.Visible = False
        '
        'lblFirstColumn
        '
        Me.lblFirstColumn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFirstColumn.AutoSize = True
        Me.lblFirstColumn.Location = New System.Drawing.Point(10, 108)
        Me.lblFirstColumn.Name = "lblFirstColumn"
        Me.lblFirstColumn.Size = New System.Drawing.Size(63, 13)
        Me.lblFirstColumn.TabIndex = 4
        Me.lblFirstColumn.Text = "First column"
        '
        'txtFirstColumn
        '
        Me.txtFirstColumn.Location = New System.Drawing.Point(79, 105)
        Me.txtFirstColumn.Name = "txtFirstColumn"
        Me.txtFirstColumn.Size = New System.Drawing.Size(30, 20)
        Me.txtFirstColumn.TabIndex = 5
        Me.txtFirstColumn.Text = "1"
        Me.txtFirstColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dgvSpec
        '
        Me.dgvSpec.AllowUserToAddRows = False
        Me.dgvSpec.AllowUserToDeleteRows = False
        Me.dgvSpec.AllowUserToOrderColumns = True
        Me.dgvSpec.AllowUserToResizeRows = False
        Me.dgvSpec.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.dgvSpec.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSpec.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColColumn, Me.colField})
        Me.dgvSpec.Location = New System.Drawing.Point(9, 132)
        Me.dgvSpec.MinimumSize = New System.Drawing.Size(404, 108)
        Me.dgvSpec.Name = "dgvSpec"
        Me.dgvSpec.RowHeadersVisible = False
        Me.dgvSpec.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSpec.Size = New System.Drawing.Size(404, 115)
        Me.dgvSpec.TabIndex = 7
        '
        'ColColumn
        '
        Me.ColColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N0"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.ColColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.ColColumn.HeaderText = "Col"
        Me.ColColumn.Name = "ColColumn"
        Me.ColColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.ColColumn.Width = 47
        '
        'colField
        '
        Me.colField.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colField.HeaderText = "Field"
        Me.colField.Name = "colField"
        Me.colField.ReadOnly = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Location = New System.Drawing.Point(424, 161)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpdate.TabIndex = 9
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        Me.cmdUpdate.Visible = False
        '
        'chkHeader
        '
        Me.chkHeader.AutoSize = True
        Me.chkHeader.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHeader.Location = New System.Drawing.Point(138, 107)
        Me.chkHeader.Name = "chkHeader"
        Me.chkHeader.Size = New System.Drawing.Size(105, 17)
        Me.chkHeader.TabIndex = 6
        Me.chkHeader.Text = "Header (title) line"
        Me.chkHeader.UseVisualStyleBackColor = True
        '
        'frmSpec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(515, 294)
        Me.Controls.Add(Me.chkHeader)
        Me.Controls.Add(Me.txtFirstColumn)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.lblFirstColumn)
        Me.Controls.Add(Me.dgvSpec)
        Me.Controls.Add(Me.cmdResequence)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.lblProduce)
        Me.Controls.Add(Me.tcSelection)
        Me.Controls.Add(Me.chkZeroSupp)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.grpDefaults)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(515, 294)
        Me.Name = "frmSpec"
        Me.Text = "frmSpec"
        Me.grpDefaults.ResumeLayout(False)
        Me.grpDefaults.PerformLayout()
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlCommands.PerformLayout()
        Me.tcSelection.ResumeLayout(False)
        CType(Me.dgvSpec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpDefaults As System.Windows.Forms.GroupBox
    Friend WithEvents txtDefaultFalse As System.Windows.Forms.TextBox
    Friend WithEvents lblIfFalse As System.Windows.Forms.Label
    Friend WithEvents txtDefaultTrue As System.Windows.Forms.TextBox
    Friend WithEvents lblIfTrue As System.Windows.Forms.Label
    Friend WithEvents pnlCommands As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lnkAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents chkZeroSupp As System.Windows.Forms.CheckBox
    Friend WithEvents cmdResequence As System.Windows.Forms.Button
    Friend WithEvents tcSelection As System.Windows.Forms.TabControl
    Friend WithEvents tpClubSchool As System.Windows.Forms.TabPage
    Friend WithEvents tpEntrant As System.Windows.Forms.TabPage
    Friend WithEvents tpMedium As System.Windows.Forms.TabPage
    Friend WithEvents tpClass As System.Windows.Forms.TabPage
    Friend WithEvents tpEntry As System.Windows.Forms.TabPage
    Friend WithEvents lblProduce As System.Windows.Forms.Label
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents tpPackage As System.Windows.Forms.TabPage
    Friend WithEvents lblFirstColumn As System.Windows.Forms.Label
    Friend WithEvents txtFirstColumn As System.Windows.Forms.TextBox
    Friend WithEvents dgvSpec As System.Windows.Forms.DataGridView
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents tpGroup As System.Windows.Forms.TabPage
    Friend WithEvents tpComp As System.Windows.Forms.TabPage
    Friend WithEvents ColColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colField As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkHeader As System.Windows.Forms.CheckBox
End Class

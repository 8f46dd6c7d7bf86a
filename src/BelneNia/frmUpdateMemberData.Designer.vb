<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateMemberData
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.lblReset = New System.Windows.Forms.Label()
        Me.cmdImport = New System.Windows.Forms.Button()
        Me.lblMembers = New System.Windows.Forms.Label()
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.chkRemove = New System.Windows.Forms.CheckBox()
        Me.chkCSVpaid = New System.Windows.Forms.CheckBox()
        Me.chkHeader = New System.Windows.Forms.CheckBox()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.chkExportHeader = New System.Windows.Forms.CheckBox()
        Me.cmdComma = New System.Windows.Forms.RadioButton()
        Me.btnTab = New System.Windows.Forms.RadioButton()
        Me.chkAssign = New System.Windows.Forms.CheckBox()
        Me.grpImport = New System.Windows.Forms.GroupBox()
        Me.grpExport = New System.Windows.Forms.GroupBox()
        Me.dgvMembers = New System.Windows.Forms.DataGridView()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPaid = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.chkReplace = New System.Windows.Forms.CheckBox()
        Me.pnlCommands.SuspendLayout()
        Me.grpImport.SuspendLayout()
        Me.grpExport.SuspendLayout()
        CType(Me.dgvMembers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip
        '
        Me.ToolTip.ShowAlways = True
        '
        'cmdReset
        '
        Me.cmdReset.Location = New System.Drawing.Point(202, 174)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(31, 23)
        Me.cmdReset.TabIndex = 5
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Enabled = False
        Me.cmdDelete.Location = New System.Drawing.Point(516, 291)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 9
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Enabled = False
        Me.cmdUpdate.Location = New System.Drawing.Point(516, 252)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpdate.TabIndex = 8
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(516, 212)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 7
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'lblReset
        '
        Me.lblReset.AutoSize = True
        Me.lblReset.Location = New System.Drawing.Point(10, 179)
        Me.lblReset.Name = "lblReset"
        Me.lblReset.Size = New System.Drawing.Size(169, 13)
        Me.lblReset.TabIndex = 4
        Me.lblReset.Text = "Mark all members as ""not paid-up"""
        '
        'cmdImport
        '
        Me.cmdImport.Location = New System.Drawing.Point(234, 87)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(75, 23)
        Me.cmdImport.TabIndex = 3
        Me.cmdImport.Text = "Import"
        Me.cmdImport.UseVisualStyleBackColor = True
        '
        'lblMembers
        '
        Me.lblMembers.Location = New System.Drawing.Point(10, 9)
        Me.lblMembers.Name = "lblMembers"
        Me.lblMembers.Size = New System.Drawing.Size(399, 26)
        Me.lblMembers.TabIndex = 0
        Me.lblMembers.Text = "Members of"
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.cmdCancel)
        Me.pnlCommands.Controls.Add(Me.lnkAboutThisPage)
        Me.pnlCommands.Controls.Add(Me.cmdApply)
        Me.pnlCommands.Location = New System.Drawing.Point(0, 319)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(601, 43)
        Me.pnlCommands.TabIndex = 10
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(13, 10)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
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
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(516, 10)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 1
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'chkRemove
        '
        Me.chkRemove.AutoSize = True
        Me.chkRemove.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRemove.Location = New System.Drawing.Point(21, 42)
        Me.chkRemove.Name = "chkRemove"
        Me.chkRemove.Size = New System.Drawing.Size(288, 17)
        Me.chkRemove.TabIndex = 1
        Me.chkRemove.Text = " Remove existing members who are not on the new list?"
        Me.chkRemove.UseVisualStyleBackColor = True
        '
        'chkCSVpaid
        '
        Me.chkCSVpaid.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCSVpaid.Checked = True
        Me.chkCSVpaid.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCSVpaid.Location = New System.Drawing.Point(21, 65)
        Me.chkCSVpaid.Name = "chkCSVpaid"
        Me.chkCSVpaid.Size = New System.Drawing.Size(288, 17)
        Me.chkCSVpaid.TabIndex = 2
        Me.chkCSVpaid.Text = " Mark members on the new list as paid-up?"
        Me.chkCSVpaid.UseVisualStyleBackColor = True
        '
        'chkHeader
        '
        Me.chkHeader.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHeader.Location = New System.Drawing.Point(21, 19)
        Me.chkHeader.Name = "chkHeader"
        Me.chkHeader.Size = New System.Drawing.Size(288, 17)
        Me.chkHeader.TabIndex = 0
        Me.chkHeader.Text = " The file has a header row"
        Me.chkHeader.UseVisualStyleBackColor = True
        '
        'cmdExport
        '
        Me.cmdExport.Location = New System.Drawing.Point(159, 87)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(75, 23)
        Me.cmdExport.TabIndex = 3
        Me.cmdExport.Text = "Export"
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'chkExportHeader
        '
        Me.chkExportHeader.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExportHeader.Location = New System.Drawing.Point(66, 39)
        Me.chkExportHeader.Name = "chkExportHeader"
        Me.chkExportHeader.Size = New System.Drawing.Size(104, 23)
        Me.chkExportHeader.TabIndex = 2
        Me.chkExportHeader.Text = "with header row"
        Me.chkExportHeader.UseVisualStyleBackColor = True
        '
        'cmdComma
        '
        Me.cmdComma.AutoSize = True
        Me.cmdComma.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdComma.Checked = True
        Me.cmdComma.Location = New System.Drawing.Point(16, 19)
        Me.cmdComma.Name = "cmdComma"
        Me.cmdComma.Size = New System.Drawing.Size(104, 17)
        Me.cmdComma.TabIndex = 1
        Me.cmdComma.TabStop = True
        Me.cmdComma.Text = "Comma delimited"
        Me.cmdComma.UseVisualStyleBackColor = True
        '
        'btnTab
        '
        Me.btnTab.AutoSize = True
        Me.btnTab.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTab.Location = New System.Drawing.Point(146, 19)
        Me.btnTab.Name = "btnTab"
        Me.btnTab.Size = New System.Drawing.Size(88, 17)
        Me.btnTab.TabIndex = 0
        Me.btnTab.Text = "Tab delimited"
        Me.btnTab.UseVisualStyleBackColor = True
        '
        'chkAssign
        '
        Me.chkAssign.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAssign.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAssign.Location = New System.Drawing.Point(428, 5)
        Me.chkAssign.Name = "chkAssign"
        Me.chkAssign.Size = New System.Drawing.Size(161, 23)
        Me.chkAssign.TabIndex = 1
        Me.chkAssign.Text = "Assign membership numbers"
        Me.chkAssign.UseVisualStyleBackColor = True
        '
        'grpImport
        '
        Me.grpImport.Controls.Add(Me.chkReplace)
        Me.grpImport.Controls.Add(Me.chkHeader)
        Me.grpImport.Controls.Add(Me.chkRemove)
        Me.grpImport.Controls.Add(Me.chkCSVpaid)
        Me.grpImport.Controls.Add(Me.cmdImport)
        Me.grpImport.Location = New System.Drawing.Point(13, 43)
        Me.grpImport.Name = "grpImport"
        Me.grpImport.Size = New System.Drawing.Size(319, 121)
        Me.grpImport.TabIndex = 2
        Me.grpImport.TabStop = False
        Me.grpImport.Text = "Import member data from a .txt or .csv file"
        '
        'grpExport
        '
        Me.grpExport.Controls.Add(Me.cmdComma)
        Me.grpExport.Controls.Add(Me.btnTab)
        Me.grpExport.Controls.Add(Me.chkExportHeader)
        Me.grpExport.Controls.Add(Me.cmdExport)
        Me.grpExport.Location = New System.Drawing.Point(349, 43)
        Me.grpExport.Name = "grpExport"
        Me.grpExport.Size = New System.Drawing.Size(240, 121)
        Me.grpExport.TabIndex = 3
        Me.grpExport.TabStop = False
        Me.grpExport.Text = "Export member data"
        '
        'dgvMembers
        '
        Me.dgvMembers.AllowUserToAddRows = false
        Me.dgvMembers.AllowUserToDeleteRows = false
        Me.dgvMembers.AllowUserToOrderColumns = True
        Me.dgvMembers.AllowUserToResizeColumns = false
        Me.dgvMembers.AllowUserToResizeRows = false
        Me.dgvMembers.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.dgvMembers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMembers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colName, Me.colPaid})
        Me.dgvMembers.Location = New System.Drawing.Point(13, 212)
        Me.dgvMembers.MinimumSize = New System.Drawing.Size(491, 102)
        Me.dgvMembers.Name = "dgvMembers"
        Me.dgvMembers.RowHeadersVisible = false
        Me.dgvMembers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMembers.Size = New System.Drawing.Size(491, 102)
        Me.dgvMembers.TabIndex = 11
        '
        'colName
        '
        Me.colName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colName.HeaderText = "Name"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        '
        'colPaid
        '
        Me.colPaid.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colPaid.HeaderText = "Paid"
        Me.colPaid.Name = "colPaid"
        Me.colPaid.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colPaid.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colPaid.Width = 53
        '
        'chkReplace
        '
        Me.chkReplace.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkReplace.Location = New System.Drawing.Point(21, 91)
        Me.chkReplace.Name = "chkReplace"
        Me.chkReplace.Size = New System.Drawing.Size(134, 17)
        Me.chkReplace.TabIndex = 4
        Me.chkReplace.Text = " Replace existing list"
        Me.chkReplace.UseVisualStyleBackColor = True
        '
        'frmUpdateMemberData
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(601, 362)
        Me.Controls.Add(Me.dgvMembers)
        Me.Controls.Add(Me.grpExport)
        Me.Controls.Add(Me.grpImport)
        Me.Controls.Add(Me.chkAssign)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.lblMembers)
        Me.Controls.Add(Me.lblReset)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdReset)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUpdateMemberData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = ""
        Me.Text = "frmUpdateMemberData"
        Me.pnlCommands.ResumeLayout(false)
        Me.pnlCommands.PerformLayout
        Me.grpImport.ResumeLayout(false)
        Me.grpImport.PerformLayout
        Me.grpExport.ResumeLayout(false)
        Me.grpExport.PerformLayout
        CType(Me.dgvMembers,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents lblReset As System.Windows.Forms.Label
    Friend WithEvents cmdImport As System.Windows.Forms.Button
    Friend WithEvents lblMembers As System.Windows.Forms.Label
    Friend WithEvents pnlCommands As System.Windows.Forms.Panel
    Friend WithEvents lnkAboutThisPage As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents chkRemove As System.Windows.Forms.CheckBox
    Friend WithEvents chkCSVpaid As System.Windows.Forms.CheckBox
    Friend WithEvents chkHeader As System.Windows.Forms.CheckBox
    Friend WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents chkExportHeader As System.Windows.Forms.CheckBox
    Friend WithEvents cmdComma As System.Windows.Forms.RadioButton
    Friend WithEvents btnTab As System.Windows.Forms.RadioButton
    Friend WithEvents chkAssign As System.Windows.Forms.CheckBox
    Friend WithEvents grpImport As System.Windows.Forms.GroupBox
    Friend WithEvents grpExport As System.Windows.Forms.GroupBox
    Friend WithEvents dgvMembers As System.Windows.Forms.DataGridView
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents colName As DataGridViewTextBoxColumn
    Friend WithEvents colPaid As DataGridViewCheckBoxColumn
    Friend WithEvents chkReplace As CheckBox
End Class

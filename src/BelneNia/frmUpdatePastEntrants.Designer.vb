<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdatePastEntrants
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
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.cmdBulkRemoval = New System.Windows.Forms.Button()
        Me.cmdCreateUpdate = New System.Windows.Forms.Button()
        Me.pnlEmail = New System.Windows.Forms.Panel()
        Me.cmdEmailReminder = New System.Windows.Forms.Button()
        Me.lblEmailReminder = New System.Windows.Forms.Label()
        Me.cmdEmailInvitation = New System.Windows.Forms.Button()
        Me.lblEmailInvitation = New System.Windows.Forms.Label()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.lblAdd = New System.Windows.Forms.Label()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.dgvPastEntrants = New System.Windows.Forms.DataGridView()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEmail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.pnlCommands.SuspendLayout()
        Me.pnlEmail.SuspendLayout()
        CType(Me.dgvPastEntrants, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.cmdExport)
        Me.pnlCommands.Controls.Add(Me.cmdBulkRemoval)
        Me.pnlCommands.Controls.Add(Me.cmdCreateUpdate)
        Me.pnlCommands.Controls.Add(Me.pnlEmail)
        Me.pnlCommands.Controls.Add(Me.lnkAboutThisPage)
        Me.pnlCommands.Controls.Add(Me.lblAdd)
        Me.pnlCommands.Controls.Add(Me.cmdAdd)
        Me.pnlCommands.Controls.Add(Me.cmdFinish)
        Me.pnlCommands.Controls.Add(Me.cmdCancel)
        Me.pnlCommands.Location = New System.Drawing.Point(3, 52)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(607, 94)
        Me.pnlCommands.TabIndex = 2
        '
        'cmdExport
        '
        Me.cmdExport.Location = New System.Drawing.Point(411, 61)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(95, 23)
        Me.cmdExport.TabIndex = 7
        Me.cmdExport.Text = "Export to .csv"
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'cmdBulkRemoval
        '
        Me.cmdBulkRemoval.Location = New System.Drawing.Point(301, 61)
        Me.cmdBulkRemoval.Name = "cmdBulkRemoval"
        Me.cmdBulkRemoval.Size = New System.Drawing.Size(95, 23)
        Me.cmdBulkRemoval.TabIndex = 6
        Me.cmdBulkRemoval.Text = "Bulk removal"
        Me.cmdBulkRemoval.UseVisualStyleBackColor = True
        '
        'cmdCreateUpdate
        '
        Me.cmdCreateUpdate.Location = New System.Drawing.Point(191, 61)
        Me.cmdCreateUpdate.Name = "cmdCreateUpdate"
        Me.cmdCreateUpdate.Size = New System.Drawing.Size(95, 23)
        Me.cmdCreateUpdate.TabIndex = 5
        Me.cmdCreateUpdate.Text = "Create/update"
        Me.cmdCreateUpdate.UseVisualStyleBackColor = True
        '
        'pnlEmail
        '
        Me.pnlEmail.Controls.Add(Me.cmdEmailReminder)
        Me.pnlEmail.Controls.Add(Me.lblEmailReminder)
        Me.pnlEmail.Controls.Add(Me.cmdEmailInvitation)
        Me.pnlEmail.Controls.Add(Me.lblEmailInvitation)
        Me.pnlEmail.Location = New System.Drawing.Point(139, 3)
        Me.pnlEmail.Name = "pnlEmail"
        Me.pnlEmail.Size = New System.Drawing.Size(344, 40)
        Me.pnlEmail.TabIndex = 2
        '
        'cmdEmailReminder
        '
        Me.cmdEmailReminder.Location = New System.Drawing.Point(307, 16)
        Me.cmdEmailReminder.Name = "cmdEmailReminder"
        Me.cmdEmailReminder.Size = New System.Drawing.Size(23, 23)
        Me.cmdEmailReminder.TabIndex = 3
        Me.cmdEmailReminder.UseVisualStyleBackColor = True
        '
        'lblEmailReminder
        '
        Me.lblEmailReminder.AutoSize = True
        Me.lblEmailReminder.Location = New System.Drawing.Point(189, 21)
        Me.lblEmailReminder.Name = "lblEmailReminder"
        Me.lblEmailReminder.Size = New System.Drawing.Size(107, 13)
        Me.lblEmailReminder.TabIndex = 2
        Me.lblEmailReminder.Text = "Send reminder emails"
        '
        'cmdEmailInvitation
        '
        Me.cmdEmailInvitation.Location = New System.Drawing.Point(137, 16)
        Me.cmdEmailInvitation.Name = "cmdEmailInvitation"
        Me.cmdEmailInvitation.Size = New System.Drawing.Size(23, 23)
        Me.cmdEmailInvitation.TabIndex = 1
        Me.cmdEmailInvitation.UseVisualStyleBackColor = True
        '
        'lblEmailInvitation
        '
        Me.lblEmailInvitation.AutoSize = True
        Me.lblEmailInvitation.Location = New System.Drawing.Point(12, 21)
        Me.lblEmailInvitation.Name = "lblEmailInvitation"
        Me.lblEmailInvitation.Size = New System.Drawing.Size(109, 13)
        Me.lblEmailInvitation.TabIndex = 0
        Me.lblEmailInvitation.Text = "Send invitation emails"
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(104, 66)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 4
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'lblAdd
        '
        Me.lblAdd.AutoSize = True
        Me.lblAdd.Location = New System.Drawing.Point(9, 24)
        Me.lblAdd.Name = "lblAdd"
        Me.lblAdd.Size = New System.Drawing.Size(77, 13)
        Me.lblAdd.TabIndex = 0
        Me.lblAdd.Text = "Add an entrant"
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(107, 19)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(23, 23)
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdFinish
        '
        Me.cmdFinish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFinish.Location = New System.Drawing.Point(521, 61)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 8
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(10, 61)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(79, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'dgvPastEntrants
        '
        Me.dgvPastEntrants.AllowUserToAddRows = False
        Me.dgvPastEntrants.AllowUserToDeleteRows = False
        Me.dgvPastEntrants.AllowUserToOrderColumns = True
        Me.dgvPastEntrants.AllowUserToResizeColumns = False
        Me.dgvPastEntrants.AllowUserToResizeRows = False
        Me.dgvPastEntrants.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvPastEntrants.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPastEntrants.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colName, Me.colID, Me.colEmail})
        Me.dgvPastEntrants.Location = New System.Drawing.Point(12, 25)
        Me.dgvPastEntrants.Name = "dgvPastEntrants"
        Me.dgvPastEntrants.RowHeadersVisible = False
        Me.dgvPastEntrants.Size = New System.Drawing.Size(587, 21)
        Me.dgvPastEntrants.TabIndex = 1
        '
        'colName
        '
        Me.colName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colName.HeaderText = "Name"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        '
        'colID
        '
        Me.colID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colID.HeaderText = ""
        Me.colID.Name = "colID"
        Me.colID.Visible = False
        '
        'colEmail
        '
        Me.colEmail.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colEmail.HeaderText = "Email"
        Me.colEmail.Name = "colEmail"
        Me.colEmail.ReadOnly = True
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(12, 9)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(229, 13)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "(Click on a row to update or remove an entrant)"
        '
        'lblCount
        '
        Me.lblCount.Location = New System.Drawing.Point(499, 4)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(100, 23)
        Me.lblCount.TabIndex = 3
        Me.lblCount.Text = "xx past entrants"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmUpdatePastEntrants
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(614, 146)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.dgvPastEntrants)
        Me.Controls.Add(Me.lblCount)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUpdatePastEntrants"
        Me.Text = "frmUpdatePastEntrants"
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlCommands.PerformLayout()
        Me.pnlEmail.ResumeLayout(False)
        Me.pnlEmail.PerformLayout()
        CType(Me.dgvPastEntrants, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlCommands As System.Windows.Forms.Panel
    Friend WithEvents lnkAboutThisPage As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdFinish As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents dgvPastEntrants As System.Windows.Forms.DataGridView
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblAdd As System.Windows.Forms.Label
    Friend WithEvents lblEmailInvitation As System.Windows.Forms.Label
    Friend WithEvents cmdEmailInvitation As System.Windows.Forms.Button
    Friend WithEvents pnlEmail As System.Windows.Forms.Panel
    Friend WithEvents cmdEmailReminder As System.Windows.Forms.Button
    Friend WithEvents lblEmailReminder As System.Windows.Forms.Label
    Friend WithEvents cmdCreateUpdate As System.Windows.Forms.Button
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEmail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdBulkRemoval As System.Windows.Forms.Button
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents cmdExport As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackupRestore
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
        Me.pnlAction = New System.Windows.Forms.Panel()
        Me.cmdActionCancel = New System.Windows.Forms.Button()
        Me.cmdActionRestore = New System.Windows.Forms.Button()
        Me.cmdActionBackup = New System.Windows.Forms.Button()
        Me.pnlSelect = New System.Windows.Forms.Panel()
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.txtBUFolder = New System.Windows.Forms.TextBox()
        Me.lblFolder = New System.Windows.Forms.Label()
        Me.pnlRestore = New System.Windows.Forms.Panel()
        Me.chkResultsText = New System.Windows.Forms.CheckBox()
        Me.lnkShowAbout = New System.Windows.Forms.LinkLabel()
        Me.chkTemplates = New System.Windows.Forms.CheckBox()
        Me.chkLabelLeague = New System.Windows.Forms.CheckBox()
        Me.chkAwards = New System.Windows.Forms.CheckBox()
        Me.chkEmail = New System.Windows.Forms.CheckBox()
        Me.chkClubs = New System.Windows.Forms.CheckBox()
        Me.chkMembers = New System.Windows.Forms.CheckBox()
        Me.chkPresent = New System.Windows.Forms.CheckBox()
        Me.chkMachine = New System.Windows.Forms.CheckBox()
        Me.chkApp = New System.Windows.Forms.CheckBox()
        Me.lblRestore = New System.Windows.Forms.Label()
        Me.cmdRestCancel = New System.Windows.Forms.Button()
        Me.cmdRestore = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlBackup = New System.Windows.Forms.Panel()
        Me.cmdBUcancel = New System.Windows.Forms.Button()
        Me.cmdBackup = New System.Windows.Forms.Button()
        Me.chkEmailText = New System.Windows.Forms.CheckBox()
        Me.pnlAction.SuspendLayout()
        Me.pnlSelect.SuspendLayout()
        Me.pnlRestore.SuspendLayout()
        Me.pnlBackup.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlAction
        '
        Me.pnlAction.Controls.Add(Me.cmdActionCancel)
        Me.pnlAction.Controls.Add(Me.cmdActionRestore)
        Me.pnlAction.Controls.Add(Me.cmdActionBackup)
        Me.pnlAction.Location = New System.Drawing.Point(1, 2)
        Me.pnlAction.Name = "pnlAction"
        Me.pnlAction.Size = New System.Drawing.Size(327, 62)
        Me.pnlAction.TabIndex = 0
        '
        'cmdActionCancel
        '
        Me.cmdActionCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdActionCancel.Location = New System.Drawing.Point(236, 19)
        Me.cmdActionCancel.Name = "cmdActionCancel"
        Me.cmdActionCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdActionCancel.TabIndex = 2
        Me.cmdActionCancel.Text = "Cancel"
        Me.cmdActionCancel.UseVisualStyleBackColor = True
        '
        'cmdActionRestore
        '
        Me.cmdActionRestore.Location = New System.Drawing.Point(128, 19)
        Me.cmdActionRestore.Name = "cmdActionRestore"
        Me.cmdActionRestore.Size = New System.Drawing.Size(75, 23)
        Me.cmdActionRestore.TabIndex = 1
        Me.cmdActionRestore.Text = "Restore"
        Me.cmdActionRestore.UseVisualStyleBackColor = True
        '
        'cmdActionBackup
        '
        Me.cmdActionBackup.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdActionBackup.Location = New System.Drawing.Point(20, 19)
        Me.cmdActionBackup.Name = "cmdActionBackup"
        Me.cmdActionBackup.Size = New System.Drawing.Size(75, 23)
        Me.cmdActionBackup.TabIndex = 0
        Me.cmdActionBackup.Text = "Backup"
        Me.cmdActionBackup.UseVisualStyleBackColor = True
        '
        'pnlSelect
        '
        Me.pnlSelect.Controls.Add(Me.cmdBrowse)
        Me.pnlSelect.Controls.Add(Me.txtBUFolder)
        Me.pnlSelect.Controls.Add(Me.lblFolder)
        Me.pnlSelect.Location = New System.Drawing.Point(2, 86)
        Me.pnlSelect.Name = "pnlSelect"
        Me.pnlSelect.Size = New System.Drawing.Size(587, 46)
        Me.pnlSelect.TabIndex = 1
        Me.pnlSelect.Visible = False
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBrowse.Location = New System.Drawing.Point(496, 14)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowse.TabIndex = 2
        Me.cmdBrowse.Text = "Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'txtBUFolder
        '
        Me.txtBUFolder.Location = New System.Drawing.Point(72, 16)
        Me.txtBUFolder.Name = "txtBUFolder"
        Me.txtBUFolder.Size = New System.Drawing.Size(403, 20)
        Me.txtBUFolder.TabIndex = 1
        '
        'lblFolder
        '
        Me.lblFolder.AutoSize = True
        Me.lblFolder.Location = New System.Drawing.Point(10, 19)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(56, 13)
        Me.lblFolder.TabIndex = 0
        Me.lblFolder.Text = "Backup to"
        '
        'pnlRestore
        '
        Me.pnlRestore.Controls.Add(Me.chkEmailText)
        Me.pnlRestore.Controls.Add(Me.chkResultsText)
        Me.pnlRestore.Controls.Add(Me.lnkShowAbout)
        Me.pnlRestore.Controls.Add(Me.chkTemplates)
        Me.pnlRestore.Controls.Add(Me.chkLabelLeague)
        Me.pnlRestore.Controls.Add(Me.chkAwards)
        Me.pnlRestore.Controls.Add(Me.chkEmail)
        Me.pnlRestore.Controls.Add(Me.chkClubs)
        Me.pnlRestore.Controls.Add(Me.chkMembers)
        Me.pnlRestore.Controls.Add(Me.chkPresent)
        Me.pnlRestore.Controls.Add(Me.chkMachine)
        Me.pnlRestore.Controls.Add(Me.chkApp)
        Me.pnlRestore.Controls.Add(Me.lblRestore)
        Me.pnlRestore.Controls.Add(Me.cmdRestCancel)
        Me.pnlRestore.Controls.Add(Me.cmdRestore)
        Me.pnlRestore.Location = New System.Drawing.Point(1, 184)
        Me.pnlRestore.Name = "pnlRestore"
        Me.pnlRestore.Size = New System.Drawing.Size(588, 322)
        Me.pnlRestore.TabIndex = 3
        Me.pnlRestore.Visible = False
        '
        'chkResultsText
        '
        Me.chkResultsText.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkResultsText.Checked = True
        Me.chkResultsText.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkResultsText.Location = New System.Drawing.Point(182, 243)
        Me.chkResultsText.Name = "chkResultsText"
        Me.chkResultsText.Size = New System.Drawing.Size(200, 17)
        Me.chkResultsText.TabIndex = 10
        Me.chkResultsText.Text = "Results text"
        Me.chkResultsText.UseVisualStyleBackColor = True
        '
        'lnkShowAbout
        '
        Me.lnkShowAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkShowAbout.AutoSize = True
        Me.lnkShowAbout.Location = New System.Drawing.Point(106, 292)
        Me.lnkShowAbout.Name = "lnkShowAbout"
        Me.lnkShowAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkShowAbout.TabIndex = 13
        Me.lnkShowAbout.TabStop = True
        Me.lnkShowAbout.Text = "About this page"
        '
        'chkTemplates
        '
        Me.chkTemplates.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTemplates.Checked = True
        Me.chkTemplates.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTemplates.Location = New System.Drawing.Point(182, 220)
        Me.chkTemplates.Name = "chkTemplates"
        Me.chkTemplates.Size = New System.Drawing.Size(200, 17)
        Me.chkTemplates.TabIndex = 9
        Me.chkTemplates.Text = "Templates"
        Me.chkTemplates.UseVisualStyleBackColor = True
        '
        'chkLabelLeague
        '
        Me.chkLabelLeague.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLabelLeague.Checked = True
        Me.chkLabelLeague.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLabelLeague.Location = New System.Drawing.Point(182, 197)
        Me.chkLabelLeague.Name = "chkLabelLeague"
        Me.chkLabelLeague.Size = New System.Drawing.Size(200, 17)
        Me.chkLabelLeague.TabIndex = 8
        Me.chkLabelLeague.Text = "Label specifications"
        Me.chkLabelLeague.UseVisualStyleBackColor = True
        '
        'chkAwards
        '
        Me.chkAwards.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAwards.Checked = True
        Me.chkAwards.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAwards.Location = New System.Drawing.Point(182, 174)
        Me.chkAwards.Name = "chkAwards"
        Me.chkAwards.Size = New System.Drawing.Size(200, 17)
        Me.chkAwards.TabIndex = 7
        Me.chkAwards.Text = "Awards library"
        Me.chkAwards.UseVisualStyleBackColor = True
        '
        'chkEmail
        '
        Me.chkEmail.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEmail.Checked = True
        Me.chkEmail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEmail.Location = New System.Drawing.Point(182, 105)
        Me.chkEmail.Name = "chkEmail"
        Me.chkEmail.Size = New System.Drawing.Size(200, 17)
        Me.chkEmail.TabIndex = 4
        Me.chkEmail.Text = "Email settings"
        Me.chkEmail.UseVisualStyleBackColor = True
        '
        'chkClubs
        '
        Me.chkClubs.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkClubs.Checked = True
        Me.chkClubs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkClubs.Location = New System.Drawing.Point(182, 151)
        Me.chkClubs.Name = "chkClubs"
        Me.chkClubs.Size = New System.Drawing.Size(200, 17)
        Me.chkClubs.TabIndex = 6
        Me.chkClubs.Text = "Clubs list"
        Me.chkClubs.UseVisualStyleBackColor = True
        '
        'chkMembers
        '
        Me.chkMembers.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMembers.Checked = True
        Me.chkMembers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMembers.Location = New System.Drawing.Point(182, 128)
        Me.chkMembers.Name = "chkMembers"
        Me.chkMembers.Size = New System.Drawing.Size(200, 17)
        Me.chkMembers.TabIndex = 5
        Me.chkMembers.Text = "Members list"
        Me.chkMembers.UseVisualStyleBackColor = True
        '
        'chkPresent
        '
        Me.chkPresent.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPresent.Checked = True
        Me.chkPresent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPresent.Location = New System.Drawing.Point(182, 82)
        Me.chkPresent.Name = "chkPresent"
        Me.chkPresent.Size = New System.Drawing.Size(200, 17)
        Me.chkPresent.TabIndex = 3
        Me.chkPresent.Text = "Presentation options"
        Me.chkPresent.UseVisualStyleBackColor = True
        '
        'chkMachine
        '
        Me.chkMachine.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMachine.Checked = True
        Me.chkMachine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMachine.Location = New System.Drawing.Point(182, 59)
        Me.chkMachine.Name = "chkMachine"
        Me.chkMachine.Size = New System.Drawing.Size(200, 17)
        Me.chkMachine.TabIndex = 2
        Me.chkMachine.Text = "Machine_specific options"
        Me.chkMachine.UseVisualStyleBackColor = True
        '
        'chkApp
        '
        Me.chkApp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkApp.Checked = True
        Me.chkApp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkApp.Location = New System.Drawing.Point(182, 36)
        Me.chkApp.Name = "chkApp"
        Me.chkApp.Size = New System.Drawing.Size(200, 17)
        Me.chkApp.TabIndex = 1
        Me.chkApp.Text = "Application_specific options"
        Me.chkApp.UseVisualStyleBackColor = True
        '
        'lblRestore
        '
        Me.lblRestore.AutoSize = True
        Me.lblRestore.Location = New System.Drawing.Point(17, 11)
        Me.lblRestore.Name = "lblRestore"
        Me.lblRestore.Size = New System.Drawing.Size(118, 13)
        Me.lblRestore.TabIndex = 0
        Me.lblRestore.Text = "Restore the ticked data"
        '
        'cmdRestCancel
        '
        Me.cmdRestCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRestCancel.Location = New System.Drawing.Point(14, 287)
        Me.cmdRestCancel.Name = "cmdRestCancel"
        Me.cmdRestCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdRestCancel.TabIndex = 12
        Me.cmdRestCancel.Text = "Cancel"
        Me.cmdRestCancel.UseVisualStyleBackColor = True
        '
        'cmdRestore
        '
        Me.cmdRestore.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRestore.Location = New System.Drawing.Point(497, 287)
        Me.cmdRestore.Name = "cmdRestore"
        Me.cmdRestore.Size = New System.Drawing.Size(75, 23)
        Me.cmdRestore.TabIndex = 14
        Me.cmdRestore.Text = "Restore"
        Me.cmdRestore.UseVisualStyleBackColor = True
        '
        'pnlBackup
        '
        Me.pnlBackup.Controls.Add(Me.cmdBUcancel)
        Me.pnlBackup.Controls.Add(Me.cmdBackup)
        Me.pnlBackup.Location = New System.Drawing.Point(1, 128)
        Me.pnlBackup.Name = "pnlBackup"
        Me.pnlBackup.Size = New System.Drawing.Size(588, 50)
        Me.pnlBackup.TabIndex = 2
        Me.pnlBackup.Visible = False
        '
        'cmdBUcancel
        '
        Me.cmdBUcancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdBUcancel.Location = New System.Drawing.Point(14, 15)
        Me.cmdBUcancel.Name = "cmdBUcancel"
        Me.cmdBUcancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdBUcancel.TabIndex = 1
        Me.cmdBUcancel.Text = "Cancel"
        Me.cmdBUcancel.UseVisualStyleBackColor = True
        '
        'cmdBackup
        '
        Me.cmdBackup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBackup.Location = New System.Drawing.Point(497, 15)
        Me.cmdBackup.Name = "cmdBackup"
        Me.cmdBackup.Size = New System.Drawing.Size(75, 23)
        Me.cmdBackup.TabIndex = 0
        Me.cmdBackup.Text = "Backup"
        Me.cmdBackup.UseVisualStyleBackColor = True
        '
        'chkEmailText
        '
        Me.chkEmailText.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEmailText.Checked = True
        Me.chkEmailText.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEmailText.Location = New System.Drawing.Point(182, 266)
        Me.chkEmailText.Name = "chkEmailText"
        Me.chkEmailText.Size = New System.Drawing.Size(200, 17)
        Me.chkEmailText.TabIndex = 11
        Me.chkEmailText.Text = "Email / letter text"
        Me.chkEmailText.UseVisualStyleBackColor = True
        '
        'frmBackupRestore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdActionCancel
        Me.ClientSize = New System.Drawing.Size(601, 508)
        Me.Controls.Add(Me.pnlBackup)
        Me.Controls.Add(Me.pnlRestore)
        Me.Controls.Add(Me.pnlSelect)
        Me.Controls.Add(Me.pnlAction)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmBackupRestore"
        Me.Text = "frmBackupRestore"
        Me.pnlAction.ResumeLayout(False)
        Me.pnlSelect.ResumeLayout(False)
        Me.pnlSelect.PerformLayout()
        Me.pnlRestore.ResumeLayout(False)
        Me.pnlRestore.PerformLayout()
        Me.pnlBackup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlAction As Panel
    Friend WithEvents cmdActionCancel As Button
    Friend WithEvents cmdActionRestore As Button
    Friend WithEvents cmdActionBackup As Button
    Friend WithEvents pnlSelect As Panel
    Friend WithEvents cmdBrowse As Button
    Friend WithEvents txtBUFolder As TextBox
    Friend WithEvents lblFolder As Label
    Friend WithEvents pnlRestore As Panel
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents pnlBackup As Panel
    Friend WithEvents cmdRestore As Button
    Friend WithEvents cmdBackup As Button
    Friend WithEvents cmdRestCancel As Button
    Friend WithEvents cmdBUcancel As Button
    Friend WithEvents chkMembers As CheckBox
    Friend WithEvents chkPresent As CheckBox
    Friend WithEvents chkMachine As CheckBox
    Friend WithEvents chkApp As CheckBox
    Friend WithEvents lblRestore As Label
    Friend WithEvents chkLabelLeague As CheckBox
    Friend WithEvents chkAwards As CheckBox
    Friend WithEvents chkEmail As CheckBox
    Friend WithEvents chkClubs As CheckBox
    Friend WithEvents chkTemplates As CheckBox
    Friend WithEvents lnkShowAbout As LinkLabel
    Friend WithEvents chkResultsText As CheckBox
    Friend WithEvents chkEmailText As CheckBox
End Class

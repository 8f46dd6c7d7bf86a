<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEntry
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
        Me.lblEntrant = New System.Windows.Forms.Label()
        Me.cboEntrant = New System.Windows.Forms.ComboBox()
        Me.pnlEntrant = New System.Windows.Forms.Panel()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblClub = New System.Windows.Forms.Label()
        Me.cboClub = New System.Windows.Forms.ComboBox()
        Me.tcEntries = New System.Windows.Forms.TabControl()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdDeleteEntry = New System.Windows.Forms.Button()
        Me.cmdPFtitles = New System.Windows.Forms.Button()
        Me.lnkUnassociated = New System.Windows.Forms.LinkLabel()
        Me.cmdEmail = New System.Windows.Forms.Button()
        Me.pnlEntrant.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblEntrant
        '
        Me.lblEntrant.AutoSize = True
        Me.lblEntrant.Location = New System.Drawing.Point(12, 12)
        Me.lblEntrant.Name = "lblEntrant"
        Me.lblEntrant.Size = New System.Drawing.Size(43, 13)
        Me.lblEntrant.TabIndex = 0
        Me.lblEntrant.Text = "Entrant"
        '
        'cboEntrant
        '
        Me.cboEntrant.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEntrant.FormattingEnabled = True
        Me.cboEntrant.Location = New System.Drawing.Point(80, 9)
        Me.cboEntrant.Name = "cboEntrant"
        Me.cboEntrant.Size = New System.Drawing.Size(300, 21)
        Me.cboEntrant.TabIndex = 1
        '
        'pnlEntrant
        '
        Me.pnlEntrant.Controls.Add(Me.lblFirstName)
        Me.pnlEntrant.Controls.Add(Me.txtFirstName)
        Me.pnlEntrant.Controls.Add(Me.lblLastName)
        Me.pnlEntrant.Controls.Add(Me.txtLastName)
        Me.pnlEntrant.Controls.Add(Me.lblEmail)
        Me.pnlEntrant.Controls.Add(Me.txtEmail)
        Me.pnlEntrant.Controls.Add(Me.lblClub)
        Me.pnlEntrant.Controls.Add(Me.cboClub)
        Me.pnlEntrant.Controls.Add(Me.cmdEmail)
        Me.pnlEntrant.Location = New System.Drawing.Point(0, 36)
        Me.pnlEntrant.Name = "pnlEntrant"
        Me.pnlEntrant.Size = New System.Drawing.Size(780, 56)
        Me.pnlEntrant.TabIndex = 2
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(12, 6)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Text = "First name"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(80, 3)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(140, 20)
        Me.txtFirstName.TabIndex = 0
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Location = New System.Drawing.Point(232, 6)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Text = "Last name"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(300, 3)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(160, 20)
        Me.txtLastName.TabIndex = 1
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(12, 33)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Text = "E-mail"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(80, 30)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(380, 20)
        Me.txtEmail.TabIndex = 2
        '
        'lblClub
        '
        Me.lblClub.AutoSize = True
        Me.lblClub.Location = New System.Drawing.Point(472, 6)
        Me.lblClub.Name = "lblClub"
        Me.lblClub.Text = "Club"
        '
        'cboClub
        '
        Me.cboClub.FormattingEnabled = True
        Me.cboClub.Location = New System.Drawing.Point(510, 3)
        Me.cboClub.Name = "cboClub"
        Me.cboClub.Size = New System.Drawing.Size(260, 21)
        Me.cboClub.TabIndex = 3
        '
        'cmdEmail
        '
        Me.cmdEmail.Location = New System.Drawing.Point(472, 29)
        Me.cmdEmail.Name = "cmdEmail"
        Me.cmdEmail.Size = New System.Drawing.Size(75, 23)
        Me.cmdEmail.TabIndex = 4
        Me.cmdEmail.Text = "E-mail..."
        Me.cmdEmail.UseVisualStyleBackColor = True
        '
        'cmdDeleteEntry
        '
        Me.cmdDeleteEntry.Location = New System.Drawing.Point(400, 8)
        Me.cmdDeleteEntry.Name = "cmdDeleteEntry"
        Me.cmdDeleteEntry.Size = New System.Drawing.Size(85, 23)
        Me.cmdDeleteEntry.TabIndex = 7
        Me.cmdDeleteEntry.Text = "Delete entry"
        Me.cmdDeleteEntry.UseVisualStyleBackColor = True
        '
        'cmdPFtitles
        '
        Me.cmdPFtitles.Location = New System.Drawing.Point(495, 8)
        Me.cmdPFtitles.Name = "cmdPFtitles"
        Me.cmdPFtitles.Size = New System.Drawing.Size(100, 23)
        Me.cmdPFtitles.TabIndex = 8
        Me.cmdPFtitles.Text = "Portfolio titles"
        Me.cmdPFtitles.UseVisualStyleBackColor = True
        Me.cmdPFtitles.Visible = False
        '
        'lnkUnassociated
        '
        Me.lnkUnassociated.AutoSize = True
        Me.lnkUnassociated.Location = New System.Drawing.Point(605, 13)
        Me.lnkUnassociated.Name = "lnkUnassociated"
        Me.lnkUnassociated.Size = New System.Drawing.Size(170, 13)
        Me.lnkUnassociated.TabIndex = 9
        Me.lnkUnassociated.TabStop = True
        '
        'tcEntries
        '
        Me.tcEntries.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcEntries.Location = New System.Drawing.Point(12, 96)
        Me.tcEntries.Name = "tcEntries"
        Me.tcEntries.SelectedIndex = 0
        Me.tcEntries.Size = New System.Drawing.Size(760, 420)
        Me.tcEntries.TabIndex = 3
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Enabled = False
        Me.cmdSave.Location = New System.Drawing.Point(697, 526)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdReturn
        '
        Me.cmdReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdReturn.Location = New System.Drawing.Point(12, 526)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(75, 23)
        Me.cmdReturn.TabIndex = 5
        Me.cmdReturn.Text = "Return"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.Location = New System.Drawing.Point(100, 531)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(580, 13)
        Me.lblStatus.TabIndex = 6
        '
        'frmEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.lblEntrant)
        Me.Controls.Add(Me.cboEntrant)
        Me.Controls.Add(Me.pnlEntrant)
        Me.Controls.Add(Me.tcEntries)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cmdDeleteEntry)
        Me.Controls.Add(Me.cmdPFtitles)
        Me.Controls.Add(Me.lnkUnassociated)
        Me.Name = "frmEntry"
        Me.Text = "frmEntry"
        Me.pnlEntrant.ResumeLayout(False)
        Me.pnlEntrant.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEntrant As System.Windows.Forms.Label
    Friend WithEvents cboEntrant As System.Windows.Forms.ComboBox
    Friend WithEvents pnlEntrant As System.Windows.Forms.Panel
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblClub As System.Windows.Forms.Label
    Friend WithEvents cboClub As System.Windows.Forms.ComboBox
    Friend WithEvents tcEntries As System.Windows.Forms.TabControl
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdReturn As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cmdDeleteEntry As System.Windows.Forms.Button
    Friend WithEvents cmdPFtitles As System.Windows.Forms.Button
    Friend WithEvents lnkUnassociated As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdEmail As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateMember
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
        Me.txtHonours = New System.Windows.Forms.TextBox()
        Me.lblHonours = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.chkPaid = New System.Windows.Forms.CheckBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.lblMemberNo = New System.Windows.Forms.Label()
        Me.txtMemberNo = New System.Windows.Forms.TextBox()
        Me.dgvDefaultClasses = New System.Windows.Forms.DataGridView()
        Me.colMedium = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClass = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblDefaultClasses = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.lblAlias = New System.Windows.Forms.Label()
        Me.txtAlias = New System.Windows.Forms.TextBox()
        CType(Me.dgvDefaultClasses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCommands.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtHonours
        '
        Me.txtHonours.Location = New System.Drawing.Point(126, 32)
        Me.txtHonours.Name = "txtHonours"
        Me.txtHonours.Size = New System.Drawing.Size(262, 20)
        Me.txtHonours.TabIndex = 5
        '
        'lblHonours
        '
        Me.lblHonours.AutoSize = True
        Me.lblHonours.Location = New System.Drawing.Point(7, 35)
        Me.lblHonours.Name = "lblHonours"
        Me.lblHonours.Size = New System.Drawing.Size(111, 13)
        Me.lblHonours.TabIndex = 4
        Me.lblHonours.Text = "Photographic honours"
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Location = New System.Drawing.Point(97, 385)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(469, 63)
        Me.txtNotes.TabIndex = 21
        '
        'lblNotes
        '
        Me.lblNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(7, 385)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(35, 13)
        Me.lblNotes.TabIndex = 20
        Me.lblNotes.Text = "Notes"
        '
        'chkPaid
        '
        Me.chkPaid.AutoSize = True
        Me.chkPaid.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPaid.Location = New System.Drawing.Point(504, 89)
        Me.chkPaid.Name = "chkPaid"
        Me.chkPaid.Size = New System.Drawing.Size(62, 17)
        Me.chkPaid.TabIndex = 12
        Me.chkPaid.Text = "Paid-up"
        Me.chkPaid.UseVisualStyleBackColor = True
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(97, 86)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(125, 20)
        Me.txtPhone.TabIndex = 9
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(6, 90)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(76, 13)
        Me.lblPhone.TabIndex = 8
        Me.lblPhone.Text = "Phone number"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(97, 58)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(469, 20)
        Me.txtEmail.TabIndex = 7
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(7, 61)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(72, 13)
        Me.lblEmail.TabIndex = 6
        Me.lblEmail.Text = "Email address"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(328, 6)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(238, 20)
        Me.txtLastName.TabIndex = 3
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Location = New System.Drawing.Point(266, 9)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(56, 13)
        Me.lblLastName.TabIndex = 2
        Me.lblLastName.Text = "Last name"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(97, 6)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(163, 20)
        Me.txtFirstName.TabIndex = 1
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(7, 6)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(66, 13)
        Me.lblFirstName.TabIndex = 0
        Me.lblFirstName.Text = "First name(s)"
        '
        'lblMemberNo
        '
        Me.lblMemberNo.AutoSize = True
        Me.lblMemberNo.Location = New System.Drawing.Point(253, 89)
        Me.lblMemberNo.Name = "lblMemberNo"
        Me.lblMemberNo.Size = New System.Drawing.Size(84, 13)
        Me.lblMemberNo.TabIndex = 10
        Me.lblMemberNo.Text = "Membership No,"
        '
        'txtMemberNo
        '
        Me.txtMemberNo.Location = New System.Drawing.Point(354, 86)
        Me.txtMemberNo.Name = "txtMemberNo"
        Me.txtMemberNo.Size = New System.Drawing.Size(124, 20)
        Me.txtMemberNo.TabIndex = 11
        '
        'dgvDefaultClasses
        '
        Me.dgvDefaultClasses.AllowUserToDeleteRows = False
        Me.dgvDefaultClasses.AllowUserToResizeColumns = False
        Me.dgvDefaultClasses.AllowUserToResizeRows = False
        Me.dgvDefaultClasses.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvDefaultClasses.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDefaultClasses.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMedium, Me.colClass})
        Me.dgvDefaultClasses.Location = New System.Drawing.Point(97, 229)
        Me.dgvDefaultClasses.Name = "dgvDefaultClasses"
        Me.dgvDefaultClasses.RowHeadersVisible = False
        Me.dgvDefaultClasses.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDefaultClasses.Size = New System.Drawing.Size(451, 150)
        Me.dgvDefaultClasses.TabIndex = 18
        '
        'colMedium
        '
        Me.colMedium.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colMedium.FillWeight = 50.0!
        Me.colMedium.HeaderText = "Medium"
        Me.colMedium.Name = "colMedium"
        '
        'colClass
        '
        Me.colClass.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colClass.FillWeight = 50.0!
        Me.colClass.HeaderText = "Class"
        Me.colClass.Name = "colClass"
        '
        'lblDefaultClasses
        '
        Me.lblDefaultClasses.AutoSize = True
        Me.lblDefaultClasses.Location = New System.Drawing.Point(7, 229)
        Me.lblDefaultClasses.Name = "lblDefaultClasses"
        Me.lblDefaultClasses.Size = New System.Drawing.Size(79, 13)
        Me.lblDefaultClasses.TabIndex = 17
        Me.lblDefaultClasses.Text = "Default classes"
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.lnkAboutThisPage)
        Me.pnlCommands.Controls.Add(Me.cmdApply)
        Me.pnlCommands.Controls.Add(Me.cmdCancel)
        Me.pnlCommands.Location = New System.Drawing.Point(-1, 453)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(650, 43)
        Me.pnlCommands.TabIndex = 22
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(104, 15)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 1
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(565, 10)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 2
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(10, 10)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(79, 23)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(7, 118)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(45, 13)
        Me.lblAddress.TabIndex = 13
        Me.lblAddress.Text = "Address"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(97, 118)
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(469, 71)
        Me.txtAddress.TabIndex = 14
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Enabled = False
        Me.cmdDelete.Location = New System.Drawing.Point(563, 250)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 19
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'lblAlias
        '
        Me.lblAlias.AutoSize = True
        Me.lblAlias.Location = New System.Drawing.Point(9, 196)
        Me.lblAlias.Name = "lblAlias"
        Me.lblAlias.Size = New System.Drawing.Size(29, 13)
        Me.lblAlias.TabIndex = 15
        Me.lblAlias.Text = "Alias"
        '
        'txtAlias
        '
        Me.txtAlias.Location = New System.Drawing.Point(97, 199)
        Me.txtAlias.Name = "txtAlias"
        Me.txtAlias.Size = New System.Drawing.Size(468, 20)
        Me.txtAlias.TabIndex = 16
        '
        'frmUpdateMember
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(650, 496)
        Me.Controls.Add(Me.txtAlias)
        Me.Controls.Add(Me.lblAlias)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.lblDefaultClasses)
        Me.Controls.Add(Me.dgvDefaultClasses)
        Me.Controls.Add(Me.txtMemberNo)
        Me.Controls.Add(Me.lblMemberNo)
        Me.Controls.Add(Me.txtHonours)
        Me.Controls.Add(Me.lblHonours)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.chkPaid)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblPhone)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUpdateMember"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmUpdateMember"
        CType(Me.dgvDefaultClasses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlCommands.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtHonours As System.Windows.Forms.TextBox
    Friend WithEvents lblHonours As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents chkPaid As System.Windows.Forms.CheckBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents lblMemberNo As System.Windows.Forms.Label
    Friend WithEvents txtMemberNo As System.Windows.Forms.TextBox
    Friend WithEvents dgvDefaultClasses As System.Windows.Forms.DataGridView
    Friend WithEvents colMedium As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblDefaultClasses As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents pnlCommands As System.Windows.Forms.Panel
    Friend WithEvents lnkAboutThisPage As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents lblAlias As System.Windows.Forms.Label
    Friend WithEvents txtAlias As System.Windows.Forms.TextBox
End Class

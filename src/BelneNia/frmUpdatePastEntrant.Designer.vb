<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmUpdatePastEntrant
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        pnlCommands = New Panel()
        cmdRemove = New Button()
        lnkAboutThisPage = New LinkLabel()
        cmdApply = New Button()
        cmdCancel = New Button()
        txtAddress = New TextBox()
        lblAddress = New Label()
        txtMemberNo = New TextBox()
        lblMemberNo = New Label()
        txtHonours = New TextBox()
        lblHonours = New Label()
        lblFirstName = New Label()
        txtFirstName = New TextBox()
        lblLastName = New Label()
        txtLastName = New TextBox()
        lblEmail = New Label()
        txtPhone = New TextBox()
        txtEmail = New TextBox()
        lblPhone = New Label()
        txtDateOfBirth = New TextBox()
        lblDateOfBirth = New Label()
        ToolTip = New ToolTip(components)
        lblPCountry = New Label()
        cboCountry = New ComboBox()
        lblLanguage = New Label()
        cboLanguage = New ComboBox()
        pnlCommands.SuspendLayout()
        SuspendLayout()
        ' 
        ' pnlCommands
        ' 
        pnlCommands.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        pnlCommands.Controls.Add(cmdRemove)
        pnlCommands.Controls.Add(lnkAboutThisPage)
        pnlCommands.Controls.Add(cmdApply)
        pnlCommands.Controls.Add(cmdCancel)
        pnlCommands.Location = New Point(4, 232)
        pnlCommands.Name = "pnlCommands"
        pnlCommands.Size = New Size(573, 43)
        pnlCommands.TabIndex = 20
        ' 
        ' cmdRemove
        ' 
        cmdRemove.Location = New Point(397, 10)
        cmdRemove.Name = "cmdRemove"
        cmdRemove.Size = New Size(75, 23)
        cmdRemove.TabIndex = 2
        cmdRemove.Text = "Remove"
        cmdRemove.UseVisualStyleBackColor = True
        ' 
        ' lnkAboutThisPage
        ' 
        lnkAboutThisPage.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        lnkAboutThisPage.AutoSize = True
        lnkAboutThisPage.Location = New Point(104, 15)
        lnkAboutThisPage.Name = "lnkAboutThisPage"
        lnkAboutThisPage.Size = New Size(81, 13)
        lnkAboutThisPage.TabIndex = 1
        lnkAboutThisPage.TabStop = True
        lnkAboutThisPage.Text = "About this page"
        ' 
        ' cmdApply
        ' 
        cmdApply.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        cmdApply.Location = New Point(488, 10)
        cmdApply.Name = "cmdApply"
        cmdApply.Size = New Size(75, 23)
        cmdApply.TabIndex = 3
        cmdApply.Text = "Apply"
        cmdApply.UseVisualStyleBackColor = True
        ' 
        ' cmdCancel
        ' 
        cmdCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        cmdCancel.DialogResult = DialogResult.Cancel
        cmdCancel.Location = New Point(10, 10)
        cmdCancel.Name = "cmdCancel"
        cmdCancel.Size = New Size(79, 23)
        cmdCancel.TabIndex = 0
        cmdCancel.Text = "Cancel"
        cmdCancel.UseVisualStyleBackColor = True
        ' 
        ' txtAddress
        ' 
        txtAddress.Location = New Point(101, 121)
        txtAddress.Multiline = True
        txtAddress.Name = "txtAddress"
        txtAddress.Size = New Size(469, 71)
        txtAddress.TabIndex = 17
        ' 
        ' lblAddress
        ' 
        lblAddress.AutoSize = True
        lblAddress.Location = New Point(11, 121)
        lblAddress.Name = "lblAddress"
        lblAddress.Size = New Size(45, 13)
        lblAddress.TabIndex = 16
        lblAddress.Text = "Address"
        ' 
        ' txtMemberNo
        ' 
        txtMemberNo.Location = New Point(268, 90)
        txtMemberNo.Name = "txtMemberNo"
        txtMemberNo.Size = New Size(124, 20)
        txtMemberNo.TabIndex = 13
        ' 
        ' lblMemberNo
        ' 
        lblMemberNo.AutoSize = True
        lblMemberNo.Location = New Point(183, 92)
        lblMemberNo.Name = "lblMemberNo"
        lblMemberNo.Size = New Size(84, 13)
        lblMemberNo.TabIndex = 12
        lblMemberNo.Text = "Membership No,"
        ' 
        ' txtHonours
        ' 
        txtHonours.Location = New Point(130, 35)
        txtHonours.Name = "txtHonours"
        txtHonours.Size = New Size(262, 20)
        txtHonours.TabIndex = 5
        ' 
        ' lblHonours
        ' 
        lblHonours.AutoSize = True
        lblHonours.Location = New Point(11, 38)
        lblHonours.Name = "lblHonours"
        lblHonours.Size = New Size(111, 13)
        lblHonours.TabIndex = 4
        lblHonours.Text = "Photographic honours"
        ' 
        ' lblFirstName
        ' 
        lblFirstName.AutoSize = True
        lblFirstName.Location = New Point(11, 9)
        lblFirstName.Name = "lblFirstName"
        lblFirstName.Size = New Size(66, 13)
        lblFirstName.TabIndex = 0
        lblFirstName.Text = "First name(s)"
        ' 
        ' txtFirstName
        ' 
        txtFirstName.Location = New Point(101, 9)
        txtFirstName.Name = "txtFirstName"
        txtFirstName.Size = New Size(163, 20)
        txtFirstName.TabIndex = 1
        ' 
        ' lblLastName
        ' 
        lblLastName.AutoSize = True
        lblLastName.Location = New Point(270, 12)
        lblLastName.Name = "lblLastName"
        lblLastName.Size = New Size(56, 13)
        lblLastName.TabIndex = 2
        lblLastName.Text = "Last name"
        ' 
        ' txtLastName
        ' 
        txtLastName.Location = New Point(332, 9)
        txtLastName.Name = "txtLastName"
        txtLastName.Size = New Size(238, 20)
        txtLastName.TabIndex = 3
        ' 
        ' lblEmail
        ' 
        lblEmail.AutoSize = True
        lblEmail.Location = New Point(11, 64)
        lblEmail.Name = "lblEmail"
        lblEmail.Size = New Size(72, 13)
        lblEmail.TabIndex = 8
        lblEmail.Text = "Email address"
        ' 
        ' txtPhone
        ' 
        txtPhone.Location = New Point(101, 89)
        txtPhone.Name = "txtPhone"
        txtPhone.Size = New Size(76, 20)
        txtPhone.TabIndex = 11
        ' 
        ' txtEmail
        ' 
        txtEmail.Location = New Point(101, 61)
        txtEmail.Name = "txtEmail"
        txtEmail.Size = New Size(469, 20)
        txtEmail.TabIndex = 9
        ' 
        ' lblPhone
        ' 
        lblPhone.AutoSize = True
        lblPhone.Location = New Point(10, 93)
        lblPhone.Name = "lblPhone"
        lblPhone.Size = New Size(76, 13)
        lblPhone.TabIndex = 10
        lblPhone.Text = "Phone number"
        ' 
        ' txtDateOfBirth
        ' 
        txtDateOfBirth.Location = New Point(470, 90)
        txtDateOfBirth.Name = "txtDateOfBirth"
        txtDateOfBirth.Size = New Size(100, 20)
        txtDateOfBirth.TabIndex = 15
        ' 
        ' lblDateOfBirth
        ' 
        lblDateOfBirth.AutoSize = True
        lblDateOfBirth.Location = New Point(398, 93)
        lblDateOfBirth.Name = "lblDateOfBirth"
        lblDateOfBirth.Size = New Size(66, 13)
        lblDateOfBirth.TabIndex = 14
        lblDateOfBirth.Text = "Date of Birth"
        ' 
        ' lblPCountry
        ' 
        lblPCountry.AutoSize = True
        lblPCountry.Location = New Point(10, 206)
        lblPCountry.Name = "lblPCountry"
        lblPCountry.Size = New Size(43, 13)
        lblPCountry.TabIndex = 18
        lblPCountry.Text = "Country"
        ' 
        ' cboCountry
        ' 
        cboCountry.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cboCountry.AutoCompleteSource = AutoCompleteSource.ListItems
        cboCountry.DropDownStyle = ComboBoxStyle.DropDownList
        cboCountry.FormattingEnabled = True
        cboCountry.Location = New Point(101, 203)
        cboCountry.Name = "cboCountry"
        cboCountry.Size = New Size(240, 21)
        cboCountry.TabIndex = 19
        ' 
        ' lblLanguage
        ' 
        lblLanguage.AutoSize = True
        lblLanguage.Location = New Point(401, 38)
        lblLanguage.Name = "lblLanguage"
        lblLanguage.Size = New Size(55, 13)
        lblLanguage.TabIndex = 6
        lblLanguage.Text = "Language"
        ' 
        ' cboLanguage
        ' 
        cboLanguage.FormattingEnabled = True
        cboLanguage.Items.AddRange(New Object() {"English", "French", "German", "Turkish"})
        cboLanguage.Location = New Point(462, 34)
        cboLanguage.Name = "cboLanguage"
        cboLanguage.Size = New Size(108, 21)
        cboLanguage.TabIndex = 7
        cboLanguage.Text = "English"
        ' 
        ' frmUpdatePastEntrant
        ' 
        AutoScaleMode = AutoScaleMode.Inherit
        CancelButton = cmdCancel
        ClientSize = New Size(580, 275)
        Controls.Add(cboLanguage)
        Controls.Add(lblLanguage)
        Controls.Add(lblPCountry)
        Controls.Add(cboCountry)
        Controls.Add(lblDateOfBirth)
        Controls.Add(txtDateOfBirth)
        Controls.Add(txtAddress)
        Controls.Add(lblAddress)
        Controls.Add(txtMemberNo)
        Controls.Add(lblMemberNo)
        Controls.Add(txtHonours)
        Controls.Add(lblHonours)
        Controls.Add(lblFirstName)
        Controls.Add(txtFirstName)
        Controls.Add(lblLastName)
        Controls.Add(txtLastName)
        Controls.Add(lblEmail)
        Controls.Add(txtPhone)
        Controls.Add(txtEmail)
        Controls.Add(lblPhone)
        Controls.Add(pnlCommands)
        FormBorderStyle = FormBorderStyle.None
        Name = "frmUpdatePastEntrant"
        Text = "frmUpdatePastEntrant"
        pnlCommands.ResumeLayout(False)
        pnlCommands.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents pnlCommands As Panel
    Friend WithEvents lnkAboutThisPage As LinkLabel
    Friend WithEvents cmdApply As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents cmdRemove As Button
    Friend WithEvents txtAddress As TextBox
    Friend WithEvents lblAddress As Label
    Friend WithEvents txtMemberNo As TextBox
    Friend WithEvents lblMemberNo As Label
    Friend WithEvents txtHonours As TextBox
    Friend WithEvents lblHonours As Label
    Friend WithEvents lblFirstName As Label
    Friend WithEvents txtFirstName As TextBox
    Friend WithEvents lblLastName As Label
    Friend WithEvents txtLastName As TextBox
    Friend WithEvents lblEmail As Label
    Friend WithEvents txtPhone As TextBox
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents lblPhone As Label
    Friend WithEvents txtDateOfBirth As TextBox
    Friend WithEvents lblDateOfBirth As Label
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents lblPCountry As Label
    Friend WithEvents cboCountry As ComboBox
    Friend WithEvents lblLanguage As Label
    Friend WithEvents cboLanguage As ComboBox
End Class

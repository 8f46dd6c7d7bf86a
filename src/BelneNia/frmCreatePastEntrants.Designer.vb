<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreatePastEntrants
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
        Me.cboFirstName = New System.Windows.Forms.ComboBox()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.cboLastName = New System.Windows.Forms.ComboBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.cboEmail = New System.Windows.Forms.ComboBox()
        Me.lblAdd1 = New System.Windows.Forms.Label()
        Me.cboAdd1 = New System.Windows.Forms.ComboBox()
        Me.lblAdd2 = New System.Windows.Forms.Label()
        Me.cboAdd2 = New System.Windows.Forms.ComboBox()
        Me.lblAdd3 = New System.Windows.Forms.Label()
        Me.cboAdd3 = New System.Windows.Forms.ComboBox()
        Me.lblAdd4 = New System.Windows.Forms.Label()
        Me.cboAdd4 = New System.Windows.Forms.ComboBox()
        Me.lblAdd5 = New System.Windows.Forms.Label()
        Me.cboAdd5 = New System.Windows.Forms.ComboBox()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.cboPhone = New System.Windows.Forms.ComboBox()
        Me.lblLocalMember = New System.Windows.Forms.Label()
        Me.cboLocal = New System.Windows.Forms.ComboBox()
        Me.grpElements = New System.Windows.Forms.GroupBox()
        Me.lblLanguage = New System.Windows.Forms.Label()
        Me.cboLanguage = New System.Windows.Forms.ComboBox()
        Me.lblFullName = New System.Windows.Forms.Label()
        Me.cboFullName = New System.Windows.Forms.ComboBox()
        Me.lblHons = New System.Windows.Forms.Label()
        Me.cboHons = New System.Windows.Forms.ComboBox()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.lblSource = New System.Windows.Forms.Label()
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.pnlControl = New System.Windows.Forms.Panel()
        Me.pgrBar = New System.Windows.Forms.ProgressBar()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlFile = New System.Windows.Forms.Panel()
        Me.chkHeader = New System.Windows.Forms.CheckBox()
        Me.grpElements.SuspendLayout
        Me.pnlControl.SuspendLayout
        Me.pnlFile.SuspendLayout
        Me.SuspendLayout
        '
        'cboFirstName
        '
        Me.cboFirstName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFirstName.FormattingEnabled = true
        Me.cboFirstName.Location = New System.Drawing.Point(171, 35)
        Me.cboFirstName.Name = "cboFirstName"
        Me.cboFirstName.Size = New System.Drawing.Size(45, 21)
        Me.cboFirstName.TabIndex = 1
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = true
        Me.lblFirstName.Location = New System.Drawing.Point(79, 38)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(55, 13)
        Me.lblFirstName.TabIndex = 0
        Me.lblFirstName.Text = "First name"
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = true
        Me.lblLastName.Location = New System.Drawing.Point(79, 73)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(56, 13)
        Me.lblLastName.TabIndex = 2
        Me.lblLastName.Text = "Last name"
        '
        'cboLastName
        '
        Me.cboLastName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLastName.FormattingEnabled = true
        Me.cboLastName.Location = New System.Drawing.Point(171, 70)
        Me.cboLastName.Name = "cboLastName"
        Me.cboLastName.Size = New System.Drawing.Size(45, 21)
        Me.cboLastName.TabIndex = 3
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = true
        Me.lblEmail.Location = New System.Drawing.Point(79, 172)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(72, 13)
        Me.lblEmail.TabIndex = 8
        Me.lblEmail.Text = "Email address"
        '
        'cboEmail
        '
        Me.cboEmail.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmail.FormattingEnabled = true
        Me.cboEmail.Location = New System.Drawing.Point(171, 169)
        Me.cboEmail.Name = "cboEmail"
        Me.cboEmail.Size = New System.Drawing.Size(45, 21)
        Me.cboEmail.TabIndex = 9
        '
        'lblAdd1
        '
        Me.lblAdd1.AutoSize = true
        Me.lblAdd1.Location = New System.Drawing.Point(79, 207)
        Me.lblAdd1.Name = "lblAdd1"
        Me.lblAdd1.Size = New System.Drawing.Size(73, 13)
        Me.lblAdd1.TabIndex = 10
        Me.lblAdd1.Text = "Address line 1"
        '
        'cboAdd1
        '
        Me.cboAdd1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdd1.FormattingEnabled = true
        Me.cboAdd1.Location = New System.Drawing.Point(171, 204)
        Me.cboAdd1.Name = "cboAdd1"
        Me.cboAdd1.Size = New System.Drawing.Size(45, 21)
        Me.cboAdd1.TabIndex = 11
        '
        'lblAdd2
        '
        Me.lblAdd2.AutoSize = true
        Me.lblAdd2.Location = New System.Drawing.Point(79, 242)
        Me.lblAdd2.Name = "lblAdd2"
        Me.lblAdd2.Size = New System.Drawing.Size(73, 13)
        Me.lblAdd2.TabIndex = 12
        Me.lblAdd2.Text = "Address line 2"
        '
        'cboAdd2
        '
        Me.cboAdd2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdd2.FormattingEnabled = true
        Me.cboAdd2.Location = New System.Drawing.Point(171, 239)
        Me.cboAdd2.Name = "cboAdd2"
        Me.cboAdd2.Size = New System.Drawing.Size(45, 21)
        Me.cboAdd2.TabIndex = 13
        '
        'lblAdd3
        '
        Me.lblAdd3.AutoSize = true
        Me.lblAdd3.Location = New System.Drawing.Point(79, 277)
        Me.lblAdd3.Name = "lblAdd3"
        Me.lblAdd3.Size = New System.Drawing.Size(73, 13)
        Me.lblAdd3.TabIndex = 14
        Me.lblAdd3.Text = "Address line 3"
        '
        'cboAdd3
        '
        Me.cboAdd3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdd3.FormattingEnabled = true
        Me.cboAdd3.Location = New System.Drawing.Point(171, 274)
        Me.cboAdd3.Name = "cboAdd3"
        Me.cboAdd3.Size = New System.Drawing.Size(45, 21)
        Me.cboAdd3.TabIndex = 15
        '
        'lblAdd4
        '
        Me.lblAdd4.AutoSize = true
        Me.lblAdd4.Location = New System.Drawing.Point(79, 312)
        Me.lblAdd4.Name = "lblAdd4"
        Me.lblAdd4.Size = New System.Drawing.Size(73, 13)
        Me.lblAdd4.TabIndex = 16
        Me.lblAdd4.Text = "Address line 4"
        '
        'cboAdd4
        '
        Me.cboAdd4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdd4.FormattingEnabled = true
        Me.cboAdd4.Location = New System.Drawing.Point(171, 309)
        Me.cboAdd4.Name = "cboAdd4"
        Me.cboAdd4.Size = New System.Drawing.Size(45, 21)
        Me.cboAdd4.TabIndex = 17
        '
        'lblAdd5
        '
        Me.lblAdd5.AutoSize = true
        Me.lblAdd5.Location = New System.Drawing.Point(79, 347)
        Me.lblAdd5.Name = "lblAdd5"
        Me.lblAdd5.Size = New System.Drawing.Size(73, 13)
        Me.lblAdd5.TabIndex = 18
        Me.lblAdd5.Text = "Address line 5"
        '
        'cboAdd5
        '
        Me.cboAdd5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdd5.FormattingEnabled = true
        Me.cboAdd5.Location = New System.Drawing.Point(171, 344)
        Me.cboAdd5.Name = "cboAdd5"
        Me.cboAdd5.Size = New System.Drawing.Size(45, 21)
        Me.cboAdd5.TabIndex = 19
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = true
        Me.lblCountry.Location = New System.Drawing.Point(79, 382)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(43, 13)
        Me.lblCountry.TabIndex = 20
        Me.lblCountry.Text = "Country"
        '
        'cboCountry
        '
        Me.cboCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCountry.FormattingEnabled = true
        Me.cboCountry.Location = New System.Drawing.Point(171, 379)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(45, 21)
        Me.cboCountry.TabIndex = 21
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = true
        Me.lblPhone.Location = New System.Drawing.Point(79, 417)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(38, 13)
        Me.lblPhone.TabIndex = 22
        Me.lblPhone.Text = "Phone"
        '
        'cboPhone
        '
        Me.cboPhone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPhone.FormattingEnabled = true
        Me.cboPhone.Location = New System.Drawing.Point(171, 414)
        Me.cboPhone.Name = "cboPhone"
        Me.cboPhone.Size = New System.Drawing.Size(45, 21)
        Me.cboPhone.TabIndex = 23
        '
        'lblLocalMember
        '
        Me.lblLocalMember.AutoSize = true
        Me.lblLocalMember.Location = New System.Drawing.Point(79, 452)
        Me.lblLocalMember.Name = "lblLocalMember"
        Me.lblLocalMember.Size = New System.Drawing.Size(73, 13)
        Me.lblLocalMember.TabIndex = 24
        Me.lblLocalMember.Text = "Local member"
        '
        'cboLocal
        '
        Me.cboLocal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocal.FormattingEnabled = true
        Me.cboLocal.Location = New System.Drawing.Point(171, 449)
        Me.cboLocal.Name = "cboLocal"
        Me.cboLocal.Size = New System.Drawing.Size(45, 21)
        Me.cboLocal.TabIndex = 25
        '
        'grpElements
        '
        Me.grpElements.Controls.Add(Me.lblLanguage)
        Me.grpElements.Controls.Add(Me.cboLanguage)
        Me.grpElements.Controls.Add(Me.lblFullName)
        Me.grpElements.Controls.Add(Me.cboFullName)
        Me.grpElements.Controls.Add(Me.lblHons)
        Me.grpElements.Controls.Add(Me.cboHons)
        Me.grpElements.Controls.Add(Me.lblLocalMember)
        Me.grpElements.Controls.Add(Me.cboLocal)
        Me.grpElements.Controls.Add(Me.lblPhone)
        Me.grpElements.Controls.Add(Me.cboPhone)
        Me.grpElements.Controls.Add(Me.lblCountry)
        Me.grpElements.Controls.Add(Me.cboCountry)
        Me.grpElements.Controls.Add(Me.lblAdd5)
        Me.grpElements.Controls.Add(Me.cboAdd5)
        Me.grpElements.Controls.Add(Me.lblAdd4)
        Me.grpElements.Controls.Add(Me.cboAdd4)
        Me.grpElements.Controls.Add(Me.lblAdd3)
        Me.grpElements.Controls.Add(Me.cboAdd3)
        Me.grpElements.Controls.Add(Me.lblAdd2)
        Me.grpElements.Controls.Add(Me.cboAdd2)
        Me.grpElements.Controls.Add(Me.lblAdd1)
        Me.grpElements.Controls.Add(Me.cboAdd1)
        Me.grpElements.Controls.Add(Me.lblEmail)
        Me.grpElements.Controls.Add(Me.cboEmail)
        Me.grpElements.Controls.Add(Me.lblLastName)
        Me.grpElements.Controls.Add(Me.cboLastName)
        Me.grpElements.Controls.Add(Me.lblFirstName)
        Me.grpElements.Controls.Add(Me.cboFirstName)
        Me.grpElements.Location = New System.Drawing.Point(119, 72)
        Me.grpElements.Name = "grpElements"
        Me.grpElements.Size = New System.Drawing.Size(293, 510)
        Me.grpElements.TabIndex = 1
        Me.grpElements.TabStop = false
        Me.grpElements.Text = "X elements detected"
        '
        'lblLanguage
        '
        Me.lblLanguage.AutoSize = true
        Me.lblLanguage.Location = New System.Drawing.Point(79, 491)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(82, 13)
        Me.lblLanguage.TabIndex = 26
        Me.lblLanguage.Text = "Language code"
        '
        'cboLanguage
        '
        Me.cboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLanguage.FormattingEnabled = true
        Me.cboLanguage.Location = New System.Drawing.Point(171, 488)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Size = New System.Drawing.Size(45, 21)
        Me.cboLanguage.TabIndex = 27
        '
        'lblFullName
        '
        Me.lblFullName.AutoSize = true
        Me.lblFullName.Location = New System.Drawing.Point(79, 106)
        Me.lblFullName.Name = "lblFullName"
        Me.lblFullName.Size = New System.Drawing.Size(52, 13)
        Me.lblFullName.TabIndex = 4
        Me.lblFullName.Text = "Full name"
        '
        'cboFullName
        '
        Me.cboFullName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFullName.FormattingEnabled = true
        Me.cboFullName.Location = New System.Drawing.Point(171, 103)
        Me.cboFullName.Name = "cboFullName"
        Me.cboFullName.Size = New System.Drawing.Size(45, 21)
        Me.cboFullName.TabIndex = 5
        '
        'lblHons
        '
        Me.lblHons.AutoSize = true
        Me.lblHons.Location = New System.Drawing.Point(79, 138)
        Me.lblHons.Name = "lblHons"
        Me.lblHons.Size = New System.Drawing.Size(47, 13)
        Me.lblHons.TabIndex = 6
        Me.lblHons.Text = "Honours"
        '
        'cboHons
        '
        Me.cboHons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHons.FormattingEnabled = true
        Me.cboHons.Location = New System.Drawing.Point(171, 135)
        Me.cboHons.Name = "cboHons"
        Me.cboHons.Size = New System.Drawing.Size(45, 21)
        Me.cboHons.TabIndex = 7
        '
        'txtFilePath
        '
        Me.txtFilePath.Location = New System.Drawing.Point(58, 12)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(382, 20)
        Me.txtFilePath.TabIndex = 1
        '
        'lblSource
        '
        Me.lblSource.AutoSize = true
        Me.lblSource.Location = New System.Drawing.Point(11, 15)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(41, 13)
        Me.lblSource.TabIndex = 0
        Me.lblSource.Text = "Source"
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(446, 9)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowse.TabIndex = 2
        Me.cmdBrowse.Text = "Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = true
        '
        'pnlControl
        '
        Me.pnlControl.Controls.Add(Me.pgrBar)
        Me.pnlControl.Controls.Add(Me.cmdCancel)
        Me.pnlControl.Controls.Add(Me.cmdApply)
        Me.pnlControl.Location = New System.Drawing.Point(1, 579)
        Me.pnlControl.Name = "pnlControl"
        Me.pnlControl.Size = New System.Drawing.Size(534, 41)
        Me.pnlControl.TabIndex = 2
        '
        'pgrBar
        '
        Me.pgrBar.Location = New System.Drawing.Point(118, 9)
        Me.pgrBar.Name = "pgrBar"
        Me.pgrBar.Size = New System.Drawing.Size(306, 18)
        Me.pgrBar.TabIndex = 2
        Me.pgrBar.Visible = false
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(13, 7)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = true
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(448, 7)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 1
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = true
        '
        'pnlFile
        '
        Me.pnlFile.Controls.Add(Me.chkHeader)
        Me.pnlFile.Controls.Add(Me.cmdBrowse)
        Me.pnlFile.Controls.Add(Me.lblSource)
        Me.pnlFile.Controls.Add(Me.txtFilePath)
        Me.pnlFile.Location = New System.Drawing.Point(1, 9)
        Me.pnlFile.Name = "pnlFile"
        Me.pnlFile.Size = New System.Drawing.Size(531, 57)
        Me.pnlFile.TabIndex = 0
        '
        'chkHeader
        '
        Me.chkHeader.AutoSize = true
        Me.chkHeader.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHeader.Location = New System.Drawing.Point(58, 39)
        Me.chkHeader.Name = "chkHeader"
        Me.chkHeader.Size = New System.Drawing.Size(100, 17)
        Me.chkHeader.TabIndex = 3
        Me.chkHeader.Text = "Has header line"
        Me.chkHeader.UseVisualStyleBackColor = true
        '
        'frmCreatePastEntrants
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(534, 668)
        Me.Controls.Add(Me.pnlControl)
        Me.Controls.Add(Me.grpElements)
        Me.Controls.Add(Me.pnlFile)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmCreatePastEntrants"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create the Past Entrants list"
        Me.grpElements.ResumeLayout(false)
        Me.grpElements.PerformLayout
        Me.pnlControl.ResumeLayout(false)
        Me.pnlFile.ResumeLayout(false)
        Me.pnlFile.PerformLayout
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents cboFirstName As ComboBox
    Friend WithEvents lblFirstName As Label
    Friend WithEvents lblLastName As Label
    Friend WithEvents cboLastName As ComboBox
    Friend WithEvents lblEmail As Label
    Friend WithEvents cboEmail As ComboBox
    Friend WithEvents lblAdd1 As Label
    Friend WithEvents cboAdd1 As ComboBox
    Friend WithEvents lblAdd2 As Label
    Friend WithEvents cboAdd2 As ComboBox
    Friend WithEvents lblAdd3 As Label
    Friend WithEvents cboAdd3 As ComboBox
    Friend WithEvents lblAdd4 As Label
    Friend WithEvents cboAdd4 As ComboBox
    Friend WithEvents lblAdd5 As Label
    Friend WithEvents cboAdd5 As ComboBox
    Friend WithEvents lblCountry As Label
    Friend WithEvents cboCountry As ComboBox
    Friend WithEvents lblPhone As Label
    Friend WithEvents cboPhone As ComboBox
    Friend WithEvents lblLocalMember As Label
    Friend WithEvents cboLocal As ComboBox
    Friend WithEvents grpElements As GroupBox
    Friend WithEvents txtFilePath As TextBox
    Friend WithEvents lblSource As Label
    Friend WithEvents cmdBrowse As Button
    Friend WithEvents pnlControl As Panel
    Friend WithEvents cmdCancel As Button
    Friend WithEvents cmdApply As Button
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents pnlFile As Panel
    Friend WithEvents lblHons As Label
    Friend WithEvents cboHons As ComboBox
    Friend WithEvents lblFullName As Label
    Friend WithEvents cboFullName As ComboBox
    Friend WithEvents chkHeader As CheckBox
    Friend WithEvents pgrBar As ProgressBar
    Friend WithEvents lblLanguage As Label
    Friend WithEvents cboLanguage As ComboBox
End Class

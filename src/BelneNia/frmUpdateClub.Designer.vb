<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateClub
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
        Me.lblClubName = New System.Windows.Forms.Label()
        Me.txtClubName = New System.Windows.Forms.TextBox()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.lblCode = New System.Windows.Forms.Label()
        Me.txtClubCode = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRepFirstName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtRepEmail = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRepLastName = New System.Windows.Forms.TextBox()
        Me.pnlCommands.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblClubName
        '
        Me.lblClubName.AutoSize = True
        Me.lblClubName.Location = New System.Drawing.Point(16, 19)
        Me.lblClubName.Name = "lblClubName"
        Me.lblClubName.Size = New System.Drawing.Size(57, 13)
        Me.lblClubName.TabIndex = 0
        Me.lblClubName.Text = "Club name"
        '
        'txtClubName
        '
        Me.txtClubName.Location = New System.Drawing.Point(102, 16)
        Me.txtClubName.Name = "txtClubName"
        Me.txtClubName.Size = New System.Drawing.Size(537, 20)
        Me.txtClubName.TabIndex = 1
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Location = New System.Drawing.Point(16, 52)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(43, 13)
        Me.lblCountry.TabIndex = 2
        Me.lblCountry.Text = "Country"
        '
        'cboCountry
        '
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(102, 49)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(280, 21)
        Me.cboCountry.TabIndex = 3
        '
        'lblCode
        '
        Me.lblCode.AutoSize = True
        Me.lblCode.Location = New System.Drawing.Point(434, 52)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(55, 13)
        Me.lblCode.TabIndex = 4
        Me.lblCode.Text = "Club code"
        '
        'txtClubCode
        '
        Me.txtClubCode.Location = New System.Drawing.Point(507, 49)
        Me.txtClubCode.Name = "txtClubCode"
        Me.txtClubCode.Size = New System.Drawing.Size(132, 20)
        Me.txtClubCode.TabIndex = 5
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.lnkAboutThisPage)
        Me.pnlCommands.Controls.Add(Me.cmdApply)
        Me.pnlCommands.Controls.Add(Me.cmdCancel)
        Me.pnlCommands.Location = New System.Drawing.Point(-1, 140)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(650, 43)
        Me.pnlCommands.TabIndex = 12
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(104, 15)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 2
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(565, 10)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 1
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Representative first name"
        '
        'txtRepFirstName
        '
        Me.txtRepFirstName.Location = New System.Drawing.Point(142, 83)
        Me.txtRepFirstName.Name = "txtRepFirstName"
        Me.txtRepFirstName.Size = New System.Drawing.Size(179, 20)
        Me.txtRepFirstName.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(99, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Email"
        '
        'txtRepEmail
        '
        Me.txtRepEmail.Location = New System.Drawing.Point(141, 117)
        Me.txtRepEmail.Name = "txtRepEmail"
        Me.txtRepEmail.Size = New System.Drawing.Size(241, 20)
        Me.txtRepEmail.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(327, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Family name"
        '
        'txtRepLastName
        '
        Me.txtRepLastName.Location = New System.Drawing.Point(398, 83)
        Me.txtRepLastName.Name = "txtRepLastName"
        Me.txtRepLastName.Size = New System.Drawing.Size(241, 20)
        Me.txtRepLastName.TabIndex = 9
        '
        'frmUpdateClub
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(650, 184)
        Me.Controls.Add(Me.txtRepLastName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtRepEmail)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtRepFirstName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.txtClubCode)
        Me.Controls.Add(Me.lblCode)
        Me.Controls.Add(Me.cboCountry)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.txtClubName)
        Me.Controls.Add(Me.lblClubName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUpdateClub"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmUpdateClub"
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlCommands.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblClubName As System.Windows.Forms.Label
    Friend WithEvents txtClubName As System.Windows.Forms.TextBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents txtClubCode As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents pnlCommands As System.Windows.Forms.Panel
    Friend WithEvents lnkAboutThisPage As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRepFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtRepEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRepLastName As System.Windows.Forms.TextBox
End Class

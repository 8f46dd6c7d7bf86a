<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmUpdateFTPsettings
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
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.grpResults = New System.Windows.Forms.GroupBox()
        Me.txtClubPassword = New System.Windows.Forms.TextBox()
        Me.lblClubPassword = New System.Windows.Forms.Label()
        Me.txtClubUID = New System.Windows.Forms.TextBox()
        Me.lblClubUID = New System.Windows.Forms.Label()
        Me.txtClubFTPaddress = New System.Windows.Forms.TextBox()
        Me.lblClubFTPaddress = New System.Windows.Forms.Label()
        Me.cmdTest = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.grpResults.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(14, 111)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(532, 111)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 4
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'grpResults
        '
        Me.grpResults.Controls.Add(Me.txtClubPassword)
        Me.grpResults.Controls.Add(Me.lblClubPassword)
        Me.grpResults.Controls.Add(Me.txtClubUID)
        Me.grpResults.Controls.Add(Me.lblClubUID)
        Me.grpResults.Controls.Add(Me.txtClubFTPaddress)
        Me.grpResults.Controls.Add(Me.lblClubFTPaddress)
        Me.grpResults.Location = New System.Drawing.Point(7, 12)
        Me.grpResults.Name = "grpResults"
        Me.grpResults.Size = New System.Drawing.Size(599, 90)
        Me.grpResults.TabIndex = 1
        Me.grpResults.TabStop = False
        Me.grpResults.Text = "For results etc"
        '
        'txtClubPassword
        '
        Me.txtClubPassword.Location = New System.Drawing.Point(452, 54)
        Me.txtClubPassword.Name = "txtClubPassword"
        Me.txtClubPassword.Size = New System.Drawing.Size(139, 20)
        Me.txtClubPassword.TabIndex = 7
        '
        'lblClubPassword
        '
        Me.lblClubPassword.AutoSize = True
        Me.lblClubPassword.Location = New System.Drawing.Point(393, 57)
        Me.lblClubPassword.Name = "lblClubPassword"
        Me.lblClubPassword.Size = New System.Drawing.Size(53, 13)
        Me.lblClubPassword.TabIndex = 6
        Me.lblClubPassword.Text = "Password"
        '
        'txtClubUID
        '
        Me.txtClubUID.Location = New System.Drawing.Point(88, 54)
        Me.txtClubUID.Name = "txtClubUID"
        Me.txtClubUID.Size = New System.Drawing.Size(299, 20)
        Me.txtClubUID.TabIndex = 5
        '
        'lblClubUID
        '
        Me.lblClubUID.AutoSize = True
        Me.lblClubUID.Location = New System.Drawing.Point(4, 57)
        Me.lblClubUID.Name = "lblClubUID"
        Me.lblClubUID.Size = New System.Drawing.Size(58, 13)
        Me.lblClubUID.TabIndex = 4
        Me.lblClubUID.Text = "User name"
        '
        'txtClubFTPaddress
        '
        Me.txtClubFTPaddress.Location = New System.Drawing.Point(88, 21)
        Me.txtClubFTPaddress.Name = "txtClubFTPaddress"
        Me.txtClubFTPaddress.Size = New System.Drawing.Size(505, 20)
        Me.txtClubFTPaddress.TabIndex = 1
        '
        'lblClubFTPaddress
        '
        Me.lblClubFTPaddress.AutoSize = True
        Me.lblClubFTPaddress.Location = New System.Drawing.Point(4, 23)
        Me.lblClubFTPaddress.Name = "lblClubFTPaddress"
        Me.lblClubFTPaddress.Size = New System.Drawing.Size(67, 13)
        Me.lblClubFTPaddress.TabIndex = 0
        Me.lblClubFTPaddress.Text = "FTP address"
        '
        'cmdTest
        '
        Me.cmdTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTest.Location = New System.Drawing.Point(431, 111)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(75, 23)
        Me.cmdTest.TabIndex = 3
        Me.cmdTest.Text = "Test"
        Me.cmdTest.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(193, 113)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(232, 18)
        Me.lblStatus.TabIndex = 5
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(106, 116)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 12
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'frmUpdateFTPsettings
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(618, 146)
        Me.Controls.Add(Me.lnkAboutThisPage)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cmdTest)
        Me.Controls.Add(Me.grpResults)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdApply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateFTPsettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmUpdateFTP"
        Me.grpResults.ResumeLayout(False)
        Me.grpResults.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cmdCancel As Button
    Friend WithEvents cmdApply As Button
    Friend WithEvents grpResults As GroupBox
    Friend WithEvents txtClubPassword As TextBox
    Friend WithEvents lblClubPassword As Label
    Friend WithEvents txtClubUID As TextBox
    Friend WithEvents lblClubUID As Label
    Friend WithEvents txtClubFTPaddress As TextBox
    Friend WithEvents lblClubFTPaddress As Label
    Friend WithEvents cmdTest As Button
    Friend WithEvents lblStatus As Label
    Friend WithEvents lnkAboutThisPage As LinkLabel
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBelneNiaOptions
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
        Me.tabBelneNia = New System.Windows.Forms.TabControl()
        Me.tpBelneNia = New System.Windows.Forms.TabPage()
        Me.grpMemberManagement = New System.Windows.Forms.GroupBox()
        Me.lblDownloadNow = New System.Windows.Forms.Label()
        Me.cmdNow = New System.Windows.Forms.Button()
        Me.chkWebMMAuto = New System.Windows.Forms.CheckBox()
        Me.cmdTest = New System.Windows.Forms.Button()
        Me.txtMemberWebService = New System.Windows.Forms.TextBox()
        Me.lblWebService = New System.Windows.Forms.Label()
        Me.chkUseWebMM = New System.Windows.Forms.CheckBox()
        Me.tabBelneNia.SuspendLayout()
        Me.tpBelneNia.SuspendLayout()
        Me.grpMemberManagement.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabBelneNia
        '
        Me.tabBelneNia.Controls.Add(Me.tpBelneNia)
        Me.tabBelneNia.Location = New System.Drawing.Point(0, 0)
        Me.tabBelneNia.Name = "tabBelneNia"
        Me.tabBelneNia.SelectedIndex = 0
        Me.tabBelneNia.Size = New System.Drawing.Size(699, 298)
        Me.tabBelneNia.TabIndex = 0
        '
        'tpBelneNia
        '
        Me.tpBelneNia.Controls.Add(Me.grpMemberManagement)
        Me.tpBelneNia.Controls.Add(Me.chkUseWebMM)
        Me.tpBelneNia.Location = New System.Drawing.Point(4, 22)
        Me.tpBelneNia.Name = "tpBelneNia"
        Me.tpBelneNia.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBelneNia.Size = New System.Drawing.Size(691, 272)
        Me.tpBelneNia.TabIndex = 1
        Me.tpBelneNia.Text = "Web-based member management"
        Me.tpBelneNia.UseVisualStyleBackColor = True
        '
        'grpMemberManagement
        '
        Me.grpMemberManagement.Controls.Add(Me.lblDownloadNow)
        Me.grpMemberManagement.Controls.Add(Me.cmdNow)
        Me.grpMemberManagement.Controls.Add(Me.chkWebMMAuto)
        Me.grpMemberManagement.Controls.Add(Me.cmdTest)
        Me.grpMemberManagement.Controls.Add(Me.txtMemberWebService)
        Me.grpMemberManagement.Controls.Add(Me.lblWebService)
        Me.grpMemberManagement.Enabled = False
        Me.grpMemberManagement.Location = New System.Drawing.Point(24, 75)
        Me.grpMemberManagement.Name = "grpMemberManagement"
        Me.grpMemberManagement.Size = New System.Drawing.Size(632, 116)
        Me.grpMemberManagement.TabIndex = 23
        Me.grpMemberManagement.TabStop = False
        Me.grpMemberManagement.Text = "Member management"
        '
        'lblDownloadNow
        '
        Me.lblDownloadNow.AutoSize = True
        Me.lblDownloadNow.Location = New System.Drawing.Point(284, 79)
        Me.lblDownloadNow.Name = "lblDownloadNow"
        Me.lblDownloadNow.Size = New System.Drawing.Size(81, 13)
        Me.lblDownloadNow.TabIndex = 23
        Me.lblDownloadNow.Text = "Download  now"
        '
        'cmdNow
        '
        Me.cmdNow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNow.Location = New System.Drawing.Point(380, 74)
        Me.cmdNow.Name = "cmdNow"
        Me.cmdNow.Size = New System.Drawing.Size(23, 23)
        Me.cmdNow.TabIndex = 22
        Me.cmdNow.UseVisualStyleBackColor = True
        '
        'chkWebMMAuto
        '
        Me.chkWebMMAuto.AutoSize = True
        Me.chkWebMMAuto.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWebMMAuto.Location = New System.Drawing.Point(14, 78)
        Me.chkWebMMAuto.Name = "chkWebMMAuto"
        Me.chkWebMMAuto.Size = New System.Drawing.Size(177, 17)
        Me.chkWebMMAuto.TabIndex = 20
        Me.chkWebMMAuto.Text = "Download automatically if online"
        Me.chkWebMMAuto.UseVisualStyleBackColor = True
        '
        'cmdTest
        '
        Me.cmdTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTest.Location = New System.Drawing.Point(533, 74)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(75, 23)
        Me.cmdTest.TabIndex = 21
        Me.cmdTest.Text = "Test"
        Me.cmdTest.UseVisualStyleBackColor = True
        '
        'txtMemberWebService
        '
        Me.txtMemberWebService.Location = New System.Drawing.Point(96, 34)
        Me.txtMemberWebService.Name = "txtMemberWebService"
        Me.txtMemberWebService.Size = New System.Drawing.Size(512, 20)
        Me.txtMemberWebService.TabIndex = 19
        '
        'lblWebService
        '
        Me.lblWebService.AutoSize = True
        Me.lblWebService.Location = New System.Drawing.Point(12, 36)
        Me.lblWebService.Name = "lblWebService"
        Me.lblWebService.Size = New System.Drawing.Size(67, 13)
        Me.lblWebService.TabIndex = 18
        Me.lblWebService.Text = "Web service"
        '
        'chkUseWebMM
        '
        Me.chkUseWebMM.AutoSize = True
        Me.chkUseWebMM.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUseWebMM.Location = New System.Drawing.Point(24, 40)
        Me.chkUseWebMM.Name = "chkUseWebMM"
        Me.chkUseWebMM.Size = New System.Drawing.Size(204, 17)
        Me.chkUseWebMM.TabIndex = 16
        Me.chkUseWebMM.Text = "Use web-based member management"
        Me.chkUseWebMM.UseVisualStyleBackColor = True
        '
        'frmBelneNiaOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(699, 298)
        Me.Controls.Add(Me.tabBelneNia)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmBelneNiaOptions"
        Me.Text = "frmBelneNiaOptions"
        Me.tabBelneNia.ResumeLayout(False)
        Me.tpBelneNia.ResumeLayout(False)
        Me.tpBelneNia.PerformLayout()
        Me.grpMemberManagement.ResumeLayout(False)
        Me.grpMemberManagement.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabBelneNia As TabControl
    Friend WithEvents tpBelneNia As TabPage
    Friend WithEvents chkUseWebMM As CheckBox
    Friend WithEvents grpMemberManagement As GroupBox
    Friend WithEvents cmdNow As Button
    Friend WithEvents chkWebMMAuto As CheckBox
    Friend WithEvents cmdTest As Button
    Friend WithEvents txtMemberWebService As TextBox
    Friend WithEvents lblWebService As Label
    Friend WithEvents lblDownloadNow As Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateOptions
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
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.chkSuppressMailto = New System.Windows.Forms.CheckBox()
        Me.chkDebug = New System.Windows.Forms.CheckBox()
        Me.cmdCheckVersion = New System.Windows.Forms.Button()
        Me.chkCheckForUpdates = New System.Windows.Forms.CheckBox()
        Me.lblFont = New System.Windows.Forms.Label()
        Me.lblFontSample = New System.Windows.Forms.Label()
        Me.cmdFont = New System.Windows.Forms.Button()
        Me.cmdUpdateEmail = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblEmail_settings = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.CausesValidation = False
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(17, 139)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(81, 23)
        Me.cmdCancel.TabIndex = 14
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(472, 139)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 15
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'chkSuppressMailto
        '
        Me.chkSuppressMailto.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSuppressMailto.Location = New System.Drawing.Point(436, 20)
        Me.chkSuppressMailto.Name = "chkSuppressMailto"
        Me.chkSuppressMailto.Size = New System.Drawing.Size(111, 25)
        Me.chkSuppressMailto.TabIndex = 23
        Me.chkSuppressMailto.Text = "Suppress mailto"
        Me.chkSuppressMailto.UseVisualStyleBackColor = True
        '
        'chkDebug
        '
        Me.chkDebug.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDebug.Location = New System.Drawing.Point(335, 21)
        Me.chkDebug.Name = "chkDebug"
        Me.chkDebug.Size = New System.Drawing.Size(75, 23)
        Me.chkDebug.TabIndex = 22
        Me.chkDebug.Text = "Debug"
        Me.chkDebug.UseVisualStyleBackColor = True
        '
        'cmdCheckVersion
        '
        Me.cmdCheckVersion.Location = New System.Drawing.Point(226, 20)
        Me.cmdCheckVersion.Name = "cmdCheckVersion"
        Me.cmdCheckVersion.Size = New System.Drawing.Size(75, 23)
        Me.cmdCheckVersion.TabIndex = 21
        Me.cmdCheckVersion.Text = "Check now"
        Me.cmdCheckVersion.UseVisualStyleBackColor = True
        '
        'chkCheckForUpdates
        '
        Me.chkCheckForUpdates.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCheckForUpdates.Location = New System.Drawing.Point(17, 22)
        Me.chkCheckForUpdates.Name = "chkCheckForUpdates"
        Me.chkCheckForUpdates.Size = New System.Drawing.Size(186, 20)
        Me.chkCheckForUpdates.TabIndex = 20
        Me.chkCheckForUpdates.Text = "Check for new version on start-up"
        Me.chkCheckForUpdates.UseVisualStyleBackColor = True
        '
        'lblFont
        '
        Me.lblFont.AutoSize = True
        Me.lblFont.Location = New System.Drawing.Point(17, 65)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(123, 13)
        Me.lblFont.TabIndex = 27
        Me.lblFont.Text = "Select font  for reports ..."
        '
        'lblFontSample
        '
        Me.lblFontSample.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontSample.Location = New System.Drawing.Point(177, 50)
        Me.lblFontSample.Name = "lblFontSample"
        Me.lblFontSample.Size = New System.Drawing.Size(184, 43)
        Me.lblFontSample.TabIndex = 29
        Me.lblFontSample.Text = "Sample of report font : 1 2 3"
        Me.lblFontSample.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdFont
        '
        Me.cmdFont.Location = New System.Drawing.Point(146, 59)
        Me.cmdFont.Name = "cmdFont"
        Me.cmdFont.Size = New System.Drawing.Size(25, 25)
        Me.cmdFont.TabIndex = 28
        Me.cmdFont.UseVisualStyleBackColor = True
        '
        'cmdUpdateEmail
        '
        Me.cmdUpdateEmail.Location = New System.Drawing.Point(376, 96)
        Me.cmdUpdateEmail.Name = "cmdUpdateEmail"
        Me.cmdUpdateEmail.Size = New System.Drawing.Size(25, 25)
        Me.cmdUpdateEmail.TabIndex = 30
        Me.cmdUpdateEmail.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblStatus.Location = New System.Drawing.Point(280, 110)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 13)
        Me.lblStatus.TabIndex = 31
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEmail_settings
        '
        Me.lblEmail_settings.AutoSize = True
        Me.lblEmail_settings.Location = New System.Drawing.Point(262, 102)
        Me.lblEmail_settings.Name = "lblEmail_settings"
        Me.lblEmail_settings.Size = New System.Drawing.Size(99, 13)
        Me.lblEmail_settings.TabIndex = 32
        Me.lblEmail_settings.Text = "Set email options ..."
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(210, 96)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 25)
        Me.Button1.TabIndex = 33
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 13)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Manage the recent competitions list"
        '
        'frmUpdateOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(565, 174)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblEmail_settings)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cmdUpdateEmail)
        Me.Controls.Add(Me.cmdFont)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.lblFontSample)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblFont)
        Me.Controls.Add(Me.chkCheckForUpdates)
        Me.Controls.Add(Me.cmdCheckVersion)
        Me.Controls.Add(Me.chkSuppressMailto)
        Me.Controls.Add(Me.chkDebug)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUpdateOptions"
        Me.Text = "frmUpdateOptions2"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents chkSuppressMailto As System.Windows.Forms.CheckBox
    Friend WithEvents chkDebug As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCheckVersion As System.Windows.Forms.Button
    Friend WithEvents chkCheckForUpdates As System.Windows.Forms.CheckBox
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents lblFontSample As System.Windows.Forms.Label
    Friend WithEvents cmdFont As System.Windows.Forms.Button
    Friend WithEvents cmdUpdateEmail As System.Windows.Forms.Button
    Friend WithEvents lblStatus As Label
    Friend WithEvents lblEmail_settings As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Label1 As Label
End Class

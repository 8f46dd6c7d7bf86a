<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPublishDestination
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
        Me.cmdPublish = New System.Windows.Forms.Button()
        Me.cmdBrowseFile = New System.Windows.Forms.Button()
        Me.lblInstructions1 = New System.Windows.Forms.Label()
        Me.grpLocal = New System.Windows.Forms.GroupBox()
        Me.txtFolderPath = New System.Windows.Forms.TextBox()
        Me.grpWeb = New System.Windows.Forms.GroupBox()
        Me.txtCSSfile = New System.Windows.Forms.TextBox()
        Me.lblCSSfile = New System.Windows.Forms.Label()
        Me.cmdUpdateFTP = New System.Windows.Forms.Button()
        Me.lblUpdateFTP = New System.Windows.Forms.Label()
        Me.lblNetStatus = New System.Windows.Forms.Label()
        Me.cmdBrowseWeb = New System.Windows.Forms.Button()
        Me.txtWebAddress = New System.Windows.Forms.TextBox()
        Me.lblInstructions2 = New System.Windows.Forms.Label()
        Me.lblInstructions3 = New System.Windows.Forms.Label()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkLocal = New System.Windows.Forms.CheckBox()
        Me.chkWeb = New System.Windows.Forms.CheckBox()
        Me.lblAccessingFTP = New System.Windows.Forms.Label()
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.grpLocal.SuspendLayout
        Me.grpWeb.SuspendLayout
        Me.pnlCommands.SuspendLayout
        Me.SuspendLayout
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(9, 13)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = true
        '
        'cmdPublish
        '
        Me.cmdPublish.Enabled = false
        Me.cmdPublish.Location = New System.Drawing.Point(501, 13)
        Me.cmdPublish.Name = "cmdPublish"
        Me.cmdPublish.Size = New System.Drawing.Size(75, 23)
        Me.cmdPublish.TabIndex = 10
        Me.cmdPublish.Text = "Publish"
        Me.cmdPublish.UseVisualStyleBackColor = true
        '
        'cmdBrowseFile
        '
        Me.cmdBrowseFile.Location = New System.Drawing.Point(506, 18)
        Me.cmdBrowseFile.Name = "cmdBrowseFile"
        Me.cmdBrowseFile.Size = New System.Drawing.Size(51, 23)
        Me.cmdBrowseFile.TabIndex = 1
        Me.cmdBrowseFile.Text = "Browse"
        Me.cmdBrowseFile.UseVisualStyleBackColor = true
        '
        'lblInstructions1
        '
        Me.lblInstructions1.AutoSize = true
        Me.lblInstructions1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblInstructions1.Location = New System.Drawing.Point(6, 10)
        Me.lblInstructions1.Name = "lblInstructions1"
        Me.lblInstructions1.Size = New System.Drawing.Size(230, 13)
        Me.lblInstructions1.TabIndex = 0
        Me.lblInstructions1.Text = "You can save the information on your computer"
        '
        'grpLocal
        '
        Me.grpLocal.Controls.Add(Me.txtFolderPath)
        Me.grpLocal.Controls.Add(Me.cmdBrowseFile)
        Me.grpLocal.Location = New System.Drawing.Point(9, 86)
        Me.grpLocal.Name = "grpLocal"
        Me.grpLocal.Size = New System.Drawing.Size(566, 59)
        Me.grpLocal.TabIndex = 5
        Me.grpLocal.TabStop = false
        Me.grpLocal.Text = "... in a folder on your computer"
        '
        'txtFolderPath
        '
        Me.txtFolderPath.Location = New System.Drawing.Point(9, 21)
        Me.txtFolderPath.Name = "txtFolderPath"
        Me.txtFolderPath.Size = New System.Drawing.Size(491, 20)
        Me.txtFolderPath.TabIndex = 0
        '
        'grpWeb
        '
        Me.grpWeb.Controls.Add(Me.txtCSSfile)
        Me.grpWeb.Controls.Add(Me.lblCSSfile)
        Me.grpWeb.Controls.Add(Me.cmdUpdateFTP)
        Me.grpWeb.Controls.Add(Me.lblUpdateFTP)
        Me.grpWeb.Controls.Add(Me.lblNetStatus)
        Me.grpWeb.Controls.Add(Me.cmdBrowseWeb)
        Me.grpWeb.Controls.Add(Me.txtWebAddress)
        Me.grpWeb.Location = New System.Drawing.Point(9, 151)
        Me.grpWeb.Name = "grpWeb"
        Me.grpWeb.Size = New System.Drawing.Size(564, 85)
        Me.grpWeb.TabIndex = 0
        Me.grpWeb.TabStop = false
        Me.grpWeb.Text = "... in a folder on a web page"
        Me.grpWeb.Visible = false
        '
        'txtCSSfile
        '
        Me.txtCSSfile.Location = New System.Drawing.Point(261, 24)
        Me.txtCSSfile.Name = "txtCSSfile"
        Me.txtCSSfile.Size = New System.Drawing.Size(157, 20)
        Me.txtCSSfile.TabIndex = 3
        '
        'lblCSSfile
        '
        Me.lblCSSfile.AutoSize = true
        Me.lblCSSfile.Location = New System.Drawing.Point(172, 27)
        Me.lblCSSfile.Name = "lblCSSfile"
        Me.lblCSSfile.Size = New System.Drawing.Size(73, 13)
        Me.lblCSSfile.TabIndex = 2
        Me.lblCSSfile.Text = "CSS file name"
        '
        'cmdUpdateFTP
        '
        Me.cmdUpdateFTP.Location = New System.Drawing.Point(123, 22)
        Me.cmdUpdateFTP.Name = "cmdUpdateFTP"
        Me.cmdUpdateFTP.Size = New System.Drawing.Size(23, 23)
        Me.cmdUpdateFTP.TabIndex = 1
        Me.cmdUpdateFTP.UseVisualStyleBackColor = true
        '
        'lblUpdateFTP
        '
        Me.lblUpdateFTP.AutoSize = true
        Me.lblUpdateFTP.Location = New System.Drawing.Point(6, 27)
        Me.lblUpdateFTP.Name = "lblUpdateFTP"
        Me.lblUpdateFTP.Size = New System.Drawing.Size(102, 13)
        Me.lblUpdateFTP.TabIndex = 0
        Me.lblUpdateFTP.Text = "Update FTP options"
        '
        'lblNetStatus
        '
        Me.lblNetStatus.ForeColor = System.Drawing.Color.Red
        Me.lblNetStatus.Location = New System.Drawing.Point(482, 22)
        Me.lblNetStatus.Name = "lblNetStatus"
        Me.lblNetStatus.Size = New System.Drawing.Size(80, 17)
        Me.lblNetStatus.TabIndex = 4
        Me.lblNetStatus.Text = "not connected"
        Me.lblNetStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdBrowseWeb
        '
        Me.cmdBrowseWeb.Location = New System.Drawing.Point(506, 50)
        Me.cmdBrowseWeb.Name = "cmdBrowseWeb"
        Me.cmdBrowseWeb.Size = New System.Drawing.Size(51, 23)
        Me.cmdBrowseWeb.TabIndex = 6
        Me.cmdBrowseWeb.Text = "Browse"
        Me.cmdBrowseWeb.UseVisualStyleBackColor = true
        '
        'txtWebAddress
        '
        Me.txtWebAddress.Location = New System.Drawing.Point(9, 52)
        Me.txtWebAddress.Name = "txtWebAddress"
        Me.txtWebAddress.Size = New System.Drawing.Size(491, 20)
        Me.txtWebAddress.TabIndex = 5
        '
        'lblInstructions2
        '
        Me.lblInstructions2.AutoSize = true
        Me.lblInstructions2.Location = New System.Drawing.Point(232, 10)
        Me.lblInstructions2.Name = "lblInstructions2"
        Me.lblInstructions2.Size = New System.Drawing.Size(39, 13)
        Me.lblInstructions2.TabIndex = 1
        Me.lblInstructions2.Text = "and/or"
        '
        'lblInstructions3
        '
        Me.lblInstructions3.AutoSize = true
        Me.lblInstructions3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblInstructions3.Location = New System.Drawing.Point(267, 10)
        Me.lblInstructions3.Name = "lblInstructions3"
        Me.lblInstructions3.Size = New System.Drawing.Size(309, 13)
        Me.lblInstructions3.TabIndex = 2
        Me.lblInstructions3.Text = "on a web site such as your club's site. Please select a location..."
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.AutoSize = true
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(100, 18)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 8
        Me.lnkAboutThisPage.TabStop = true
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'chkLocal
        '
        Me.chkLocal.AutoSize = true
        Me.chkLocal.Location = New System.Drawing.Point(77, 34)
        Me.chkLocal.Name = "chkLocal"
        Me.chkLocal.Size = New System.Drawing.Size(132, 17)
        Me.chkLocal.TabIndex = 3
        Me.chkLocal.Text = "Save on this computer"
        Me.chkLocal.UseVisualStyleBackColor = true
        '
        'chkWeb
        '
        Me.chkWeb.AutoSize = true
        Me.chkWeb.Location = New System.Drawing.Point(77, 59)
        Me.chkWeb.Name = "chkWeb"
        Me.chkWeb.Size = New System.Drawing.Size(117, 17)
        Me.chkWeb.TabIndex = 4
        Me.chkWeb.Text = "Save on a web site"
        Me.chkWeb.UseVisualStyleBackColor = true
        '
        'lblAccessingFTP
        '
        Me.lblAccessingFTP.AutoSize = true
        Me.lblAccessingFTP.ForeColor = System.Drawing.Color.Green
        Me.lblAccessingFTP.Location = New System.Drawing.Point(371, 18)
        Me.lblAccessingFTP.Name = "lblAccessingFTP"
        Me.lblAccessingFTP.Size = New System.Drawing.Size(112, 13)
        Me.lblAccessingFTP.TabIndex = 9
        Me.lblAccessingFTP.Text = "Accessing the internet"
        Me.lblAccessingFTP.Visible = false
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.lblAccessingFTP)
        Me.pnlCommands.Controls.Add(Me.lnkAboutThisPage)
        Me.pnlCommands.Controls.Add(Me.cmdPublish)
        Me.pnlCommands.Controls.Add(Me.cmdCancel)
        Me.pnlCommands.Location = New System.Drawing.Point(0, 262)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(589, 50)
        Me.pnlCommands.TabIndex = 11
        '
        'frmPublishDestination
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(589, 310)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.chkWeb)
        Me.Controls.Add(Me.chkLocal)
        Me.Controls.Add(Me.lblInstructions3)
        Me.Controls.Add(Me.lblInstructions2)
        Me.Controls.Add(Me.grpWeb)
        Me.Controls.Add(Me.grpLocal)
        Me.Controls.Add(Me.lblInstructions1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximumSize = New System.Drawing.Size(589, 310)
        Me.MinimumSize = New System.Drawing.Size(589, 310)
        Me.Name = "frmPublishDestination"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmPublishDestination"
        Me.grpLocal.ResumeLayout(false)
        Me.grpLocal.PerformLayout
        Me.grpWeb.ResumeLayout(false)
        Me.grpWeb.PerformLayout
        Me.pnlCommands.ResumeLayout(false)
        Me.pnlCommands.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdPublish As System.Windows.Forms.Button
    Friend WithEvents cmdBrowseFile As System.Windows.Forms.Button
    Friend WithEvents lblInstructions1 As System.Windows.Forms.Label
    Friend WithEvents grpLocal As System.Windows.Forms.GroupBox
    Friend WithEvents txtFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents grpWeb As System.Windows.Forms.GroupBox
    Friend WithEvents lblInstructions2 As System.Windows.Forms.Label
    Friend WithEvents lblInstructions3 As System.Windows.Forms.Label
    Friend WithEvents txtWebAddress As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrowseWeb As System.Windows.Forms.Button
    Friend WithEvents lnkAboutThisPage As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblNetStatus As System.Windows.Forms.Label
    Friend WithEvents chkLocal As System.Windows.Forms.CheckBox
    Friend WithEvents chkWeb As System.Windows.Forms.CheckBox
    Friend WithEvents lblAccessingFTP As System.Windows.Forms.Label
    Friend WithEvents cmdUpdateFTP As System.Windows.Forms.Button
    Friend WithEvents lblUpdateFTP As System.Windows.Forms.Label
    Friend WithEvents pnlCommands As System.Windows.Forms.Panel
    Friend WithEvents txtCSSfile As System.Windows.Forms.TextBox
    Friend WithEvents lblCSSfile As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResetReload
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
        Me.chkWeb = New System.Windows.Forms.CheckBox()
        Me.chkLocal = New System.Windows.Forms.CheckBox()
        Me.chkImages = New System.Windows.Forms.CheckBox()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.chkClear = New System.Windows.Forms.CheckBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.chkUpload = New System.Windows.Forms.CheckBox()
        Me.pnlOptions = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.pgrBar = New System.Windows.Forms.ProgressBar()
        Me.pnlOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkWeb
        '
        Me.chkWeb.AutoSize = True
        Me.chkWeb.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWeb.Checked = True
        Me.chkWeb.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWeb.Location = New System.Drawing.Point(11, 13)
        Me.chkWeb.Name = "chkWeb"
        Me.chkWeb.Size = New System.Drawing.Size(326, 17)
        Me.chkWeb.TabIndex = 0
        Me.chkWeb.Text = "Remove reviewer's scores, awards and comments from the web"
        Me.chkWeb.UseVisualStyleBackColor = True
        '
        'chkLocal
        '
        Me.chkLocal.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLocal.Checked = True
        Me.chkLocal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLocal.Location = New System.Drawing.Point(11, 48)
        Me.chkLocal.Name = "chkLocal"
        Me.chkLocal.Size = New System.Drawing.Size(326, 17)
        Me.chkLocal.TabIndex = 1
        Me.chkLocal.Text = "Remove reviewer's scores and awards from this computer"
        Me.chkLocal.UseVisualStyleBackColor = True
        '
        'chkImages
        '
        Me.chkImages.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkImages.Location = New System.Drawing.Point(11, 120)
        Me.chkImages.Name = "chkImages"
        Me.chkImages.Size = New System.Drawing.Size(326, 17)
        Me.chkImages.TabIndex = 3
        Me.chkImages.Text = "Delete image files from the web"
        Me.chkImages.UseVisualStyleBackColor = True
        '
        'cmdReset
        '
        Me.cmdReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReset.Location = New System.Drawing.Point(294, 216)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(75, 23)
        Me.cmdReset.TabIndex = 4
        Me.cmdReset.Text = "Reset"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'chkClear
        '
        Me.chkClear.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkClear.Location = New System.Drawing.Point(11, 84)
        Me.chkClear.Name = "chkClear"
        Me.chkClear.Size = New System.Drawing.Size(326, 17)
        Me.chkClear.TabIndex = 2
        Me.chkClear.Text = "Clear information about the reviewers"
        Me.chkClear.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(21, 216)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'chkUpload
        '
        Me.chkUpload.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUpload.Location = New System.Drawing.Point(32, 181)
        Me.chkUpload.Name = "chkUpload"
        Me.chkUpload.Size = New System.Drawing.Size(326, 17)
        Me.chkUpload.TabIndex = 6
        Me.chkUpload.Text = "Re-upload image files to the web"
        Me.chkUpload.UseVisualStyleBackColor = True
        '
        'pnlOptions
        '
        Me.pnlOptions.Controls.Add(Me.chkClear)
        Me.pnlOptions.Controls.Add(Me.chkImages)
        Me.pnlOptions.Controls.Add(Me.chkLocal)
        Me.pnlOptions.Controls.Add(Me.chkWeb)
        Me.pnlOptions.Location = New System.Drawing.Point(21, 26)
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Size = New System.Drawing.Size(348, 155)
        Me.pnlOptions.TabIndex = 7
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(173, 221)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(47, 13)
        Me.lblStatus.TabIndex = 8
        Me.lblStatus.Text = "lblStatus"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pgrBar
        '
        Me.pgrBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pgrBar.Location = New System.Drawing.Point(109, 216)
        Me.pgrBar.Name = "pgrBar"
        Me.pgrBar.Size = New System.Drawing.Size(175, 22)
        Me.pgrBar.TabIndex = 9
        Me.pgrBar.Visible = False
        '
        'frmResetReload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(398, 251)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.pnlOptions)
        Me.Controls.Add(Me.chkUpload)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.pgrBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmResetReload"
        Me.Text = "Reset"
        Me.pnlOptions.ResumeLayout(False)
        Me.pnlOptions.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkWeb As CheckBox
    Friend WithEvents chkLocal As CheckBox
    Friend WithEvents chkImages As CheckBox
    Friend WithEvents cmdReset As Button
    Friend WithEvents chkClear As CheckBox
    Friend WithEvents cmdCancel As Button
    Friend WithEvents chkUpload As CheckBox
    Friend WithEvents pnlOptions As Panel
    Friend WithEvents lblStatus As Label
    Friend WithEvents pgrBar As ProgressBar
End Class

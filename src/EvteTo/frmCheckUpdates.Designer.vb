<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCheckUpdates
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
        Me.lblNewVersion = New System.Windows.Forms.Label()
        Me.grpOptions = New System.Windows.Forms.GroupBox()
        Me.chkCheckOption = New System.Windows.Forms.CheckBox()
        Me.btnIgnore = New System.Windows.Forms.RadioButton()
        Me.btnDownload = New System.Windows.Forms.RadioButton()
        Me.lblFamilyName = New System.Windows.Forms.Label()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.releaseNotes = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grpOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNewVersion
        '
        Me.lblNewVersion.AutoSize = True
        Me.lblNewVersion.Location = New System.Drawing.Point(12, 9)
        Me.lblNewVersion.Name = "lblNewVersion"
        Me.lblNewVersion.Size = New System.Drawing.Size(127, 13)
        Me.lblNewVersion.TabIndex = 0
        Me.lblNewVersion.Text = "An update ia available for"
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.chkCheckOption)
        Me.grpOptions.Controls.Add(Me.btnIgnore)
        Me.grpOptions.Controls.Add(Me.btnDownload)
        Me.grpOptions.Location = New System.Drawing.Point(12, 59)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(299, 79)
        Me.grpOptions.TabIndex = 2
        Me.grpOptions.TabStop = False
        '
        'chkCheckOption
        '
        Me.chkCheckOption.AutoSize = True
        Me.chkCheckOption.Location = New System.Drawing.Point(20, 59)
        Me.chkCheckOption.Name = "chkCheckOption"
        Me.chkCheckOption.Size = New System.Drawing.Size(250, 17)
        Me.chkCheckOption.TabIndex = 5
        Me.chkCheckOption.Text = "Check for updates each time this program starts"
        Me.chkCheckOption.UseVisualStyleBackColor = True
        '
        'btnIgnore
        '
        Me.btnIgnore.AutoSize = True
        Me.btnIgnore.Location = New System.Drawing.Point(20, 36)
        Me.btnIgnore.Name = "btnIgnore"
        Me.btnIgnore.Size = New System.Drawing.Size(203, 17)
        Me.btnIgnore.TabIndex = 1
        Me.btnIgnore.Text = "Don't install the update at the moment"
        Me.btnIgnore.UseVisualStyleBackColor = True
        '
        'btnDownload
        '
        Me.btnDownload.AutoSize = True
        Me.btnDownload.Checked = True
        Me.btnDownload.Location = New System.Drawing.Point(20, 13)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(215, 17)
        Me.btnDownload.TabIndex = 0
        Me.btnDownload.TabStop = True
        Me.btnDownload.Text = "Close this program and install the update"
        Me.btnDownload.UseVisualStyleBackColor = True
        '
        'lblFamilyName
        '
        Me.lblFamilyName.AutoSize = True
        Me.lblFamilyName.Location = New System.Drawing.Point(135, 9)
        Me.lblFamilyName.Name = "lblGroupName"
        Me.lblFamilyName.Size = New System.Drawing.Size(63, 13)
        Me.lblFamilyName.TabIndex = 3
        Me.lblFamilyName.Text = "group name"
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(236, 158)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 4
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(41, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Click"
        '
        'releaseNotes
        '
        Me.releaseNotes.AutoSize = True
        Me.releaseNotes.Location = New System.Drawing.Point(72, 33)
        Me.releaseNotes.Name = "releaseNotes"
        Me.releaseNotes.Size = New System.Drawing.Size(28, 13)
        Me.releaseNotes.TabIndex = 6
        Me.releaseNotes.TabStop = True
        Me.releaseNotes.Text = "here"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(103, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "to view the release notes"
        '
        'frmCheckUpdates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(328, 198)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.releaseNotes)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.lblFamilyName)
        Me.Controls.Add(Me.grpOptions)
        Me.Controls.Add(Me.lblNewVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximumSize = New System.Drawing.Size(409, 234)
        Me.Name = "frmCheckUpdates"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmCheckUpdates"
        Me.TopMost = True
        Me.grpOptions.ResumeLayout(False)
        Me.grpOptions.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblNewVersion As Label
    Friend WithEvents grpOptions As GroupBox
    Friend WithEvents chkCheckOption As CheckBox
    Friend WithEvents btnIgnore As RadioButton
    Friend WithEvents btnDownload As RadioButton
    Friend WithEvents lblFamilyName As Label
    Friend WithEvents cmdApply As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents releaseNotes As LinkLabel
    Friend WithEvents Label2 As Label
End Class

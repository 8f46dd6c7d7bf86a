<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMissingComp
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
        Me.lblMissing = New System.Windows.Forms.Label()
        Me.lblStop = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblContinue = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.chkDontShow = New System.Windows.Forms.CheckBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblMissing
        '
        Me.lblMissing.AutoSize = True
        Me.lblMissing.Location = New System.Drawing.Point(51, 31)
        Me.lblMissing.Name = "lblMissing"
        Me.lblMissing.Size = New System.Drawing.Size(52, 13)
        Me.lblMissing.TabIndex = 1
        Me.lblMissing.Text = "lblMissing"
        '
        'lblStop
        '
        Me.lblStop.AutoSize = True
        Me.lblStop.Location = New System.Drawing.Point(51, 56)
        Me.lblStop.Name = "lblStop"
        Me.lblStop.Size = New System.Drawing.Size(193, 13)
        Me.lblStop.TabIndex = 3
        Me.lblStop.Text = "Click Cancel to stop building the league"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(24, 105)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblContinue
        '
        Me.lblContinue.AutoSize = True
        Me.lblContinue.Location = New System.Drawing.Point(51, 78)
        Me.lblContinue.Name = "lblContinue"
        Me.lblContinue.Size = New System.Drawing.Size(217, 13)
        Me.lblContinue.TabIndex = 4
        Me.lblContinue.Text = "Click OK to continue without this competition"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Window cannot find"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(420, 105)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 6
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'chkDontShow
        '
        Me.chkDontShow.AutoSize = True
        Me.chkDontShow.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDontShow.Location = New System.Drawing.Point(134, 109)
        Me.chkDontShow.Name = "chkDontShow"
        Me.chkDontShow.Size = New System.Drawing.Size(270, 17)
        Me.chkDontShow.TabIndex = 7
        Me.chkDontShow.Text = "Do not show this message again for this competition"
        Me.chkDontShow.UseVisualStyleBackColor = True
        '
        'frmMissingComp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(517, 142)
        Me.Controls.Add(Me.chkDontShow)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblContinue)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblStop)
        Me.Controls.Add(Me.lblMissing)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMissingComp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmMissingComp"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMissing As Label
    Friend WithEvents lblStop As Label
    Friend WithEvents cmdCancel As Button
    Friend WithEvents lblContinue As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents cmdOK As Button
    Friend WithEvents chkDontShow As CheckBox
    Friend WithEvents ToolTip As ToolTip
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFTPProgress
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
        Me.pgrBar = New System.Windows.Forms.ProgressBar()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.lblEstimate = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'pgrBar
        '
        Me.pgrBar.Location = New System.Drawing.Point(35, 30)
        Me.pgrBar.Name = "pgrBar"
        Me.pgrBar.Size = New System.Drawing.Size(262, 23)
        Me.pgrBar.TabIndex = 0
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(36, 9)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(261, 21)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "Status"
        '
        'Cancel
        '
        Me.Cancel.Location = New System.Drawing.Point(12, 82)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Cancel.TabIndex = 2
        Me.Cancel.Text = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'lblEstimate
        '
        Me.lblEstimate.Location = New System.Drawing.Point(36, 58)
        Me.lblEstimate.Name = "lblEstimate"
        Me.lblEstimate.Size = New System.Drawing.Size(261, 21)
        Me.lblEstimate.TabIndex = 3
        Me.lblEstimate.Text = "time remaining"
        '
        'frmFTPProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(342, 123)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblEstimate)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.pgrBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximumSize = New System.Drawing.Size(348, 149)
        Me.MinimumSize = New System.Drawing.Size(348, 149)
        Me.Name = "frmFTPProgress"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmFTPProgress"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pgrBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents lblEstimate As System.Windows.Forms.Label
End Class

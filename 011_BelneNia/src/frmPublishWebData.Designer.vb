<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPublishWebData
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblComp = New System.Windows.Forms.Label()
        Me.lblFolder = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdPublish = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblComp
        '
        Me.lblComp.Location = New System.Drawing.Point(12, 12)
        Me.lblComp.Name = "lblComp"
        Me.lblComp.Size = New System.Drawing.Size(436, 18)
        Me.lblComp.TabIndex = 0
        Me.lblComp.Text = ""
        '
        'lblFolder
        '
        Me.lblFolder.Location = New System.Drawing.Point(12, 36)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(436, 18)
        Me.lblFolder.TabIndex = 1
        Me.lblFolder.Text = ""
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(12, 60)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(436, 36)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Text = ""
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(12, 115)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Close"
        '
        'cmdPublish
        '
        Me.cmdPublish.Location = New System.Drawing.Point(373, 115)
        Me.cmdPublish.Name = "cmdPublish"
        Me.cmdPublish.Size = New System.Drawing.Size(75, 23)
        Me.cmdPublish.TabIndex = 4
        Me.cmdPublish.Text = "Publish"
        '
        'frmPublishWebData
        '
        Me.CancelButton = Me.cmdClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 150)
        Me.Controls.Add(Me.lblComp)
        Me.Controls.Add(Me.lblFolder)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdPublish)
        Me.Name = "frmPublishWebData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Publish to the web"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblComp As System.Windows.Forms.Label
    Friend WithEvents lblFolder As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdPublish As System.Windows.Forms.Button
End Class

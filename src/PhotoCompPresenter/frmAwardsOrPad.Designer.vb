<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAwardsOrPad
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdScore = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdAward = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Assign scores"
        '
        'cmdScore
        '
        Me.cmdScore.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdScore.Location = New System.Drawing.Point(109, 19)
        Me.cmdScore.Name = "cmdScore"
        Me.cmdScore.Size = New System.Drawing.Size(23, 23)
        Me.cmdScore.TabIndex = 1
        Me.cmdScore.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(153, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "or assign awards"
        '
        'cmdAward
        '
        Me.cmdAward.Location = New System.Drawing.Point(246, 19)
        Me.cmdAward.Name = "cmdAward"
        Me.cmdAward.Size = New System.Drawing.Size(23, 23)
        Me.cmdAward.TabIndex = 3
        Me.cmdAward.UseVisualStyleBackColor = True
        '
        'frmAwardsOrPad
        '
        Me.AcceptButton = Me.cmdScore
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdScore
        Me.ClientSize = New System.Drawing.Size(334, 68)
        Me.Controls.Add(Me.cmdAward)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdScore)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmAwardsOrPad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PhotoCompPresenter"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdScore As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents cmdAward As Button
End Class

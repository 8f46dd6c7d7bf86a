<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecovery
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecovery))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblWarningText = New System.Windows.Forms.Label()
        Me.cmdIgnore = New System.Windows.Forms.Button()
        Me.cmdRecover = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(174, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "WARNING"
        '
        'lblWarningText
        '
        Me.lblWarningText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarningText.Location = New System.Drawing.Point(25, 67)
        Me.lblWarningText.Name = "lblWarningText"
        Me.lblWarningText.Size = New System.Drawing.Size(429, 71)
        Me.lblWarningText.TabIndex = 1
        Me.lblWarningText.Text = "Label2"
        '
        'cmdIgnore
        '
        Me.cmdIgnore.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdIgnore.Location = New System.Drawing.Point(25, 165)
        Me.cmdIgnore.Name = "cmdIgnore"
        Me.cmdIgnore.Size = New System.Drawing.Size(75, 23)
        Me.cmdIgnore.TabIndex = 2
        Me.cmdIgnore.Text = "Ignore"
        Me.cmdIgnore.UseVisualStyleBackColor = True
        '
        'cmdRecover
        '
        Me.cmdRecover.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRecover.Location = New System.Drawing.Point(379, 165)
        Me.cmdRecover.Name = "cmdRecover"
        Me.cmdRecover.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecover.TabIndex = 3
        Me.cmdRecover.Text = "Recover"
        Me.cmdRecover.UseVisualStyleBackColor = True
        '
        'frmRecovery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdIgnore
        Me.ClientSize = New System.Drawing.Size(477, 200)
        Me.Controls.Add(Me.cmdRecover)
        Me.Controls.Add(Me.cmdIgnore)
        Me.Controls.Add(Me.lblWarningText)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRecovery"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Score recovery"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents lblWarningText As Label
    Friend WithEvents cmdIgnore As Button
    Friend WithEvents cmdRecover As Button
End Class

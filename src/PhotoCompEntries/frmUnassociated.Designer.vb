<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmUnassociated
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtUnassociated = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtUnassociated
        '
        Me.txtUnassociated.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUnassociated.Location = New System.Drawing.Point(0, 0)
        Me.txtUnassociated.Multiline = True
        Me.txtUnassociated.Name = "txtUnassociated"
        Me.txtUnassociated.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtUnassociated.Size = New System.Drawing.Size(305, 322)
        Me.txtUnassociated.TabIndex = 0
        '
        'frmUnassociated
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(305, 322)
        Me.Controls.Add(Me.txtUnassociated)
        Me.Name = "frmUnassociated"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unassociated images"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtUnassociated As System.Windows.Forms.TextBox
End Class

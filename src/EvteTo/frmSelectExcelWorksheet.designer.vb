<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectExcelWorksheet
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
        Me.lstWS = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lstWS
        '
        Me.lstWS.FormattingEnabled = True
        Me.lstWS.Location = New System.Drawing.Point(12, 20)
        Me.lstWS.Name = "lstWS"
        Me.lstWS.Size = New System.Drawing.Size(260, 225)
        Me.lstWS.TabIndex = 0
        '
        'frmSelectExcelWorksheet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(284, 264)
        Me.Controls.Add(Me.lstWS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectExcelWorksheet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select a Worksheet"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lstWS As System.Windows.Forms.ListBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmTitleLine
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
        Me.lblTitleString = New System.Windows.Forms.Label()
        Me.timHide = New System.Windows.Forms.Timer(Me.components)
        Me.timFade = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblTitleString
        '
        Me.lblTitleString.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTitleString.AutoSize = True
        Me.lblTitleString.BackColor = System.Drawing.Color.Black
        Me.lblTitleString.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitleString.ForeColor = System.Drawing.Color.White
        Me.lblTitleString.Location = New System.Drawing.Point(0, 0)
        Me.lblTitleString.Name = "lblTitleString"
        Me.lblTitleString.Size = New System.Drawing.Size(56, 24)
        Me.lblTitleString.TabIndex = 0
        Me.lblTitleString.Text = "Data"
        Me.lblTitleString.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timHide
        '
        '
        'timFade
        '
        '
        'frmTitleLine
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(372, 34)
        Me.Controls.Add(Me.lblTitleString)
        Me.Cursor = System.Windows.Forms.Cursors.No
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmTitleLine"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmTitleLine"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitleString As System.Windows.Forms.Label
    Friend WithEvents timHide As System.Windows.Forms.Timer
    Friend WithEvents timFade As System.Windows.Forms.Timer

End Class

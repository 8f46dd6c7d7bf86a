<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKeyHelp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lsvKeyHelp = New System.Windows.Forms.ListView()
        Me.Col1 = New System.Windows.Forms.ColumnHeader()
        Me.col2 = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        '
        'lsvKeyHelp
        '
        Me.lsvKeyHelp.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Col1, Me.col2})
        Me.lsvKeyHelp.GridLines = True
        Me.lsvKeyHelp.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsvKeyHelp.Location = New System.Drawing.Point(0, 0)
        Me.lsvKeyHelp.Name = "lsvKeyHelp"
        Me.lsvKeyHelp.Size = New System.Drawing.Size(192, 336)
        Me.lsvKeyHelp.TabIndex = 0
        Me.lsvKeyHelp.UseCompatibleStateImageBehavior = False
        Me.lsvKeyHelp.View = System.Windows.Forms.View.Details
        '
        'Col1
        '
        Me.Col1.Text = "Key"
        Me.Col1.Width = 125
        '
        'col2
        '
        Me.col2.Text = "Action"
        '
        'frmKeyHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(191, 336)
        Me.Controls.Add(Me.lsvKeyHelp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmKeyHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Keyboard shortcuts"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lsvKeyHelp As System.Windows.Forms.ListView
    Friend WithEvents Col1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col2 As System.Windows.Forms.ColumnHeader
End Class

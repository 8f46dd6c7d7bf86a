Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUndecodedEntries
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
        Me.lblProcessed = New System.Windows.Forms.Label()
        Me.lstUndecoded = New System.Windows.Forms.ListBox()
        Me.lblUnprocessed = New System.Windows.Forms.Label()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblProcessed
        '
        Me.lblProcessed.AutoSize = True
        Me.lblProcessed.Location = New System.Drawing.Point(9, 9)
        Me.lblProcessed.Name = "lblProcessed"
        Me.lblProcessed.Size = New System.Drawing.Size(39, 13)
        Me.lblProcessed.TabIndex = 0
        Me.lblProcessed.Text = "Label1"
        '
        'lstUndecoded
        '
        Me.lstUndecoded.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstUndecoded.FormattingEnabled = True
        Me.lstUndecoded.Location = New System.Drawing.Point(9, 46)
        Me.lstUndecoded.Name = "lstUndecoded"
        Me.lstUndecoded.Size = New System.Drawing.Size(412, 173)
        Me.lstUndecoded.TabIndex = 1
        '
        'lblUnprocessed
        '
        Me.lblUnprocessed.AutoSize = True
        Me.lblUnprocessed.Location = New System.Drawing.Point(9, 29)
        Me.lblUnprocessed.Name = "lblUnprocessed"
        Me.lblUnprocessed.Size = New System.Drawing.Size(196, 13)
        Me.lblUnprocessed.TabIndex = 2
        Me.lblUnprocessed.Text = "The following files were not processed..."
        '
        'cmdReturn
        '
        Me.cmdReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReturn.Location = New System.Drawing.Point(346, 226)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(75, 23)
        Me.cmdReturn.TabIndex = 3
        Me.cmdReturn.Text = "Return"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'frmUndecodedEntries
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 256)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.lblUnprocessed)
        Me.Controls.Add(Me.lstUndecoded)
        Me.Controls.Add(Me.lblProcessed)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmUndecodedEntries"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmUndecodedEntries"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblProcessed As Label
    Friend WithEvents lstUndecoded As ListBox
    Friend WithEvents lblUnprocessed As Label
    Friend WithEvents cmdReturn As Button
End Class

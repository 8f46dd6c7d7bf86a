<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWelcome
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
        Me.components = New System.ComponentModel.Container()
        Me.webWelcome = New System.Windows.Forms.WebBrowser()
        Me.chkNoReshow = New System.Windows.Forms.CheckBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'webWelcome
        '
        Me.webWelcome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.webWelcome.Location = New System.Drawing.Point(3, 4)
        Me.webWelcome.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webWelcome.Name = "webWelcome"
        Me.webWelcome.Size = New System.Drawing.Size(855, 559)
        Me.webWelcome.TabIndex = 0
        Me.webWelcome.WebBrowserShortcutsEnabled = False
        '
        'chkNoReshow
        '
        Me.chkNoReshow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkNoReshow.AutoSize = True
        Me.chkNoReshow.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNoReshow.Location = New System.Drawing.Point(12, 575)
        Me.chkNoReshow.Name = "chkNoReshow"
        Me.chkNoReshow.Size = New System.Drawing.Size(170, 17)
        Me.chkNoReshow.TabIndex = 2
        Me.chkNoReshow.Text = "Don't show this page next time"
        Me.chkNoReshow.UseVisualStyleBackColor = True
        '
        'cmdReturn
        '
        Me.cmdReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReturn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdReturn.Location = New System.Drawing.Point(766, 571)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(75, 23)
        Me.cmdReturn.TabIndex = 1
        Me.cmdReturn.Text = "Continue"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'frmWelcome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdReturn
        Me.ClientSize = New System.Drawing.Size(863, 600)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.chkNoReshow)
        Me.Controls.Add(Me.webWelcome)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(300, 125)
        Me.Name = "frmWelcome"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Welcome"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents webWelcome As System.Windows.Forms.WebBrowser
    Friend WithEvents chkNoReshow As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cmdReturn As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBlack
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
        Me.lblFontSize = New System.Windows.Forms.Label()
        Me.lblEsc = New System.Windows.Forms.Label()
        Me.txtStartupText = New System.Windows.Forms.TextBox()
        Me.cmDisplay = New cmImage.CMimage()
        CType(Me.cmDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFontSize
        '
        Me.lblFontSize.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFontSize.AutoSize = True
        Me.lblFontSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontSize.Location = New System.Drawing.Point(4, 150)
        Me.lblFontSize.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFontSize.Name = "lblFontSize"
        Me.lblFontSize.Size = New System.Drawing.Size(756, 25)
        Me.lblFontSize.TabIndex = 1
        Me.lblFontSize.Text = "Use the Up and Down arrow keys to change the font size of the score and title"
        Me.lblFontSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFontSize.Visible = False
        '
        'lblEsc
        '
        Me.lblEsc.AutoSize = True
        Me.lblEsc.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsc.Location = New System.Drawing.Point(25, 402)
        Me.lblEsc.Name = "lblEsc"
        Me.lblEsc.Size = New System.Drawing.Size(182, 25)
        Me.lblEsc.TabIndex = 2
        Me.lblEsc.Text = "Click Esc to exit"
        Me.lblEsc.Visible = False
        '
        'txtStartupText
        '
        Me.txtStartupText.BackColor = System.Drawing.SystemColors.ControlText
        Me.txtStartupText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStartupText.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.txtStartupText.Location = New System.Drawing.Point(0, 229)
        Me.txtStartupText.Multiline = True
        Me.txtStartupText.Name = "txtStartupText"
        Me.txtStartupText.Size = New System.Drawing.Size(100, 20)
        Me.txtStartupText.TabIndex = 3
        Me.txtStartupText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtStartupText.Visible = False
        '
        'cmDisplay
        '
        Me.cmDisplay.AllowDrop = True
        Me.cmDisplay.FilePathTextBox = Nothing
        Me.cmDisplay.Location = New System.Drawing.Point(158, 229)
        Me.cmDisplay.Name = "cmDisplay"
        Me.cmDisplay.Size = New System.Drawing.Size(100, 50)
        Me.cmDisplay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.cmDisplay.TabIndex = 4
        Me.cmDisplay.TabStop = False
        '
        'frmBlack
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.SystemColors.ControlText
        Me.ClientSize = New System.Drawing.Size(459, 438)
        Me.Controls.Add(Me.lblEsc)
        Me.Controls.Add(Me.txtStartupText)
        Me.Controls.Add(Me.lblFontSize)
        Me.Controls.Add(Me.cmDisplay)
        Me.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmBlack"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmBlack"
        CType(Me.cmDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFontSize As System.Windows.Forms.Label
    Friend WithEvents lblEsc As System.Windows.Forms.Label
    Friend WithEvents txtStartupText As System.Windows.Forms.TextBox
    Friend WithEvents cmDisplay As cmImage.CMimage
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddFont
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
        Me.btnArial = New System.Windows.Forms.RadioButton()
        Me.btnTimes = New System.Windows.Forms.RadioButton()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cboFontName = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Font name"
        '
        'btnArial
        '
        Me.btnArial.AutoSize = True
        Me.btnArial.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnArial.Checked = True
        Me.btnArial.Location = New System.Drawing.Point(42, 39)
        Me.btnArial.Name = "btnArial"
        Me.btnArial.Size = New System.Drawing.Size(196, 17)
        Me.btnArial.TabIndex = 1
        Me.btnArial.TabStop = True
        Me.btnArial.Text = "If the font does not exist, use ... Arial"
        Me.btnArial.UseVisualStyleBackColor = True
        '
        'btnTimes
        '
        Me.btnTimes.AutoSize = True
        Me.btnTimes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTimes.Location = New System.Drawing.Point(244, 39)
        Me.btnTimes.Name = "btnTimes"
        Me.btnTimes.Size = New System.Drawing.Size(127, 17)
        Me.btnTimes.TabIndex = 2
        Me.btnTimes.Text = "... Times New Roman"
        Me.btnTimes.UseVisualStyleBackColor = True
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRemove.Location = New System.Drawing.Point(16, 71)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemove.TabIndex = 4
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        Me.cmdRemove.Visible = False
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(333, 72)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 5
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cboFontName
        '
        Me.cboFontName.FormattingEnabled = True
        Me.cboFontName.Location = New System.Drawing.Point(76, 10)
        Me.cboFontName.Name = "cboFontName"
        Me.cboFontName.Size = New System.Drawing.Size(339, 21)
        Me.cboFontName.TabIndex = 6
        '
        'frmAddFont
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(427, 106)
        Me.Controls.Add(Me.cboFontName)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.btnTimes)
        Me.Controls.Add(Me.btnArial)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmAddFont"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add a font"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnArial As System.Windows.Forms.RadioButton
    Friend WithEvents btnTimes As System.Windows.Forms.RadioButton
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cboFontName As System.Windows.Forms.ComboBox
End Class

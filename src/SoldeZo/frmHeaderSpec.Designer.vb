<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHeaderSpec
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
        Me.lblFont = New System.Windows.Forms.Label()
        Me.cpTextColour = New LaMarvin.Windows.Forms.ColorPicker()
        Me.cpFillColour = New LaMarvin.Windows.Forms.ColorPicker()
        Me.grpHeaders = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkAuto = New System.Windows.Forms.CheckBox()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.grpHeaders.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFont
        '
        Me.lblFont.Location = New System.Drawing.Point(96, 98)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(203, 21)
        Me.lblFont.TabIndex = 5
        Me.lblFont.Text = "Font size, name"
        '
        'cpTextColour
        '
        Me.cpTextColour.Location = New System.Drawing.Point(224, 66)
        Me.cpTextColour.Name = "cpTextColour"
        Me.cpTextColour.Size = New System.Drawing.Size(75, 23)
        Me.cpTextColour.TabIndex = 3
        '
        'cpFillColour
        '
        Me.cpFillColour.Color = System.Drawing.Color.Silver
        Me.cpFillColour.Location = New System.Drawing.Point(224, 28)
        Me.cpFillColour.Name = "cpFillColour"
        Me.cpFillColour.Size = New System.Drawing.Size(75, 23)
        Me.cpFillColour.TabIndex = 1
        '
        'grpHeaders
        '
        Me.grpHeaders.Controls.Add(Me.Label3)
        Me.grpHeaders.Controls.Add(Me.Label2)
        Me.grpHeaders.Controls.Add(Me.Label1)
        Me.grpHeaders.Controls.Add(Me.cpFillColour)
        Me.grpHeaders.Controls.Add(Me.cpTextColour)
        Me.grpHeaders.Controls.Add(Me.lblFont)
        Me.grpHeaders.Location = New System.Drawing.Point(24, 42)
        Me.grpHeaders.Name = "grpHeaders"
        Me.grpHeaders.Size = New System.Drawing.Size(334, 131)
        Me.grpHeaders.TabIndex = 1
        Me.grpHeaders.TabStop = False
        Me.grpHeaders.Text = "Headers"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(41, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Font"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(38, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Text colour"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Background colour"
        '
        'chkAuto
        '
        Me.chkAuto.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAuto.Location = New System.Drawing.Point(24, 12)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(334, 24)
        Me.chkAuto.TabIndex = 0
        Me.chkAuto.Text = "Use SoldeZo-generated headers"
        Me.chkAuto.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(283, 190)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 3
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(24, 190)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmHeaderSpec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(382, 229)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.chkAuto)
        Me.Controls.Add(Me.grpHeaders)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmHeaderSpec"
        Me.Text = "frmHeaderSpec"
        Me.grpHeaders.ResumeLayout(False)
        Me.grpHeaders.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents cpTextColour As LaMarvin.Windows.Forms.ColorPicker
    Friend WithEvents cpFillColour As LaMarvin.Windows.Forms.ColorPicker
    Friend WithEvents grpHeaders As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class

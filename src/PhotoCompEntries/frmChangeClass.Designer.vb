<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeClass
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
    Me.lblMedium = New System.Windows.Forms.Label()
    Me.cboMedium = New System.Windows.Forms.ComboBox()
    Me.lblClass = New System.Windows.Forms.Label()
    Me.cboClass = New System.Windows.Forms.ComboBox()
    Me.cboRoundSeq = New System.Windows.Forms.ComboBox()
    Me.lblRoundSeq = New System.Windows.Forms.Label()
    Me.cmdCancel = New System.Windows.Forms.Button()
    Me.cmdChange = New System.Windows.Forms.Button()
    Me.SuspendLayout()
    '
    'lblMedium
    '
    Me.lblMedium.AutoSize = True
    Me.lblMedium.Location = New System.Drawing.Point(12, 15)
    Me.lblMedium.Name = "lblMedium"
    Me.lblMedium.Size = New System.Drawing.Size(44, 13)
    Me.lblMedium.TabIndex = 0
    Me.lblMedium.Text = "Medium"
    '
    'cboMedium
    '
    Me.cboMedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboMedium.FormattingEnabled = True
    Me.cboMedium.Location = New System.Drawing.Point(74, 12)
    Me.cboMedium.Name = "cboMedium"
    Me.cboMedium.Size = New System.Drawing.Size(278, 21)
    Me.cboMedium.TabIndex = 1
    '
    'lblClass
    '
    Me.lblClass.AutoSize = True
    Me.lblClass.Location = New System.Drawing.Point(12, 54)
    Me.lblClass.Name = "lblClass"
    Me.lblClass.Size = New System.Drawing.Size(32, 13)
    Me.lblClass.TabIndex = 2
    Me.lblClass.Text = "Class"
    '
    'cboClass
    '
    Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboClass.FormattingEnabled = True
    Me.cboClass.Location = New System.Drawing.Point(74, 51)
    Me.cboClass.Name = "cboClass"
    Me.cboClass.Size = New System.Drawing.Size(278, 21)
    Me.cboClass.TabIndex = 3
    '
    'cboRoundSeq
    '
    Me.cboRoundSeq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboRoundSeq.FormattingEnabled = True
    Me.cboRoundSeq.Location = New System.Drawing.Point(74, 90)
    Me.cboRoundSeq.Name = "cboRoundSeq"
    Me.cboRoundSeq.Size = New System.Drawing.Size(43, 21)
    Me.cboRoundSeq.TabIndex = 5
    '
    'lblRoundSeq
    '
    Me.lblRoundSeq.AutoSize = True
    Me.lblRoundSeq.Location = New System.Drawing.Point(12, 93)
    Me.lblRoundSeq.Name = "lblRoundSeq"
    Me.lblRoundSeq.Size = New System.Drawing.Size(56, 13)
    Me.lblRoundSeq.TabIndex = 4
    Me.lblRoundSeq.Text = "Sequence"
    '
    'cmdCancel
    '
    Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCancel.Location = New System.Drawing.Point(15, 132)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
    Me.cmdCancel.TabIndex = 6
    Me.cmdCancel.Text = "Cancel"
    Me.cmdCancel.UseVisualStyleBackColor = True
    '
    'cmdChange
    '
    Me.cmdChange.Location = New System.Drawing.Point(277, 132)
    Me.cmdChange.Name = "cmdChange"
    Me.cmdChange.Size = New System.Drawing.Size(75, 23)
    Me.cmdChange.TabIndex = 7
    Me.cmdChange.Text = "Change"
    Me.cmdChange.UseVisualStyleBackColor = True
    '
    'frmChangeClass
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
    Me.CancelButton = Me.cmdCancel
    Me.ClientSize = New System.Drawing.Size(369, 172)
    Me.Controls.Add(Me.cmdChange)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.cboRoundSeq)
    Me.Controls.Add(Me.lblRoundSeq)
    Me.Controls.Add(Me.cboClass)
    Me.Controls.Add(Me.lblClass)
    Me.Controls.Add(Me.cboMedium)
    Me.Controls.Add(Me.lblMedium)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Name = "frmChangeClass"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Change Class"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents lblMedium As System.Windows.Forms.Label
  Friend WithEvents cboMedium As System.Windows.Forms.ComboBox
  Friend WithEvents lblClass As System.Windows.Forms.Label
  Friend WithEvents cboClass As System.Windows.Forms.ComboBox
  Friend WithEvents cboRoundSeq As System.Windows.Forms.ComboBox
  Friend WithEvents lblRoundSeq As System.Windows.Forms.Label
  Friend WithEvents cmdCancel As System.Windows.Forms.Button
  Friend WithEvents cmdChange As System.Windows.Forms.Button
End Class

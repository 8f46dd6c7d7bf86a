<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetAcceptance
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
        Me.components = New System.ComponentModel.Container()
        Me.lblTarget = New System.Windows.Forms.Label()
        Me.txtTarget = New System.Windows.Forms.TextBox()
        Me.cboTargetType = New System.Windows.Forms.ComboBox()
        Me.cmdFind = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblTargetLow = New System.Windows.Forms.Label()
        Me.lblTargetHigh = New System.Windows.Forms.Label()
        Me.pnlThreshold = New System.Windows.Forms.Panel()
        Me.chkAnyWithMax = New System.Windows.Forms.CheckBox()
        Me.chkBandWithMax = New System.Windows.Forms.CheckBox()
        Me.lblToTarget = New System.Windows.Forms.Label()
        Me.cboThreshold = New System.Windows.Forms.ComboBox()
        Me.lblThreshold = New System.Windows.Forms.Label()
        Me.cmdAccept = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.pnlThreshold.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTarget
        '
        Me.lblTarget.AutoSize = True
        Me.lblTarget.Location = New System.Drawing.Point(23, 22)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(109, 13)
        Me.lblTarget.TabIndex = 0
        Me.lblTarget.Text = "Accepted entry target"
        '
        'txtTarget
        '
        Me.txtTarget.Location = New System.Drawing.Point(155, 19)
        Me.txtTarget.Name = "txtTarget"
        Me.txtTarget.Size = New System.Drawing.Size(49, 20)
        Me.txtTarget.TabIndex = 1
        Me.txtTarget.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboTargetType
        '
        Me.cboTargetType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTargetType.FormattingEnabled = True
        Me.cboTargetType.Items.AddRange(New Object() {"peercent", "in total"})
        Me.cboTargetType.Location = New System.Drawing.Point(210, 19)
        Me.cboTargetType.Name = "cboTargetType"
        Me.cboTargetType.Size = New System.Drawing.Size(70, 21)
        Me.cboTargetType.TabIndex = 2
        '
        'cmdFind
        '
        Me.cmdFind.Location = New System.Drawing.Point(315, 17)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(75, 23)
        Me.cmdFind.TabIndex = 3
        Me.cmdFind.Text = "Find"
        Me.cmdFind.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblTargetLow)
        Me.GroupBox1.Controls.Add(Me.lblTargetHigh)
        Me.GroupBox1.Location = New System.Drawing.Point(115, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(164, 55)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lblTargetLow
        '
        Me.lblTargetLow.AutoSize = True
        Me.lblTargetLow.Location = New System.Drawing.Point(27, 37)
        Me.lblTargetLow.Name = "lblTargetLow"
        Me.lblTargetLow.Size = New System.Drawing.Size(97, 13)
        Me.lblTargetLow.TabIndex = 1
        Me.lblTargetLow.Text = "12 gives 145 (35%)"
        '
        'lblTargetHigh
        '
        Me.lblTargetHigh.AutoSize = True
        Me.lblTargetHigh.Location = New System.Drawing.Point(27, 14)
        Me.lblTargetHigh.Name = "lblTargetHigh"
        Me.lblTargetHigh.Size = New System.Drawing.Size(97, 13)
        Me.lblTargetHigh.TabIndex = 0
        Me.lblTargetHigh.Text = "12 gives 145 (35%)"
        '
        'pnlThreshold
        '
        Me.pnlThreshold.Controls.Add(Me.chkAnyWithMax)
        Me.pnlThreshold.Controls.Add(Me.chkBandWithMax)
        Me.pnlThreshold.Controls.Add(Me.lblToTarget)
        Me.pnlThreshold.Controls.Add(Me.cboThreshold)
        Me.pnlThreshold.Controls.Add(Me.lblThreshold)
        Me.pnlThreshold.Controls.Add(Me.cmdAccept)
        Me.pnlThreshold.Controls.Add(Me.GroupBox1)
        Me.pnlThreshold.Location = New System.Drawing.Point(20, 49)
        Me.pnlThreshold.Name = "pnlThreshold"
        Me.pnlThreshold.Size = New System.Drawing.Size(383, 179)
        Me.pnlThreshold.TabIndex = 4
        Me.pnlThreshold.Visible = False
        '
        'chkAnyWithMax
        '
        Me.chkAnyWithMax.AutoSize = True
        Me.chkAnyWithMax.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAnyWithMax.Location = New System.Drawing.Point(43, 93)
        Me.chkAnyWithMax.Name = "chkAnyWithMax"
        Me.chkAnyWithMax.Size = New System.Drawing.Size(68, 17)
        Me.chkAnyWithMax.TabIndex = 2
        Me.chkAnyWithMax.Text = "with Max"
        Me.chkAnyWithMax.UseVisualStyleBackColor = True
        Me.chkAnyWithMax.Visible = False
        '
        'chkBandWithMax
        '
        Me.chkBandWithMax.AutoSize = True
        Me.chkBandWithMax.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBandWithMax.Location = New System.Drawing.Point(43, 70)
        Me.chkBandWithMax.Name = "chkBandWithMax"
        Me.chkBandWithMax.Size = New System.Drawing.Size(68, 17)
        Me.chkBandWithMax.TabIndex = 1
        Me.chkBandWithMax.Text = "with Max"
        Me.chkBandWithMax.UseVisualStyleBackColor = True
        Me.chkBandWithMax.Visible = False
        '
        'lblToTarget
        '
        Me.lblToTarget.AutoSize = True
        Me.lblToTarget.Location = New System.Drawing.Point(43, 154)
        Me.lblToTarget.Name = "lblToTarget"
        Me.lblToTarget.Size = New System.Drawing.Size(46, 13)
        Me.lblToTarget.TabIndex = 6
        Me.lblToTarget.Text = "to target"
        '
        'cboThreshold
        '
        Me.cboThreshold.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboThreshold.FormattingEnabled = True
        Me.cboThreshold.Location = New System.Drawing.Point(160, 120)
        Me.cboThreshold.Name = "cboThreshold"
        Me.cboThreshold.Size = New System.Drawing.Size(61, 21)
        Me.cboThreshold.TabIndex = 4
        '
        'lblThreshold
        '
        Me.lblThreshold.AutoSize = True
        Me.lblThreshold.Location = New System.Drawing.Point(43, 123)
        Me.lblThreshold.Name = "lblThreshold"
        Me.lblThreshold.Size = New System.Drawing.Size(111, 13)
        Me.lblThreshold.TabIndex = 3
        Me.lblThreshold.Text = "Acceptance threshold"
        '
        'cmdAccept
        '
        Me.cmdAccept.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAccept.Location = New System.Drawing.Point(284, 118)
        Me.cmdAccept.Name = "cmdAccept"
        Me.cmdAccept.Size = New System.Drawing.Size(75, 23)
        Me.cmdAccept.TabIndex = 5
        Me.cmdAccept.Text = "Accept"
        Me.cmdAccept.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(20, 234)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(101, 239)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 13)
        Me.lblStatus.TabIndex = 6
        '
        'frmSetAcceptance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(424, 269)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.pnlThreshold)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.cboTargetType)
        Me.Controls.Add(Me.txtTarget)
        Me.Controls.Add(Me.lblTarget)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSetAcceptance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmSetAcceptance"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlThreshold.ResumeLayout(False)
        Me.pnlThreshold.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTarget As Label
    Friend WithEvents txtTarget As TextBox
    Friend WithEvents cboTargetType As ComboBox
    Friend WithEvents cmdFind As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblTargetLow As Label
    Friend WithEvents lblTargetHigh As Label
    Friend WithEvents pnlThreshold As Panel
    Friend WithEvents cboThreshold As ComboBox
    Friend WithEvents lblThreshold As Label
    Friend WithEvents cmdAccept As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblToTarget As Label
    Friend WithEvents chkBandWithMax As CheckBox
    Friend WithEvents chkAnyWithMax As CheckBox
    Friend WithEvents lblStatus As Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAction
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
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.cboComps = New System.Windows.Forms.ComboBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdPrepare = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cmdComments = New System.Windows.Forms.Button()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Location = New System.Drawing.Point(513, 9)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(47, 23)
        Me.lblVersion.TabIndex = 0
        Me.lblVersion.Text = "V 1.1.99"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboComps
        '
        Me.cboComps.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboComps.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComps.FormattingEnabled = True
        Me.cboComps.Location = New System.Drawing.Point(12, 35)
        Me.cboComps.Name = "cboComps"
        Me.cboComps.Size = New System.Drawing.Size(548, 21)
        Me.cboComps.TabIndex = 1
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(12, 140)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdPrepare
        '
        Me.cmdPrepare.Enabled = False
        Me.cmdPrepare.Location = New System.Drawing.Point(31, 86)
        Me.cmdPrepare.Name = "cmdPrepare"
        Me.cmdPrepare.Size = New System.Drawing.Size(108, 23)
        Me.cmdPrepare.TabIndex = 2
        Me.cmdPrepare.Text = "Prepare review"
        Me.cmdPrepare.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Enabled = False
        Me.cmdApply.Location = New System.Drawing.Point(163, 86)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(108, 23)
        Me.cmdApply.TabIndex = 3
        Me.cmdApply.Text = "Apply results"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(143, 140)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(287, 23)
        Me.lblStatus.TabIndex = 8
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdComments
        '
        Me.cmdComments.Enabled = False
        Me.cmdComments.Location = New System.Drawing.Point(298, 86)
        Me.cmdComments.Name = "cmdComments"
        Me.cmdComments.Size = New System.Drawing.Size(108, 23)
        Me.cmdComments.TabIndex = 4
        Me.cmdComments.Text = "Export comments"
        Me.cmdComments.UseVisualStyleBackColor = True
        '
        'cmdFinish
        '
        Me.cmdFinish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdFinish.Location = New System.Drawing.Point(485, 140)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 9
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'cmdReset
        '
        Me.cmdReset.Enabled = False
        Me.cmdReset.Location = New System.Drawing.Point(433, 86)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(108, 23)
        Me.cmdReset.TabIndex = 5
        Me.cmdReset.Text = "Reset/Reload"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'frmAction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(576, 184)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.cmdFinish)
        Me.Controls.Add(Me.cmdComments)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdPrepare)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cboComps)
        Me.Controls.Add(Me.lblVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAction"
        Me.Text = "frmAction"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblVersion As Label
    Friend WithEvents cboComps As ComboBox
    Friend WithEvents cmdCancel As Button
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents cmdPrepare As Button
    Friend WithEvents cmdApply As Button
    Friend WithEvents lblStatus As Label
    Friend WithEvents cmdComments As Button
    Friend WithEvents cmdFinish As Button
    Friend WithEvents cmdReset As Button
End Class

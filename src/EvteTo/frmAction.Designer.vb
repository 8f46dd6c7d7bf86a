<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAction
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
		Me.lblVersion = New System.Windows.Forms.Label()
		Me.cboComps = New System.Windows.Forms.ComboBox()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
		Me.Label1 = New System.Windows.Forms.Label()
		Me.cboSelect = New System.Windows.Forms.ComboBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.pnlSelect = New System.Windows.Forms.Panel()
		Me.cmdSaveAs = New System.Windows.Forms.Button()
		Me.cmdNext = New System.Windows.Forms.Button()
		Me.cmdOptions = New System.Windows.Forms.Button()
		Me.pnlSelect.SuspendLayout()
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
		Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(15, 114)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 3
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(12, 7)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(152, 13)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Select an existing specification"
		'
		'cboSelect
		'
		Me.cboSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSelect.FormattingEnabled = True
		Me.cboSelect.Location = New System.Drawing.Point(170, 4)
		Me.cboSelect.Name = "cboSelect"
		Me.cboSelect.Size = New System.Drawing.Size(382, 21)
		Me.cboSelect.TabIndex = 1
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(15, 24)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(47, 13)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "or [New]"
		'
		'pnlSelect
		'
		Me.pnlSelect.Controls.Add(Me.Label2)
		Me.pnlSelect.Controls.Add(Me.cboSelect)
		Me.pnlSelect.Controls.Add(Me.Label1)
		Me.pnlSelect.Enabled = False
		Me.pnlSelect.Location = New System.Drawing.Point(0, 68)
		Me.pnlSelect.Name = "pnlSelect"
		Me.pnlSelect.Size = New System.Drawing.Size(572, 40)
		Me.pnlSelect.TabIndex = 2
		'
		'cmdSaveAs
		'
		Me.cmdSaveAs.Location = New System.Drawing.Point(379, 114)
		Me.cmdSaveAs.Name = "cmdSaveAs"
		Me.cmdSaveAs.Size = New System.Drawing.Size(75, 23)
		Me.cmdSaveAs.TabIndex = 5
		Me.cmdSaveAs.Text = "Save as..."
		Me.cmdSaveAs.UseVisualStyleBackColor = True
		Me.cmdSaveAs.Visible = False
		'
		'cmdNext
		'
		Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdNext.Enabled = False
		Me.cmdNext.Location = New System.Drawing.Point(485, 114)
		Me.cmdNext.Name = "cmdNext"
		Me.cmdNext.Size = New System.Drawing.Size(75, 23)
		Me.cmdNext.TabIndex = 6
		Me.cmdNext.Text = "Next"
		Me.cmdNext.UseVisualStyleBackColor = True
		'
		'cmdOptions
		'
		Me.cmdOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdOptions.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdOptions.Enabled = False
		Me.cmdOptions.Location = New System.Drawing.Point(113, 114)
		Me.cmdOptions.Name = "cmdOptions"
		Me.cmdOptions.Size = New System.Drawing.Size(75, 23)
		Me.cmdOptions.TabIndex = 4
		Me.cmdOptions.Text = "Options"
		Me.cmdOptions.UseVisualStyleBackColor = True
		'
		'frmAction
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(576, 150)
		Me.Controls.Add(Me.cmdOptions)
		Me.Controls.Add(Me.cmdNext)
		Me.Controls.Add(Me.cmdSaveAs)
		Me.Controls.Add(Me.pnlSelect)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cboComps)
		Me.Controls.Add(Me.lblVersion)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Name = "frmAction"
		Me.Text = "frmAction"
		Me.pnlSelect.ResumeLayout(False)
		Me.pnlSelect.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents lblVersion As Label
    Friend WithEvents cboComps As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboSelect As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlSelect As System.Windows.Forms.Panel
    Friend WithEvents cmdSaveAs As Button
    Friend WithEvents cmdNext As Button
    Friend WithEvents cmdOptions As Button
End Class

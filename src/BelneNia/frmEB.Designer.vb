<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEB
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
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtpEB = New System.Windows.Forms.DateTimePicker()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.pnlEB = New System.Windows.Forms.Panel()
        Me.lblEBCCY3 = New System.Windows.Forms.Label()
        Me.lblEBCCY2 = New System.Windows.Forms.Label()
        Me.txtEBCCY3 = New System.Windows.Forms.TextBox()
        Me.lblEBCCY1 = New System.Windows.Forms.Label()
        Me.txtEBCCY2 = New System.Windows.Forms.TextBox()
        Me.txtEBCCY1 = New System.Windows.Forms.TextBox()
        Me.chkAllowEB = New System.Windows.Forms.CheckBox()
        Me.pnlEB.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Earlybird fee ends"
        '
        'dtpEB
        '
        Me.dtpEB.CustomFormat = "d-MMM-yyyy"
        Me.dtpEB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEB.Location = New System.Drawing.Point(131, 16)
        Me.dtpEB.Name = "dtpEB"
        Me.dtpEB.Size = New System.Drawing.Size(105, 20)
        Me.dtpEB.TabIndex = 0
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(195, 141)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 2
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'pnlEB
        '
        Me.pnlEB.Controls.Add(Me.lblEBCCY3)
        Me.pnlEB.Controls.Add(Me.lblEBCCY2)
        Me.pnlEB.Controls.Add(Me.txtEBCCY3)
        Me.pnlEB.Controls.Add(Me.lblEBCCY1)
        Me.pnlEB.Controls.Add(Me.txtEBCCY2)
        Me.pnlEB.Controls.Add(Me.txtEBCCY1)
        Me.pnlEB.Controls.Add(Me.dtpEB)
        Me.pnlEB.Controls.Add(Me.Label6)
        Me.pnlEB.Location = New System.Drawing.Point(6, 35)
        Me.pnlEB.Name = "pnlEB"
        Me.pnlEB.Size = New System.Drawing.Size(271, 100)
        Me.pnlEB.TabIndex = 3
        '
        'lblEBCCY3
        '
        Me.lblEBCCY3.Location = New System.Drawing.Point(174, 52)
        Me.lblEBCCY3.Name = "lblEBCCY3"
        Me.lblEBCCY3.Size = New System.Drawing.Size(64, 17)
        Me.lblEBCCY3.TabIndex = 3
        Me.lblEBCCY3.Text = "Label16"
        Me.lblEBCCY3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEBCCY2
        '
        Me.lblEBCCY2.Location = New System.Drawing.Point(103, 52)
        Me.lblEBCCY2.Name = "lblEBCCY2"
        Me.lblEBCCY2.Size = New System.Drawing.Size(64, 17)
        Me.lblEBCCY2.TabIndex = 2
        Me.lblEBCCY2.Text = "Label16"
        Me.lblEBCCY2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEBCCY3
        '
        Me.txtEBCCY3.BackColor = System.Drawing.Color.Gainsboro
        Me.txtEBCCY3.Enabled = False
        Me.txtEBCCY3.Location = New System.Drawing.Point(180, 72)
        Me.txtEBCCY3.Name = "txtEBCCY3"
        Me.txtEBCCY3.Size = New System.Drawing.Size(64, 20)
        Me.txtEBCCY3.TabIndex = 87
        Me.txtEBCCY3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblEBCCY1
        '
        Me.lblEBCCY1.Location = New System.Drawing.Point(30, 52)
        Me.lblEBCCY1.Name = "lblEBCCY1"
        Me.lblEBCCY1.Size = New System.Drawing.Size(64, 17)
        Me.lblEBCCY1.TabIndex = 1
        Me.lblEBCCY1.Text = "Label16"
        Me.lblEBCCY1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEBCCY2
        '
        Me.txtEBCCY2.BackColor = System.Drawing.Color.Gainsboro
        Me.txtEBCCY2.Enabled = False
        Me.txtEBCCY2.Location = New System.Drawing.Point(106, 72)
        Me.txtEBCCY2.Name = "txtEBCCY2"
        Me.txtEBCCY2.Size = New System.Drawing.Size(64, 20)
        Me.txtEBCCY2.TabIndex = 86
        Me.txtEBCCY2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEBCCY1
        '
        Me.txtEBCCY1.BackColor = System.Drawing.Color.Gainsboro
        Me.txtEBCCY1.Enabled = False
        Me.txtEBCCY1.Location = New System.Drawing.Point(32, 72)
        Me.txtEBCCY1.Name = "txtEBCCY1"
        Me.txtEBCCY1.Size = New System.Drawing.Size(64, 20)
        Me.txtEBCCY1.TabIndex = 85
        Me.txtEBCCY1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkAllowEB
        '
        Me.chkAllowEB.AutoSize = True
        Me.chkAllowEB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAllowEB.Checked = True
        Me.chkAllowEB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAllowEB.Location = New System.Drawing.Point(13, 13)
        Me.chkAllowEB.Name = "chkAllowEB"
        Me.chkAllowEB.Size = New System.Drawing.Size(115, 17)
        Me.chkAllowEB.TabIndex = 4
        Me.chkAllowEB.Text = "Offer Earlybird fees"
        Me.chkAllowEB.UseVisualStyleBackColor = True
        '
        'frmEB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(282, 167)
        Me.Controls.Add(Me.chkAllowEB)
        Me.Controls.Add(Me.pnlEB)
        Me.Controls.Add(Me.cmdApply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmEB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Earlybird fees"
        Me.pnlEB.ResumeLayout(False)
        Me.pnlEB.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As Label
    Friend WithEvents dtpEB As DateTimePicker
    Friend WithEvents cmdApply As Button
    Friend WithEvents pnlEB As Panel
    Friend WithEvents chkAllowEB As CheckBox
    Friend WithEvents lblEBCCY3 As Label
    Friend WithEvents lblEBCCY2 As Label
    Friend WithEvents txtEBCCY3 As TextBox
    Friend WithEvents lblEBCCY1 As Label
    Friend WithEvents txtEBCCY2 As TextBox
    Friend WithEvents txtEBCCY1 As TextBox
End Class

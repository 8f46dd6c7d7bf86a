<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddUpdateUPESelection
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
        Me.pnlCommands = New System.Windows.Forms.Panel
        Me.lnkAbout = New System.Windows.Forms.LinkLabel
        Me.cmdApply = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdField = New System.Windows.Forms.Button
        Me.cboComparison = New System.Windows.Forms.ComboBox
        Me.txtValue = New System.Windows.Forms.TextBox
        Me.pnlAndOr = New System.Windows.Forms.Panel
        Me.btnOr = New System.Windows.Forms.RadioButton
        Me.btnAnd = New System.Windows.Forms.RadioButton
        Me.pnlCommands.SuspendLayout()
        Me.pnlAndOr.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.lnkAbout)
        Me.pnlCommands.Controls.Add(Me.cmdApply)
        Me.pnlCommands.Controls.Add(Me.cmdCancel)
        Me.pnlCommands.Location = New System.Drawing.Point(0, 87)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(617, 39)
        Me.pnlCommands.TabIndex = 6
        '
        'lnkAbout
        '
        Me.lnkAbout.AutoSize = True
        Me.lnkAbout.Location = New System.Drawing.Point(112, 11)
        Me.lnkAbout.Name = "lnkAbout"
        Me.lnkAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkAbout.TabIndex = 2
        Me.lnkAbout.TabStop = True
        Me.lnkAbout.Text = "About this page"
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(527, 6)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 1
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdField
        '
        Me.cmdField.Location = New System.Drawing.Point(12, 37)
        Me.cmdField.Name = "cmdField"
        Me.cmdField.Size = New System.Drawing.Size(161, 23)
        Me.cmdField.TabIndex = 7
        Me.cmdField.Text = "Select"
        Me.cmdField.UseVisualStyleBackColor = True
        '
        'cboComparison
        '
        Me.cboComparison.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComparison.FormattingEnabled = True
        Me.cboComparison.Items.AddRange(New Object() {"is", "contains", "starts with"})
        Me.cboComparison.Location = New System.Drawing.Point(179, 39)
        Me.cboComparison.Name = "cboComparison"
        Me.cboComparison.Size = New System.Drawing.Size(206, 21)
        Me.cboComparison.TabIndex = 9
        '
        'txtValue
        '
        Me.txtValue.Location = New System.Drawing.Point(391, 40)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(211, 20)
        Me.txtValue.TabIndex = 10
        '
        'pnlAndOr
        '
        Me.pnlAndOr.Controls.Add(Me.btnOr)
        Me.pnlAndOr.Controls.Add(Me.btnAnd)
        Me.pnlAndOr.Location = New System.Drawing.Point(14, 0)
        Me.pnlAndOr.Name = "pnlAndOr"
        Me.pnlAndOr.Size = New System.Drawing.Size(225, 29)
        Me.pnlAndOr.TabIndex = 11
        Me.pnlAndOr.Visible = False
        '
        'btnOr
        '
        Me.btnOr.AutoSize = True
        Me.btnOr.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOr.Location = New System.Drawing.Point(65, 9)
        Me.btnOr.Name = "btnOr"
        Me.btnOr.Size = New System.Drawing.Size(41, 17)
        Me.btnOr.TabIndex = 1
        Me.btnOr.Text = "OR"
        Me.btnOr.UseVisualStyleBackColor = True
        '
        'btnAnd
        '
        Me.btnAnd.AutoSize = True
        Me.btnAnd.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnd.Checked = True
        Me.btnAnd.Location = New System.Drawing.Point(2, 9)
        Me.btnAnd.Name = "btnAnd"
        Me.btnAnd.Size = New System.Drawing.Size(48, 17)
        Me.btnAnd.TabIndex = 0
        Me.btnAnd.TabStop = True
        Me.btnAnd.Text = "AND"
        Me.btnAnd.UseVisualStyleBackColor = True
        '
        'frmAddUpdateUESelection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(617, 126)
        Me.Controls.Add(Me.pnlAndOr)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.cboComparison)
        Me.Controls.Add(Me.cmdField)
        Me.Controls.Add(Me.pnlCommands)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmAddUpdateUESelection"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmAddUpdateUESelection"
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlCommands.PerformLayout()
        Me.pnlAndOr.ResumeLayout(False)
        Me.pnlAndOr.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlCommands As System.Windows.Forms.Panel
    Friend WithEvents lnkAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdField As System.Windows.Forms.Button
    Friend WithEvents cboComparison As System.Windows.Forms.ComboBox
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents pnlAndOr As System.Windows.Forms.Panel
    Friend WithEvents btnOr As System.Windows.Forms.RadioButton
    Friend WithEvents btnAnd As System.Windows.Forms.RadioButton
End Class

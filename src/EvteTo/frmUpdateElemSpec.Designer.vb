<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateElemSpec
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
        Me.pnlBinary = New System.Windows.Forms.Panel()
        Me.pnlTFValues = New System.Windows.Forms.Panel()
        Me.txtFalseLit = New System.Windows.Forms.TextBox()
        Me.txtTrueLit = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkDefault = New System.Windows.Forms.CheckBox()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.pnlAddress = New System.Windows.Forms.Panel()
        Me.chkIncludeCountry = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboAddressLines = New System.Windows.Forms.ComboBox()
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.pnlBinary.SuspendLayout()
        Me.pnlTFValues.SuspendLayout()
        Me.pnlAddress.SuspendLayout()
        Me.pnlCommands.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBinary
        '
        Me.pnlBinary.Controls.Add(Me.pnlTFValues)
        Me.pnlBinary.Controls.Add(Me.chkDefault)
        Me.pnlBinary.Location = New System.Drawing.Point(16, 12)
        Me.pnlBinary.Name = "pnlBinary"
        Me.pnlBinary.Size = New System.Drawing.Size(403, 58)
        Me.pnlBinary.TabIndex = 3
        '
        'pnlTFValues
        '
        Me.pnlTFValues.Controls.Add(Me.txtFalseLit)
        Me.pnlTFValues.Controls.Add(Me.txtTrueLit)
        Me.pnlTFValues.Controls.Add(Me.Label2)
        Me.pnlTFValues.Controls.Add(Me.Label3)
        Me.pnlTFValues.Enabled = False
        Me.pnlTFValues.Location = New System.Drawing.Point(18, 26)
        Me.pnlTFValues.Name = "pnlTFValues"
        Me.pnlTFValues.Size = New System.Drawing.Size(373, 27)
        Me.pnlTFValues.TabIndex = 3
        '
        'txtFalseLit
        '
        Me.txtFalseLit.Location = New System.Drawing.Point(263, 3)
        Me.txtFalseLit.Name = "txtFalseLit"
        Me.txtFalseLit.Size = New System.Drawing.Size(100, 20)
        Me.txtFalseLit.TabIndex = 3
        '
        'txtTrueLit
        '
        Me.txtTrueLit.Location = New System.Drawing.Point(79, 3)
        Me.txtTrueLit.Name = "txtTrueLit"
        Me.txtTrueLit.Size = New System.Drawing.Size(100, 20)
        Me.txtTrueLit.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(193, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "if false show"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "if true, show"
        '
        'chkDefault
        '
        Me.chkDefault.AutoSize = True
        Me.chkDefault.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDefault.Location = New System.Drawing.Point(0, 0)
        Me.chkDefault.Name = "chkDefault"
        Me.chkDefault.Size = New System.Drawing.Size(80, 17)
        Me.chkDefault.TabIndex = 2
        Me.chkDefault.Text = "Use default"
        Me.chkDefault.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdApply.Location = New System.Drawing.Point(331, 8)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 5
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(15, 8)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'pnlAddress
        '
        Me.pnlAddress.Controls.Add(Me.chkIncludeCountry)
        Me.pnlAddress.Controls.Add(Me.Label4)
        Me.pnlAddress.Controls.Add(Me.cboAddressLines)
        Me.pnlAddress.Location = New System.Drawing.Point(17, 76)
        Me.pnlAddress.Name = "pnlAddress"
        Me.pnlAddress.Size = New System.Drawing.Size(402, 27)
        Me.pnlAddress.TabIndex = 6
        '
        'chkIncludeCountry
        '
        Me.chkIncludeCountry.AutoSize = True
        Me.chkIncludeCountry.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIncludeCountry.Location = New System.Drawing.Point(123, 2)
        Me.chkIncludeCountry.Name = "chkIncludeCountry"
        Me.chkIncludeCountry.Size = New System.Drawing.Size(99, 17)
        Me.chkIncludeCountry.TabIndex = 8
        Me.chkIncludeCountry.Text = "include Country"
        Me.chkIncludeCountry.UseVisualStyleBackColor = True
        Me.chkIncludeCountry.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(0, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Columns"
        '
        'cboAddressLines
        '
        Me.cboAddressLines.FormattingEnabled = True
        Me.cboAddressLines.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cboAddressLines.Location = New System.Drawing.Point(53, 0)
        Me.cboAddressLines.Name = "cboAddressLines"
        Me.cboAddressLines.Size = New System.Drawing.Size(54, 21)
        Me.cboAddressLines.TabIndex = 0
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.cmdApply)
        Me.pnlCommands.Controls.Add(Me.cmdCancel)
        Me.pnlCommands.Location = New System.Drawing.Point(1, 103)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(418, 43)
        Me.pnlCommands.TabIndex = 7
        '
        'frmUpdateElemSpec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(420, 146)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.pnlAddress)
        Me.Controls.Add(Me.pnlBinary)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmUpdateElemSpec"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Element"
        Me.pnlBinary.ResumeLayout(False)
        Me.pnlBinary.PerformLayout()
        Me.pnlTFValues.ResumeLayout(False)
        Me.pnlTFValues.PerformLayout()
        Me.pnlAddress.ResumeLayout(False)
        Me.pnlAddress.PerformLayout()
        Me.pnlCommands.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBinary As System.Windows.Forms.Panel
    Friend WithEvents pnlTFValues As System.Windows.Forms.Panel
    Friend WithEvents txtFalseLit As System.Windows.Forms.TextBox
    Friend WithEvents txtTrueLit As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkDefault As System.Windows.Forms.CheckBox
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents pnlAddress As System.Windows.Forms.Panel
    Friend WithEvents chkIncludeCountry As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboAddressLines As System.Windows.Forms.ComboBox
    Friend WithEvents pnlCommands As System.Windows.Forms.Panel

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSingleScreenAward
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
        Me.cmdAwards = New System.Windows.Forms.Button()
        Me.pnlAward = New System.Windows.Forms.Panel()
        Me.lblAwards = New System.Windows.Forms.Label()
        Me.cboAwards = New System.Windows.Forms.ComboBox()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblEntrant = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtTitleDesc = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlAward.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAwards
        '
        Me.cmdAwards.Location = New System.Drawing.Point(20, 126)
        Me.cmdAwards.Name = "cmdAwards"
        Me.cmdAwards.Size = New System.Drawing.Size(75, 23)
        Me.cmdAwards.TabIndex = 19
        Me.cmdAwards.Text = "Awards"
        Me.cmdAwards.UseVisualStyleBackColor = True
        '
        'pnlAward
        '
        Me.pnlAward.Controls.Add(Me.lblAwards)
        Me.pnlAward.Controls.Add(Me.cboAwards)
        Me.pnlAward.Location = New System.Drawing.Point(169, 73)
        Me.pnlAward.Name = "pnlAward"
        Me.pnlAward.Size = New System.Drawing.Size(359, 42)
        Me.pnlAward.TabIndex = 12
        '
        'lblAwards
        '
        Me.lblAwards.AutoSize = True
        Me.lblAwards.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAwards.Location = New System.Drawing.Point(3, 10)
        Me.lblAwards.Name = "lblAwards"
        Me.lblAwards.Size = New System.Drawing.Size(54, 20)
        Me.lblAwards.TabIndex = 0
        Me.lblAwards.Text = "Award"
        '
        'cboAwards
        '
        Me.cboAwards.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAwards.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAwards.FormattingEnabled = True
        Me.cboAwards.Items.AddRange(New Object() {"", "First", "Second", "Third", "Highly commended", "Commended"})
        Me.cboAwards.Location = New System.Drawing.Point(63, 7)
        Me.cboAwards.Name = "cboAwards"
        Me.cboAwards.Size = New System.Drawing.Size(290, 28)
        Me.cboAwards.TabIndex = 1
        '
        'cmdReturn
        '
        Me.cmdReturn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdReturn.Location = New System.Drawing.Point(588, 126)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(75, 23)
        Me.cmdReturn.TabIndex = 13
        Me.cmdReturn.Text = "Return"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.SystemColors.Window
        Me.lblID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblID.Location = New System.Drawing.Point(68, 9)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(42, 20)
        Me.lblID.TabIndex = 15
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEntrant
        '
        Me.lblEntrant.BackColor = System.Drawing.SystemColors.Window
        Me.lblEntrant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEntrant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEntrant.Location = New System.Drawing.Point(156, 9)
        Me.lblEntrant.Name = "lblEntrant"
        Me.lblEntrant.Size = New System.Drawing.Size(518, 20)
        Me.lblEntrant.TabIndex = 16
        Me.lblEntrant.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(17, 45)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(27, 13)
        Me.lblTitle.TabIndex = 17
        Me.lblTitle.Text = "Title"
        '
        'txtTitleDesc
        '
        Me.txtTitleDesc.Location = New System.Drawing.Point(68, 42)
        Me.txtTitleDesc.Name = "txtTitleDesc"
        Me.txtTitleDesc.Size = New System.Drawing.Size(606, 20)
        Me.txtTitleDesc.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Entry ID"
        '
        'frmSingleScreenAward
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(690, 164)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdAwards)
        Me.Controls.Add(Me.pnlAward)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblEntrant)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtTitleDesc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSingleScreenAward"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PhotoComp - Assign an award"
        Me.pnlAward.ResumeLayout(False)
        Me.pnlAward.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdAwards As Button
    Friend WithEvents pnlAward As Panel
    Friend WithEvents lblAwards As Label
    Friend WithEvents cboAwards As ComboBox
    Friend WithEvents cmdReturn As Button
    Friend WithEvents lblID As Label
    Friend WithEvents lblEntrant As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents txtTitleDesc As TextBox
    Friend WithEvents Label1 As Label
End Class

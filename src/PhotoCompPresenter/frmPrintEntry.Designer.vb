<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintEntry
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
        Me.txtTitleDesc = New System.Windows.Forms.TextBox()
        Me.lblEntrantLit = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cboAwards = New System.Windows.Forms.ComboBox()
        Me.lblAwards = New System.Windows.Forms.Label()
        Me.lblScore = New System.Windows.Forms.Label()
        Me.txtScore = New System.Windows.Forms.TextBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblEntrant = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.pnlScore = New System.Windows.Forms.Panel()
        Me.pnlAward = New System.Windows.Forms.Panel()
        Me.cmdHeldBack = New System.Windows.Forms.Button()
        Me.cmdAwards = New System.Windows.Forms.Button()
        Me.pnlScore.SuspendLayout()
        Me.pnlAward.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTitleDesc
        '
        Me.txtTitleDesc.Location = New System.Drawing.Point(63, 44)
        Me.txtTitleDesc.Name = "txtTitleDesc"
        Me.txtTitleDesc.Size = New System.Drawing.Size(606, 20)
        Me.txtTitleDesc.TabIndex = 9
        '
        'lblEntrantLit
        '
        Me.lblEntrantLit.AutoSize = True
        Me.lblEntrantLit.Location = New System.Drawing.Point(107, 15)
        Me.lblEntrantLit.Name = "lblEntrantLit"
        Me.lblEntrantLit.Size = New System.Drawing.Size(41, 13)
        Me.lblEntrantLit.TabIndex = 6
        Me.lblEntrantLit.Text = "Entrant"
        '
        'cmdApply
        '
        Me.cmdApply.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdApply.Enabled = False
        Me.cmdApply.Location = New System.Drawing.Point(583, 128)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 2
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.CausesValidation = False
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(24, 128)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(81, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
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
        'lblScore
        '
        Me.lblScore.AutoSize = True
        Me.lblScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore.Location = New System.Drawing.Point(3, 10)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(51, 20)
        Me.lblScore.TabIndex = 0
        Me.lblScore.Text = "Score"
        '
        'txtScore
        '
        Me.txtScore.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScore.Location = New System.Drawing.Point(71, 3)
        Me.txtScore.Name = "txtScore"
        Me.txtScore.Size = New System.Drawing.Size(52, 35)
        Me.txtScore.TabIndex = 1
        Me.txtScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(12, 47)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(27, 13)
        Me.lblTitle.TabIndex = 8
        Me.lblTitle.Text = "Title"
        '
        'lblEntrant
        '
        Me.lblEntrant.BackColor = System.Drawing.SystemColors.Window
        Me.lblEntrant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEntrant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEntrant.Location = New System.Drawing.Point(151, 11)
        Me.lblEntrant.Name = "lblEntrant"
        Me.lblEntrant.Size = New System.Drawing.Size(518, 20)
        Me.lblEntrant.TabIndex = 7
        Me.lblEntrant.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Entry ID"
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.SystemColors.Window
        Me.lblID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblID.Location = New System.Drawing.Point(63, 11)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(42, 20)
        Me.lblID.TabIndex = 5
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlScore
        '
        Me.pnlScore.Controls.Add(Me.lblScore)
        Me.pnlScore.Controls.Add(Me.txtScore)
        Me.pnlScore.Location = New System.Drawing.Point(110, 79)
        Me.pnlScore.Name = "pnlScore"
        Me.pnlScore.Size = New System.Drawing.Size(126, 42)
        Me.pnlScore.TabIndex = 0
        Me.pnlScore.Visible = False
        '
        'pnlAward
        '
        Me.pnlAward.Controls.Add(Me.lblAwards)
        Me.pnlAward.Controls.Add(Me.cboAwards)
        Me.pnlAward.Location = New System.Drawing.Point(246, 79)
        Me.pnlAward.Name = "pnlAward"
        Me.pnlAward.Size = New System.Drawing.Size(359, 42)
        Me.pnlAward.TabIndex = 1
        Me.pnlAward.Visible = False
        '
        'cmdHeldBack
        '
        Me.cmdHeldBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHeldBack.Location = New System.Drawing.Point(12, 79)
        Me.cmdHeldBack.Name = "cmdHeldBack"
        Me.cmdHeldBack.Size = New System.Drawing.Size(76, 42)
        Me.cmdHeldBack.TabIndex = 10
        Me.cmdHeldBack.Text = "Hold"
        Me.cmdHeldBack.UseVisualStyleBackColor = True
        Me.cmdHeldBack.Visible = False
        '
        'cmdAwards
        '
        Me.cmdAwards.Location = New System.Drawing.Point(117, 128)
        Me.cmdAwards.Name = "cmdAwards"
        Me.cmdAwards.Size = New System.Drawing.Size(75, 23)
        Me.cmdAwards.TabIndex = 11
        Me.cmdAwards.Text = "Awards"
        Me.cmdAwards.UseVisualStyleBackColor = True
        Me.cmdAwards.Visible = False
        '
        'frmPrintEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(675, 169)
        Me.Controls.Add(Me.cmdAwards)
        Me.Controls.Add(Me.cmdHeldBack)
        Me.Controls.Add(Me.pnlAward)
        Me.Controls.Add(Me.pnlScore)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblEntrant)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblEntrantLit)
        Me.Controls.Add(Me.txtTitleDesc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmPrintEntry"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmGeneralEntry"
        Me.pnlScore.ResumeLayout(False)
        Me.pnlScore.PerformLayout()
        Me.pnlAward.ResumeLayout(False)
        Me.pnlAward.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTitleDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblEntrantLit As System.Windows.Forms.Label
    Friend WithEvents txtScore As System.Windows.Forms.TextBox
    Friend WithEvents lblScore As System.Windows.Forms.Label
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cboAwards As System.Windows.Forms.ComboBox
    Friend WithEvents lblAwards As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblEntrant As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents pnlScore As System.Windows.Forms.Panel
    Friend WithEvents pnlAward As System.Windows.Forms.Panel
    Friend WithEvents cmdHeldBack As System.Windows.Forms.Button
    Friend WithEvents cmdAwards As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateJudge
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
        Me.txtJudgeHonours = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboSalut = New System.Windows.Forms.ComboBox()
        Me.txtJudgeLast = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtJudgeFirst = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboJudgeCountry = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtJudgePhone = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtJudgeEmail = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtJudgeHonours
        '
        Me.txtJudgeHonours.Location = New System.Drawing.Point(87, 59)
        Me.txtJudgeHonours.Name = "txtJudgeHonours"
        Me.txtJudgeHonours.Size = New System.Drawing.Size(225, 20)
        Me.txtJudgeHonours.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(34, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Honours"
        '
        'cboSalut
        '
        Me.cboSalut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSalut.FormattingEnabled = True
        Me.cboSalut.Items.AddRange(New Object() {"Mr.", "Mrs.", "Ms.", "Dr.", "Sir"})
        Me.cboSalut.Location = New System.Drawing.Point(76, 18)
        Me.cboSalut.Name = "cboSalut"
        Me.cboSalut.Size = New System.Drawing.Size(41, 21)
        Me.cboSalut.TabIndex = 1
        '
        'txtJudgeLast
        '
        Me.txtJudgeLast.AllowDrop = True
        Me.txtJudgeLast.Location = New System.Drawing.Point(382, 18)
        Me.txtJudgeLast.Name = "txtJudgeLast"
        Me.txtJudgeLast.Size = New System.Drawing.Size(178, 20)
        Me.txtJudgeLast.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(34, 21)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Judge*"
        '
        'txtJudgeFirst
        '
        Me.txtJudgeFirst.AllowDrop = True
        Me.txtJudgeFirst.Location = New System.Drawing.Point(123, 18)
        Me.txtJudgeFirst.Name = "txtJudgeFirst"
        Me.txtJudgeFirst.Size = New System.Drawing.Size(178, 20)
        Me.txtJudgeFirst.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(333, 62)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Country"
        '
        'cboJudgeCountry
        '
        Me.cboJudgeCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJudgeCountry.FormattingEnabled = True
        Me.cboJudgeCountry.Location = New System.Drawing.Point(382, 59)
        Me.cboJudgeCountry.Name = "cboJudgeCountry"
        Me.cboJudgeCountry.Size = New System.Drawing.Size(178, 21)
        Me.cboJudgeCountry.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(316, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Last name*"
        '
        'txtJudgePhone
        '
        Me.txtJudgePhone.AllowDrop = True
        Me.txtJudgePhone.Location = New System.Drawing.Point(410, 100)
        Me.txtJudgePhone.Name = "txtJudgePhone"
        Me.txtJudgePhone.Size = New System.Drawing.Size(150, 20)
        Me.txtJudgePhone.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(366, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Phone"
        '
        'txtJudgeEmail
        '
        Me.txtJudgeEmail.AllowDrop = True
        Me.txtJudgeEmail.Location = New System.Drawing.Point(116, 100)
        Me.txtJudgeEmail.Name = "txtJudgeEmail"
        Me.txtJudgeEmail.Size = New System.Drawing.Size(229, 20)
        Me.txtJudgeEmail.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 103)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Email address*"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(13, 138)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(485, 138)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 14
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'frmUpdateJudge
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(579, 174)
        Me.Controls.Add(Me.txtJudgeHonours)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtJudgePhone)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cboJudgeCountry)
        Me.Controls.Add(Me.txtJudgeLast)
        Me.Controls.Add(Me.cboSalut)
        Me.Controls.Add(Me.txtJudgeFirst)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtJudgeEmail)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimizeBox = False
        Me.Name = "frmUpdateJudge"
        Me.Text = "frmPSA_FIAPjudges"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtJudgeLast As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtJudgeFirst As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboJudgeCountry As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtJudgeEmail As Windows.Forms.TextBox
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents txtJudgePhone As Windows.Forms.TextBox
    Friend WithEvents cmdCancel As Windows.Forms.Button
    Friend WithEvents cmdApply As Windows.Forms.Button
    Friend WithEvents cboSalut As System.Windows.Forms.ComboBox
    Friend WithEvents txtJudgeHonours As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDecodeSFN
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblSFN = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.txtClub = New System.Windows.Forms.TextBox()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.chkTextIsTitle = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtClass = New System.Windows.Forms.TextBox()
        Me.lstMedClass = New System.Windows.Forms.ListBox()
        Me.cmdIgnore = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.lnkShowAbout = New System.Windows.Forms.LinkLabel()
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.pnlCommands.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "The file name"
        '
        'lblSFN
        '
        Me.lblSFN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSFN.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSFN.Location = New System.Drawing.Point(89, 19)
        Me.lblSFN.Name = "lblSFN"
        Me.lblSFN.Size = New System.Drawing.Size(394, 23)
        Me.lblSFN.TabIndex = 1
        Me.lblSFN.Text = "sfn"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(32, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "has been decoded as..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(56, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(357, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "but this is not a class in this competition. Select a new class or click Ignore"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(45, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "First name(s)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(45, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Last name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(45, 121)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Club"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(130, 64)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(173, 20)
        Me.txtFirstName.TabIndex = 8
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(130, 91)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(173, 20)
        Me.txtLastName.TabIndex = 9
        '
        'txtClub
        '
        Me.txtClub.Location = New System.Drawing.Point(130, 118)
        Me.txtClub.Name = "txtClub"
        Me.txtClub.Size = New System.Drawing.Size(236, 20)
        Me.txtClub.TabIndex = 10
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(130, 145)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(353, 20)
        Me.txtTitle.TabIndex = 11
        '
        'chkTextIsTitle
        '
        Me.chkTextIsTitle.AutoSize = True
        Me.chkTextIsTitle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTextIsTitle.Location = New System.Drawing.Point(42, 148)
        Me.chkTextIsTitle.Name = "chkTextIsTitle"
        Me.chkTextIsTitle.Size = New System.Drawing.Size(82, 17)
        Me.chkTextIsTitle.TabIndex = 12
        Me.chkTextIsTitle.Text = "Text - is title"
        Me.chkTextIsTitle.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(45, 175)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Class"
        '
        'txtClass
        '
        Me.txtClass.Location = New System.Drawing.Point(130, 172)
        Me.txtClass.Name = "txtClass"
        Me.txtClass.Size = New System.Drawing.Size(173, 20)
        Me.txtClass.TabIndex = 14
        '
        'lstMedClass
        '
        Me.lstMedClass.FormattingEnabled = True
        Me.lstMedClass.Location = New System.Drawing.Point(12, 229)
        Me.lstMedClass.Name = "lstMedClass"
        Me.lstMedClass.Size = New System.Drawing.Size(468, 108)
        Me.lstMedClass.TabIndex = 15
        '
        'cmdIgnore
        '
        Me.cmdIgnore.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdIgnore.Location = New System.Drawing.Point(15, 8)
        Me.cmdIgnore.Name = "cmdIgnore"
        Me.cmdIgnore.Size = New System.Drawing.Size(75, 23)
        Me.cmdIgnore.TabIndex = 16
        Me.cmdIgnore.Text = "Ignore"
        Me.cmdIgnore.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Enabled = False
        Me.cmdApply.Location = New System.Drawing.Point(409, 8)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 17
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'lnkShowAbout
        '
        Me.lnkShowAbout.AutoSize = True
        Me.lnkShowAbout.Location = New System.Drawing.Point(111, 13)
        Me.lnkShowAbout.Name = "lnkShowAbout"
        Me.lnkShowAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkShowAbout.TabIndex = 18
        Me.lnkShowAbout.TabStop = True
        Me.lnkShowAbout.Text = "About this page"
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.lnkShowAbout)
        Me.pnlCommands.Controls.Add(Me.cmdApply)
        Me.pnlCommands.Controls.Add(Me.cmdIgnore)
        Me.pnlCommands.Location = New System.Drawing.Point(0, 343)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(498, 43)
        Me.pnlCommands.TabIndex = 19
        '
        'frmDecodeSFN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdIgnore
        Me.ClientSize = New System.Drawing.Size(496, 384)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.lstMedClass)
        Me.Controls.Add(Me.txtClass)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkTextIsTitle)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.txtClub)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblSFN)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmDecodeSFN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmDecodeSFN"
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlCommands.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents lblSFN As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txtFirstName As TextBox
    Friend WithEvents txtLastName As TextBox
    Friend WithEvents txtClub As TextBox
    Friend WithEvents txtTitle As TextBox
    Friend WithEvents chkTextIsTitle As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtClass As TextBox
    Friend WithEvents lstMedClass As ListBox
    Friend WithEvents cmdIgnore As Button
    Friend WithEvents cmdApply As Button
    Friend WithEvents lnkShowAbout As LinkLabel
    Friend WithEvents pnlCommands As Panel
End Class

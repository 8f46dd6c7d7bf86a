<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeleteEntry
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
        Me.pnlText = New System.Windows.Forms.Panel()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.lblText = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.cmdDelEmail = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdDelNoEmail = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdDelSend = New System.Windows.Forms.Button()
        Me.pnlText.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlText
        '
        Me.pnlText.Controls.Add(Me.cmdDelSend)
        Me.pnlText.Controls.Add(Me.txtText)
        Me.pnlText.Controls.Add(Me.txtSubject)
        Me.pnlText.Controls.Add(Me.lblSubject)
        Me.pnlText.Controls.Add(Me.lblText)
        Me.pnlText.Location = New System.Drawing.Point(12, 176)
        Me.pnlText.Name = "pnlText"
        Me.pnlText.Size = New System.Drawing.Size(606, 292)
        Me.pnlText.TabIndex = 10
        '
        'txtText
        '
        Me.txtText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtText.Location = New System.Drawing.Point(18, 43)
        Me.txtText.Multiline = True
        Me.txtText.Name = "txtText"
        Me.txtText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtText.Size = New System.Drawing.Size(569, 213)
        Me.txtText.TabIndex = 3
        '
        'txtSubject
        '
        Me.txtSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubject.Location = New System.Drawing.Point(98, 2)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(478, 20)
        Me.txtSubject.TabIndex = 1
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = True
        Me.lblSubject.Location = New System.Drawing.Point(49, 5)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(43, 13)
        Me.lblSubject.TabIndex = 0
        Me.lblSubject.Text = "Subject"
        '
        'lblText
        '
        Me.lblText.AutoSize = True
        Me.lblText.Location = New System.Drawing.Point(16, 27)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(28, 13)
        Me.lblText.TabIndex = 2
        Me.lblText.Text = "Text"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(18, 20)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(35, 13)
        Me.lblName.TabIndex = 11
        Me.lblName.Text = "Name"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(18, 46)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(27, 13)
        Me.lblTitle.TabIndex = 12
        Me.lblTitle.Text = "Title"
        '
        'cmdDelEmail
        '
        Me.cmdDelEmail.Location = New System.Drawing.Point(258, 69)
        Me.cmdDelEmail.Name = "cmdDelEmail"
        Me.cmdDelEmail.Size = New System.Drawing.Size(23, 23)
        Me.cmdDelEmail.TabIndex = 13
        Me.cmdDelEmail.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(96, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Delete with email message"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(96, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Delete without message"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(99, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Cancel"
        '
        'cmdDelNoEmail
        '
        Me.cmdDelNoEmail.Location = New System.Drawing.Point(258, 105)
        Me.cmdDelNoEmail.Name = "cmdDelNoEmail"
        Me.cmdDelNoEmail.Size = New System.Drawing.Size(23, 23)
        Me.cmdDelNoEmail.TabIndex = 18
        Me.cmdDelNoEmail.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(258, 141)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(23, 23)
        Me.cmdCancel.TabIndex = 19
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdDelSend
        '
        Me.cmdDelSend.Location = New System.Drawing.Point(512, 262)
        Me.cmdDelSend.Name = "cmdDelSend"
        Me.cmdDelSend.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelSend.TabIndex = 11
        Me.cmdDelSend.Text = "Send"
        Me.cmdDelSend.UseVisualStyleBackColor = True
        '
        'frmDeleteEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(351, 175)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDelNoEmail)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdDelEmail)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.pnlText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDeleteEntry"
        Me.Text = "frmDeleteEntry"
        Me.pnlText.ResumeLayout(False)
        Me.pnlText.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlText As Panel
    Friend WithEvents txtText As TextBox
    Friend WithEvents txtSubject As TextBox
    Friend WithEvents lblSubject As Label
    Friend WithEvents lblText As Label
    Friend WithEvents cmdDelSend As Button
    Friend WithEvents lblName As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents cmdDelEmail As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cmdDelNoEmail As Button
    Friend WithEvents cmdCancel As Button
End Class

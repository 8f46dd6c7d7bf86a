<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCertificates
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
        Me.pgrBar = New System.Windows.Forms.ProgressBar()
        Me.cmdSend = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.chkAcceptances = New System.Windows.Forms.CheckBox()
        Me.chkCommendations = New System.Windows.Forms.CheckBox()
        Me.chkMedals = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdTest = New System.Windows.Forms.Button()
        Me.chkScore = New System.Windows.Forms.CheckBox()
        Me.txtScore = New System.Windows.Forms.TextBox()
        Me.pnlScore = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSendSelected = New System.Windows.Forms.RadioButton()
        Me.btnSendAll = New System.Windows.Forms.RadioButton()
        Me.pnlScore.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pgrBar
        '
        Me.pgrBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pgrBar.Location = New System.Drawing.Point(100, 194)
        Me.pgrBar.Name = "pgrBar"
        Me.pgrBar.Size = New System.Drawing.Size(145, 16)
        Me.pgrBar.TabIndex = 6
        Me.pgrBar.Visible = False
        '
        'cmdSend
        '
        Me.cmdSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSend.Location = New System.Drawing.Point(251, 190)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(75, 23)
        Me.cmdSend.TabIndex = 8
        Me.cmdSend.Text = "Send"
        Me.cmdSend.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(16, 190)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'chkAcceptances
        '
        Me.chkAcceptances.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAcceptances.Checked = True
        Me.chkAcceptances.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAcceptances.Location = New System.Drawing.Point(82, 108)
        Me.chkAcceptances.Name = "chkAcceptances"
        Me.chkAcceptances.Size = New System.Drawing.Size(104, 24)
        Me.chkAcceptances.TabIndex = 16
        Me.chkAcceptances.Text = "Acceeptances"
        Me.chkAcceptances.UseVisualStyleBackColor = True
        Me.chkAcceptances.Visible = False
        '
        'chkCommendations
        '
        Me.chkCommendations.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCommendations.Checked = True
        Me.chkCommendations.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCommendations.Location = New System.Drawing.Point(82, 78)
        Me.chkCommendations.Name = "chkCommendations"
        Me.chkCommendations.Size = New System.Drawing.Size(104, 24)
        Me.chkCommendations.TabIndex = 2
        Me.chkCommendations.Text = "Commendations"
        Me.chkCommendations.UseVisualStyleBackColor = True
        '
        'chkMedals
        '
        Me.chkMedals.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMedals.Checked = True
        Me.chkMedals.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMedals.Location = New System.Drawing.Point(82, 48)
        Me.chkMedals.Name = "chkMedals"
        Me.chkMedals.Size = New System.Drawing.Size(104, 24)
        Me.chkMedals.TabIndex = 1
        Me.chkMedals.Text = "Medals"
        Me.chkMedals.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(285, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Send an email with attached certificate(s) to entrants with..."
        '
        'cmdTest
        '
        Me.cmdTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdTest.Location = New System.Drawing.Point(134, 190)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(75, 23)
        Me.cmdTest.TabIndex = 7
        Me.cmdTest.Text = "Test"
        Me.cmdTest.UseVisualStyleBackColor = True
        '
        'chkScore
        '
        Me.chkScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkScore.Location = New System.Drawing.Point(4, 3)
        Me.chkScore.Name = "chkScore"
        Me.chkScore.Size = New System.Drawing.Size(164, 24)
        Me.chkScore.TabIndex = 0
        Me.chkScore.Text = "Images scoring         or more"
        Me.chkScore.UseVisualStyleBackColor = True
        '
        'txtScore
        '
        Me.txtScore.Location = New System.Drawing.Point(82, 5)
        Me.txtScore.Name = "txtScore"
        Me.txtScore.Size = New System.Drawing.Size(20, 20)
        Me.txtScore.TabIndex = 1
        Me.txtScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlScore
        '
        Me.pnlScore.Controls.Add(Me.txtScore)
        Me.pnlScore.Controls.Add(Me.chkScore)
        Me.pnlScore.Location = New System.Drawing.Point(81, 109)
        Me.pnlScore.Name = "pnlScore"
        Me.pnlScore.Size = New System.Drawing.Size(177, 29)
        Me.pnlScore.TabIndex = 3
        Me.pnlScore.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnSendSelected)
        Me.Panel1.Controls.Add(Me.btnSendAll)
        Me.Panel1.Location = New System.Drawing.Point(18, 151)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(308, 30)
        Me.Panel1.TabIndex = 4
        '
        'btnSendSelected
        '
        Me.btnSendSelected.AutoSize = True
        Me.btnSendSelected.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSendSelected.Location = New System.Drawing.Point(174, 3)
        Me.btnSendSelected.Name = "btnSendSelected"
        Me.btnSendSelected.Size = New System.Drawing.Size(118, 17)
        Me.btnSendSelected.TabIndex = 1
        Me.btnSendSelected.Text = "or selected entrants"
        Me.btnSendSelected.UseVisualStyleBackColor = True
        '
        'btnSendAll
        '
        Me.btnSendAll.AutoSize = True
        Me.btnSendAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSendAll.Checked = True
        Me.btnSendAll.Location = New System.Drawing.Point(3, 3)
        Me.btnSendAll.Name = "btnSendAll"
        Me.btnSendAll.Size = New System.Drawing.Size(161, 17)
        Me.btnSendAll.TabIndex = 0
        Me.btnSendAll.TabStop = True
        Me.btnSendAll.Text = "Send to all quaifying entrants"
        Me.btnSendAll.UseVisualStyleBackColor = True
        '
        'frmCertificates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(338, 222)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlScore)
        Me.Controls.Add(Me.cmdTest)
        Me.Controls.Add(Me.pgrBar)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.chkAcceptances)
        Me.Controls.Add(Me.chkCommendations)
        Me.Controls.Add(Me.chkMedals)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCertificates"
        Me.Text = "frmCertificates"
        Me.pnlScore.ResumeLayout(False)
        Me.pnlScore.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pgrBar As ProgressBar
    Friend WithEvents cmdSend As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents chkAcceptances As CheckBox
    Friend WithEvents chkCommendations As CheckBox
    Friend WithEvents chkMedals As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdTest As Button
    Friend WithEvents chkScore As CheckBox
    Friend WithEvents txtScore As TextBox
    Friend WithEvents pnlScore As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnSendSelected As RadioButton
    Friend WithEvents btnSendAll As RadioButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendEmail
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
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnAllEntrants = New System.Windows.Forms.RadioButton()
        Me.btnSpecificMembers = New System.Windows.Forms.RadioButton()
        Me.btnAllClubMembers = New System.Windows.Forms.RadioButton()
        Me.lblText = New System.Windows.Forms.Label()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.cmdSend = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.cmdAddAttachment = New System.Windows.Forms.Button()
        Me.lblAttachment = New System.Windows.Forms.Label()
        Me.btnSpecificEntrants = New System.Windows.Forms.RadioButton()
        Me.btnAckUnack = New System.Windows.Forms.RadioButton()
        Me.btnAckAll = New System.Windows.Forms.RadioButton()
        Me.lblAck = New System.Windows.Forms.Label()
        Me.lblSpecifc = New System.Windows.Forms.Label()
        Me.pnlText = New System.Windows.Forms.Panel()
        Me.pblCommands = New System.Windows.Forms.Panel()
        Me.btnAckSpecific = New System.Windows.Forms.RadioButton()
        Me.pnlText.SuspendLayout()
        Me.pblCommands.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAllEntrants
        '
        Me.btnAllEntrants.AutoSize = True
        Me.btnAllEntrants.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAllEntrants.Location = New System.Drawing.Point(194, 106)
        Me.btnAllEntrants.Name = "btnAllEntrants"
        Me.btnAllEntrants.Size = New System.Drawing.Size(77, 17)
        Me.btnAllEntrants.TabIndex = 6
        Me.btnAllEntrants.TabStop = True
        Me.btnAllEntrants.Text = "All entrants"
        Me.btnAllEntrants.UseVisualStyleBackColor = True
        '
        'btnSpecificMembers
        '
        Me.btnSpecificMembers.AutoSize = True
        Me.btnSpecificMembers.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSpecificMembers.Location = New System.Drawing.Point(317, 106)
        Me.btnSpecificMembers.Name = "btnSpecificMembers"
        Me.btnSpecificMembers.Size = New System.Drawing.Size(137, 17)
        Me.btnSpecificMembers.TabIndex = 7
        Me.btnSpecificMembers.TabStop = True
        Me.btnSpecificMembers.Text = "Specific club member(s)"
        Me.btnSpecificMembers.UseVisualStyleBackColor = True
        '
        'btnAllClubMembers
        '
        Me.btnAllClubMembers.AutoSize = True
        Me.btnAllClubMembers.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAllClubMembers.Location = New System.Drawing.Point(490, 106)
        Me.btnAllClubMembers.Name = "btnAllClubMembers"
        Me.btnAllClubMembers.Size = New System.Drawing.Size(104, 17)
        Me.btnAllClubMembers.TabIndex = 8
        Me.btnAllClubMembers.TabStop = True
        Me.btnAllClubMembers.Text = "All club members"
        Me.btnAllClubMembers.UseVisualStyleBackColor = True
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
        'txtText
        '
        Me.txtText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtText.Location = New System.Drawing.Point(18, 43)
        Me.txtText.Multiline = True
        Me.txtText.Name = "txtText"
        Me.txtText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtText.Size = New System.Drawing.Size(569, 223)
        Me.txtText.TabIndex = 3
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(116, 12)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 1
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'cmdSend
        '
        Me.cmdSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSend.Location = New System.Drawing.Point(513, 7)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(75, 23)
        Me.cmdSend.TabIndex = 4
        Me.cmdSend.Text = "Send"
        Me.cmdSend.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.CausesValidation = False
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(14, 7)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(81, 23)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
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
        'txtSubject
        '
        Me.txtSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubject.Location = New System.Drawing.Point(98, 2)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(478, 20)
        Me.txtSubject.TabIndex = 1
        '
        'cmdAddAttachment
        '
        Me.cmdAddAttachment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAddAttachment.Location = New System.Drawing.Point(221, 7)
        Me.cmdAddAttachment.Name = "cmdAddAttachment"
        Me.cmdAddAttachment.Size = New System.Drawing.Size(98, 23)
        Me.cmdAddAttachment.TabIndex = 2
        Me.cmdAddAttachment.Text = "Add attachment"
        Me.cmdAddAttachment.UseVisualStyleBackColor = True
        '
        'lblAttachment
        '
        Me.lblAttachment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAttachment.Location = New System.Drawing.Point(334, 12)
        Me.lblAttachment.Name = "lblAttachment"
        Me.lblAttachment.Size = New System.Drawing.Size(155, 18)
        Me.lblAttachment.TabIndex = 3
        '
        'btnSpecificEntrants
        '
        Me.btnSpecificEntrants.AutoSize = True
        Me.btnSpecificEntrants.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSpecificEntrants.Location = New System.Drawing.Point(47, 106)
        Me.btnSpecificEntrants.Name = "btnSpecificEntrants"
        Me.btnSpecificEntrants.Size = New System.Drawing.Size(110, 17)
        Me.btnSpecificEntrants.TabIndex = 5
        Me.btnSpecificEntrants.TabStop = True
        Me.btnSpecificEntrants.Text = "Specific entrant(s)"
        Me.btnSpecificEntrants.UseVisualStyleBackColor = True
        '
        'btnAckUnack
        '
        Me.btnAckUnack.AutoSize = True
        Me.btnAckUnack.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAckUnack.Location = New System.Drawing.Point(53, 48)
        Me.btnAckUnack.Name = "btnAckUnack"
        Me.btnAckUnack.Size = New System.Drawing.Size(230, 17)
        Me.btnAckUnack.TabIndex = 1
        Me.btnAckUnack.TabStop = True
        Me.btnAckUnack.Text = "Entrants that have not been acknowledged"
        Me.btnAckUnack.UseVisualStyleBackColor = True
        '
        'btnAckAll
        '
        Me.btnAckAll.AutoSize = True
        Me.btnAckAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAckAll.Location = New System.Drawing.Point(317, 48)
        Me.btnAckAll.Name = "btnAckAll"
        Me.btnAckAll.Size = New System.Drawing.Size(77, 17)
        Me.btnAckAll.TabIndex = 2
        Me.btnAckAll.TabStop = True
        Me.btnAckAll.Text = "All entrants"
        Me.btnAckAll.UseVisualStyleBackColor = True
        '
        'lblAck
        '
        Me.lblAck.AutoSize = True
        Me.lblAck.Location = New System.Drawing.Point(11, 19)
        Me.lblAck.Name = "lblAck"
        Me.lblAck.Size = New System.Drawing.Size(198, 13)
        Me.lblAck.TabIndex = 0
        Me.lblAck.Text = "Send or resend acknowledgements to ..."
        '
        'lblSpecifc
        '
        Me.lblSpecifc.AutoSize = True
        Me.lblSpecifc.Location = New System.Drawing.Point(13, 78)
        Me.lblSpecifc.Name = "lblSpecifc"
        Me.lblSpecifc.Size = New System.Drawing.Size(141, 13)
        Me.lblSpecifc.TabIndex = 4
        Me.lblSpecifc.Text = "or send a specific email to ..."
        '
        'pnlText
        '
        Me.pnlText.Controls.Add(Me.txtText)
        Me.pnlText.Controls.Add(Me.txtSubject)
        Me.pnlText.Controls.Add(Me.lblSubject)
        Me.pnlText.Controls.Add(Me.lblText)
        Me.pnlText.Location = New System.Drawing.Point(1, 131)
        Me.pnlText.Name = "pnlText"
        Me.pnlText.Size = New System.Drawing.Size(606, 275)
        Me.pnlText.TabIndex = 9
        '
        'pblCommands
        '
        Me.pblCommands.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pblCommands.Controls.Add(Me.lblAttachment)
        Me.pblCommands.Controls.Add(Me.cmdAddAttachment)
        Me.pblCommands.Controls.Add(Me.lnkAboutThisPage)
        Me.pblCommands.Controls.Add(Me.cmdSend)
        Me.pblCommands.Controls.Add(Me.cmdCancel)
        Me.pblCommands.Location = New System.Drawing.Point(2, 405)
        Me.pblCommands.Name = "pblCommands"
        Me.pblCommands.Size = New System.Drawing.Size(604, 38)
        Me.pblCommands.TabIndex = 10
        '
        'btnAckSpecific
        '
        Me.btnAckSpecific.AutoSize = True
        Me.btnAckSpecific.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAckSpecific.Location = New System.Drawing.Point(433, 48)
        Me.btnAckSpecific.Name = "btnAckSpecific"
        Me.btnAckSpecific.Size = New System.Drawing.Size(110, 17)
        Me.btnAckSpecific.TabIndex = 3
        Me.btnAckSpecific.TabStop = True
        Me.btnAckSpecific.Text = "Specific entrant(s)"
        Me.btnAckSpecific.UseVisualStyleBackColor = True
        '
        'frmSendEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(605, 445)
        Me.Controls.Add(Me.btnAckSpecific)
        Me.Controls.Add(Me.pblCommands)
        Me.Controls.Add(Me.pnlText)
        Me.Controls.Add(Me.btnSpecificEntrants)
        Me.Controls.Add(Me.lblSpecifc)
        Me.Controls.Add(Me.lblAck)
        Me.Controls.Add(Me.btnAckUnack)
        Me.Controls.Add(Me.btnAckAll)
        Me.Controls.Add(Me.btnAllClubMembers)
        Me.Controls.Add(Me.btnSpecificMembers)
        Me.Controls.Add(Me.btnAllEntrants)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSendEmail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmSendEmail"
        Me.pnlText.ResumeLayout(False)
        Me.pnlText.PerformLayout()
        Me.pblCommands.ResumeLayout(False)
        Me.pblCommands.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnAllEntrants As RadioButton
    Friend WithEvents btnSpecificMembers As RadioButton
    Friend WithEvents btnAllClubMembers As RadioButton
    Friend WithEvents lblText As Label
    Friend WithEvents txtText As TextBox
    Friend WithEvents lnkAboutThisPage As LinkLabel
    Friend WithEvents cmdSend As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents lblSubject As Label
    Friend WithEvents txtSubject As TextBox
    Friend WithEvents cmdAddAttachment As Button
    Friend WithEvents lblAttachment As Label
    Friend WithEvents btnSpecificEntrants As RadioButton
    Friend WithEvents btnAckUnack As RadioButton
    Friend WithEvents btnAckAll As RadioButton
    Friend WithEvents lblAck As Label
    Friend WithEvents lblSpecifc As Label
    Friend WithEvents pnlText As Panel
    Friend WithEvents pblCommands As Panel
    Friend WithEvents btnAckSpecific As RadioButton
End Class

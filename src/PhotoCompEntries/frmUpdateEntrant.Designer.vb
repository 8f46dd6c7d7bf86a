<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateEntrant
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
        Me.pnlEntrant = New System.Windows.Forms.Panel()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.cboFirstName = New System.Windows.Forms.ComboBox()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.chkPaidUp = New System.Windows.Forms.CheckBox()
        Me.chkClubMember = New System.Windows.Forms.CheckBox()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.cboClub = New System.Windows.Forms.ComboBox()
        Me.txtHonours = New System.Windows.Forms.TextBox()
        Me.lblHonours = New System.Windows.Forms.Label()
        Me.lblClub = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.cmdAcceptReturn = New System.Windows.Forms.Button()
        Me.lstEntrants = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlEntrant.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlEntrant
        '
        Me.pnlEntrant.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlEntrant.Controls.Add(Me.txtFirstName)
        Me.pnlEntrant.Controls.Add(Me.cboFirstName)
        Me.pnlEntrant.Controls.Add(Me.cmdRemove)
        Me.pnlEntrant.Controls.Add(Me.chkPaidUp)
        Me.pnlEntrant.Controls.Add(Me.chkClubMember)
        Me.pnlEntrant.Controls.Add(Me.cmdUpdate)
        Me.pnlEntrant.Controls.Add(Me.lblFirstName)
        Me.pnlEntrant.Controls.Add(Me.txtLastName)
        Me.pnlEntrant.Controls.Add(Me.cboClub)
        Me.pnlEntrant.Controls.Add(Me.txtHonours)
        Me.pnlEntrant.Controls.Add(Me.lblHonours)
        Me.pnlEntrant.Controls.Add(Me.lblClub)
        Me.pnlEntrant.Controls.Add(Me.lblEmail)
        Me.pnlEntrant.Controls.Add(Me.txtEmail)
        Me.pnlEntrant.Controls.Add(Me.lblLastName)
        Me.pnlEntrant.Location = New System.Drawing.Point(15, 332)
        Me.pnlEntrant.Name = "pnlEntrant"
        Me.pnlEntrant.Size = New System.Drawing.Size(813, 115)
        Me.pnlEntrant.TabIndex = 2
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(459, 8)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(339, 20)
        Me.txtFirstName.TabIndex = 3
        '
        'cboFirstName
        '
        Me.cboFirstName.AllowDrop = True
        Me.cboFirstName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFirstName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboFirstName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboFirstName.FormattingEnabled = True
        Me.cboFirstName.Location = New System.Drawing.Point(459, 0)
        Me.cboFirstName.Name = "cboFirstName"
        Me.cboFirstName.Size = New System.Drawing.Size(339, 21)
        Me.cboFirstName.Sorted = True
        Me.cboFirstName.TabIndex = 4
        Me.cboFirstName.Visible = False
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(223, 89)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemove.TabIndex = 13
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'chkPaidUp
        '
        Me.chkPaidUp.AutoSize = True
        Me.chkPaidUp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPaidUp.Enabled = False
        Me.chkPaidUp.Location = New System.Drawing.Point(111, 93)
        Me.chkPaidUp.Name = "chkPaidUp"
        Me.chkPaidUp.Size = New System.Drawing.Size(62, 17)
        Me.chkPaidUp.TabIndex = 12
        Me.chkPaidUp.Text = "Paid up"
        Me.chkPaidUp.UseVisualStyleBackColor = True
        '
        'chkClubMember
        '
        Me.chkClubMember.AutoSize = True
        Me.chkClubMember.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkClubMember.Location = New System.Drawing.Point(6, 93)
        Me.chkClubMember.Name = "chkClubMember"
        Me.chkClubMember.Size = New System.Drawing.Size(87, 17)
        Me.chkClubMember.TabIndex = 11
        Me.chkClubMember.Text = "Club member"
        Me.chkClubMember.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Enabled = False
        Me.cmdUpdate.Location = New System.Drawing.Point(723, 89)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpdate.TabIndex = 14
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'lblFirstName
        '
        Me.lblFirstName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(398, 11)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(55, 13)
        Me.lblFirstName.TabIndex = 2
        Me.lblFirstName.Text = "First name"
        '
        'txtLastName
        '
        Me.txtLastName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLastName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtLastName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtLastName.Location = New System.Drawing.Point(66, 8)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(326, 20)
        Me.txtLastName.TabIndex = 1
        '
        'cboClub
        '
        Me.cboClub.AllowDrop = True
        Me.cboClub.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboClub.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboClub.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboClub.FormattingEnabled = True
        Me.cboClub.Location = New System.Drawing.Point(66, 63)
        Me.cboClub.Name = "cboClub"
        Me.cboClub.Size = New System.Drawing.Size(732, 21)
        Me.cboClub.Sorted = True
        Me.cboClub.TabIndex = 10
        '
        'txtHonours
        '
        Me.txtHonours.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHonours.Location = New System.Drawing.Point(459, 37)
        Me.txtHonours.Name = "txtHonours"
        Me.txtHonours.Size = New System.Drawing.Size(339, 20)
        Me.txtHonours.TabIndex = 8
        '
        'lblHonours
        '
        Me.lblHonours.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHonours.AutoSize = True
        Me.lblHonours.Location = New System.Drawing.Point(398, 40)
        Me.lblHonours.Name = "lblHonours"
        Me.lblHonours.Size = New System.Drawing.Size(47, 13)
        Me.lblHonours.TabIndex = 7
        Me.lblHonours.Text = "Honours"
        '
        'lblClub
        '
        Me.lblClub.AutoSize = True
        Me.lblClub.Location = New System.Drawing.Point(4, 66)
        Me.lblClub.Name = "lblClub"
        Me.lblClub.Size = New System.Drawing.Size(28, 13)
        Me.lblClub.TabIndex = 9
        Me.lblClub.Text = "Club"
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(4, 40)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(32, 13)
        Me.lblEmail.TabIndex = 5
        Me.lblEmail.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.AllowDrop = True
        Me.txtEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.Location = New System.Drawing.Point(66, 37)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(326, 20)
        Me.txtEmail.TabIndex = 6
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Location = New System.Drawing.Point(4, 11)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(56, 13)
        Me.lblLastName.TabIndex = 0
        Me.lblLastName.Text = "Last name"
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(12, 462)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 3
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'cmdAcceptReturn
        '
        Me.cmdAcceptReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAcceptReturn.Location = New System.Drawing.Point(738, 457)
        Me.cmdAcceptReturn.Name = "cmdAcceptReturn"
        Me.cmdAcceptReturn.Size = New System.Drawing.Size(75, 23)
        Me.cmdAcceptReturn.TabIndex = 4
        Me.cmdAcceptReturn.Text = "Return"
        Me.cmdAcceptReturn.UseVisualStyleBackColor = True
        '
        'lstEntrants
        '
        Me.lstEntrants.FormattingEnabled = True
        Me.lstEntrants.Location = New System.Drawing.Point(180, 23)
        Me.lstEntrants.Name = "lstEntrants"
        Me.lstEntrants.Size = New System.Drawing.Size(434, 303)
        Me.lstEntrants.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Click on an entrant"
        '
        'frmUpdateEntrant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(837, 496)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstEntrants)
        Me.Controls.Add(Me.lnkAboutThisPage)
        Me.Controls.Add(Me.cmdAcceptReturn)
        Me.Controls.Add(Me.pnlEntrant)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUpdateEntrant"
        Me.Text = "frmUpdateEntrant"
        Me.pnlEntrant.ResumeLayout(False)
        Me.pnlEntrant.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlEntrant As Panel
    Friend WithEvents txtFirstName As TextBox
    Friend WithEvents lblFirstName As Label
    Friend WithEvents txtLastName As TextBox
    Friend WithEvents cboClub As ComboBox
    Friend WithEvents txtHonours As TextBox
    Friend WithEvents lblHonours As Label
    Friend WithEvents lblClub As Label
    Friend WithEvents lblEmail As Label
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents lblLastName As Label
    Friend WithEvents cmdUpdate As Button
    Friend WithEvents lnkAboutThisPage As LinkLabel
    Friend WithEvents cmdAcceptReturn As Button
    Friend WithEvents lstEntrants As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdRemove As Button
    Friend WithEvents chkPaidUp As CheckBox
    Friend WithEvents chkClubMember As CheckBox
    Friend WithEvents cboFirstName As ComboBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class

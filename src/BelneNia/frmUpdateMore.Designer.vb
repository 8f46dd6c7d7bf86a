<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateMore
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
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblMaxPgrs = New System.Windows.Forms.Label()
        Me.txtMinPgrs = New System.Windows.Forms.TextBox()
        Me.grpInterclub = New System.Windows.Forms.GroupBox()
        Me.chkSetSequence = New System.Windows.Forms.CheckBox()
        Me.lblMinPgrs = New System.Windows.Forms.Label()
        Me.txtMaxPgrs = New System.Windows.Forms.TextBox()
        Me.lblTotalEntries = New System.Windows.Forms.Label()
        Me.txtTotalEntries = New System.Windows.Forms.TextBox()
        Me.btnClubs = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSchools = New System.Windows.Forms.RadioButton()
        Me.btnGroups = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlCommands.SuspendLayout()
        Me.grpInterclub.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.lnkAboutThisPage)
        Me.pnlCommands.Controls.Add(Me.cmdApply)
        Me.pnlCommands.Controls.Add(Me.cmdCancel)
        Me.pnlCommands.Location = New System.Drawing.Point(2, 242)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(395, 43)
        Me.pnlCommands.TabIndex = 2
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(104, 15)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 1
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(310, 10)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 2
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(10, 10)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(79, 23)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblMaxPgrs
        '
        Me.lblMaxPgrs.AutoSize = True
        Me.lblMaxPgrs.Location = New System.Drawing.Point(27, 96)
        Me.lblMaxPgrs.Name = "lblMaxPgrs"
        Me.lblMaxPgrs.Size = New System.Drawing.Size(122, 13)
        Me.lblMaxPgrs.TabIndex = 4
        Me.lblMaxPgrs.Text = "Maximum photographers"
        '
        'txtMinPgrs
        '
        Me.txtMinPgrs.Location = New System.Drawing.Point(254, 60)
        Me.txtMinPgrs.Name = "txtMinPgrs"
        Me.txtMinPgrs.Size = New System.Drawing.Size(31, 20)
        Me.txtMinPgrs.TabIndex = 3
        Me.txtMinPgrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpInterclub
        '
        Me.grpInterclub.Controls.Add(Me.chkSetSequence)
        Me.grpInterclub.Controls.Add(Me.lblMinPgrs)
        Me.grpInterclub.Controls.Add(Me.txtMaxPgrs)
        Me.grpInterclub.Controls.Add(Me.lblTotalEntries)
        Me.grpInterclub.Controls.Add(Me.txtTotalEntries)
        Me.grpInterclub.Controls.Add(Me.lblMaxPgrs)
        Me.grpInterclub.Controls.Add(Me.txtMinPgrs)
        Me.grpInterclub.Location = New System.Drawing.Point(22, 63)
        Me.grpInterclub.Name = "grpInterclub"
        Me.grpInterclub.Size = New System.Drawing.Size(325, 171)
        Me.grpInterclub.TabIndex = 1
        Me.grpInterclub.TabStop = False
        Me.grpInterclub.Text = "Interclub competitions"
        '
        'chkSetSequence
        '
        Me.chkSetSequence.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSetSequence.Location = New System.Drawing.Point(27, 129)
        Me.chkSetSequence.Name = "chkSetSequence"
        Me.chkSetSequence.Size = New System.Drawing.Size(247, 24)
        Me.chkSetSequence.TabIndex = 6
        Me.chkSetSequence.Text = "Allow clubs to set the sequence"
        Me.chkSetSequence.UseVisualStyleBackColor = True
        '
        'lblMinPgrs
        '
        Me.lblMinPgrs.AutoSize = True
        Me.lblMinPgrs.Location = New System.Drawing.Point(27, 63)
        Me.lblMinPgrs.Name = "lblMinPgrs"
        Me.lblMinPgrs.Size = New System.Drawing.Size(119, 13)
        Me.lblMinPgrs.TabIndex = 2
        Me.lblMinPgrs.Text = "Minimum photographers"
        '
        'txtMaxPgrs
        '
        Me.txtMaxPgrs.Location = New System.Drawing.Point(254, 93)
        Me.txtMaxPgrs.Name = "txtMaxPgrs"
        Me.txtMaxPgrs.Size = New System.Drawing.Size(31, 20)
        Me.txtMaxPgrs.TabIndex = 5
        Me.txtMaxPgrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalEntries
        '
        Me.lblTotalEntries.AutoSize = True
        Me.lblTotalEntries.Location = New System.Drawing.Point(27, 30)
        Me.lblTotalEntries.Name = "lblTotalEntries"
        Me.lblTotalEntries.Size = New System.Drawing.Size(65, 13)
        Me.lblTotalEntries.TabIndex = 0
        Me.lblTotalEntries.Text = "Total entries"
        '
        'txtTotalEntries
        '
        Me.txtTotalEntries.Location = New System.Drawing.Point(254, 27)
        Me.txtTotalEntries.Name = "txtTotalEntries"
        Me.txtTotalEntries.Size = New System.Drawing.Size(31, 20)
        Me.txtTotalEntries.TabIndex = 1
        Me.txtTotalEntries.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnClubs
        '
        Me.btnClubs.AutoSize = True
        Me.btnClubs.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClubs.Checked = True
        Me.btnClubs.Location = New System.Drawing.Point(169, 21)
        Me.btnClubs.Name = "btnClubs"
        Me.btnClubs.Size = New System.Drawing.Size(50, 17)
        Me.btnClubs.TabIndex = 4
        Me.btnClubs.TabStop = True
        Me.btnClubs.Text = "clubs"
        Me.btnClubs.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "This is competition is between"
        '
        'btnSchools
        '
        Me.btnSchools.AutoSize = True
        Me.btnSchools.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSchools.Location = New System.Drawing.Point(222, 21)
        Me.btnSchools.Name = "btnSchools"
        Me.btnSchools.Size = New System.Drawing.Size(61, 17)
        Me.btnSchools.TabIndex = 6
        Me.btnSchools.Text = "schools"
        Me.btnSchools.UseVisualStyleBackColor = True
        '
        'btnGroups
        '
        Me.btnGroups.AutoSize = True
        Me.btnGroups.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGroups.Location = New System.Drawing.Point(285, 21)
        Me.btnGroups.Name = "btnGroups"
        Me.btnGroups.Size = New System.Drawing.Size(84, 17)
        Me.btnGroups.TabIndex = 7
        Me.btnGroups.Text = "other groups"
        Me.btnGroups.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnGroups)
        Me.Panel1.Controls.Add(Me.btnSchools)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnClubs)
        Me.Panel1.Location = New System.Drawing.Point(2, 13)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(394, 50)
        Me.Panel1.TabIndex = 8
        '
        'frmUpdateMore
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(398, 286)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.grpInterclub)
        Me.Controls.Add(Me.pnlCommands)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUpdateMore"
        Me.Text = "frmUpdateMore"
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlCommands.PerformLayout()
        Me.grpInterclub.ResumeLayout(False)
        Me.grpInterclub.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlCommands As System.Windows.Forms.Panel
    Friend WithEvents lnkAboutThisPage As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblMaxPgrs As System.Windows.Forms.Label
    Friend WithEvents txtMinPgrs As System.Windows.Forms.TextBox
    Friend WithEvents grpInterclub As System.Windows.Forms.GroupBox
    Friend WithEvents chkSetSequence As System.Windows.Forms.CheckBox
    Friend WithEvents lblMinPgrs As System.Windows.Forms.Label
    Friend WithEvents txtMaxPgrs As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalEntries As System.Windows.Forms.Label
    Friend WithEvents txtTotalEntries As System.Windows.Forms.TextBox
    Friend WithEvents btnClubs As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSchools As System.Windows.Forms.RadioButton
    Friend WithEvents btnGroups As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class

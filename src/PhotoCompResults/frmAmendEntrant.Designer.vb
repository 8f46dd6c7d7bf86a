<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAmendEntrant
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.lblEntrant = New System.Windows.Forms.Label()
        Me.lblCombine = New System.Windows.Forms.Label()
        Me.cboCombine = New System.Windows.Forms.ComboBox()
        Me.chkMember = New System.Windows.Forms.CheckBox()
        Me.chkPaidUp = New System.Windows.Forms.CheckBox()
        Me.lstEntryClasses = New System.Windows.Forms.ListBox()
        Me.cmdExclude = New System.Windows.Forms.Button()
        Me.cmdChange = New System.Windows.Forms.Button()
        Me.grpClasses = New System.Windows.Forms.GroupBox()
        Me.cmdRestore = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtHonours = New System.Windows.Forms.TextBox()
        Me.lblHonours = New System.Windows.Forms.Label()
        Me.grpClasses.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Entrant"
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(356, 287)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 28
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(15, 287)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 26
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(111, 292)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 27
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'lblEntrant
        '
        Me.lblEntrant.BackColor = System.Drawing.Color.White
        Me.lblEntrant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEntrant.Location = New System.Drawing.Point(103, 8)
        Me.lblEntrant.Name = "lblEntrant"
        Me.lblEntrant.Size = New System.Drawing.Size(328, 20)
        Me.lblEntrant.TabIndex = 29
        '
        'lblCombine
        '
        Me.lblCombine.AutoSize = True
        Me.lblCombine.Location = New System.Drawing.Point(12, 40)
        Me.lblCombine.Name = "lblCombine"
        Me.lblCombine.Size = New System.Drawing.Size(70, 13)
        Me.lblCombine.TabIndex = 30
        Me.lblCombine.Text = "Combine with"
        '
        'cboCombine
        '
        Me.cboCombine.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboCombine.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCombine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCombine.FormattingEnabled = True
        Me.cboCombine.Location = New System.Drawing.Point(103, 37)
        Me.cboCombine.Name = "cboCombine"
        Me.cboCombine.Size = New System.Drawing.Size(328, 21)
        Me.cboCombine.TabIndex = 31
        '
        'chkMember
        '
        Me.chkMember.AutoSize = True
        Me.chkMember.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMember.Location = New System.Drawing.Point(13, 70)
        Me.chkMember.Name = "chkMember"
        Me.chkMember.Size = New System.Drawing.Size(106, 17)
        Me.chkMember.TabIndex = 33
        Me.chkMember.Text = "Is a club member"
        Me.chkMember.UseVisualStyleBackColor = True
        '
        'chkPaidUp
        '
        Me.chkPaidUp.AutoSize = True
        Me.chkPaidUp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPaidUp.Location = New System.Drawing.Point(130, 70)
        Me.chkPaidUp.Name = "chkPaidUp"
        Me.chkPaidUp.Size = New System.Drawing.Size(72, 17)
        Me.chkPaidUp.TabIndex = 34
        Me.chkPaidUp.Text = "Is paid-up"
        Me.chkPaidUp.UseVisualStyleBackColor = True
        '
        'lstEntryClasses
        '
        Me.lstEntryClasses.FormattingEnabled = True
        Me.lstEntryClasses.Location = New System.Drawing.Point(6, 19)
        Me.lstEntryClasses.Name = "lstEntryClasses"
        Me.lstEntryClasses.Size = New System.Drawing.Size(341, 160)
        Me.lstEntryClasses.TabIndex = 35
        '
        'cmdExclude
        '
        Me.cmdExclude.Enabled = False
        Me.cmdExclude.Location = New System.Drawing.Point(354, 19)
        Me.cmdExclude.Name = "cmdExclude"
        Me.cmdExclude.Size = New System.Drawing.Size(56, 23)
        Me.cmdExclude.TabIndex = 37
        Me.cmdExclude.Text = "Remove"
        Me.cmdExclude.UseVisualStyleBackColor = True
        '
        'cmdChange
        '
        Me.cmdChange.Enabled = False
        Me.cmdChange.Location = New System.Drawing.Point(353, 58)
        Me.cmdChange.Name = "cmdChange"
        Me.cmdChange.Size = New System.Drawing.Size(56, 23)
        Me.cmdChange.TabIndex = 38
        Me.cmdChange.Text = "Change"
        Me.cmdChange.UseVisualStyleBackColor = True
        '
        'grpClasses
        '
        Me.grpClasses.Controls.Add(Me.cmdRestore)
        Me.grpClasses.Controls.Add(Me.lstEntryClasses)
        Me.grpClasses.Controls.Add(Me.cmdChange)
        Me.grpClasses.Controls.Add(Me.cmdExclude)
        Me.grpClasses.Location = New System.Drawing.Point(15, 93)
        Me.grpClasses.Name = "grpClasses"
        Me.grpClasses.Size = New System.Drawing.Size(416, 188)
        Me.grpClasses.TabIndex = 39
        Me.grpClasses.TabStop = False
        Me.grpClasses.Text = "Classes entered in this league ..."
        '
        'cmdRestore
        '
        Me.cmdRestore.Location = New System.Drawing.Point(353, 98)
        Me.cmdRestore.Name = "cmdRestore"
        Me.cmdRestore.Size = New System.Drawing.Size(56, 23)
        Me.cmdRestore.TabIndex = 39
        Me.cmdRestore.Text = "Restore"
        Me.cmdRestore.UseVisualStyleBackColor = True
        '
        'ToolTip
        '
        Me.ToolTip.ShowAlways = True
        '
        'txtHonours
        '
        Me.txtHonours.Location = New System.Drawing.Point(264, 67)
        Me.txtHonours.Name = "txtHonours"
        Me.txtHonours.Size = New System.Drawing.Size(167, 20)
        Me.txtHonours.TabIndex = 41
        '
        'lblHonours
        '
        Me.lblHonours.AutoSize = True
        Me.lblHonours.Location = New System.Drawing.Point(213, 70)
        Me.lblHonours.Name = "lblHonours"
        Me.lblHonours.Size = New System.Drawing.Size(47, 13)
        Me.lblHonours.TabIndex = 40
        Me.lblHonours.Text = "Honours"
        '
        'frmAmendEntrant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(447, 323)
        Me.Controls.Add(Me.txtHonours)
        Me.Controls.Add(Me.lblHonours)
        Me.Controls.Add(Me.grpClasses)
        Me.Controls.Add(Me.chkPaidUp)
        Me.Controls.Add(Me.chkMember)
        Me.Controls.Add(Me.cboCombine)
        Me.Controls.Add(Me.lblCombine)
        Me.Controls.Add(Me.lblEntrant)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lnkAboutThisPage)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAmendEntrant"
        Me.Text = "frmAmendEntrant"
        Me.grpClasses.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents cmdApply As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents lnkAboutThisPage As LinkLabel
    Friend WithEvents lblEntrant As Label
    Friend WithEvents lblCombine As Label
    Friend WithEvents cboCombine As ComboBox
    Friend WithEvents chkMember As CheckBox
    Friend WithEvents chkPaidUp As System.Windows.Forms.CheckBox
    Friend WithEvents lstEntryClasses As System.Windows.Forms.ListBox
    Friend WithEvents cmdExclude As System.Windows.Forms.Button
    Friend WithEvents cmdChange As System.Windows.Forms.Button
    Friend WithEvents grpClasses As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cmdRestore As System.Windows.Forms.Button
    Friend WithEvents txtHonours As System.Windows.Forms.TextBox
    Friend WithEvents lblHonours As System.Windows.Forms.Label
End Class

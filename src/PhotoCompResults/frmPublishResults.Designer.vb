<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPublishResults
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
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.lblMedium = New System.Windows.Forms.Label()
        Me.cboMedium = New System.Windows.Forms.ComboBox()
        Me.grpSelectEntryElements = New System.Windows.Forms.GroupBox()
        Me.chkTotScore = New System.Windows.Forms.CheckBox()
        Me.chkID = New System.Windows.Forms.CheckBox()
        Me.chkEntryNumber = New System.Windows.Forms.CheckBox()
        Me.chkClub = New System.Windows.Forms.CheckBox()
        Me.chkScore = New System.Windows.Forms.CheckBox()
        Me.chkImageTitle = New System.Windows.Forms.CheckBox()
        Me.chkEntrant = New System.Windows.Forms.CheckBox()
        Me.chkRank = New System.Windows.Forms.CheckBox()
        Me.grpSequence = New System.Windows.Forms.GroupBox()
        Me.btnSeqAscending = New System.Windows.Forms.RadioButton()
        Me.btnSeqDescending = New System.Windows.Forms.RadioButton()
        Me.btnSeqAsShown = New System.Windows.Forms.RadioButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboClass = New System.Windows.Forms.ComboBox()
        Me.lblCLass = New System.Windows.Forms.Label()
        Me.grpSelectEntries = New System.Windows.Forms.GroupBox()
        Me.lblEntriesDownTo = New System.Windows.Forms.Label()
        Me.btnEntriesAll = New System.Windows.Forms.RadioButton()
        Me.cboEntriesMinimum = New System.Windows.Forms.ComboBox()
        Me.btnEntriesRank = New System.Windows.Forms.RadioButton()
        Me.btnEntriesScore = New System.Windows.Forms.RadioButton()
        Me.btnEntriesTop = New System.Windows.Forms.RadioButton()
        Me.grpSelectHeaderElements = New System.Windows.Forms.GroupBox()
        Me.lblCompName = New System.Windows.Forms.Label()
        Me.chkDate = New System.Windows.Forms.CheckBox()
        Me.chkJudge = New System.Windows.Forms.CheckBox()
        Me.chkHostClub = New System.Windows.Forms.CheckBox()
        Me.chkClubs = New System.Windows.Forms.CheckBox()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.chkPreview = New System.Windows.Forms.CheckBox()
        Me.grpSelectEntryElements.SuspendLayout()
        Me.grpSequence.SuspendLayout()
        Me.grpSelectEntries.SuspendLayout()
        Me.grpSelectHeaderElements.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(560, 267)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(75, 23)
        Me.cmdPrint.TabIndex = 15
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(11, 267)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(108, 272)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 12
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'lblMedium
        '
        Me.lblMedium.AutoSize = True
        Me.lblMedium.Location = New System.Drawing.Point(15, 18)
        Me.lblMedium.Name = "lblMedium"
        Me.lblMedium.Size = New System.Drawing.Size(76, 13)
        Me.lblMedium.TabIndex = 0
        Me.lblMedium.Text = "Select medium"
        '
        'cboMedium
        '
        Me.cboMedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMedium.FormattingEnabled = True
        Me.cboMedium.Location = New System.Drawing.Point(97, 15)
        Me.cboMedium.Name = "cboMedium"
        Me.cboMedium.Size = New System.Drawing.Size(93, 21)
        Me.cboMedium.TabIndex = 1
        '
        'grpSelectEntryElements
        '
        Me.grpSelectEntryElements.Controls.Add(Me.chkTotScore)
        Me.grpSelectEntryElements.Controls.Add(Me.chkID)
        Me.grpSelectEntryElements.Controls.Add(Me.chkEntryNumber)
        Me.grpSelectEntryElements.Controls.Add(Me.chkClub)
        Me.grpSelectEntryElements.Controls.Add(Me.chkScore)
        Me.grpSelectEntryElements.Controls.Add(Me.chkImageTitle)
        Me.grpSelectEntryElements.Controls.Add(Me.chkEntrant)
        Me.grpSelectEntryElements.Controls.Add(Me.chkRank)
        Me.grpSelectEntryElements.Location = New System.Drawing.Point(200, 43)
        Me.grpSelectEntryElements.Name = "grpSelectEntryElements"
        Me.grpSelectEntryElements.Size = New System.Drawing.Size(318, 112)
        Me.grpSelectEntryElements.TabIndex = 6
        Me.grpSelectEntryElements.TabStop = False
        Me.grpSelectEntryElements.Text = "Select entry elements"
        '
        'chkTotScore
        '
        Me.chkTotScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTotScore.Location = New System.Drawing.Point(168, 88)
        Me.chkTotScore.Name = "chkTotScore"
        Me.chkTotScore.Size = New System.Drawing.Size(140, 17)
        Me.chkTotScore.TabIndex = 7
        Me.chkTotScore.Text = "Total score for entrant"
        Me.chkTotScore.UseVisualStyleBackColor = True
        '
        'chkID
        '
        Me.chkID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkID.Location = New System.Drawing.Point(168, 19)
        Me.chkID.Name = "chkID"
        Me.chkID.Size = New System.Drawing.Size(140, 17)
        Me.chkID.TabIndex = 1
        Me.chkID.Text = "Entry ID"
        Me.chkID.UseVisualStyleBackColor = True
        '
        'chkEntryNumber
        '
        Me.chkEntryNumber.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEntryNumber.Location = New System.Drawing.Point(12, 19)
        Me.chkEntryNumber.Name = "chkEntryNumber"
        Me.chkEntryNumber.Size = New System.Drawing.Size(140, 17)
        Me.chkEntryNumber.TabIndex = 0
        Me.chkEntryNumber.Text = "Entry no."
        Me.chkEntryNumber.UseVisualStyleBackColor = True
        '
        'chkClub
        '
        Me.chkClub.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkClub.Location = New System.Drawing.Point(168, 65)
        Me.chkClub.Name = "chkClub"
        Me.chkClub.Size = New System.Drawing.Size(140, 17)
        Me.chkClub.TabIndex = 5
        Me.chkClub.Text = "Entrant's Club"
        Me.chkClub.UseVisualStyleBackColor = True
        '
        'chkScore
        '
        Me.chkScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkScore.Checked = True
        Me.chkScore.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkScore.Location = New System.Drawing.Point(168, 42)
        Me.chkScore.Name = "chkScore"
        Me.chkScore.Size = New System.Drawing.Size(140, 17)
        Me.chkScore.TabIndex = 3
        Me.chkScore.Text = "Score/Award"
        Me.chkScore.UseVisualStyleBackColor = True
        '
        'chkImageTitle
        '
        Me.chkImageTitle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkImageTitle.Checked = True
        Me.chkImageTitle.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkImageTitle.Location = New System.Drawing.Point(12, 88)
        Me.chkImageTitle.Name = "chkImageTitle"
        Me.chkImageTitle.Size = New System.Drawing.Size(140, 17)
        Me.chkImageTitle.TabIndex = 6
        Me.chkImageTitle.Text = "Image title/description"
        Me.chkImageTitle.UseVisualStyleBackColor = True
        '
        'chkEntrant
        '
        Me.chkEntrant.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEntrant.Checked = True
        Me.chkEntrant.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEntrant.Location = New System.Drawing.Point(12, 65)
        Me.chkEntrant.Name = "chkEntrant"
        Me.chkEntrant.Size = New System.Drawing.Size(140, 17)
        Me.chkEntrant.TabIndex = 4
        Me.chkEntrant.Text = "Entrant"
        Me.chkEntrant.UseVisualStyleBackColor = True
        '
        'chkRank
        '
        Me.chkRank.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRank.Checked = True
        Me.chkRank.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRank.Location = New System.Drawing.Point(12, 42)
        Me.chkRank.Name = "chkRank"
        Me.chkRank.Size = New System.Drawing.Size(140, 17)
        Me.chkRank.TabIndex = 2
        Me.chkRank.Text = "Rank"
        Me.chkRank.UseVisualStyleBackColor = True
        '
        'grpSequence
        '
        Me.grpSequence.Controls.Add(Me.btnSeqAscending)
        Me.grpSequence.Controls.Add(Me.btnSeqDescending)
        Me.grpSequence.Controls.Add(Me.btnSeqAsShown)
        Me.grpSequence.Location = New System.Drawing.Point(12, 214)
        Me.grpSequence.Name = "grpSequence"
        Me.grpSequence.Size = New System.Drawing.Size(623, 47)
        Me.grpSequence.TabIndex = 8
        Me.grpSequence.TabStop = False
        Me.grpSequence.Text = "Sequence"
        '
        'btnSeqAscending
        '
        Me.btnSeqAscending.AutoSize = True
        Me.btnSeqAscending.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSeqAscending.Location = New System.Drawing.Point(134, 19)
        Me.btnSeqAscending.Name = "btnSeqAscending"
        Me.btnSeqAscending.Size = New System.Drawing.Size(99, 17)
        Me.btnSeqAscending.TabIndex = 1
        Me.btnSeqAscending.Text = "Ascending rank"
        Me.btnSeqAscending.UseVisualStyleBackColor = True
        '
        'btnSeqDescending
        '
        Me.btnSeqDescending.AutoSize = True
        Me.btnSeqDescending.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSeqDescending.Checked = True
        Me.btnSeqDescending.Location = New System.Drawing.Point(7, 19)
        Me.btnSeqDescending.Name = "btnSeqDescending"
        Me.btnSeqDescending.Size = New System.Drawing.Size(106, 17)
        Me.btnSeqDescending.TabIndex = 0
        Me.btnSeqDescending.TabStop = True
        Me.btnSeqDescending.Text = "Descending rank"
        Me.btnSeqDescending.UseVisualStyleBackColor = True
        '
        'btnSeqAsShown
        '
        Me.btnSeqAsShown.AutoSize = True
        Me.btnSeqAsShown.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSeqAsShown.Location = New System.Drawing.Point(253, 19)
        Me.btnSeqAsShown.Name = "btnSeqAsShown"
        Me.btnSeqAsShown.Size = New System.Drawing.Size(139, 17)
        Me.btnSeqAsShown.TabIndex = 2
        Me.btnSeqAsShown.Text = "As shown in competition"
        Me.btnSeqAsShown.UseVisualStyleBackColor = True
        '
        'cboClass
        '
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.FormattingEnabled = True
        Me.cboClass.Location = New System.Drawing.Point(271, 14)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(165, 21)
        Me.cboClass.TabIndex = 3
        '
        'lblCLass
        '
        Me.lblCLass.AutoSize = True
        Me.lblCLass.Location = New System.Drawing.Point(204, 18)
        Me.lblCLass.Name = "lblCLass"
        Me.lblCLass.Size = New System.Drawing.Size(64, 13)
        Me.lblCLass.TabIndex = 2
        Me.lblCLass.Text = "Select class"
        '
        'grpSelectEntries
        '
        Me.grpSelectEntries.Controls.Add(Me.lblEntriesDownTo)
        Me.grpSelectEntries.Controls.Add(Me.btnEntriesAll)
        Me.grpSelectEntries.Controls.Add(Me.cboEntriesMinimum)
        Me.grpSelectEntries.Controls.Add(Me.btnEntriesRank)
        Me.grpSelectEntries.Controls.Add(Me.btnEntriesScore)
        Me.grpSelectEntries.Controls.Add(Me.btnEntriesTop)
        Me.grpSelectEntries.Location = New System.Drawing.Point(12, 161)
        Me.grpSelectEntries.Name = "grpSelectEntries"
        Me.grpSelectEntries.Size = New System.Drawing.Size(623, 47)
        Me.grpSelectEntries.TabIndex = 7
        Me.grpSelectEntries.TabStop = False
        Me.grpSelectEntries.Text = "Select entries"
        '
        'lblEntriesDownTo
        '
        Me.lblEntriesDownTo.AutoSize = True
        Me.lblEntriesDownTo.Location = New System.Drawing.Point(248, 21)
        Me.lblEntriesDownTo.Name = "lblEntriesDownTo"
        Me.lblEntriesDownTo.Size = New System.Drawing.Size(45, 13)
        Me.lblEntriesDownTo.TabIndex = 4
        Me.lblEntriesDownTo.Text = "down to"
        Me.lblEntriesDownTo.Visible = False
        '
        'btnEntriesAll
        '
        Me.btnEntriesAll.AutoSize = True
        Me.btnEntriesAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEntriesAll.Checked = True
        Me.btnEntriesAll.Location = New System.Drawing.Point(8, 19)
        Me.btnEntriesAll.Name = "btnEntriesAll"
        Me.btnEntriesAll.Size = New System.Drawing.Size(36, 17)
        Me.btnEntriesAll.TabIndex = 0
        Me.btnEntriesAll.TabStop = True
        Me.btnEntriesAll.Text = "All"
        Me.btnEntriesAll.UseVisualStyleBackColor = True
        '
        'cboEntriesMinimum
        '
        Me.cboEntriesMinimum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEntriesMinimum.FormattingEnabled = True
        Me.cboEntriesMinimum.Items.AddRange(New Object() {"1"})
        Me.cboEntriesMinimum.Location = New System.Drawing.Point(299, 18)
        Me.cboEntriesMinimum.Name = "cboEntriesMinimum"
        Me.cboEntriesMinimum.Size = New System.Drawing.Size(51, 21)
        Me.cboEntriesMinimum.TabIndex = 5
        Me.cboEntriesMinimum.Visible = False
        '
        'btnEntriesRank
        '
        Me.btnEntriesRank.AutoSize = True
        Me.btnEntriesRank.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEntriesRank.Location = New System.Drawing.Point(50, 19)
        Me.btnEntriesRank.Name = "btnEntriesRank"
        Me.btnEntriesRank.Size = New System.Drawing.Size(61, 17)
        Me.btnEntriesRank.TabIndex = 1
        Me.btnEntriesRank.Text = "By rank"
        Me.btnEntriesRank.UseVisualStyleBackColor = True
        '
        'btnEntriesScore
        '
        Me.btnEntriesScore.AutoSize = True
        Me.btnEntriesScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEntriesScore.Location = New System.Drawing.Point(116, 19)
        Me.btnEntriesScore.Name = "btnEntriesScore"
        Me.btnEntriesScore.Size = New System.Drawing.Size(67, 17)
        Me.btnEntriesScore.TabIndex = 2
        Me.btnEntriesScore.TabStop = True
        Me.btnEntriesScore.Text = "by Score"
        Me.btnEntriesScore.UseVisualStyleBackColor = True
        '
        'btnEntriesTop
        '
        Me.btnEntriesTop.AutoSize = True
        Me.btnEntriesTop.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEntriesTop.Location = New System.Drawing.Point(188, 19)
        Me.btnEntriesTop.Name = "btnEntriesTop"
        Me.btnEntriesTop.Size = New System.Drawing.Size(53, 17)
        Me.btnEntriesTop.TabIndex = 3
        Me.btnEntriesTop.Text = "Top n"
        Me.btnEntriesTop.UseVisualStyleBackColor = True
        '
        'grpSelectHeaderElements
        '
        Me.grpSelectHeaderElements.Controls.Add(Me.lblCompName)
        Me.grpSelectHeaderElements.Controls.Add(Me.chkDate)
        Me.grpSelectHeaderElements.Controls.Add(Me.chkJudge)
        Me.grpSelectHeaderElements.Controls.Add(Me.chkHostClub)
        Me.grpSelectHeaderElements.Location = New System.Drawing.Point(12, 42)
        Me.grpSelectHeaderElements.Name = "grpSelectHeaderElements"
        Me.grpSelectHeaderElements.Size = New System.Drawing.Size(170, 113)
        Me.grpSelectHeaderElements.TabIndex = 5
        Me.grpSelectHeaderElements.TabStop = False
        Me.grpSelectHeaderElements.Text = "Select title elements"
        '
        'lblCompName
        '
        Me.lblCompName.AutoSize = True
        Me.lblCompName.Location = New System.Drawing.Point(9, 21)
        Me.lblCompName.Name = "lblCompName"
        Me.lblCompName.Size = New System.Drawing.Size(156, 13)
        Me.lblCompName.TabIndex = 0
        Me.lblCompName.Text = "Competiton name and date plus"
        '
        'chkDate
        '
        Me.chkDate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDate.Location = New System.Drawing.Point(12, 89)
        Me.chkDate.Name = "chkDate"
        Me.chkDate.Size = New System.Drawing.Size(140, 17)
        Me.chkDate.TabIndex = 3
        Me.chkDate.Text = "Today's date"
        Me.chkDate.UseVisualStyleBackColor = True
        '
        'chkJudge
        '
        Me.chkJudge.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkJudge.Location = New System.Drawing.Point(12, 66)
        Me.chkJudge.Name = "chkJudge"
        Me.chkJudge.Size = New System.Drawing.Size(140, 17)
        Me.chkJudge.TabIndex = 2
        Me.chkJudge.Text = "Judge's name"
        Me.chkJudge.UseVisualStyleBackColor = True
        '
        'chkHostClub
        '
        Me.chkHostClub.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHostClub.Location = New System.Drawing.Point(12, 43)
        Me.chkHostClub.Name = "chkHostClub"
        Me.chkHostClub.Size = New System.Drawing.Size(140, 17)
        Me.chkHostClub.TabIndex = 1
        Me.chkHostClub.Text = "This club's name"
        Me.chkHostClub.UseVisualStyleBackColor = True
        '
        'chkClubs
        '
        Me.chkClubs.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkClubs.Checked = True
        Me.chkClubs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkClubs.Location = New System.Drawing.Point(442, 16)
        Me.chkClubs.Name = "chkClubs"
        Me.chkClubs.Size = New System.Drawing.Size(193, 19)
        Me.chkClubs.TabIndex = 4
        Me.chkClubs.Text = "Show the total score for each club"
        Me.chkClubs.UseVisualStyleBackColor = True
        '
        'cmdExport
        '
        Me.cmdExport.Location = New System.Drawing.Point(287, 267)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(75, 23)
        Me.cmdExport.TabIndex = 13
        Me.cmdExport.Text = "Export"
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'chkPreview
        '
        Me.chkPreview.AutoSize = True
        Me.chkPreview.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPreview.Location = New System.Drawing.Point(480, 271)
        Me.chkPreview.Name = "chkPreview"
        Me.chkPreview.Size = New System.Drawing.Size(64, 17)
        Me.chkPreview.TabIndex = 16
        Me.chkPreview.Text = "Preview"
        Me.chkPreview.UseVisualStyleBackColor = True
        '
        'frmPrintResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(650, 302)
        Me.Controls.Add(Me.chkPreview)
        Me.Controls.Add(Me.cmdExport)
        Me.Controls.Add(Me.chkClubs)
        Me.Controls.Add(Me.grpSelectHeaderElements)
        Me.Controls.Add(Me.grpSelectEntries)
        Me.Controls.Add(Me.cboClass)
        Me.Controls.Add(Me.lblCLass)
        Me.Controls.Add(Me.grpSequence)
        Me.Controls.Add(Me.grpSelectEntryElements)
        Me.Controls.Add(Me.cboMedium)
        Me.Controls.Add(Me.lblMedium)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lnkAboutThisPage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPrintResults"
        Me.Text = "frmPublishHTML"
        Me.grpSelectEntryElements.ResumeLayout(False)
        Me.grpSequence.ResumeLayout(False)
        Me.grpSequence.PerformLayout()
        Me.grpSelectEntries.ResumeLayout(False)
        Me.grpSelectEntries.PerformLayout()
        Me.grpSelectHeaderElements.ResumeLayout(False)
        Me.grpSelectHeaderElements.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdPrint As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents lnkAboutThisPage As LinkLabel
    Friend WithEvents lblMedium As Label
    Friend WithEvents cboMedium As ComboBox
    Friend WithEvents grpSelectEntryElements As GroupBox
    Friend WithEvents chkRank As CheckBox
    Friend WithEvents chkClub As CheckBox
    Friend WithEvents chkScore As CheckBox
    Friend WithEvents chkEntrant As CheckBox
    Friend WithEvents chkImageTitle As CheckBox
    Friend WithEvents grpSequence As GroupBox
    Friend WithEvents btnSeqAscending As RadioButton
    Friend WithEvents btnSeqDescending As RadioButton
    Friend WithEvents btnSeqAsShown As RadioButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cboClass As ComboBox
    Friend WithEvents lblCLass As Label
    Friend WithEvents grpSelectEntries As GroupBox
    Friend WithEvents lblEntriesDownTo As Label
    Friend WithEvents btnEntriesAll As RadioButton
    Friend WithEvents cboEntriesMinimum As ComboBox
    Friend WithEvents btnEntriesRank As RadioButton
    Friend WithEvents btnEntriesScore As RadioButton
    Friend WithEvents btnEntriesTop As RadioButton
    Friend WithEvents chkID As CheckBox
    Friend WithEvents chkEntryNumber As CheckBox
    Friend WithEvents grpSelectHeaderElements As GroupBox
    Friend WithEvents lblCompName As Label
    Friend WithEvents chkDate As CheckBox
    Friend WithEvents chkJudge As CheckBox
    Friend WithEvents chkHostClub As CheckBox
    Friend WithEvents chkClubs As CheckBox
    Friend WithEvents cmdExport As Button
    Friend WithEvents chkTotScore As CheckBox
    Friend WithEvents chkPreview As CheckBox
End Class

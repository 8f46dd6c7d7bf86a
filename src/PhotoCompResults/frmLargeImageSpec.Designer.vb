<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLargeImageSpec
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLargeImageSpec))
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdCreate = New System.Windows.Forms.Button()
        Me.lblImageDimension = New System.Windows.Forms.Label()
        Me.cboMaxWidth = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboMaxHeight = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblFormat = New System.Windows.Forms.Label()
        Me.cboFiletype = New System.Windows.Forms.ComboBox()
        Me.cboQuality = New System.Windows.Forms.ComboBox()
        Me.lblQuality = New System.Windows.Forms.Label()
        Me.grpTitleLine = New System.Windows.Forms.GroupBox()
        Me.chkTLImageTitle = New System.Windows.Forms.CheckBox()
        Me.chkTLClub = New System.Windows.Forms.CheckBox()
        Me.chkTLScore = New System.Windows.Forms.CheckBox()
        Me.chkTLCopyright = New System.Windows.Forms.CheckBox()
        Me.chkTLRank = New System.Windows.Forms.CheckBox()
        Me.chkTLEntrant = New System.Windows.Forms.CheckBox()
        Me.grpOP = New System.Windows.Forms.GroupBox()
        Me.chkOPSeqNo = New System.Windows.Forms.CheckBox()
        Me.chkOPCopyright = New System.Windows.Forms.CheckBox()
        Me.chkOPScore = New System.Windows.Forms.CheckBox()
        Me.chkOPRank = New System.Windows.Forms.CheckBox()
        Me.chkOPEntrant = New System.Windows.Forms.CheckBox()
        Me.grpSelect = New System.Windows.Forms.GroupBox()
        Me.lblSelectDownTo = New System.Windows.Forms.Label()
        Me.cboSelectMinimum = New System.Windows.Forms.ComboBox()
        Me.btnSelectScore = New System.Windows.Forms.RadioButton()
        Me.btnSelectTop = New System.Windows.Forms.RadioButton()
        Me.btnSelectRank = New System.Windows.Forms.RadioButton()
        Me.btnSelectAll = New System.Windows.Forms.RadioButton()
        Me.grpSequence = New System.Windows.Forms.GroupBox()
        Me.btnSeqAscending = New System.Windows.Forms.RadioButton()
        Me.btnSeqDescending = New System.Windows.Forms.RadioButton()
        Me.btnSeqAsShown = New System.Windows.Forms.RadioButton()
        Me.lblPrefix = New System.Windows.Forms.Label()
        Me.txtFileNamePrefix = New System.Windows.Forms.TextBox()
        Me.pgrBar = New System.Windows.Forms.ProgressBar()
        Me.grpTitleLine.SuspendLayout()
        Me.grpOP.SuspendLayout()
        Me.grpSelect.SuspendLayout()
        Me.grpSequence.SuspendLayout()
        Me.SuspendLayout()
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(111, 345)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 23
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(15, 340)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 22
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdCreate
        '
        Me.cmdCreate.Location = New System.Drawing.Point(362, 340)
        Me.cmdCreate.Name = "cmdCreate"
        Me.cmdCreate.Size = New System.Drawing.Size(75, 23)
        Me.cmdCreate.TabIndex = 24
        Me.cmdCreate.Text = "Create"
        Me.cmdCreate.UseVisualStyleBackColor = True
        '
        'lblImageDimension
        '
        Me.lblImageDimension.AutoSize = True
        Me.lblImageDimension.Location = New System.Drawing.Point(12, 40)
        Me.lblImageDimension.Name = "lblImageDimension"
        Me.lblImageDimension.Size = New System.Drawing.Size(110, 13)
        Me.lblImageDimension.TabIndex = 11
        Me.lblImageDimension.Text = "Maximum image width"
        '
        'cboMaxWidth
        '
        Me.cboMaxWidth.FormattingEnabled = True
        Me.cboMaxWidth.Items.AddRange(New Object() {"1920", "1680", "1600", "1280", "1024", "800", "500", "300", "100"})
        Me.cboMaxWidth.Location = New System.Drawing.Point(128, 37)
        Me.cboMaxWidth.Name = "cboMaxWidth"
        Me.cboMaxWidth.Size = New System.Drawing.Size(53, 21)
        Me.cboMaxWidth.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(187, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "pixels"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(404, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "pixels"
        '
        'cboMaxHeight
        '
        Me.cboMaxHeight.FormattingEnabled = True
        Me.cboMaxHeight.Items.AddRange(New Object() {"1200", "1050", "1024", "800", "768", "600", "300", "100"})
        Me.cboMaxHeight.Location = New System.Drawing.Point(345, 37)
        Me.cboMaxHeight.Name = "cboMaxHeight"
        Me.cboMaxHeight.Size = New System.Drawing.Size(53, 21)
        Me.cboMaxHeight.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(225, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Maximum image height"
        '
        'lblFormat
        '
        Me.lblFormat.AutoSize = True
        Me.lblFormat.Location = New System.Drawing.Point(12, 9)
        Me.lblFormat.Name = "lblFormat"
        Me.lblFormat.Size = New System.Drawing.Size(46, 13)
        Me.lblFormat.TabIndex = 5
        Me.lblFormat.Text = "File type"
        '
        'cboFiletype
        '
        Me.cboFiletype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiletype.FormattingEnabled = True
        Me.cboFiletype.Items.AddRange(New Object() {"jpg", "png", "gif", "bmp"})
        Me.cboFiletype.Location = New System.Drawing.Point(64, 6)
        Me.cboFiletype.Name = "cboFiletype"
        Me.cboFiletype.Size = New System.Drawing.Size(53, 21)
        Me.cboFiletype.TabIndex = 6
        '
        'cboQuality
        '
        Me.cboQuality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboQuality.FormattingEnabled = True
        Me.cboQuality.Items.AddRange(New Object() {"10", "9", "8", "7", "6", "5", "4", "3", "2", "1"})
        Me.cboQuality.Location = New System.Drawing.Point(168, 6)
        Me.cboQuality.Name = "cboQuality"
        Me.cboQuality.Size = New System.Drawing.Size(37, 21)
        Me.cboQuality.TabIndex = 8
        '
        'lblQuality
        '
        Me.lblQuality.AutoSize = True
        Me.lblQuality.Location = New System.Drawing.Point(125, 9)
        Me.lblQuality.Name = "lblQuality"
        Me.lblQuality.Size = New System.Drawing.Size(37, 13)
        Me.lblQuality.TabIndex = 7
        Me.lblQuality.Text = "quality"
        '
        'grpTitleLine
        '
        Me.grpTitleLine.Controls.Add(Me.chkTLImageTitle)
        Me.grpTitleLine.Controls.Add(Me.chkTLClub)
        Me.grpTitleLine.Controls.Add(Me.chkTLScore)
        Me.grpTitleLine.Controls.Add(Me.chkTLCopyright)
        Me.grpTitleLine.Controls.Add(Me.chkTLRank)
        Me.grpTitleLine.Controls.Add(Me.chkTLEntrant)
        Me.grpTitleLine.Location = New System.Drawing.Point(15, 64)
        Me.grpTitleLine.Name = "grpTitleLine"
        Me.grpTitleLine.Size = New System.Drawing.Size(200, 157)
        Me.grpTitleLine.TabIndex = 17
        Me.grpTitleLine.TabStop = False
        Me.grpTitleLine.Text = "Title line"
        '
        'chkTLImageTitle
        '
        Me.chkTLImageTitle.AutoSize = True
        Me.chkTLImageTitle.Location = New System.Drawing.Point(12, 88)
        Me.chkTLImageTitle.Name = "chkTLImageTitle"
        Me.chkTLImageTitle.Size = New System.Drawing.Size(130, 17)
        Me.chkTLImageTitle.TabIndex = 3
        Me.chkTLImageTitle.Text = "Image title/description"
        Me.chkTLImageTitle.UseVisualStyleBackColor = True
        '
        'chkTLClub
        '
        Me.chkTLClub.AutoSize = True
        Me.chkTLClub.Location = New System.Drawing.Point(12, 134)
        Me.chkTLClub.Name = "chkTLClub"
        Me.chkTLClub.Size = New System.Drawing.Size(121, 17)
        Me.chkTLClub.TabIndex = 5
        Me.chkTLClub.Text = "Entrant's Club"
        Me.chkTLClub.UseVisualStyleBackColor = True
        '
        'chkTLScore
        '
        Me.chkTLScore.AutoSize = True
        Me.chkTLScore.Location = New System.Drawing.Point(12, 42)
        Me.chkTLScore.Name = "chkTLScore"
        Me.chkTLScore.Size = New System.Drawing.Size(54, 17)
        Me.chkTLScore.TabIndex = 1
        Me.chkTLScore.Text = "Score"
        Me.chkTLScore.UseVisualStyleBackColor = True
        '
        'chkTLCopyright
        '
        Me.chkTLCopyright.AutoSize = True
        Me.chkTLCopyright.Location = New System.Drawing.Point(12, 65)
        Me.chkTLCopyright.Name = "chkTLCopyright"
        Me.chkTLCopyright.Size = New System.Drawing.Size(105, 17)
        Me.chkTLCopyright.TabIndex = 2
        Me.chkTLCopyright.Text = "Copyright symbol"
        Me.chkTLCopyright.UseVisualStyleBackColor = True
        '
        'chkTLRank
        '
        Me.chkTLRank.AutoSize = True
        Me.chkTLRank.Location = New System.Drawing.Point(12, 19)
        Me.chkTLRank.Name = "chkTLRank"
        Me.chkTLRank.Size = New System.Drawing.Size(52, 17)
        Me.chkTLRank.TabIndex = 0
        Me.chkTLRank.Text = "Rank"
        Me.chkTLRank.UseVisualStyleBackColor = True
        '
        'chkTLEntrant
        '
        Me.chkTLEntrant.AutoSize = True
        Me.chkTLEntrant.Location = New System.Drawing.Point(12, 111)
        Me.chkTLEntrant.Name = "chkTLEntrant"
        Me.chkTLEntrant.Size = New System.Drawing.Size(126, 17)
        Me.chkTLEntrant.TabIndex = 4
        Me.chkTLEntrant.Text = "Entrant's name"
        Me.chkTLEntrant.UseVisualStyleBackColor = True
        '
        'grpOP
        '
        Me.grpOP.Controls.Add(Me.chkOPSeqNo)
        Me.grpOP.Controls.Add(Me.chkOPCopyright)
        Me.grpOP.Controls.Add(Me.chkOPScore)
        Me.grpOP.Controls.Add(Me.chkOPRank)
        Me.grpOP.Controls.Add(Me.chkOPEntrant)
        Me.grpOP.Location = New System.Drawing.Point(237, 64)
        Me.grpOP.Name = "grpOP"
        Me.grpOP.Size = New System.Drawing.Size(200, 157)
        Me.grpOP.TabIndex = 18
        Me.grpOP.TabStop = False
        Me.grpOP.Text = "Image overprint"
        '
        'chkOPSeqNo
        '
        Me.chkOPSeqNo.AutoSize = True
        Me.chkOPSeqNo.Checked = True
        Me.chkOPSeqNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOPSeqNo.Location = New System.Drawing.Point(13, 134)
        Me.chkOPSeqNo.Name = "chkOPSeqNo"
        Me.chkOPSeqNo.Size = New System.Drawing.Size(113, 17)
        Me.chkOPSeqNo.TabIndex = 4
        Me.chkOPSeqNo.Text = "Sequence number"
        Me.chkOPSeqNo.UseVisualStyleBackColor = True
        '
        'chkOPCopyright
        '
        Me.chkOPCopyright.AutoSize = True
        Me.chkOPCopyright.Checked = True
        Me.chkOPCopyright.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOPCopyright.Location = New System.Drawing.Point(13, 65)
        Me.chkOPCopyright.Name = "chkOPCopyright"
        Me.chkOPCopyright.Size = New System.Drawing.Size(105, 17)
        Me.chkOPCopyright.TabIndex = 2
        Me.chkOPCopyright.Text = "Copyright symbol"
        Me.chkOPCopyright.UseVisualStyleBackColor = True
        '
        'chkOPScore
        '
        Me.chkOPScore.AutoSize = True
        Me.chkOPScore.Location = New System.Drawing.Point(13, 42)
        Me.chkOPScore.Name = "chkOPScore"
        Me.chkOPScore.Size = New System.Drawing.Size(54, 17)
        Me.chkOPScore.TabIndex = 1
        Me.chkOPScore.Text = "Score"
        Me.chkOPScore.UseVisualStyleBackColor = True
        '
        'chkOPRank
        '
        Me.chkOPRank.AutoSize = True
        Me.chkOPRank.Location = New System.Drawing.Point(13, 19)
        Me.chkOPRank.Name = "chkOPRank"
        Me.chkOPRank.Size = New System.Drawing.Size(52, 17)
        Me.chkOPRank.TabIndex = 0
        Me.chkOPRank.Text = "Rank"
        Me.chkOPRank.UseVisualStyleBackColor = True
        '
        'chkOPEntrant
        '
        Me.chkOPEntrant.AutoSize = True
        Me.chkOPEntrant.Checked = True
        Me.chkOPEntrant.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOPEntrant.Location = New System.Drawing.Point(13, 88)
        Me.chkOPEntrant.Name = "chkOPEntrant"
        Me.chkOPEntrant.Size = New System.Drawing.Size(126, 17)
        Me.chkOPEntrant.TabIndex = 3
        Me.chkOPEntrant.Text = "Entrant's name"
        Me.chkOPEntrant.UseVisualStyleBackColor = True
        '
        'grpSelect
        '
        Me.grpSelect.Controls.Add(Me.lblSelectDownTo)
        Me.grpSelect.Controls.Add(Me.cboSelectMinimum)
        Me.grpSelect.Controls.Add(Me.btnSelectScore)
        Me.grpSelect.Controls.Add(Me.btnSelectTop)
        Me.grpSelect.Controls.Add(Me.btnSelectRank)
        Me.grpSelect.Controls.Add(Me.btnSelectAll)
        Me.grpSelect.Location = New System.Drawing.Point(15, 231)
        Me.grpSelect.Name = "grpSelect"
        Me.grpSelect.Size = New System.Drawing.Size(422, 44)
        Me.grpSelect.TabIndex = 19
        Me.grpSelect.TabStop = False
        Me.grpSelect.Text = "Select"
        '
        'lblSelectDownTo
        '
        Me.lblSelectDownTo.AutoSize = True
        Me.lblSelectDownTo.Location = New System.Drawing.Point(264, 21)
        Me.lblSelectDownTo.Name = "lblSelectDownTo"
        Me.lblSelectDownTo.Size = New System.Drawing.Size(45, 13)
        Me.lblSelectDownTo.TabIndex = 4
        Me.lblSelectDownTo.Text = "down to"
        Me.lblSelectDownTo.Visible = False
        '
        'cboSelectMinimum
        '
        Me.cboSelectMinimum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelectMinimum.FormattingEnabled = True
        Me.cboSelectMinimum.Items.AddRange(New Object() {"1"})
        Me.cboSelectMinimum.Location = New System.Drawing.Point(318, 18)
        Me.cboSelectMinimum.Name = "cboSelectMinimum"
        Me.cboSelectMinimum.Size = New System.Drawing.Size(51, 21)
        Me.cboSelectMinimum.TabIndex = 5
        Me.cboSelectMinimum.Visible = False
        '
        'btnSelectScore
        '
        Me.btnSelectScore.AutoSize = True
        Me.btnSelectScore.Location = New System.Drawing.Point(131, 19)
        Me.btnSelectScore.Name = "btnSelectScore"
        Me.btnSelectScore.Size = New System.Drawing.Size(67, 17)
        Me.btnSelectScore.TabIndex = 2
        Me.btnSelectScore.TabStop = True
        Me.btnSelectScore.Text = "by Score"
        Me.btnSelectScore.UseVisualStyleBackColor = True
        '
        'btnSelectTop
        '
        Me.btnSelectTop.AutoSize = True
        Me.btnSelectTop.Location = New System.Drawing.Point(204, 19)
        Me.btnSelectTop.Name = "btnSelectTop"
        Me.btnSelectTop.Size = New System.Drawing.Size(53, 17)
        Me.btnSelectTop.TabIndex = 3
        Me.btnSelectTop.Text = "Top n"
        Me.btnSelectTop.UseVisualStyleBackColor = True
        '
        'btnSelectRank
        '
        Me.btnSelectRank.AutoSize = True
        Me.btnSelectRank.Location = New System.Drawing.Point(64, 19)
        Me.btnSelectRank.Name = "btnSelectRank"
        Me.btnSelectRank.Size = New System.Drawing.Size(61, 17)
        Me.btnSelectRank.TabIndex = 1
        Me.btnSelectRank.Text = "By rank"
        Me.btnSelectRank.UseVisualStyleBackColor = True
        '
        'btnSelectAll
        '
        Me.btnSelectAll.AutoSize = True
        Me.btnSelectAll.Checked = True
        Me.btnSelectAll.Location = New System.Drawing.Point(22, 19)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(36, 17)
        Me.btnSelectAll.TabIndex = 0
        Me.btnSelectAll.TabStop = True
        Me.btnSelectAll.Text = "All"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'grpSequence
        '
        Me.grpSequence.Controls.Add(Me.btnSeqAscending)
        Me.grpSequence.Controls.Add(Me.btnSeqDescending)
        Me.grpSequence.Controls.Add(Me.btnSeqAsShown)
        Me.grpSequence.Location = New System.Drawing.Point(15, 281)
        Me.grpSequence.Name = "grpSequence"
        Me.grpSequence.Size = New System.Drawing.Size(422, 44)
        Me.grpSequence.TabIndex = 20
        Me.grpSequence.TabStop = False
        Me.grpSequence.Text = "Sequence"
        '
        'btnSeqAscending
        '
        Me.btnSeqAscending.AutoSize = True
        Me.btnSeqAscending.Location = New System.Drawing.Point(143, 19)
        Me.btnSeqAscending.Name = "btnSeqAscending"
        Me.btnSeqAscending.Size = New System.Drawing.Size(99, 17)
        Me.btnSeqAscending.TabIndex = 1
        Me.btnSeqAscending.Text = "Ascending rank"
        Me.btnSeqAscending.UseVisualStyleBackColor = True
        '
        'btnSeqDescending
        '
        Me.btnSeqDescending.AutoSize = True
        Me.btnSeqDescending.Checked = True
        Me.btnSeqDescending.Location = New System.Drawing.Point(22, 19)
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
        Me.btnSeqAsShown.Location = New System.Drawing.Point(253, 19)
        Me.btnSeqAsShown.Name = "btnSeqAsShown"
        Me.btnSeqAsShown.Size = New System.Drawing.Size(139, 17)
        Me.btnSeqAsShown.TabIndex = 2
        Me.btnSeqAsShown.Text = "As shown in competition"
        Me.btnSeqAsShown.UseVisualStyleBackColor = True
        '
        'lblPrefix
        '
        Me.lblPrefix.AutoSize = True
        Me.lblPrefix.Location = New System.Drawing.Point(259, 9)
        Me.lblPrefix.Name = "lblPrefix"
        Me.lblPrefix.Size = New System.Drawing.Size(80, 13)
        Me.lblPrefix.TabIndex = 9
        Me.lblPrefix.Text = "File name prefix"
        '
        'txtFileNamePrefix
        '
        Me.txtFileNamePrefix.Location = New System.Drawing.Point(345, 6)
        Me.txtFileNamePrefix.Name = "txtFileNamePrefix"
        Me.txtFileNamePrefix.Size = New System.Drawing.Size(53, 20)
        Me.txtFileNamePrefix.TabIndex = 10
        Me.txtFileNamePrefix.Text = "IMG"
        '
        'pgrBar
        '
        Me.pgrBar.Location = New System.Drawing.Point(204, 340)
        Me.pgrBar.Name = "barProgress"
        Me.pgrBar.Size = New System.Drawing.Size(151, 23)
        Me.pgrBar.TabIndex = 26
        Me.pgrBar.Visible = False
        '
        'frmLargeImageSpec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(449, 371)
        Me.Controls.Add(Me.pgrBar)
        Me.Controls.Add(Me.txtFileNamePrefix)
        Me.Controls.Add(Me.lblPrefix)
        Me.Controls.Add(Me.grpSequence)
        Me.Controls.Add(Me.grpSelect)
        Me.Controls.Add(Me.grpOP)
        Me.Controls.Add(Me.grpTitleLine)
        Me.Controls.Add(Me.lblQuality)
        Me.Controls.Add(Me.cboQuality)
        Me.Controls.Add(Me.cboFiletype)
        Me.Controls.Add(Me.lblFormat)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboMaxHeight)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboMaxWidth)
        Me.Controls.Add(Me.lblImageDimension)
        Me.Controls.Add(Me.cmdCreate)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lnkAboutThisPage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(455, 395)
        Me.MinimumSize = New System.Drawing.Size(455, 395)
        Me.Name = "frmLargeImageSpec"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmLargeImageSpec"
        Me.grpTitleLine.ResumeLayout(False)
        Me.grpTitleLine.PerformLayout()
        Me.grpOP.ResumeLayout(False)
        Me.grpOP.PerformLayout()
        Me.grpSelect.ResumeLayout(False)
        Me.grpSelect.PerformLayout()
        Me.grpSequence.ResumeLayout(False)
        Me.grpSequence.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lnkAboutThisPage As LinkLabel
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents cmdCancel As Button
    Friend WithEvents cmdCreate As Button
    Friend WithEvents lblImageDimension As Label
    Friend WithEvents cboMaxWidth As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cboMaxHeight As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents lblFormat As Label
    Friend WithEvents cboFiletype As ComboBox
    Friend WithEvents cboQuality As ComboBox
    Friend WithEvents lblQuality As Label
    Friend WithEvents grpTitleLine As GroupBox
    Friend WithEvents grpOP As GroupBox
    Friend WithEvents chkTLRank As CheckBox
    Friend WithEvents chkTLEntrant As CheckBox
    Friend WithEvents chkOPEntrant As CheckBox
    Friend WithEvents chkTLClub As CheckBox
    Friend WithEvents chkTLScore As CheckBox
    Friend WithEvents chkTLCopyright As CheckBox
    Friend WithEvents chkOPCopyright As CheckBox
    Friend WithEvents chkOPScore As CheckBox
    Friend WithEvents chkOPRank As CheckBox
    Friend WithEvents chkTLImageTitle As CheckBox
    Friend WithEvents grpSelect As GroupBox
    Friend WithEvents cboSelectMinimum As ComboBox
    Friend WithEvents btnSelectScore As RadioButton
    Friend WithEvents btnSelectTop As RadioButton
    Friend WithEvents btnSelectRank As RadioButton
    Friend WithEvents btnSelectAll As RadioButton
    Friend WithEvents lblSelectDownTo As Label
    Friend WithEvents grpSequence As GroupBox
    Friend WithEvents btnSeqDescending As RadioButton
    Friend WithEvents btnSeqAsShown As RadioButton
    Friend WithEvents btnSeqAscending As RadioButton
    Friend WithEvents lblPrefix As Label
    Friend WithEvents txtFileNamePrefix As TextBox
    Friend WithEvents chkOPSeqNo As CheckBox
    Friend WithEvents pgrBar As ProgressBar
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLightboxControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLightboxControl))
        Me.pnlOptions = New System.Windows.Forms.Panel()
        Me.cmdAwards = New System.Windows.Forms.Button()
        Me.pnlBase = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnShowEntryID = New System.Windows.Forms.RadioButton()
        Me.chkShowScore = New System.Windows.Forms.CheckBox()
        Me.btnShowName = New System.Windows.Forms.RadioButton()
        Me.btnShowTitle = New System.Windows.Forms.RadioButton()
        Me.pnlNotRemoved = New System.Windows.Forms.Panel()
        Me.chkLBshowEntrant = New System.Windows.Forms.CheckBox()
        Me.chkLBreSequence = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboLBStartUp = New System.Windows.Forms.ComboBox()
        Me.lblStartUp = New System.Windows.Forms.Label()
        Me.lblShowAll = New System.Windows.Forms.Label()
        Me.chkLBremoveImage = New System.Windows.Forms.CheckBox()
        Me.chkLBShowFullScreen = New System.Windows.Forms.CheckBox()
        Me.cboLBMaxImagesPerRow = New System.Windows.Forms.ComboBox()
        Me.lblMaxPerRow = New System.Windows.Forms.Label()
        Me.pnlAssign = New System.Windows.Forms.Panel()
        Me.btnLBAssignHold = New System.Windows.Forms.RadioButton()
        Me.btnLBAssignAcceptRank = New System.Windows.Forms.RadioButton()
        Me.btnLBAssignScore = New System.Windows.Forms.RadioButton()
        Me.btnLBAssignAward = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.pnlCurrent = New System.Windows.Forms.Panel()
        Me.lblHeld = New System.Windows.Forms.Label()
        Me.pnlAward = New System.Windows.Forms.Panel()
        Me.lblAward = New System.Windows.Forms.Label()
        Me.lblAwardLit = New System.Windows.Forms.Label()
        Me.pnlScore = New System.Windows.Forms.Panel()
        Me.lblScore = New System.Windows.Forms.Label()
        Me.lblScoreLit = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblEntrant = New System.Windows.Forms.Label()
        Me.lblTitleLit = New System.Windows.Forms.Label()
        Me.lblEntrantLit = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlOptions.SuspendLayout()
        Me.pnlBase.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlNotRemoved.SuspendLayout()
        Me.pnlAssign.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlCurrent.SuspendLayout()
        Me.pnlAward.SuspendLayout()
        Me.pnlScore.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlOptions
        '
        Me.pnlOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlOptions.Controls.Add(Me.cmdAwards)
        Me.pnlOptions.Controls.Add(Me.pnlBase)
        Me.pnlOptions.Controls.Add(Me.Panel1)
        Me.pnlOptions.Controls.Add(Me.lblHeader)
        Me.pnlOptions.Location = New System.Drawing.Point(23, 62)
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Size = New System.Drawing.Size(761, 501)
        Me.pnlOptions.TabIndex = 0
        '
        'cmdAwards
        '
        Me.cmdAwards.Location = New System.Drawing.Point(19, 458)
        Me.cmdAwards.Name = "cmdAwards"
        Me.cmdAwards.Size = New System.Drawing.Size(75, 23)
        Me.cmdAwards.TabIndex = 13
        Me.cmdAwards.Text = "Awards"
        Me.cmdAwards.UseVisualStyleBackColor = True
        '
        'pnlBase
        '
        Me.pnlBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBase.Controls.Add(Me.Panel3)
        Me.pnlBase.Controls.Add(Me.pnlNotRemoved)
        Me.pnlBase.Controls.Add(Me.Label1)
        Me.pnlBase.Controls.Add(Me.cboLBStartUp)
        Me.pnlBase.Controls.Add(Me.lblStartUp)
        Me.pnlBase.Controls.Add(Me.lblShowAll)
        Me.pnlBase.Controls.Add(Me.chkLBremoveImage)
        Me.pnlBase.Controls.Add(Me.chkLBShowFullScreen)
        Me.pnlBase.Controls.Add(Me.cboLBMaxImagesPerRow)
        Me.pnlBase.Controls.Add(Me.lblMaxPerRow)
        Me.pnlBase.Controls.Add(Me.pnlAssign)
        Me.pnlBase.Location = New System.Drawing.Point(117, 169)
        Me.pnlBase.Name = "pnlBase"
        Me.pnlBase.Size = New System.Drawing.Size(526, 312)
        Me.pnlBase.TabIndex = 12
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnShowEntryID)
        Me.Panel3.Controls.Add(Me.chkShowScore)
        Me.Panel3.Controls.Add(Me.btnShowName)
        Me.Panel3.Controls.Add(Me.btnShowTitle)
        Me.Panel3.Location = New System.Drawing.Point(29, 264)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(487, 31)
        Me.Panel3.TabIndex = 10
        '
        'btnShowEntryID
        '
        Me.btnShowEntryID.AutoSize = True
        Me.btnShowEntryID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowEntryID.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowEntryID.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnShowEntryID.Location = New System.Drawing.Point(287, 6)
        Me.btnShowEntryID.Name = "btnShowEntryID"
        Me.btnShowEntryID.Size = New System.Drawing.Size(78, 22)
        Me.btnShowEntryID.TabIndex = 4
        Me.btnShowEntryID.Text = "Entry ID"
        Me.btnShowEntryID.UseVisualStyleBackColor = True
        '
        'chkShowScore
        '
        Me.chkShowScore.AutoSize = True
        Me.chkShowScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowScore.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chkShowScore.Location = New System.Drawing.Point(410, 7)
        Me.chkShowScore.Name = "chkShowScore"
        Me.chkShowScore.Size = New System.Drawing.Size(67, 22)
        Me.chkShowScore.TabIndex = 3
        Me.chkShowScore.Text = "Score"
        Me.chkShowScore.UseVisualStyleBackColor = True
        '
        'btnShowName
        '
        Me.btnShowName.AutoSize = True
        Me.btnShowName.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowName.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnShowName.Location = New System.Drawing.Point(167, 6)
        Me.btnShowName.Name = "btnShowName"
        Me.btnShowName.Size = New System.Drawing.Size(114, 22)
        Me.btnShowName.TabIndex = 2
        Me.btnShowName.Text = "Entrant name"
        Me.btnShowName.UseVisualStyleBackColor = True
        '
        'btnShowTitle
        '
        Me.btnShowTitle.AutoSize = True
        Me.btnShowTitle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowTitle.Checked = True
        Me.btnShowTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowTitle.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnShowTitle.Location = New System.Drawing.Point(2, 6)
        Me.btnShowTitle.Name = "btnShowTitle"
        Me.btnShowTitle.Size = New System.Drawing.Size(156, 22)
        Me.btnShowTitle.TabIndex = 1
        Me.btnShowTitle.TabStop = True
        Me.btnShowTitle.Text = "Show...     Entry title"
        Me.btnShowTitle.UseVisualStyleBackColor = True
        '
        'pnlNotRemoved
        '
        Me.pnlNotRemoved.Controls.Add(Me.chkLBshowEntrant)
        Me.pnlNotRemoved.Controls.Add(Me.chkLBreSequence)
        Me.pnlNotRemoved.Location = New System.Drawing.Point(65, 196)
        Me.pnlNotRemoved.Name = "pnlNotRemoved"
        Me.pnlNotRemoved.Size = New System.Drawing.Size(452, 58)
        Me.pnlNotRemoved.TabIndex = 9
        '
        'chkLBshowEntrant
        '
        Me.chkLBshowEntrant.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLBshowEntrant.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLBshowEntrant.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chkLBshowEntrant.Location = New System.Drawing.Point(0, 0)
        Me.chkLBshowEntrant.Name = "chkLBshowEntrant"
        Me.chkLBshowEntrant.Size = New System.Drawing.Size(441, 24)
        Me.chkLBshowEntrant.TabIndex = 0
        Me.chkLBshowEntrant.Text = "show the entrant's name"
        Me.chkLBshowEntrant.UseVisualStyleBackColor = True
        '
        'chkLBreSequence
        '
        Me.chkLBreSequence.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLBreSequence.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLBreSequence.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chkLBreSequence.Location = New System.Drawing.Point(0, 30)
        Me.chkLBreSequence.Name = "chkLBreSequence"
        Me.chkLBreSequence.Size = New System.Drawing.Size(441, 24)
        Me.chkLBreSequence.TabIndex = 1
        Me.chkLBreSequence.Text = "re-sequence the images"
        Me.chkLBreSequence.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(30, 106)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(211, 18)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "When an assignment is made, "
        '
        'cboLBStartUp
        '
        Me.cboLBStartUp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLBStartUp.FormattingEnabled = True
        Me.cboLBStartUp.Location = New System.Drawing.Point(474, 78)
        Me.cboLBStartUp.Name = "cboLBStartUp"
        Me.cboLBStartUp.Size = New System.Drawing.Size(32, 21)
        Me.cboLBStartUp.TabIndex = 4
        '
        'lblStartUp
        '
        Me.lblStartUp.AutoSize = True
        Me.lblStartUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartUp.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblStartUp.Location = New System.Drawing.Point(30, 77)
        Me.lblStartUp.Name = "lblStartUp"
        Me.lblStartUp.Size = New System.Drawing.Size(363, 18)
        Me.lblStartUp.TabIndex = 3
        Me.lblStartUp.Text = "On start-up, show the assignments from score pass..."
        '
        'lblShowAll
        '
        Me.lblShowAll.AutoSize = True
        Me.lblShowAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowAll.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblShowAll.Location = New System.Drawing.Point(70, 196)
        Me.lblShowAll.Name = "lblShowAll"
        Me.lblShowAll.Size = New System.Drawing.Size(419, 18)
        Me.lblShowAll.TabIndex = 5
        Me.lblShowAll.Text = "The hidden images can be reshown using the 'Show all' button "
        '
        'chkLBremoveImage
        '
        Me.chkLBremoveImage.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLBremoveImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLBremoveImage.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chkLBremoveImage.Location = New System.Drawing.Point(65, 165)
        Me.chkLBremoveImage.Name = "chkLBremoveImage"
        Me.chkLBremoveImage.Size = New System.Drawing.Size(441, 24)
        Me.chkLBremoveImage.TabIndex = 7
        Me.chkLBremoveImage.Text = "remove the image from the lightbox"
        Me.chkLBremoveImage.UseVisualStyleBackColor = True
        '
        'chkLBShowFullScreen
        '
        Me.chkLBShowFullScreen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLBShowFullScreen.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLBShowFullScreen.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chkLBShowFullScreen.Location = New System.Drawing.Point(65, 135)
        Me.chkLBShowFullScreen.Name = "chkLBShowFullScreen"
        Me.chkLBShowFullScreen.Size = New System.Drawing.Size(441, 24)
        Me.chkLBShowFullScreen.TabIndex = 6
        Me.chkLBShowFullScreen.Text = "show the image on the full screen"
        Me.chkLBShowFullScreen.UseVisualStyleBackColor = True
        '
        'cboLBMaxImagesPerRow
        '
        Me.cboLBMaxImagesPerRow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLBMaxImagesPerRow.FormattingEnabled = True
        Me.cboLBMaxImagesPerRow.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cboLBMaxImagesPerRow.Location = New System.Drawing.Point(474, 48)
        Me.cboLBMaxImagesPerRow.Name = "cboLBMaxImagesPerRow"
        Me.cboLBMaxImagesPerRow.Size = New System.Drawing.Size(32, 21)
        Me.cboLBMaxImagesPerRow.TabIndex = 2
        '
        'lblMaxPerRow
        '
        Me.lblMaxPerRow.AutoSize = True
        Me.lblMaxPerRow.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxPerRow.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblMaxPerRow.Location = New System.Drawing.Point(30, 48)
        Me.lblMaxPerRow.Name = "lblMaxPerRow"
        Me.lblMaxPerRow.Size = New System.Drawing.Size(266, 18)
        Me.lblMaxPerRow.TabIndex = 1
        Me.lblMaxPerRow.Text = "Maximum number of images per row... "
        '
        'pnlAssign
        '
        Me.pnlAssign.Controls.Add(Me.btnLBAssignHold)
        Me.pnlAssign.Controls.Add(Me.btnLBAssignAcceptRank)
        Me.pnlAssign.Controls.Add(Me.btnLBAssignScore)
        Me.pnlAssign.Controls.Add(Me.btnLBAssignAward)
        Me.pnlAssign.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlAssign.Location = New System.Drawing.Point(25, 7)
        Me.pnlAssign.Name = "pnlAssign"
        Me.pnlAssign.Size = New System.Drawing.Size(492, 32)
        Me.pnlAssign.TabIndex = 0
        '
        'btnLBAssignHold
        '
        Me.btnLBAssignHold.AutoSize = True
        Me.btnLBAssignHold.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLBAssignHold.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLBAssignHold.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnLBAssignHold.Location = New System.Drawing.Point(256, 3)
        Me.btnLBAssignHold.Name = "btnLBAssignHold"
        Me.btnLBAssignHold.Size = New System.Drawing.Size(94, 22)
        Me.btnLBAssignHold.TabIndex = 3
        Me.btnLBAssignHold.TabStop = True
        Me.btnLBAssignHold.Text = "Hold-back"
        Me.btnLBAssignHold.UseVisualStyleBackColor = True
        '
        'btnLBAssignAcceptRank
        '
        Me.btnLBAssignAcceptRank.AutoSize = True
        Me.btnLBAssignAcceptRank.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLBAssignAcceptRank.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLBAssignAcceptRank.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnLBAssignAcceptRank.Location = New System.Drawing.Point(370, 3)
        Me.btnLBAssignAcceptRank.Name = "btnLBAssignAcceptRank"
        Me.btnLBAssignAcceptRank.Size = New System.Drawing.Size(111, 22)
        Me.btnLBAssignAcceptRank.TabIndex = 2
        Me.btnLBAssignAcceptRank.TabStop = True
        Me.btnLBAssignAcceptRank.Text = "Acceptances"
        Me.btnLBAssignAcceptRank.UseVisualStyleBackColor = True
        '
        'btnLBAssignScore
        '
        Me.btnLBAssignScore.AutoSize = True
        Me.btnLBAssignScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLBAssignScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLBAssignScore.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnLBAssignScore.Location = New System.Drawing.Point(171, 3)
        Me.btnLBAssignScore.Name = "btnLBAssignScore"
        Me.btnLBAssignScore.Size = New System.Drawing.Size(74, 22)
        Me.btnLBAssignScore.TabIndex = 1
        Me.btnLBAssignScore.TabStop = True
        Me.btnLBAssignScore.Text = "Scores"
        Me.btnLBAssignScore.UseVisualStyleBackColor = True
        '
        'btnLBAssignAward
        '
        Me.btnLBAssignAward.AutoSize = True
        Me.btnLBAssignAward.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLBAssignAward.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLBAssignAward.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnLBAssignAward.Location = New System.Drawing.Point(0, 3)
        Me.btnLBAssignAward.Name = "btnLBAssignAward"
        Me.btnLBAssignAward.Size = New System.Drawing.Size(155, 22)
        Me.btnLBAssignAward.TabIndex = 0
        Me.btnLBAssignAward.TabStop = True
        Me.btnLBAssignAward.Text = "Assign ...     Awards"
        Me.btnLBAssignAward.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(19, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(726, 113)
        Me.Panel1.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.PaleGoldenrod
        Me.Label2.Location = New System.Drawing.Point(15, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(691, 90)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'lblHeader
        '
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.PaleGoldenrod
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(758, 47)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "Lightbox"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdEnd
        '
        Me.cmdEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnd.Location = New System.Drawing.Point(709, 706)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(75, 23)
        Me.cmdEnd.TabIndex = 1
        Me.cmdEnd.Text = "Finish"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'pnlCurrent
        '
        Me.pnlCurrent.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCurrent.Controls.Add(Me.lblHeld)
        Me.pnlCurrent.Controls.Add(Me.pnlAward)
        Me.pnlCurrent.Controls.Add(Me.pnlScore)
        Me.pnlCurrent.Controls.Add(Me.lblTitle)
        Me.pnlCurrent.Controls.Add(Me.lblEntrant)
        Me.pnlCurrent.Controls.Add(Me.lblTitleLit)
        Me.pnlCurrent.Controls.Add(Me.lblEntrantLit)
        Me.pnlCurrent.Controls.Add(Me.Label3)
        Me.pnlCurrent.Location = New System.Drawing.Point(23, 577)
        Me.pnlCurrent.Name = "pnlCurrent"
        Me.pnlCurrent.Size = New System.Drawing.Size(760, 120)
        Me.pnlCurrent.TabIndex = 2
        '
        'lblHeld
        '
        Me.lblHeld.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeld.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHeld.Location = New System.Drawing.Point(682, 0)
        Me.lblHeld.Name = "lblHeld"
        Me.lblHeld.Size = New System.Drawing.Size(73, 18)
        Me.lblHeld.TabIndex = 4
        Me.lblHeld.Text = "Held"
        Me.lblHeld.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlAward
        '
        Me.pnlAward.Controls.Add(Me.lblAward)
        Me.pnlAward.Controls.Add(Me.lblAwardLit)
        Me.pnlAward.Location = New System.Drawing.Point(143, 80)
        Me.pnlAward.Name = "pnlAward"
        Me.pnlAward.Size = New System.Drawing.Size(493, 26)
        Me.pnlAward.TabIndex = 11
        '
        'lblAward
        '
        Me.lblAward.AutoSize = True
        Me.lblAward.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAward.ForeColor = System.Drawing.Color.PaleGoldenrod
        Me.lblAward.Location = New System.Drawing.Point(63, 5)
        Me.lblAward.Name = "lblAward"
        Me.lblAward.Size = New System.Drawing.Size(48, 18)
        Me.lblAward.TabIndex = 9
        Me.lblAward.Text = "award"
        '
        'lblAwardLit
        '
        Me.lblAwardLit.AutoSize = True
        Me.lblAwardLit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAwardLit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblAwardLit.Location = New System.Drawing.Point(0, 5)
        Me.lblAwardLit.Name = "lblAwardLit"
        Me.lblAwardLit.Size = New System.Drawing.Size(57, 18)
        Me.lblAwardLit.TabIndex = 5
        Me.lblAwardLit.Text = "Award :"
        '
        'pnlScore
        '
        Me.pnlScore.Controls.Add(Me.lblScore)
        Me.pnlScore.Controls.Add(Me.lblScoreLit)
        Me.pnlScore.Location = New System.Drawing.Point(33, 80)
        Me.pnlScore.Name = "pnlScore"
        Me.pnlScore.Size = New System.Drawing.Size(104, 26)
        Me.pnlScore.TabIndex = 10
        '
        'lblScore
        '
        Me.lblScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore.ForeColor = System.Drawing.Color.PaleGoldenrod
        Me.lblScore.Location = New System.Drawing.Point(67, 5)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(37, 18)
        Me.lblScore.TabIndex = 8
        Me.lblScore.Text = "999"
        Me.lblScore.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblScoreLit
        '
        Me.lblScoreLit.AutoSize = True
        Me.lblScoreLit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScoreLit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblScoreLit.Location = New System.Drawing.Point(0, 5)
        Me.lblScoreLit.Name = "lblScoreLit"
        Me.lblScoreLit.Size = New System.Drawing.Size(56, 18)
        Me.lblScoreLit.TabIndex = 3
        Me.lblScoreLit.Text = "Score :"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.PaleGoldenrod
        Me.lblTitle.Location = New System.Drawing.Point(102, 53)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(30, 18)
        Me.lblTitle.TabIndex = 7
        Me.lblTitle.Text = "title"
        '
        'lblEntrant
        '
        Me.lblEntrant.AutoSize = True
        Me.lblEntrant.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntrant.ForeColor = System.Drawing.Color.PaleGoldenrod
        Me.lblEntrant.Location = New System.Drawing.Point(102, 25)
        Me.lblEntrant.Name = "lblEntrant"
        Me.lblEntrant.Size = New System.Drawing.Size(53, 18)
        Me.lblEntrant.TabIndex = 6
        Me.lblEntrant.Text = "entrant"
        '
        'lblTitleLit
        '
        Me.lblTitleLit.AutoSize = True
        Me.lblTitleLit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitleLit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTitleLit.Location = New System.Drawing.Point(33, 53)
        Me.lblTitleLit.Name = "lblTitleLit"
        Me.lblTitleLit.Size = New System.Drawing.Size(39, 18)
        Me.lblTitleLit.TabIndex = 2
        Me.lblTitleLit.Text = "Title:"
        '
        'lblEntrantLit
        '
        Me.lblEntrantLit.AutoSize = True
        Me.lblEntrantLit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntrantLit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblEntrantLit.Location = New System.Drawing.Point(33, 25)
        Me.lblEntrantLit.Name = "lblEntrantLit"
        Me.lblEntrantLit.Size = New System.Drawing.Size(63, 18)
        Me.lblEntrantLit.TabIndex = 1
        Me.lblEntrantLit.Text = "Entrant :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(3, -1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(138, 18)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Currently selected..."
        '
        'frmLightboxControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.cmdEnd
        Me.ClientSize = New System.Drawing.Size(796, 741)
        Me.Controls.Add(Me.pnlCurrent)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.pnlOptions)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmLightboxControl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmLightboxControl"
        Me.pnlOptions.ResumeLayout(False)
        Me.pnlBase.ResumeLayout(False)
        Me.pnlBase.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlNotRemoved.ResumeLayout(False)
        Me.pnlAssign.ResumeLayout(False)
        Me.pnlAssign.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlCurrent.ResumeLayout(False)
        Me.pnlCurrent.PerformLayout()
        Me.pnlAward.ResumeLayout(False)
        Me.pnlAward.PerformLayout()
        Me.pnlScore.ResumeLayout(False)
        Me.pnlScore.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlOptions As System.Windows.Forms.Panel
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents pnlAssign As System.Windows.Forms.Panel
    Friend WithEvents btnLBAssignScore As System.Windows.Forms.RadioButton
    Friend WithEvents btnLBAssignAward As System.Windows.Forms.RadioButton
    Friend WithEvents chkLBShowFullScreen As System.Windows.Forms.CheckBox
    Friend WithEvents cboLBMaxImagesPerRow As System.Windows.Forms.ComboBox
    Friend WithEvents lblMaxPerRow As System.Windows.Forms.Label
    Friend WithEvents btnLBAssignHold As System.Windows.Forms.RadioButton
    Friend WithEvents btnLBAssignAcceptRank As System.Windows.Forms.RadioButton
    Friend WithEvents chkLBreSequence As System.Windows.Forms.CheckBox
    Friend WithEvents lblShowAll As System.Windows.Forms.Label
    Friend WithEvents chkLBremoveImage As System.Windows.Forms.CheckBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents cboLBStartUp As System.Windows.Forms.ComboBox
    Friend WithEvents lblStartUp As System.Windows.Forms.Label
    Friend WithEvents chkLBshowEntrant As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlNotRemoved As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlBase As System.Windows.Forms.Panel
    Friend WithEvents cmdAwards As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnShowName As System.Windows.Forms.RadioButton
    Friend WithEvents btnShowTitle As System.Windows.Forms.RadioButton
    Friend WithEvents chkShowScore As System.Windows.Forms.CheckBox
    Friend WithEvents pnlCurrent As System.Windows.Forms.Panel
    Friend WithEvents lblEntrantLit As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTitleLit As System.Windows.Forms.Label
    Friend WithEvents lblAward As System.Windows.Forms.Label
    Friend WithEvents lblScore As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblEntrant As System.Windows.Forms.Label
    Friend WithEvents lblAwardLit As System.Windows.Forms.Label
    Friend WithEvents lblHeld As System.Windows.Forms.Label
    Friend WithEvents lblScoreLit As System.Windows.Forms.Label
    Friend WithEvents pnlScore As System.Windows.Forms.Panel
    Friend WithEvents pnlAward As System.Windows.Forms.Panel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnShowEntryID As System.Windows.Forms.RadioButton
End Class

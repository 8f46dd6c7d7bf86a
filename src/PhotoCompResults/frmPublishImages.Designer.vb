<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPublishImages
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblQuality = New System.Windows.Forms.Label()
        Me.cboQuality = New System.Windows.Forms.ComboBox()
        Me.cboFiletype = New System.Windows.Forms.ComboBox()
        Me.lblFormat = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblImageDimension = New System.Windows.Forms.Label()
        Me.grpImages = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDPI = New System.Windows.Forms.TextBox()
        Me.chkExif = New System.Windows.Forms.CheckBox()
        Me.pnlSequence = New System.Windows.Forms.Panel()
        Me.btnSeqSeqNo = New System.Windows.Forms.RadioButton()
        Me.btnSeqFileName = New System.Windows.Forms.RadioButton()
        Me.btnSeqName = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnSeqID = New System.Windows.Forms.RadioButton()
        Me.btnSeqScore = New System.Windows.Forms.RadioButton()
        Me.txtMaxHeight = New System.Windows.Forms.TextBox()
        Me.txtMaxWidth = New System.Windows.Forms.TextBox()
        Me.chkWatermark = New System.Windows.Forms.CheckBox()
        Me.pnlGallery = New System.Windows.Forms.Panel()
        Me.chkIndexOnly = New System.Windows.Forms.CheckBox()
        Me.chkUKFirst = New System.Windows.Forms.CheckBox()
        Me.chkByCountry = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pnlFormat = New System.Windows.Forms.Panel()
        Me.txtSep5 = New System.Windows.Forms.TextBox()
        Me.cboElement5 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSep4 = New System.Windows.Forms.TextBox()
        Me.cboElement4 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSep3 = New System.Windows.Forms.TextBox()
        Me.cboElement3 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSep2 = New System.Windows.Forms.TextBox()
        Me.cboElement2 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSep1 = New System.Windows.Forms.TextBox()
        Me.cboElement1 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Test = New System.Windows.Forms.Button()
        Me.cmdPublish = New System.Windows.Forms.Button()
        Me.pgrBar = New System.Windows.Forms.ProgressBar()
        Me.lnkShowAbout = New System.Windows.Forms.LinkLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpImages.SuspendLayout()
        Me.pnlSequence.SuspendLayout()
        Me.pnlGallery.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlFormat.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 279)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblQuality
        '
        Me.lblQuality.AutoSize = True
        Me.lblQuality.Location = New System.Drawing.Point(127, 16)
        Me.lblQuality.Name = "lblQuality"
        Me.lblQuality.Size = New System.Drawing.Size(37, 13)
        Me.lblQuality.TabIndex = 2
        Me.lblQuality.Text = "quality"
        '
        'cboQuality
        '
        Me.cboQuality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboQuality.FormattingEnabled = True
        Me.cboQuality.Items.AddRange(New Object() {"10", "9", "8", "7", "6", "5", "4", "3", "2", "1"})
        Me.cboQuality.Location = New System.Drawing.Point(165, 13)
        Me.cboQuality.Name = "cboQuality"
        Me.cboQuality.Size = New System.Drawing.Size(37, 21)
        Me.cboQuality.TabIndex = 3
        '
        'cboFiletype
        '
        Me.cboFiletype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiletype.FormattingEnabled = True
        Me.cboFiletype.Items.AddRange(New Object() {"jpg", "png", "gif", "bmp"})
        Me.cboFiletype.Location = New System.Drawing.Point(63, 13)
        Me.cboFiletype.Name = "cboFiletype"
        Me.cboFiletype.Size = New System.Drawing.Size(53, 21)
        Me.cboFiletype.TabIndex = 1
        '
        'lblFormat
        '
        Me.lblFormat.AutoSize = True
        Me.lblFormat.Location = New System.Drawing.Point(11, 16)
        Me.lblFormat.Name = "lblFormat"
        Me.lblFormat.Size = New System.Drawing.Size(46, 13)
        Me.lblFormat.TabIndex = 0
        Me.lblFormat.Text = "File type"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(672, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "pixels"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(492, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Maximum image height"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(444, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "pixels"
        '
        'lblImageDimension
        '
        Me.lblImageDimension.AutoSize = True
        Me.lblImageDimension.Location = New System.Drawing.Point(287, 16)
        Me.lblImageDimension.Name = "lblImageDimension"
        Me.lblImageDimension.Size = New System.Drawing.Size(110, 13)
        Me.lblImageDimension.TabIndex = 4
        Me.lblImageDimension.Text = "Maximum image width"
        '
        'grpImages
        '
        Me.grpImages.Controls.Add(Me.Label11)
        Me.grpImages.Controls.Add(Me.txtDPI)
        Me.grpImages.Controls.Add(Me.chkExif)
        Me.grpImages.Controls.Add(Me.pnlSequence)
        Me.grpImages.Controls.Add(Me.txtMaxHeight)
        Me.grpImages.Controls.Add(Me.txtMaxWidth)
        Me.grpImages.Controls.Add(Me.chkWatermark)
        Me.grpImages.Controls.Add(Me.lblQuality)
        Me.grpImages.Controls.Add(Me.cboQuality)
        Me.grpImages.Controls.Add(Me.cboFiletype)
        Me.grpImages.Controls.Add(Me.lblFormat)
        Me.grpImages.Controls.Add(Me.Label4)
        Me.grpImages.Controls.Add(Me.Label5)
        Me.grpImages.Controls.Add(Me.Label3)
        Me.grpImages.Controls.Add(Me.lblImageDimension)
        Me.grpImages.Location = New System.Drawing.Point(12, 12)
        Me.grpImages.Name = "grpImages"
        Me.grpImages.Size = New System.Drawing.Size(714, 75)
        Me.grpImages.TabIndex = 1
        Me.grpImages.TabStop = False
        Me.grpImages.Text = "Images"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(214, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 13)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "dpi"
        '
        'txtDPI
        '
        Me.txtDPI.Location = New System.Drawing.Point(241, 13)
        Me.txtDPI.Name = "txtDPI"
        Me.txtDPI.Size = New System.Drawing.Size(31, 20)
        Me.txtDPI.TabIndex = 14
        Me.txtDPI.Text = "72"
        Me.txtDPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkExif
        '
        Me.chkExif.AutoSize = True
        Me.chkExif.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExif.Location = New System.Drawing.Point(176, 46)
        Me.chkExif.Name = "chkExif"
        Me.chkExif.Size = New System.Drawing.Size(105, 17)
        Me.chkExif.TabIndex = 11
        Me.chkExif.Text = "Update Exif data"
        Me.chkExif.UseVisualStyleBackColor = True
        '
        'pnlSequence
        '
        Me.pnlSequence.Controls.Add(Me.pnlGallery)
        Me.pnlSequence.Controls.Add(Me.btnSeqSeqNo)
        Me.pnlSequence.Controls.Add(Me.btnSeqFileName)
        Me.pnlSequence.Controls.Add(Me.btnSeqName)
        Me.pnlSequence.Controls.Add(Me.Label10)
        Me.pnlSequence.Controls.Add(Me.btnSeqID)
        Me.pnlSequence.Controls.Add(Me.btnSeqScore)
        Me.pnlSequence.Location = New System.Drawing.Point(290, 40)
        Me.pnlSequence.Name = "pnlSequence"
        Me.pnlSequence.Size = New System.Drawing.Size(418, 32)
        Me.pnlSequence.TabIndex = 13
        Me.pnlSequence.Visible = False
        '
        'btnSeqSeqNo
        '
        Me.btnSeqSeqNo.AutoSize = True
        Me.btnSeqSeqNo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSeqSeqNo.Location = New System.Drawing.Point(346, 5)
        Me.btnSeqSeqNo.Name = "btnSeqSeqNo"
        Me.btnSeqSeqNo.Size = New System.Drawing.Size(64, 17)
        Me.btnSeqSeqNo.TabIndex = 5
        Me.btnSeqSeqNo.Text = "Seq No."
        Me.btnSeqSeqNo.UseVisualStyleBackColor = True
        '
        'btnSeqFileName
        '
        Me.btnSeqFileName.AutoSize = True
        Me.btnSeqFileName.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSeqFileName.Location = New System.Drawing.Point(269, 5)
        Me.btnSeqFileName.Name = "btnSeqFileName"
        Me.btnSeqFileName.Size = New System.Drawing.Size(70, 17)
        Me.btnSeqFileName.TabIndex = 4
        Me.btnSeqFileName.Text = "File name"
        Me.btnSeqFileName.UseVisualStyleBackColor = True
        '
        'btnSeqName
        '
        Me.btnSeqName.AutoSize = True
        Me.btnSeqName.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSeqName.Location = New System.Drawing.Point(174, 5)
        Me.btnSeqName.Name = "btnSeqName"
        Me.btnSeqName.Size = New System.Drawing.Size(88, 17)
        Me.btnSeqName.TabIndex = 3
        Me.btnSeqName.Text = "Entrant name"
        Me.btnSeqName.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Sequence :"
        '
        'btnSeqID
        '
        Me.btnSeqID.AutoSize = True
        Me.btnSeqID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSeqID.Location = New System.Drawing.Point(128, 5)
        Me.btnSeqID.Name = "btnSeqID"
        Me.btnSeqID.Size = New System.Drawing.Size(39, 17)
        Me.btnSeqID.TabIndex = 0
        Me.btnSeqID.Text = "ID "
        Me.btnSeqID.UseVisualStyleBackColor = True
        '
        'btnSeqScore
        '
        Me.btnSeqScore.AutoSize = True
        Me.btnSeqScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSeqScore.Checked = True
        Me.btnSeqScore.Location = New System.Drawing.Point(68, 5)
        Me.btnSeqScore.Name = "btnSeqScore"
        Me.btnSeqScore.Size = New System.Drawing.Size(53, 17)
        Me.btnSeqScore.TabIndex = 1
        Me.btnSeqScore.TabStop = True
        Me.btnSeqScore.Text = "Score"
        Me.btnSeqScore.UseVisualStyleBackColor = True
        '
        'txtMaxHeight
        '
        Me.txtMaxHeight.Location = New System.Drawing.Point(612, 13)
        Me.txtMaxHeight.Name = "txtMaxHeight"
        Me.txtMaxHeight.Size = New System.Drawing.Size(39, 20)
        Me.txtMaxHeight.TabIndex = 8
        Me.txtMaxHeight.Text = "1000"
        Me.txtMaxHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMaxWidth
        '
        Me.txtMaxWidth.Location = New System.Drawing.Point(403, 13)
        Me.txtMaxWidth.Name = "txtMaxWidth"
        Me.txtMaxWidth.Size = New System.Drawing.Size(35, 20)
        Me.txtMaxWidth.TabIndex = 5
        Me.txtMaxWidth.Text = "1000"
        Me.txtMaxWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkWatermark
        '
        Me.chkWatermark.AutoSize = True
        Me.chkWatermark.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWatermark.Location = New System.Drawing.Point(13, 46)
        Me.chkWatermark.Name = "chkWatermark"
        Me.chkWatermark.Size = New System.Drawing.Size(150, 17)
        Me.chkWatermark.TabIndex = 10
        Me.chkWatermark.Text = "Apply copyright watermark"
        Me.chkWatermark.UseVisualStyleBackColor = True
        '
        'pnlGallery
        '
        Me.pnlGallery.Controls.Add(Me.chkIndexOnly)
        Me.pnlGallery.Controls.Add(Me.chkUKFirst)
        Me.pnlGallery.Controls.Add(Me.chkByCountry)
        Me.pnlGallery.Location = New System.Drawing.Point(3, 0)
        Me.pnlGallery.Name = "pnlGallery"
        Me.pnlGallery.Size = New System.Drawing.Size(293, 32)
        Me.pnlGallery.TabIndex = 6
        Me.pnlGallery.Visible = False
        '
        'chkIndexOnly
        '
        Me.chkIndexOnly.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIndexOnly.Location = New System.Drawing.Point(194, 7)
        Me.chkIndexOnly.Name = "chkIndexOnly"
        Me.chkIndexOnly.Size = New System.Drawing.Size(80, 18)
        Me.chkIndexOnly.TabIndex = 2
        Me.chkIndexOnly.Text = "Index only"
        Me.chkIndexOnly.UseVisualStyleBackColor = True
        '
        'chkUKFirst
        '
        Me.chkUKFirst.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUKFirst.Location = New System.Drawing.Point(98, 7)
        Me.chkUKFirst.Name = "chkUKFirst"
        Me.chkUKFirst.Size = New System.Drawing.Size(80, 18)
        Me.chkUKFirst.TabIndex = 1
        Me.chkUKFirst.Text = "UK first"
        Me.chkUKFirst.UseVisualStyleBackColor = True
        '
        'chkByCountry
        '
        Me.chkByCountry.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkByCountry.Checked = True
        Me.chkByCountry.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkByCountry.Location = New System.Drawing.Point(3, 7)
        Me.chkByCountry.Name = "chkByCountry"
        Me.chkByCountry.Size = New System.Drawing.Size(80, 18)
        Me.chkByCountry.TabIndex = 0
        Me.chkByCountry.Text = "By country"
        Me.chkByCountry.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "First element"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pnlFormat)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Test)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 90)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(583, 178)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "File name format"
        '
        'pnlFormat
        '
        Me.pnlFormat.Controls.Add(Me.txtSep5)
        Me.pnlFormat.Controls.Add(Me.cboElement5)
        Me.pnlFormat.Controls.Add(Me.Label8)
        Me.pnlFormat.Controls.Add(Me.txtSep4)
        Me.pnlFormat.Controls.Add(Me.cboElement4)
        Me.pnlFormat.Controls.Add(Me.Label7)
        Me.pnlFormat.Controls.Add(Me.txtSep3)
        Me.pnlFormat.Controls.Add(Me.cboElement3)
        Me.pnlFormat.Controls.Add(Me.Label6)
        Me.pnlFormat.Controls.Add(Me.txtSep2)
        Me.pnlFormat.Controls.Add(Me.cboElement2)
        Me.pnlFormat.Controls.Add(Me.Label2)
        Me.pnlFormat.Controls.Add(Me.txtSep1)
        Me.pnlFormat.Controls.Add(Me.cboElement1)
        Me.pnlFormat.Controls.Add(Me.Label1)
        Me.pnlFormat.Location = New System.Drawing.Point(14, 16)
        Me.pnlFormat.Name = "pnlFormat"
        Me.pnlFormat.Size = New System.Drawing.Size(454, 161)
        Me.pnlFormat.TabIndex = 19
        '
        'txtSep5
        '
        Me.txtSep5.Location = New System.Drawing.Point(381, 135)
        Me.txtSep5.Name = "txtSep5"
        Me.txtSep5.Size = New System.Drawing.Size(55, 20)
        Me.txtSep5.TabIndex = 0
        '
        'cboElement5
        '
        Me.cboElement5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboElement5.FormattingEnabled = True
        Me.cboElement5.Location = New System.Drawing.Point(110, 135)
        Me.cboElement5.Name = "cboElement5"
        Me.cboElement5.Size = New System.Drawing.Size(252, 21)
        Me.cboElement5.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 139)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Fifth element"
        '
        'txtSep4
        '
        Me.txtSep4.Location = New System.Drawing.Point(381, 102)
        Me.txtSep4.Name = "txtSep4"
        Me.txtSep4.Size = New System.Drawing.Size(55, 20)
        Me.txtSep4.TabIndex = 13
        '
        'cboElement4
        '
        Me.cboElement4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboElement4.FormattingEnabled = True
        Me.cboElement4.Location = New System.Drawing.Point(110, 102)
        Me.cboElement4.Name = "cboElement4"
        Me.cboElement4.Size = New System.Drawing.Size(252, 21)
        Me.cboElement4.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Fourth element"
        '
        'txtSep3
        '
        Me.txtSep3.Location = New System.Drawing.Point(381, 69)
        Me.txtSep3.Name = "txtSep3"
        Me.txtSep3.Size = New System.Drawing.Size(55, 20)
        Me.txtSep3.TabIndex = 8
        '
        'cboElement3
        '
        Me.cboElement3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboElement3.FormattingEnabled = True
        Me.cboElement3.Location = New System.Drawing.Point(110, 69)
        Me.cboElement3.Name = "cboElement3"
        Me.cboElement3.Size = New System.Drawing.Size(252, 21)
        Me.cboElement3.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Third element"
        '
        'txtSep2
        '
        Me.txtSep2.Location = New System.Drawing.Point(381, 38)
        Me.txtSep2.Name = "txtSep2"
        Me.txtSep2.Size = New System.Drawing.Size(55, 20)
        Me.txtSep2.TabIndex = 5
        '
        'cboElement2
        '
        Me.cboElement2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboElement2.FormattingEnabled = True
        Me.cboElement2.Location = New System.Drawing.Point(110, 38)
        Me.cboElement2.Name = "cboElement2"
        Me.cboElement2.Size = New System.Drawing.Size(252, 21)
        Me.cboElement2.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Second element"
        '
        'txtSep1
        '
        Me.txtSep1.Location = New System.Drawing.Point(381, 6)
        Me.txtSep1.Name = "txtSep1"
        Me.txtSep1.Size = New System.Drawing.Size(55, 20)
        Me.txtSep1.TabIndex = 2
        '
        'cboElement1
        '
        Me.cboElement1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboElement1.FormattingEnabled = True
        Me.cboElement1.Location = New System.Drawing.Point(110, 6)
        Me.cboElement1.Name = "cboElement1"
        Me.cboElement1.Size = New System.Drawing.Size(252, 21)
        Me.cboElement1.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(465, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "<-- separator"
        '
        'Test
        '
        Me.Test.Location = New System.Drawing.Point(489, 149)
        Me.Test.Name = "Test"
        Me.Test.Size = New System.Drawing.Size(75, 23)
        Me.Test.TabIndex = 1
        Me.Test.Text = "Test"
        Me.Test.UseVisualStyleBackColor = True
        '
        'cmdPublish
        '
        Me.cmdPublish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPublish.Location = New System.Drawing.Point(651, 279)
        Me.cmdPublish.Name = "cmdPublish"
        Me.cmdPublish.Size = New System.Drawing.Size(75, 23)
        Me.cmdPublish.TabIndex = 17
        Me.cmdPublish.Text = "Publish"
        Me.cmdPublish.UseVisualStyleBackColor = True
        '
        'pgrBar
        '
        Me.pgrBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pgrBar.Location = New System.Drawing.Point(180, 279)
        Me.pgrBar.Name = "pgrBar"
        Me.pgrBar.Size = New System.Drawing.Size(415, 23)
        Me.pgrBar.TabIndex = 32
        Me.pgrBar.Visible = False
        '
        'lnkShowAbout
        '
        Me.lnkShowAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkShowAbout.AutoSize = True
        Me.lnkShowAbout.Location = New System.Drawing.Point(93, 284)
        Me.lnkShowAbout.Name = "lnkShowAbout"
        Me.lnkShowAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkShowAbout.TabIndex = 33
        Me.lnkShowAbout.TabStop = True
        Me.lnkShowAbout.Text = "About this page"
        '
        'frmPublishImages
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(738, 314)
        Me.Controls.Add(Me.lnkShowAbout)
        Me.Controls.Add(Me.pgrBar)
        Me.Controls.Add(Me.cmdPublish)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpImages)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPublishImages"
        Me.Text = "frmPublishImages"
        Me.grpImages.ResumeLayout(False)
        Me.grpImages.PerformLayout()
        Me.pnlSequence.ResumeLayout(False)
        Me.pnlSequence.PerformLayout()
        Me.pnlGallery.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlFormat.ResumeLayout(False)
        Me.pnlFormat.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblQuality As System.Windows.Forms.Label
    Friend WithEvents cboQuality As System.Windows.Forms.ComboBox
    Friend WithEvents cboFiletype As System.Windows.Forms.ComboBox
    Friend WithEvents lblFormat As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblImageDimension As System.Windows.Forms.Label
    Friend WithEvents grpImages As System.Windows.Forms.GroupBox
    Friend WithEvents chkWatermark As System.Windows.Forms.CheckBox
    Friend WithEvents txtMaxHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxWidth As System.Windows.Forms.TextBox
    Friend WithEvents pnlSequence As System.Windows.Forms.Panel
    Friend WithEvents btnSeqScore As System.Windows.Forms.RadioButton
    Friend WithEvents btnSeqID As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSep1 As System.Windows.Forms.TextBox
    Friend WithEvents cboElement1 As System.Windows.Forms.ComboBox
    Friend WithEvents Test As System.Windows.Forms.Button
    Friend WithEvents txtSep5 As System.Windows.Forms.TextBox
    Friend WithEvents cboElement5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSep4 As System.Windows.Forms.TextBox
    Friend WithEvents cboElement4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSep3 As System.Windows.Forms.TextBox
    Friend WithEvents cboElement3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSep2 As System.Windows.Forms.TextBox
    Friend WithEvents cboElement2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pgrBar As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdPublish As System.Windows.Forms.Button
    Friend WithEvents lnkShowAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents chkExif As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnSeqName As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnSeqFileName As System.Windows.Forms.RadioButton
    Friend WithEvents pnlFormat As System.Windows.Forms.Panel
    Friend WithEvents btnSeqSeqNo As System.Windows.Forms.RadioButton
    Friend WithEvents pnlGallery As Panel
    Friend WithEvents chkIndexOnly As CheckBox
    Friend WithEvents chkUKFirst As CheckBox
    Friend WithEvents chkByCountry As CheckBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtDPI As TextBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchive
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
        Me.pnlRename = New System.Windows.Forms.Panel()
        Me.btnInterpretKeyWord = New System.Windows.Forms.RadioButton()
        Me.btnInterpretPositional = New System.Windows.Forms.RadioButton()
        Me.btnInterpretDelimited = New System.Windows.Forms.RadioButton()
        Me.pnlTitleDelimiter = New System.Windows.Forms.Panel()
        Me.lblTitleDelimiter = New System.Windows.Forms.Label()
        Me.cboTitleDelimiter = New System.Windows.Forms.ComboBox()
        Me.lblInterpret = New System.Windows.Forms.Label()
        Me.pnlDelimited = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboFieldDelimiter3 = New System.Windows.Forms.ComboBox()
        Me.cboElement3 = New System.Windows.Forms.ComboBox()
        Me.cboElement4 = New System.Windows.Forms.ComboBox()
        Me.cboFieldDelimiter2 = New System.Windows.Forms.ComboBox()
        Me.cboElement2 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboFieldDelimiter1 = New System.Windows.Forms.ComboBox()
        Me.cboElement1 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lnkShowAbout = New System.Windows.Forms.LinkLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pgrBar = New System.Windows.Forms.ProgressBar()
        Me.pnlCopy = New System.Windows.Forms.Panel()
        Me.cboSaveAs = New System.Windows.Forms.ComboBox()
        Me.lblSaveAs = New System.Windows.Forms.Label()
        Me.txtResY = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMaxFileSize = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMaxFileSize = New System.Windows.Forms.TextBox()
        Me.txtResX = New System.Windows.Forms.TextBox()
        Me.lblProjectorRes = New System.Windows.Forms.Label()
        Me.lblCopyTo = New System.Windows.Forms.Label()
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.txtCopyTo = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnActionCopy = New System.Windows.Forms.RadioButton()
        Me.btnActionRename = New System.Windows.Forms.RadioButton()
        Me.btnActionBoth = New System.Windows.Forms.RadioButton()
        Me.cboClass = New System.Windows.Forms.ComboBox()
        Me.lblCLass = New System.Windows.Forms.Label()
        Me.cboMedium = New System.Windows.Forms.ComboBox()
        Me.lblMedium = New System.Windows.Forms.Label()
        Me.chkExport = New System.Windows.Forms.CheckBox()
        Me.pnlRename.SuspendLayout()
        Me.pnlTitleDelimiter.SuspendLayout()
        Me.pnlDelimited.SuspendLayout()
        Me.pnlCopy.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlRename
        '
        Me.pnlRename.Controls.Add(Me.btnInterpretKeyWord)
        Me.pnlRename.Controls.Add(Me.btnInterpretPositional)
        Me.pnlRename.Controls.Add(Me.btnInterpretDelimited)
        Me.pnlRename.Controls.Add(Me.pnlTitleDelimiter)
        Me.pnlRename.Controls.Add(Me.lblInterpret)
        Me.pnlRename.Controls.Add(Me.pnlDelimited)
        Me.pnlRename.Location = New System.Drawing.Point(1, 138)
        Me.pnlRename.Name = "pnlRename"
        Me.pnlRename.Size = New System.Drawing.Size(630, 87)
        Me.pnlRename.TabIndex = 6
        '
        'btnInterpretKeyWord
        '
        Me.btnInterpretKeyWord.AutoSize = True
        Me.btnInterpretKeyWord.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInterpretKeyWord.Location = New System.Drawing.Point(203, 10)
        Me.btnInterpretKeyWord.Name = "btnInterpretKeyWord"
        Me.btnInterpretKeyWord.Size = New System.Drawing.Size(113, 17)
        Me.btnInterpretKeyWord.TabIndex = 2
        Me.btnInterpretKeyWord.TabStop = True
        Me.btnInterpretKeyWord.Text = """by"", ""of"" and ""in"""
        Me.btnInterpretKeyWord.UseVisualStyleBackColor = True
        '
        'btnInterpretPositional
        '
        Me.btnInterpretPositional.AutoSize = True
        Me.btnInterpretPositional.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInterpretPositional.Location = New System.Drawing.Point(323, 10)
        Me.btnInterpretPositional.Name = "btnInterpretPositional"
        Me.btnInterpretPositional.Size = New System.Drawing.Size(59, 17)
        Me.btnInterpretPositional.TabIndex = 3
        Me.btnInterpretPositional.TabStop = True
        Me.btnInterpretPositional.Text = "spaces"
        Me.btnInterpretPositional.UseVisualStyleBackColor = True
        '
        'btnInterpretDelimited
        '
        Me.btnInterpretDelimited.AutoSize = True
        Me.btnInterpretDelimited.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInterpretDelimited.Location = New System.Drawing.Point(129, 10)
        Me.btnInterpretDelimited.Name = "btnInterpretDelimited"
        Me.btnInterpretDelimited.Size = New System.Drawing.Size(68, 17)
        Me.btnInterpretDelimited.TabIndex = 1
        Me.btnInterpretDelimited.TabStop = True
        Me.btnInterpretDelimited.Text = "delimiters"
        Me.btnInterpretDelimited.UseVisualStyleBackColor = True
        '
        'pnlTitleDelimiter
        '
        Me.pnlTitleDelimiter.Controls.Add(Me.lblTitleDelimiter)
        Me.pnlTitleDelimiter.Controls.Add(Me.cboTitleDelimiter)
        Me.pnlTitleDelimiter.Enabled = False
        Me.pnlTitleDelimiter.Location = New System.Drawing.Point(498, 6)
        Me.pnlTitleDelimiter.Name = "pnlTitleDelimiter"
        Me.pnlTitleDelimiter.Size = New System.Drawing.Size(123, 30)
        Me.pnlTitleDelimiter.TabIndex = 4
        '
        'lblTitleDelimiter
        '
        Me.lblTitleDelimiter.AutoSize = True
        Me.lblTitleDelimiter.Location = New System.Drawing.Point(14, 7)
        Me.lblTitleDelimiter.Name = "lblTitleDelimiter"
        Me.lblTitleDelimiter.Size = New System.Drawing.Size(68, 13)
        Me.lblTitleDelimiter.TabIndex = 0
        Me.lblTitleDelimiter.Text = "Title delimiter"
        '
        'cboTitleDelimiter
        '
        Me.cboTitleDelimiter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTitleDelimiter.FormattingEnabled = True
        Me.cboTitleDelimiter.Location = New System.Drawing.Point(86, 3)
        Me.cboTitleDelimiter.Name = "cboTitleDelimiter"
        Me.cboTitleDelimiter.Size = New System.Drawing.Size(37, 21)
        Me.cboTitleDelimiter.TabIndex = 1
        '
        'lblInterpret
        '
        Me.lblInterpret.AutoSize = True
        Me.lblInterpret.Location = New System.Drawing.Point(11, 12)
        Me.lblInterpret.Name = "lblInterpret"
        Me.lblInterpret.Size = New System.Drawing.Size(119, 13)
        Me.lblInterpret.TabIndex = 0
        Me.lblInterpret.Text = "Create file names with..."
        '
        'pnlDelimited
        '
        Me.pnlDelimited.Controls.Add(Me.Label5)
        Me.pnlDelimited.Controls.Add(Me.Label10)
        Me.pnlDelimited.Controls.Add(Me.Label7)
        Me.pnlDelimited.Controls.Add(Me.Label8)
        Me.pnlDelimited.Controls.Add(Me.Label6)
        Me.pnlDelimited.Controls.Add(Me.cboFieldDelimiter3)
        Me.pnlDelimited.Controls.Add(Me.cboElement3)
        Me.pnlDelimited.Controls.Add(Me.cboElement4)
        Me.pnlDelimited.Controls.Add(Me.cboFieldDelimiter2)
        Me.pnlDelimited.Controls.Add(Me.cboElement2)
        Me.pnlDelimited.Controls.Add(Me.Label4)
        Me.pnlDelimited.Controls.Add(Me.cboFieldDelimiter1)
        Me.pnlDelimited.Controls.Add(Me.cboElement1)
        Me.pnlDelimited.Controls.Add(Me.Label9)
        Me.pnlDelimited.Enabled = False
        Me.pnlDelimited.Location = New System.Drawing.Point(40, 39)
        Me.pnlDelimited.Name = "pnlDelimited"
        Me.pnlDelimited.Size = New System.Drawing.Size(553, 44)
        Me.pnlDelimited.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(259, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Delim"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(457, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Fourth element"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(405, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Delim"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(307, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Third element"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(160, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Second element"
        '
        'cboFieldDelimiter3
        '
        Me.cboFieldDelimiter3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFieldDelimiter3.FormattingEnabled = True
        Me.cboFieldDelimiter3.Location = New System.Drawing.Point(405, 20)
        Me.cboFieldDelimiter3.Name = "cboFieldDelimiter3"
        Me.cboFieldDelimiter3.Size = New System.Drawing.Size(37, 21)
        Me.cboFieldDelimiter3.TabIndex = 9
        '
        'cboElement3
        '
        Me.cboElement3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboElement3.FormattingEnabled = True
        Me.cboElement3.Location = New System.Drawing.Point(297, 20)
        Me.cboElement3.Name = "cboElement3"
        Me.cboElement3.Size = New System.Drawing.Size(105, 21)
        Me.cboElement3.TabIndex = 7
        '
        'cboElement4
        '
        Me.cboElement4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboElement4.FormattingEnabled = True
        Me.cboElement4.Location = New System.Drawing.Point(445, 20)
        Me.cboElement4.Name = "cboElement4"
        Me.cboElement4.Size = New System.Drawing.Size(105, 21)
        Me.cboElement4.TabIndex = 11
        '
        'cboFieldDelimiter2
        '
        Me.cboFieldDelimiter2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFieldDelimiter2.FormattingEnabled = True
        Me.cboFieldDelimiter2.Location = New System.Drawing.Point(257, 20)
        Me.cboFieldDelimiter2.Name = "cboFieldDelimiter2"
        Me.cboFieldDelimiter2.Size = New System.Drawing.Size(37, 21)
        Me.cboFieldDelimiter2.TabIndex = 10
        '
        'cboElement2
        '
        Me.cboElement2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboElement2.FormattingEnabled = True
        Me.cboElement2.Location = New System.Drawing.Point(149, 20)
        Me.cboElement2.Name = "cboElement2"
        Me.cboElement2.Size = New System.Drawing.Size(105, 21)
        Me.cboElement2.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(109, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Delim"
        '
        'cboFieldDelimiter1
        '
        Me.cboFieldDelimiter1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFieldDelimiter1.FormattingEnabled = True
        Me.cboFieldDelimiter1.Location = New System.Drawing.Point(109, 20)
        Me.cboFieldDelimiter1.Name = "cboFieldDelimiter1"
        Me.cboFieldDelimiter1.Size = New System.Drawing.Size(37, 21)
        Me.cboFieldDelimiter1.TabIndex = 3
        '
        'cboElement1
        '
        Me.cboElement1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboElement1.FormattingEnabled = True
        Me.cboElement1.Location = New System.Drawing.Point(1, 20)
        Me.cboElement1.Name = "cboElement1"
        Me.cboElement1.Size = New System.Drawing.Size(105, 21)
        Me.cboElement1.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(23, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "First element"
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdApply.Location = New System.Drawing.Point(545, 230)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 10
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 233)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lnkShowAbout
        '
        Me.lnkShowAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkShowAbout.AutoSize = True
        Me.lnkShowAbout.Location = New System.Drawing.Point(94, 235)
        Me.lnkShowAbout.Name = "lnkShowAbout"
        Me.lnkShowAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkShowAbout.TabIndex = 8
        Me.lnkShowAbout.TabStop = True
        Me.lnkShowAbout.Text = "About this page"
        '
        'pgrBar
        '
        Me.pgrBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgrBar.Location = New System.Drawing.Point(181, 230)
        Me.pgrBar.Name = "pgrBar"
        Me.pgrBar.Size = New System.Drawing.Size(342, 23)
        Me.pgrBar.TabIndex = 9
        Me.pgrBar.Visible = False
        '
        'pnlCopy
        '
        Me.pnlCopy.Controls.Add(Me.cboSaveAs)
        Me.pnlCopy.Controls.Add(Me.lblSaveAs)
        Me.pnlCopy.Controls.Add(Me.txtResY)
        Me.pnlCopy.Controls.Add(Me.Label1)
        Me.pnlCopy.Controls.Add(Me.Label2)
        Me.pnlCopy.Controls.Add(Me.lblMaxFileSize)
        Me.pnlCopy.Controls.Add(Me.Label3)
        Me.pnlCopy.Controls.Add(Me.txtMaxFileSize)
        Me.pnlCopy.Controls.Add(Me.txtResX)
        Me.pnlCopy.Controls.Add(Me.lblProjectorRes)
        Me.pnlCopy.Controls.Add(Me.lblCopyTo)
        Me.pnlCopy.Controls.Add(Me.cmdBrowse)
        Me.pnlCopy.Controls.Add(Me.txtCopyTo)
        Me.pnlCopy.Location = New System.Drawing.Point(1, 72)
        Me.pnlCopy.Name = "pnlCopy"
        Me.pnlCopy.Size = New System.Drawing.Size(630, 66)
        Me.pnlCopy.TabIndex = 5
        '
        'cboSaveAs
        '
        Me.cboSaveAs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSaveAs.FormattingEnabled = True
        Me.cboSaveAs.Items.AddRange(New Object() {"jpg", "jpeg", "tif", "tiff", "png", "bmp"})
        Me.cboSaveAs.Location = New System.Drawing.Point(568, 36)
        Me.cboSaveAs.Name = "cboSaveAs"
        Me.cboSaveAs.Size = New System.Drawing.Size(53, 21)
        Me.cboSaveAs.TabIndex = 12
        '
        'lblSaveAs
        '
        Me.lblSaveAs.AutoSize = True
        Me.lblSaveAs.Location = New System.Drawing.Point(518, 39)
        Me.lblSaveAs.Name = "lblSaveAs"
        Me.lblSaveAs.Size = New System.Drawing.Size(46, 13)
        Me.lblSaveAs.TabIndex = 11
        Me.lblSaveAs.Text = "Save as"
        '
        'txtResY
        '
        Me.txtResY.Location = New System.Drawing.Point(178, 35)
        Me.txtResY.Name = "txtResY"
        Me.txtResY.Size = New System.Drawing.Size(38, 20)
        Me.txtResY.TabIndex = 6
        Me.txtResY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(156, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "by"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(220, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "pixels"
        '
        'lblMaxFileSize
        '
        Me.lblMaxFileSize.AutoSize = True
        Me.lblMaxFileSize.Location = New System.Drawing.Point(266, 38)
        Me.lblMaxFileSize.Name = "lblMaxFileSize"
        Me.lblMaxFileSize.Size = New System.Drawing.Size(154, 13)
        Me.lblMaxFileSize.TabIndex = 8
        Me.lblMaxFileSize.Text = "Resize if file size is greater than"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(465, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Mbytes"
        '
        'txtMaxFileSize
        '
        Me.txtMaxFileSize.Location = New System.Drawing.Point(422, 35)
        Me.txtMaxFileSize.Name = "txtMaxFileSize"
        Me.txtMaxFileSize.Size = New System.Drawing.Size(40, 20)
        Me.txtMaxFileSize.TabIndex = 9
        Me.txtMaxFileSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtResX
        '
        Me.txtResX.Location = New System.Drawing.Point(113, 35)
        Me.txtResX.Name = "txtResX"
        Me.txtResX.Size = New System.Drawing.Size(39, 20)
        Me.txtResX.TabIndex = 4
        Me.txtResX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblProjectorRes
        '
        Me.lblProjectorRes.AutoSize = True
        Me.lblProjectorRes.Location = New System.Drawing.Point(11, 38)
        Me.lblProjectorRes.Name = "lblProjectorRes"
        Me.lblProjectorRes.Size = New System.Drawing.Size(100, 13)
        Me.lblProjectorRes.TabIndex = 3
        Me.lblProjectorRes.Text = "Resize if larger than"
        '
        'lblCopyTo
        '
        Me.lblCopyTo.AutoSize = True
        Me.lblCopyTo.Location = New System.Drawing.Point(11, 9)
        Me.lblCopyTo.Name = "lblCopyTo"
        Me.lblCopyTo.Size = New System.Drawing.Size(43, 13)
        Me.lblCopyTo.TabIndex = 0
        Me.lblCopyTo.Text = "Copy to"
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(546, 4)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowse.TabIndex = 2
        Me.cmdBrowse.Text = "Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'txtCopyTo
        '
        Me.txtCopyTo.Location = New System.Drawing.Point(60, 6)
        Me.txtCopyTo.Name = "txtCopyTo"
        Me.txtCopyTo.Size = New System.Drawing.Size(480, 20)
        Me.txtCopyTo.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chkExport)
        Me.Panel3.Controls.Add(Me.btnActionCopy)
        Me.Panel3.Controls.Add(Me.btnActionRename)
        Me.Panel3.Controls.Add(Me.btnActionBoth)
        Me.Panel3.Location = New System.Drawing.Point(1, 32)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(630, 45)
        Me.Panel3.TabIndex = 4
        '
        'btnActionCopy
        '
        Me.btnActionCopy.AutoSize = True
        Me.btnActionCopy.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnActionCopy.Location = New System.Drawing.Point(323, 13)
        Me.btnActionCopy.Name = "btnActionCopy"
        Me.btnActionCopy.Size = New System.Drawing.Size(168, 17)
        Me.btnActionCopy.TabIndex = 2
        Me.btnActionCopy.TabStop = True
        Me.btnActionCopy.Text = "Copy images without renaming"
        Me.btnActionCopy.UseVisualStyleBackColor = True
        '
        'btnActionRename
        '
        Me.btnActionRename.AutoSize = True
        Me.btnActionRename.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnActionRename.Location = New System.Drawing.Point(11, 13)
        Me.btnActionRename.Name = "btnActionRename"
        Me.btnActionRename.Size = New System.Drawing.Size(101, 17)
        Me.btnActionRename.TabIndex = 0
        Me.btnActionRename.TabStop = True
        Me.btnActionRename.Text = "Rename images"
        Me.btnActionRename.UseVisualStyleBackColor = True
        '
        'btnActionBoth
        '
        Me.btnActionBoth.AutoSize = True
        Me.btnActionBoth.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnActionBoth.Location = New System.Drawing.Point(141, 13)
        Me.btnActionBoth.Name = "btnActionBoth"
        Me.btnActionBoth.Size = New System.Drawing.Size(144, 17)
        Me.btnActionBoth.TabIndex = 1
        Me.btnActionBoth.TabStop = True
        Me.btnActionBoth.Text = "Copy and rename images"
        Me.btnActionBoth.UseVisualStyleBackColor = True
        '
        'cboClass
        '
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.FormattingEnabled = True
        Me.cboClass.Location = New System.Drawing.Point(268, 9)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(165, 21)
        Me.cboClass.TabIndex = 3
        '
        'lblCLass
        '
        Me.lblCLass.AutoSize = True
        Me.lblCLass.Location = New System.Drawing.Point(201, 13)
        Me.lblCLass.Name = "lblCLass"
        Me.lblCLass.Size = New System.Drawing.Size(64, 13)
        Me.lblCLass.TabIndex = 2
        Me.lblCLass.Text = "Select class"
        '
        'cboMedium
        '
        Me.cboMedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMedium.FormattingEnabled = True
        Me.cboMedium.Location = New System.Drawing.Point(94, 10)
        Me.cboMedium.Name = "cboMedium"
        Me.cboMedium.Size = New System.Drawing.Size(93, 21)
        Me.cboMedium.TabIndex = 1
        '
        'lblMedium
        '
        Me.lblMedium.AutoSize = True
        Me.lblMedium.Location = New System.Drawing.Point(12, 13)
        Me.lblMedium.Name = "lblMedium"
        Me.lblMedium.Size = New System.Drawing.Size(76, 13)
        Me.lblMedium.TabIndex = 0
        Me.lblMedium.Text = "Select medium"
        '
        'chkExport
        '
        Me.chkExport.AutoSize = True
        Me.chkExport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExport.Location = New System.Drawing.Point(519, 14)
        Me.chkExport.Name = "chkExport"
        Me.chkExport.Size = New System.Drawing.Size(71, 17)
        Me.chkExport.TabIndex = 3
        Me.chkExport.Text = "Export list"
        Me.chkExport.UseVisualStyleBackColor = True
        '
        'frmArchive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(632, 265)
        Me.Controls.Add(Me.cboClass)
        Me.Controls.Add(Me.lblCLass)
        Me.Controls.Add(Me.cboMedium)
        Me.Controls.Add(Me.lblMedium)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnlCopy)
        Me.Controls.Add(Me.pgrBar)
        Me.Controls.Add(Me.lnkShowAbout)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.pnlRename)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmArchive"
        Me.Text = "frmArchive"
        Me.pnlRename.ResumeLayout(False)
        Me.pnlRename.PerformLayout()
        Me.pnlTitleDelimiter.ResumeLayout(False)
        Me.pnlTitleDelimiter.PerformLayout()
        Me.pnlDelimited.ResumeLayout(False)
        Me.pnlDelimited.PerformLayout()
        Me.pnlCopy.ResumeLayout(False)
        Me.pnlCopy.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlRename As System.Windows.Forms.Panel
    Friend WithEvents lblInterpret As System.Windows.Forms.Label
    Friend WithEvents pnlDelimited As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboFieldDelimiter3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboElement3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboElement4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboFieldDelimiter2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboElement2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboFieldDelimiter1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboElement1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pnlTitleDelimiter As System.Windows.Forms.Panel
    Friend WithEvents lblTitleDelimiter As System.Windows.Forms.Label
    Friend WithEvents cboTitleDelimiter As System.Windows.Forms.ComboBox
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lnkShowAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents pgrBar As System.Windows.Forms.ProgressBar
    Friend WithEvents pnlCopy As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnActionRename As System.Windows.Forms.RadioButton
    Friend WithEvents btnActionBoth As System.Windows.Forms.RadioButton
    Friend WithEvents lblProjectorRes As System.Windows.Forms.Label
    Friend WithEvents lblCopyTo As System.Windows.Forms.Label
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents txtCopyTo As System.Windows.Forms.TextBox
    Friend WithEvents cboSaveAs As System.Windows.Forms.ComboBox
    Friend WithEvents lblSaveAs As System.Windows.Forms.Label
    Friend WithEvents txtResY As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblMaxFileSize As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMaxFileSize As System.Windows.Forms.TextBox
    Friend WithEvents txtResX As System.Windows.Forms.TextBox
    Friend WithEvents btnActionCopy As System.Windows.Forms.RadioButton
    Friend WithEvents btnInterpretKeyWord As System.Windows.Forms.RadioButton
    Friend WithEvents btnInterpretPositional As System.Windows.Forms.RadioButton
    Friend WithEvents btnInterpretDelimited As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As Label
    Friend WithEvents cboClass As ComboBox
    Friend WithEvents lblCLass As Label
    Friend WithEvents cboMedium As ComboBox
    Friend WithEvents lblMedium As Label
    Friend WithEvents chkExport As CheckBox
End Class

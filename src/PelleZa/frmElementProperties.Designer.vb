<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmElementProperties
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
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.cmdSendToBack = New System.Windows.Forms.Button()
        Me.lblSendToBackLit = New System.Windows.Forms.Label()
        Me.cmdBringToFront = New System.Windows.Forms.Button()
        Me.lblBringToFrontLit = New System.Windows.Forms.Label()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.grpProperties = New System.Windows.Forms.GroupBox()
        Me.pnlTextAlign = New System.Windows.Forms.Panel()
        Me.cboTextAlign = New System.Windows.Forms.ComboBox()
        Me.lblTextAlign = New System.Windows.Forms.Label()
        Me.pnlCentre = New System.Windows.Forms.Panel()
        Me.chkCentreV = New System.Windows.Forms.CheckBox()
        Me.chkCentreH = New System.Windows.Forms.CheckBox()
        Me.lblCentreLit = New System.Windows.Forms.Label()
        Me.pnlPicture = New System.Windows.Forms.Panel()
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.lblPictureLit = New System.Windows.Forms.Label()
        Me.pnlFillColour = New System.Windows.Forms.Panel()
        Me.lblFillColourLit = New System.Windows.Forms.Label()
        Me.cpFillColour = New LaMarvin.Windows.Forms.ColorPicker()
        Me.pnlLineColour = New System.Windows.Forms.Panel()
        Me.lblLineColourLit = New System.Windows.Forms.Label()
        Me.cpLineColour = New LaMarvin.Windows.Forms.ColorPicker()
        Me.pnlLineWidth = New System.Windows.Forms.Panel()
        Me.cboLineWidth = New System.Windows.Forms.ComboBox()
        Me.lblLineWidthLit = New System.Windows.Forms.Label()
        Me.pnlLineStyle = New System.Windows.Forms.Panel()
        Me.cboLineStyle = New System.Windows.Forms.ComboBox()
        Me.lblLineStyleLit = New System.Windows.Forms.Label()
        Me.pnlBorder = New System.Windows.Forms.Panel()
        Me.lblAR = New System.Windows.Forms.Label()
        Me.lblARlit = New System.Windows.Forms.Label()
        Me.lblBorder = New System.Windows.Forms.Label()
        Me.lblBorderLit = New System.Windows.Forms.Label()
        Me.pnlBoxSize = New System.Windows.Forms.Panel()
        Me.txtBoxW = New System.Windows.Forms.TextBox()
        Me.lblWLit = New System.Windows.Forms.Label()
        Me.txtBoxH = New System.Windows.Forms.TextBox()
        Me.lblHlit = New System.Windows.Forms.Label()
        Me.lblBoxSizeLit = New System.Windows.Forms.Label()
        Me.pnlText = New System.Windows.Forms.Panel()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.lblTextLit = New System.Windows.Forms.Label()
        Me.pnlFont = New System.Windows.Forms.Panel()
        Me.chkFontDefault = New System.Windows.Forms.CheckBox()
        Me.lblFont = New System.Windows.Forms.Label()
        Me.pnlTextColour = New System.Windows.Forms.Panel()
        Me.chkFontColourDefault = New System.Windows.Forms.CheckBox()
        Me.cpTextColour = New LaMarvin.Windows.Forms.ColorPicker()
        Me.pnlContent = New System.Windows.Forms.Panel()
        Me.cboContent = New System.Windows.Forms.ComboBox()
        Me.lblContentLit = New System.Windows.Forms.Label()
        Me.pnlPos = New System.Windows.Forms.Panel()
        Me.txtPosZ = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPosX = New System.Windows.Forms.TextBox()
        Me.lblXLit = New System.Windows.Forms.Label()
        Me.txtPosY = New System.Windows.Forms.TextBox()
        Me.lblYLit = New System.Windows.Forms.Label()
        Me.lblPosLit = New System.Windows.Forms.Label()
        Me.pnlID = New System.Windows.Forms.Panel()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.lblNameLit = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlCommands.SuspendLayout()
        Me.grpProperties.SuspendLayout()
        Me.pnlTextAlign.SuspendLayout()
        Me.pnlCentre.SuspendLayout()
        Me.pnlPicture.SuspendLayout()
        Me.pnlFillColour.SuspendLayout()
        Me.pnlLineColour.SuspendLayout()
        Me.pnlLineWidth.SuspendLayout()
        Me.pnlLineStyle.SuspendLayout()
        Me.pnlBorder.SuspendLayout()
        Me.pnlBoxSize.SuspendLayout()
        Me.pnlText.SuspendLayout()
        Me.pnlFont.SuspendLayout()
        Me.pnlTextColour.SuspendLayout()
        Me.pnlContent.SuspendLayout()
        Me.pnlPos.SuspendLayout()
        Me.pnlID.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.cmdSendToBack)
        Me.pnlCommands.Controls.Add(Me.lblSendToBackLit)
        Me.pnlCommands.Controls.Add(Me.cmdBringToFront)
        Me.pnlCommands.Controls.Add(Me.lblBringToFrontLit)
        Me.pnlCommands.Controls.Add(Me.cmdDelete)
        Me.pnlCommands.Location = New System.Drawing.Point(0, 538)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(252, 58)
        Me.pnlCommands.TabIndex = 1
        '
        'cmdSendToBack
        '
        Me.cmdSendToBack.Location = New System.Drawing.Point(206, 32)
        Me.cmdSendToBack.Name = "cmdSendToBack"
        Me.cmdSendToBack.Size = New System.Drawing.Size(21, 21)
        Me.cmdSendToBack.TabIndex = 5
        Me.cmdSendToBack.UseVisualStyleBackColor = True
        '
        'lblSendToBackLit
        '
        Me.lblSendToBackLit.AutoSize = True
        Me.lblSendToBackLit.Location = New System.Drawing.Point(116, 36)
        Me.lblSendToBackLit.Name = "lblSendToBackLit"
        Me.lblSendToBackLit.Size = New System.Drawing.Size(71, 13)
        Me.lblSendToBackLit.TabIndex = 4
        Me.lblSendToBackLit.Text = "Send to back"
        '
        'cmdBringToFront
        '
        Me.cmdBringToFront.Location = New System.Drawing.Point(206, 5)
        Me.cmdBringToFront.Name = "cmdBringToFront"
        Me.cmdBringToFront.Size = New System.Drawing.Size(21, 21)
        Me.cmdBringToFront.TabIndex = 3
        Me.cmdBringToFront.UseVisualStyleBackColor = True
        '
        'lblBringToFrontLit
        '
        Me.lblBringToFrontLit.AutoSize = True
        Me.lblBringToFrontLit.Location = New System.Drawing.Point(116, 9)
        Me.lblBringToFrontLit.Name = "lblBringToFrontLit"
        Me.lblBringToFrontLit.Size = New System.Drawing.Size(67, 13)
        Me.lblBringToFrontLit.TabIndex = 2
        Me.lblBringToFrontLit.Text = "Bring to front"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(20, 18)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 1
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'grpProperties
        '
        Me.grpProperties.Controls.Add(Me.pnlTextAlign)
        Me.grpProperties.Controls.Add(Me.pnlCentre)
        Me.grpProperties.Controls.Add(Me.pnlPicture)
        Me.grpProperties.Controls.Add(Me.pnlFillColour)
        Me.grpProperties.Controls.Add(Me.pnlLineColour)
        Me.grpProperties.Controls.Add(Me.pnlLineWidth)
        Me.grpProperties.Controls.Add(Me.pnlLineStyle)
        Me.grpProperties.Controls.Add(Me.pnlBorder)
        Me.grpProperties.Controls.Add(Me.pnlBoxSize)
        Me.grpProperties.Controls.Add(Me.pnlText)
        Me.grpProperties.Controls.Add(Me.pnlFont)
        Me.grpProperties.Controls.Add(Me.pnlTextColour)
        Me.grpProperties.Controls.Add(Me.pnlContent)
        Me.grpProperties.Controls.Add(Me.pnlPos)
        Me.grpProperties.Controls.Add(Me.pnlID)
        Me.grpProperties.Location = New System.Drawing.Point(3, 5)
        Me.grpProperties.Name = "grpProperties"
        Me.grpProperties.Size = New System.Drawing.Size(245, 527)
        Me.grpProperties.TabIndex = 2
        Me.grpProperties.TabStop = False
        Me.grpProperties.Text = "Measurement"
        '
        'pnlTextAlign
        '
        Me.pnlTextAlign.Controls.Add(Me.cboTextAlign)
        Me.pnlTextAlign.Controls.Add(Me.lblTextAlign)
        Me.pnlTextAlign.Location = New System.Drawing.Point(6, 414)
        Me.pnlTextAlign.Name = "pnlTextAlign"
        Me.pnlTextAlign.Size = New System.Drawing.Size(233, 27)
        Me.pnlTextAlign.TabIndex = 3
        '
        'cboTextAlign
        '
        Me.cboTextAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTextAlign.FormattingEnabled = True
        Me.cboTextAlign.Items.AddRange(New Object() {"Left", "Centre", "Right"})
        Me.cboTextAlign.Location = New System.Drawing.Point(110, 3)
        Me.cboTextAlign.Name = "cboTextAlign"
        Me.cboTextAlign.Size = New System.Drawing.Size(53, 21)
        Me.cboTextAlign.TabIndex = 2
        '
        'lblTextAlign
        '
        Me.lblTextAlign.AutoSize = True
        Me.lblTextAlign.Location = New System.Drawing.Point(-1, 3)
        Me.lblTextAlign.Name = "lblTextAlign"
        Me.lblTextAlign.Size = New System.Drawing.Size(76, 13)
        Me.lblTextAlign.TabIndex = 0
        Me.lblTextAlign.Text = "Text alignment"
        '
        'pnlCentre
        '
        Me.pnlCentre.Controls.Add(Me.chkCentreV)
        Me.pnlCentre.Controls.Add(Me.chkCentreH)
        Me.pnlCentre.Controls.Add(Me.lblCentreLit)
        Me.pnlCentre.Location = New System.Drawing.Point(6, 381)
        Me.pnlCentre.Name = "pnlCentre"
        Me.pnlCentre.Size = New System.Drawing.Size(233, 27)
        Me.pnlCentre.TabIndex = 4
        '
        'chkCentreV
        '
        Me.chkCentreV.AutoSize = True
        Me.chkCentreV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCentreV.Location = New System.Drawing.Point(152, 3)
        Me.chkCentreV.Name = "chkCentreV"
        Me.chkCentreV.Size = New System.Drawing.Size(33, 17)
        Me.chkCentreV.TabIndex = 2
        Me.chkCentreV.Text = "V"
        Me.chkCentreV.UseVisualStyleBackColor = True
        '
        'chkCentreH
        '
        Me.chkCentreH.AutoSize = True
        Me.chkCentreH.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCentreH.Location = New System.Drawing.Point(110, 3)
        Me.chkCentreH.Name = "chkCentreH"
        Me.chkCentreH.Size = New System.Drawing.Size(34, 17)
        Me.chkCentreH.TabIndex = 1
        Me.chkCentreH.Text = "H"
        Me.chkCentreH.UseVisualStyleBackColor = True
        '
        'lblCentreLit
        '
        Me.lblCentreLit.AutoSize = True
        Me.lblCentreLit.Location = New System.Drawing.Point(-1, 3)
        Me.lblCentreLit.Name = "lblCentreLit"
        Me.lblCentreLit.Size = New System.Drawing.Size(91, 13)
        Me.lblCentreLit.TabIndex = 0
        Me.lblCentreLit.Text = "Center on canvas"
        '
        'pnlPicture
        '
        Me.pnlPicture.Controls.Add(Me.cmdBrowse)
        Me.pnlPicture.Controls.Add(Me.lblPictureLit)
        Me.pnlPicture.Location = New System.Drawing.Point(6, 186)
        Me.pnlPicture.Name = "pnlPicture"
        Me.pnlPicture.Size = New System.Drawing.Size(233, 27)
        Me.pnlPicture.TabIndex = 2
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(110, 0)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowse.TabIndex = 1
        Me.cmdBrowse.Text = "Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'lblPictureLit
        '
        Me.lblPictureLit.AutoSize = True
        Me.lblPictureLit.Location = New System.Drawing.Point(-1, 3)
        Me.lblPictureLit.Name = "lblPictureLit"
        Me.lblPictureLit.Size = New System.Drawing.Size(40, 13)
        Me.lblPictureLit.TabIndex = 0
        Me.lblPictureLit.Text = "Picture"
        '
        'pnlFillColour
        '
        Me.pnlFillColour.Controls.Add(Me.lblFillColourLit)
        Me.pnlFillColour.Controls.Add(Me.cpFillColour)
        Me.pnlFillColour.Location = New System.Drawing.Point(6, 241)
        Me.pnlFillColour.Name = "pnlFillColour"
        Me.pnlFillColour.Size = New System.Drawing.Size(233, 27)
        Me.pnlFillColour.TabIndex = 9
        '
        'lblFillColourLit
        '
        Me.lblFillColourLit.AutoSize = True
        Me.lblFillColourLit.Location = New System.Drawing.Point(-1, 3)
        Me.lblFillColourLit.Name = "lblFillColourLit"
        Me.lblFillColourLit.Size = New System.Drawing.Size(51, 13)
        Me.lblFillColourLit.TabIndex = 0
        Me.lblFillColourLit.Text = "Fill colour"
        '
        'cpFillColour
        '
        Me.cpFillColour.Color = System.Drawing.Color.White
        Me.cpFillColour.Location = New System.Drawing.Point(110, 0)
        Me.cpFillColour.Name = "cpFillColour"
        Me.cpFillColour.Size = New System.Drawing.Size(75, 23)
        Me.cpFillColour.TabIndex = 8
        '
        'pnlLineColour
        '
        Me.pnlLineColour.Controls.Add(Me.lblLineColourLit)
        Me.pnlLineColour.Controls.Add(Me.cpLineColour)
        Me.pnlLineColour.Location = New System.Drawing.Point(6, 351)
        Me.pnlLineColour.Name = "pnlLineColour"
        Me.pnlLineColour.Size = New System.Drawing.Size(233, 27)
        Me.pnlLineColour.TabIndex = 9
        '
        'lblLineColourLit
        '
        Me.lblLineColourLit.AutoSize = True
        Me.lblLineColourLit.Location = New System.Drawing.Point(-1, 3)
        Me.lblLineColourLit.Name = "lblLineColourLit"
        Me.lblLineColourLit.Size = New System.Drawing.Size(59, 13)
        Me.lblLineColourLit.TabIndex = 0
        Me.lblLineColourLit.Text = "Line colour"
        '
        'cpLineColour
        '
        Me.cpLineColour.Color = System.Drawing.Color.Gray
        Me.cpLineColour.Location = New System.Drawing.Point(110, 0)
        Me.cpLineColour.Name = "cpLineColour"
        Me.cpLineColour.Size = New System.Drawing.Size(75, 23)
        Me.cpLineColour.TabIndex = 8
        '
        'pnlLineWidth
        '
        Me.pnlLineWidth.Controls.Add(Me.cboLineWidth)
        Me.pnlLineWidth.Controls.Add(Me.lblLineWidthLit)
        Me.pnlLineWidth.Location = New System.Drawing.Point(6, 324)
        Me.pnlLineWidth.Name = "pnlLineWidth"
        Me.pnlLineWidth.Size = New System.Drawing.Size(233, 27)
        Me.pnlLineWidth.TabIndex = 3
        '
        'cboLineWidth
        '
        Me.cboLineWidth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLineWidth.FormattingEnabled = True
        Me.cboLineWidth.Location = New System.Drawing.Point(110, 0)
        Me.cboLineWidth.Name = "cboLineWidth"
        Me.cboLineWidth.Size = New System.Drawing.Size(42, 21)
        Me.cboLineWidth.TabIndex = 1
        '
        'lblLineWidthLit
        '
        Me.lblLineWidthLit.AutoSize = True
        Me.lblLineWidthLit.Location = New System.Drawing.Point(-1, 4)
        Me.lblLineWidthLit.Name = "lblLineWidthLit"
        Me.lblLineWidthLit.Size = New System.Drawing.Size(55, 13)
        Me.lblLineWidthLit.TabIndex = 0
        Me.lblLineWidthLit.Text = "Line width"
        '
        'pnlLineStyle
        '
        Me.pnlLineStyle.Controls.Add(Me.cboLineStyle)
        Me.pnlLineStyle.Controls.Add(Me.lblLineStyleLit)
        Me.pnlLineStyle.Location = New System.Drawing.Point(6, 298)
        Me.pnlLineStyle.Name = "pnlLineStyle"
        Me.pnlLineStyle.Size = New System.Drawing.Size(233, 27)
        Me.pnlLineStyle.TabIndex = 3
        '
        'cboLineStyle
        '
        Me.cboLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLineStyle.FormattingEnabled = True
        Me.cboLineStyle.Location = New System.Drawing.Point(110, 0)
        Me.cboLineStyle.Name = "cboLineStyle"
        Me.cboLineStyle.Size = New System.Drawing.Size(121, 21)
        Me.cboLineStyle.TabIndex = 1
        '
        'lblLineStyleLit
        '
        Me.lblLineStyleLit.AutoSize = True
        Me.lblLineStyleLit.Location = New System.Drawing.Point(-1, 3)
        Me.lblLineStyleLit.Name = "lblLineStyleLit"
        Me.lblLineStyleLit.Size = New System.Drawing.Size(51, 13)
        Me.lblLineStyleLit.TabIndex = 0
        Me.lblLineStyleLit.Text = "Line style"
        '
        'pnlBorder
        '
        Me.pnlBorder.Controls.Add(Me.lblAR)
        Me.pnlBorder.Controls.Add(Me.lblARlit)
        Me.pnlBorder.Controls.Add(Me.lblBorder)
        Me.pnlBorder.Controls.Add(Me.lblBorderLit)
        Me.pnlBorder.Location = New System.Drawing.Point(6, 270)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(233, 27)
        Me.pnlBorder.TabIndex = 4
        '
        'lblAR
        '
        Me.lblAR.AutoSize = True
        Me.lblAR.Location = New System.Drawing.Point(187, 3)
        Me.lblAR.Name = "lblAR"
        Me.lblAR.Size = New System.Drawing.Size(43, 13)
        Me.lblAR.TabIndex = 3
        Me.lblAR.Text = "Locked"
        Me.lblAR.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblARlit
        '
        Me.lblARlit.AutoSize = True
        Me.lblARlit.Location = New System.Drawing.Point(113, 3)
        Me.lblARlit.Name = "lblARlit"
        Me.lblARlit.Size = New System.Drawing.Size(63, 13)
        Me.lblARlit.TabIndex = 2
        Me.lblARlit.Text = "Aspect ratio"
        '
        'lblBorder
        '
        Me.lblBorder.AutoSize = True
        Me.lblBorder.Location = New System.Drawing.Point(65, 3)
        Me.lblBorder.Name = "lblBorder"
        Me.lblBorder.Size = New System.Drawing.Size(25, 13)
        Me.lblBorder.TabIndex = 1
        Me.lblBorder.Text = "Yes"
        '
        'lblBorderLit
        '
        Me.lblBorderLit.AutoSize = True
        Me.lblBorderLit.Location = New System.Drawing.Point(-1, 3)
        Me.lblBorderLit.Name = "lblBorderLit"
        Me.lblBorderLit.Size = New System.Drawing.Size(38, 13)
        Me.lblBorderLit.TabIndex = 0
        Me.lblBorderLit.Text = "Border"
        '
        'pnlBoxSize
        '
        Me.pnlBoxSize.Controls.Add(Me.txtBoxW)
        Me.pnlBoxSize.Controls.Add(Me.lblWLit)
        Me.pnlBoxSize.Controls.Add(Me.txtBoxH)
        Me.pnlBoxSize.Controls.Add(Me.lblHlit)
        Me.pnlBoxSize.Controls.Add(Me.lblBoxSizeLit)
        Me.pnlBoxSize.Location = New System.Drawing.Point(6, 215)
        Me.pnlBoxSize.Name = "pnlBoxSize"
        Me.pnlBoxSize.Size = New System.Drawing.Size(233, 27)
        Me.pnlBoxSize.TabIndex = 6
        '
        'txtBoxW
        '
        Me.txtBoxW.Location = New System.Drawing.Point(129, 0)
        Me.txtBoxW.Name = "txtBoxW"
        Me.txtBoxW.Size = New System.Drawing.Size(34, 20)
        Me.txtBoxW.TabIndex = 4
        Me.txtBoxW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblWLit
        '
        Me.lblWLit.AutoSize = True
        Me.lblWLit.Location = New System.Drawing.Point(110, 3)
        Me.lblWLit.Name = "lblWLit"
        Me.lblWLit.Size = New System.Drawing.Size(18, 13)
        Me.lblWLit.TabIndex = 3
        Me.lblWLit.Text = "W"
        '
        'txtBoxH
        '
        Me.txtBoxH.Location = New System.Drawing.Point(197, 0)
        Me.txtBoxH.Name = "txtBoxH"
        Me.txtBoxH.Size = New System.Drawing.Size(34, 20)
        Me.txtBoxH.TabIndex = 2
        Me.txtBoxH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHlit
        '
        Me.lblHlit.AutoSize = True
        Me.lblHlit.Location = New System.Drawing.Point(178, 2)
        Me.lblHlit.Name = "lblHlit"
        Me.lblHlit.Size = New System.Drawing.Size(15, 13)
        Me.lblHlit.TabIndex = 1
        Me.lblHlit.Text = "H"
        '
        'lblBoxSizeLit
        '
        Me.lblBoxSizeLit.AutoSize = True
        Me.lblBoxSizeLit.Location = New System.Drawing.Point(-1, 3)
        Me.lblBoxSizeLit.Name = "lblBoxSizeLit"
        Me.lblBoxSizeLit.Size = New System.Drawing.Size(48, 13)
        Me.lblBoxSizeLit.TabIndex = 0
        Me.lblBoxSizeLit.Text = "Box Size"
        '
        'pnlText
        '
        Me.pnlText.Controls.Add(Me.txtText)
        Me.pnlText.Controls.Add(Me.lblTextLit)
        Me.pnlText.Location = New System.Drawing.Point(6, 157)
        Me.pnlText.Name = "pnlText"
        Me.pnlText.Size = New System.Drawing.Size(233, 27)
        Me.pnlText.TabIndex = 2
        '
        'txtText
        '
        Me.txtText.Location = New System.Drawing.Point(68, 0)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(165, 20)
        Me.txtText.TabIndex = 1
        '
        'lblTextLit
        '
        Me.lblTextLit.AutoSize = True
        Me.lblTextLit.Location = New System.Drawing.Point(0, 3)
        Me.lblTextLit.Name = "lblTextLit"
        Me.lblTextLit.Size = New System.Drawing.Size(49, 13)
        Me.lblTextLit.TabIndex = 0
        Me.lblTextLit.Text = "Your text"
        '
        'pnlFont
        '
        Me.pnlFont.Controls.Add(Me.chkFontDefault)
        Me.pnlFont.Controls.Add(Me.lblFont)
        Me.pnlFont.Location = New System.Drawing.Point(6, 101)
        Me.pnlFont.Name = "pnlFont"
        Me.pnlFont.Size = New System.Drawing.Size(233, 27)
        Me.pnlFont.TabIndex = 5
        '
        'chkFontDefault
        '
        Me.chkFontDefault.AutoSize = True
        Me.chkFontDefault.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFontDefault.Location = New System.Drawing.Point(-3, 3)
        Me.chkFontDefault.Name = "chkFontDefault"
        Me.chkFontDefault.Size = New System.Drawing.Size(88, 17)
        Me.chkFontDefault.TabIndex = 9
        Me.chkFontDefault.Text = "Font - default"
        Me.chkFontDefault.UseVisualStyleBackColor = True
        '
        'lblFont
        '
        Me.lblFont.Location = New System.Drawing.Point(110, 3)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(120, 21)
        Me.lblFont.TabIndex = 1
        Me.lblFont.Text = "Font size, name"
        '
        'pnlTextColour
        '
        Me.pnlTextColour.Controls.Add(Me.chkFontColourDefault)
        Me.pnlTextColour.Controls.Add(Me.cpTextColour)
        Me.pnlTextColour.Location = New System.Drawing.Point(6, 128)
        Me.pnlTextColour.Name = "pnlTextColour"
        Me.pnlTextColour.Size = New System.Drawing.Size(233, 27)
        Me.pnlTextColour.TabIndex = 9
        '
        'chkFontColourDefault
        '
        Me.chkFontColourDefault.AutoSize = True
        Me.chkFontColourDefault.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFontColourDefault.Location = New System.Drawing.Point(-3, 3)
        Me.chkFontColourDefault.Name = "chkFontColourDefault"
        Me.chkFontColourDefault.Size = New System.Drawing.Size(120, 17)
        Me.chkFontColourDefault.TabIndex = 3
        Me.chkFontColourDefault.Text = "Text colour - default"
        Me.chkFontColourDefault.UseVisualStyleBackColor = True
        '
        'cpTextColour
        '
        Me.cpTextColour.Location = New System.Drawing.Point(158, 0)
        Me.cpTextColour.Name = "cpTextColour"
        Me.cpTextColour.Size = New System.Drawing.Size(75, 23)
        Me.cpTextColour.TabIndex = 8
        '
        'pnlContent
        '
        Me.pnlContent.Controls.Add(Me.cboContent)
        Me.pnlContent.Controls.Add(Me.lblContentLit)
        Me.pnlContent.Location = New System.Drawing.Point(6, 74)
        Me.pnlContent.Name = "pnlContent"
        Me.pnlContent.Size = New System.Drawing.Size(233, 27)
        Me.pnlContent.TabIndex = 3
        '
        'cboContent
        '
        Me.cboContent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboContent.FormattingEnabled = True
        Me.cboContent.Location = New System.Drawing.Point(110, 0)
        Me.cboContent.Name = "cboContent"
        Me.cboContent.Size = New System.Drawing.Size(121, 21)
        Me.cboContent.TabIndex = 1
        '
        'lblContentLit
        '
        Me.lblContentLit.AutoSize = True
        Me.lblContentLit.Location = New System.Drawing.Point(-1, 3)
        Me.lblContentLit.Name = "lblContentLit"
        Me.lblContentLit.Size = New System.Drawing.Size(44, 13)
        Me.lblContentLit.TabIndex = 0
        Me.lblContentLit.Text = "Content"
        '
        'pnlPos
        '
        Me.pnlPos.Controls.Add(Me.txtPosZ)
        Me.pnlPos.Controls.Add(Me.Label1)
        Me.pnlPos.Controls.Add(Me.txtPosX)
        Me.pnlPos.Controls.Add(Me.lblXLit)
        Me.pnlPos.Controls.Add(Me.txtPosY)
        Me.pnlPos.Controls.Add(Me.lblYLit)
        Me.pnlPos.Controls.Add(Me.lblPosLit)
        Me.pnlPos.Location = New System.Drawing.Point(6, 47)
        Me.pnlPos.Name = "pnlPos"
        Me.pnlPos.Size = New System.Drawing.Size(233, 27)
        Me.pnlPos.TabIndex = 7
        '
        'txtPosZ
        '
        Me.txtPosZ.Location = New System.Drawing.Point(196, 0)
        Me.txtPosZ.Name = "txtPosZ"
        Me.txtPosZ.Size = New System.Drawing.Size(34, 20)
        Me.txtPosZ.TabIndex = 6
        Me.txtPosZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(177, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Z"
        '
        'txtPosX
        '
        Me.txtPosX.Location = New System.Drawing.Point(76, 0)
        Me.txtPosX.Name = "txtPosX"
        Me.txtPosX.Size = New System.Drawing.Size(34, 20)
        Me.txtPosX.TabIndex = 4
        Me.txtPosX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblXLit
        '
        Me.lblXLit.AutoSize = True
        Me.lblXLit.Location = New System.Drawing.Point(57, 3)
        Me.lblXLit.Name = "lblXLit"
        Me.lblXLit.Size = New System.Drawing.Size(14, 13)
        Me.lblXLit.TabIndex = 3
        Me.lblXLit.Text = "X"
        '
        'txtPosY
        '
        Me.txtPosY.Location = New System.Drawing.Point(137, 0)
        Me.txtPosY.Name = "txtPosY"
        Me.txtPosY.Size = New System.Drawing.Size(34, 20)
        Me.txtPosY.TabIndex = 2
        Me.txtPosY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblYLit
        '
        Me.lblYLit.AutoSize = True
        Me.lblYLit.Location = New System.Drawing.Point(118, 2)
        Me.lblYLit.Name = "lblYLit"
        Me.lblYLit.Size = New System.Drawing.Size(14, 13)
        Me.lblYLit.TabIndex = 1
        Me.lblYLit.Text = "Y"
        '
        'lblPosLit
        '
        Me.lblPosLit.AutoSize = True
        Me.lblPosLit.Location = New System.Drawing.Point(-1, 3)
        Me.lblPosLit.Name = "lblPosLit"
        Me.lblPosLit.Size = New System.Drawing.Size(44, 13)
        Me.lblPosLit.TabIndex = 0
        Me.lblPosLit.Text = "Position"
        '
        'pnlID
        '
        Me.pnlID.Controls.Add(Me.txtID)
        Me.pnlID.Controls.Add(Me.lblNameLit)
        Me.pnlID.Location = New System.Drawing.Point(6, 19)
        Me.pnlID.Name = "pnlID"
        Me.pnlID.Size = New System.Drawing.Size(233, 27)
        Me.pnlID.TabIndex = 0
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(68, 0)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(165, 20)
        Me.txtID.TabIndex = 1
        '
        'lblNameLit
        '
        Me.lblNameLit.AutoSize = True
        Me.lblNameLit.Location = New System.Drawing.Point(-1, 3)
        Me.lblNameLit.Name = "lblNameLit"
        Me.lblNameLit.Size = New System.Drawing.Size(35, 13)
        Me.lblNameLit.TabIndex = 0
        Me.lblNameLit.Text = "Name"
        '
        'frmElementProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(252, 597)
        Me.Controls.Add(Me.grpProperties)
        Me.Controls.Add(Me.pnlCommands)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmElementProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Properties"
        Me.TopMost = True
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlCommands.PerformLayout()
        Me.grpProperties.ResumeLayout(False)
        Me.pnlTextAlign.ResumeLayout(False)
        Me.pnlTextAlign.PerformLayout()
        Me.pnlCentre.ResumeLayout(False)
        Me.pnlCentre.PerformLayout()
        Me.pnlPicture.ResumeLayout(False)
        Me.pnlPicture.PerformLayout()
        Me.pnlFillColour.ResumeLayout(False)
        Me.pnlFillColour.PerformLayout()
        Me.pnlLineColour.ResumeLayout(False)
        Me.pnlLineColour.PerformLayout()
        Me.pnlLineWidth.ResumeLayout(False)
        Me.pnlLineWidth.PerformLayout()
        Me.pnlLineStyle.ResumeLayout(False)
        Me.pnlLineStyle.PerformLayout()
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlBorder.PerformLayout()
        Me.pnlBoxSize.ResumeLayout(False)
        Me.pnlBoxSize.PerformLayout()
        Me.pnlText.ResumeLayout(False)
        Me.pnlText.PerformLayout()
        Me.pnlFont.ResumeLayout(False)
        Me.pnlFont.PerformLayout()
        Me.pnlTextColour.ResumeLayout(False)
        Me.pnlTextColour.PerformLayout()
        Me.pnlContent.ResumeLayout(False)
        Me.pnlContent.PerformLayout()
        Me.pnlPos.ResumeLayout(False)
        Me.pnlPos.PerformLayout()
        Me.pnlID.ResumeLayout(False)
        Me.pnlID.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlCommands As System.Windows.Forms.Panel
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents grpProperties As System.Windows.Forms.GroupBox
    Friend WithEvents pnlPos As System.Windows.Forms.Panel
    Friend WithEvents txtPosX As System.Windows.Forms.TextBox
    Friend WithEvents lblXLit As System.Windows.Forms.Label
    Friend WithEvents txtPosY As System.Windows.Forms.TextBox
    Friend WithEvents lblYLit As System.Windows.Forms.Label
    Friend WithEvents lblPosLit As System.Windows.Forms.Label
    Friend WithEvents pnlFont As System.Windows.Forms.Panel
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents pnlTextColour As System.Windows.Forms.Panel
    Friend WithEvents cpTextColour As LaMarvin.Windows.Forms.ColorPicker
    Friend WithEvents pnlContent As System.Windows.Forms.Panel
    Friend WithEvents cboContent As System.Windows.Forms.ComboBox
    Friend WithEvents lblContentLit As System.Windows.Forms.Label
    Friend WithEvents pnlBoxSize As System.Windows.Forms.Panel
    Friend WithEvents txtBoxW As System.Windows.Forms.TextBox
    Friend WithEvents lblWLit As System.Windows.Forms.Label
    Friend WithEvents txtBoxH As System.Windows.Forms.TextBox
    Friend WithEvents lblHlit As System.Windows.Forms.Label
    Friend WithEvents lblBoxSizeLit As System.Windows.Forms.Label
    Friend WithEvents pnlText As System.Windows.Forms.Panel
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents lblTextLit As System.Windows.Forms.Label
    Friend WithEvents pnlLineColour As System.Windows.Forms.Panel
    Friend WithEvents lblLineColourLit As System.Windows.Forms.Label
    Friend WithEvents cpLineColour As LaMarvin.Windows.Forms.ColorPicker
    Friend WithEvents pnlLineWidth As System.Windows.Forms.Panel
    Friend WithEvents cboLineWidth As System.Windows.Forms.ComboBox
    Friend WithEvents lblLineWidthLit As System.Windows.Forms.Label
    Friend WithEvents pnlLineStyle As System.Windows.Forms.Panel
    Friend WithEvents cboLineStyle As System.Windows.Forms.ComboBox
    Friend WithEvents lblLineStyleLit As System.Windows.Forms.Label
    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents lblBorder As System.Windows.Forms.Label
    Friend WithEvents lblBorderLit As System.Windows.Forms.Label
    Friend WithEvents pnlFillColour As System.Windows.Forms.Panel
    Friend WithEvents lblFillColourLit As System.Windows.Forms.Label
    Friend WithEvents cpFillColour As LaMarvin.Windows.Forms.ColorPicker
    Friend WithEvents pnlCentre As System.Windows.Forms.Panel
    Friend WithEvents lblCentreLit As System.Windows.Forms.Label
    Friend WithEvents pnlPicture As System.Windows.Forms.Panel
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents lblPictureLit As System.Windows.Forms.Label
    Friend WithEvents chkCentreV As System.Windows.Forms.CheckBox
    Friend WithEvents chkCentreH As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSendToBack As System.Windows.Forms.Button
    Friend WithEvents lblSendToBackLit As System.Windows.Forms.Label
    Friend WithEvents cmdBringToFront As System.Windows.Forms.Button
    Friend WithEvents lblBringToFrontLit As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents chkFontDefault As System.Windows.Forms.CheckBox
    Friend WithEvents chkFontColourDefault As System.Windows.Forms.CheckBox
    Friend WithEvents pnlTextAlign As System.Windows.Forms.Panel
    Friend WithEvents lblTextAlign As System.Windows.Forms.Label
    Friend WithEvents cboTextAlign As System.Windows.Forms.ComboBox
    Friend WithEvents lblAR As System.Windows.Forms.Label
    Friend WithEvents lblARlit As System.Windows.Forms.Label
    Friend WithEvents txtPosZ As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlID As System.Windows.Forms.Panel
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents lblNameLit As System.Windows.Forms.Label
End Class

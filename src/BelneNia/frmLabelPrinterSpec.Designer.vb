<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLabelPrinterSpec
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLabelPrinterSpec))
        Me.lblPrinter = New System.Windows.Forms.Label()
        Me.cboPrinters = New System.Windows.Forms.ComboBox()
        Me.lblSelectedFont = New System.Windows.Forms.Label()
        Me.cmdSetFont = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.lblLogo = New System.Windows.Forms.Label()
        Me.txtLogo = New System.Windows.Forms.TextBox()
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.cboUnits = New System.Windows.Forms.ComboBox()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.pnlLabel = New System.Windows.Forms.Panel()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.grpLayout = New System.Windows.Forms.GroupBox()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.grpElements = New System.Windows.Forms.GroupBox()
        Me.cmdAddText = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.cmdTestPrint = New System.Windows.Forms.Button()
        Me.chkPortrait = New System.Windows.Forms.CheckBox()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.cmdSetSize = New System.Windows.Forms.Button()
        Me.cboPaperTypes = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpLayout.SuspendLayout()
        Me.grpElements.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPrinter
        '
        Me.lblPrinter.AutoSize = True
        Me.lblPrinter.Location = New System.Drawing.Point(12, 12)
        Me.lblPrinter.Name = "lblPrinter"
        Me.lblPrinter.Size = New System.Drawing.Size(37, 13)
        Me.lblPrinter.TabIndex = 0
        Me.lblPrinter.Text = "Printer"
        '
        'cboPrinters
        '
        Me.cboPrinters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrinters.FormattingEnabled = True
        Me.cboPrinters.Location = New System.Drawing.Point(55, 9)
        Me.cboPrinters.Name = "cboPrinters"
        Me.cboPrinters.Size = New System.Drawing.Size(239, 21)
        Me.cboPrinters.TabIndex = 1
        '
        'lblSelectedFont
        '
        Me.lblSelectedFont.AutoSize = True
        Me.lblSelectedFont.Location = New System.Drawing.Point(402, 12)
        Me.lblSelectedFont.Name = "lblSelectedFont"
        Me.lblSelectedFont.Size = New System.Drawing.Size(119, 13)
        Me.lblSelectedFont.TabIndex = 3
        Me.lblSelectedFont.Text = "This is the selected font"
        '
        'cmdSetFont
        '
        Me.cmdSetFont.Location = New System.Drawing.Point(309, 7)
        Me.cmdSetFont.Name = "cmdSetFont"
        Me.cmdSetFont.Size = New System.Drawing.Size(75, 23)
        Me.cmdSetFont.TabIndex = 2
        Me.cmdSetFont.Text = "Set font"
        Me.cmdSetFont.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.CausesValidation = False
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 482)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 15
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdApply.Location = New System.Drawing.Point(718, 482)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 18
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'lblLogo
        '
        Me.lblLogo.AutoSize = True
        Me.lblLogo.Location = New System.Drawing.Point(12, 46)
        Me.lblLogo.Name = "lblLogo"
        Me.lblLogo.Size = New System.Drawing.Size(31, 13)
        Me.lblLogo.TabIndex = 4
        Me.lblLogo.Text = "Logo"
        '
        'txtLogo
        '
        Me.txtLogo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLogo.Location = New System.Drawing.Point(55, 43)
        Me.txtLogo.Name = "txtLogo"
        Me.txtLogo.Size = New System.Drawing.Size(657, 20)
        Me.txtLogo.TabIndex = 5
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBrowse.Location = New System.Drawing.Point(718, 41)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowse.TabIndex = 6
        Me.cmdBrowse.Text = "Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'lblWidth
        '
        Me.lblWidth.AutoSize = True
        Me.lblWidth.Location = New System.Drawing.Point(12, 79)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(61, 13)
        Me.lblWidth.TabIndex = 7
        Me.lblWidth.Text = "Label width"
        '
        'lblHeight
        '
        Me.lblHeight.AutoSize = True
        Me.lblHeight.Location = New System.Drawing.Point(128, 79)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(36, 13)
        Me.lblHeight.TabIndex = 9
        Me.lblHeight.Text = "height"
        '
        'cboUnits
        '
        Me.cboUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnits.FormattingEnabled = True
        Me.cboUnits.Items.AddRange(New Object() {"millimetres", "inches"})
        Me.cboUnits.Location = New System.Drawing.Point(229, 76)
        Me.cboUnits.Name = "cboUnits"
        Me.cboUnits.Size = New System.Drawing.Size(82, 21)
        Me.cboUnits.TabIndex = 11
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(79, 76)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(43, 20)
        Me.txtWidth.TabIndex = 8
        Me.txtWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(170, 76)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(43, 20)
        Me.txtHeight.TabIndex = 10
        Me.txtHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlLabel
        '
        Me.pnlLabel.AllowDrop = True
        Me.pnlLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLabel.BackColor = System.Drawing.Color.OldLace
        Me.pnlLabel.Location = New System.Drawing.Point(280, 28)
        Me.pnlLabel.Name = "pnlLabel"
        Me.pnlLabel.Size = New System.Drawing.Size(500, 145)
        Me.pnlLabel.TabIndex = 2
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(66, 0)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(105, 21)
        Me.cboType.TabIndex = 0
        '
        'grpLayout
        '
        Me.grpLayout.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLayout.Controls.Add(Me.lblInstructions)
        Me.grpLayout.Controls.Add(Me.grpElements)
        Me.grpLayout.Controls.Add(Me.cboType)
        Me.grpLayout.Controls.Add(Me.pnlLabel)
        Me.grpLayout.Location = New System.Drawing.Point(3, 109)
        Me.grpLayout.Name = "grpLayout"
        Me.grpLayout.Size = New System.Drawing.Size(790, 362)
        Me.grpLayout.TabIndex = 14
        Me.grpLayout.TabStop = False
        Me.grpLayout.Text = "Label type"
        '
        'lblInstructions
        '
        Me.lblInstructions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInstructions.Location = New System.Drawing.Point(379, 188)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(352, 110)
        Me.lblInstructions.TabIndex = 3
        Me.lblInstructions.Text = resources.GetString("lblInstructions.Text")
        '
        'grpElements
        '
        Me.grpElements.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpElements.Controls.Add(Me.cmdAddText)
        Me.grpElements.Location = New System.Drawing.Point(9, 28)
        Me.grpElements.Name = "grpElements"
        Me.grpElements.Size = New System.Drawing.Size(261, 328)
        Me.grpElements.TabIndex = 2
        Me.grpElements.TabStop = False
        Me.grpElements.Text = "Elements"
        '
        'cmdAddText
        '
        Me.cmdAddText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddText.Location = New System.Drawing.Point(50, 299)
        Me.cmdAddText.Name = "cmdAddText"
        Me.cmdAddText.Size = New System.Drawing.Size(75, 23)
        Me.cmdAddText.TabIndex = 0
        Me.cmdAddText.Text = "Add text"
        Me.cmdAddText.UseVisualStyleBackColor = True
        '
        'cmdReset
        '
        Me.cmdReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReset.Location = New System.Drawing.Point(718, 74)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(75, 23)
        Me.cmdReset.TabIndex = 13
        Me.cmdReset.Text = "Reset"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'cmdTestPrint
        '
        Me.cmdTestPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTestPrint.Location = New System.Drawing.Point(609, 482)
        Me.cmdTestPrint.Name = "cmdTestPrint"
        Me.cmdTestPrint.Size = New System.Drawing.Size(75, 23)
        Me.cmdTestPrint.TabIndex = 17
        Me.cmdTestPrint.Text = "Test print"
        Me.cmdTestPrint.UseVisualStyleBackColor = True
        '
        'chkPortrait
        '
        Me.chkPortrait.AutoSize = True
        Me.chkPortrait.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPortrait.Location = New System.Drawing.Point(317, 78)
        Me.chkPortrait.Name = "chkPortrait"
        Me.chkPortrait.Size = New System.Drawing.Size(91, 17)
        Me.chkPortrait.TabIndex = 12
        Me.chkPortrait.Text = "Portrait format"
        Me.chkPortrait.UseVisualStyleBackColor = True
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(113, 487)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 16
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'cmdSetSize
        '
        Me.cmdSetSize.Location = New System.Drawing.Point(414, 74)
        Me.cmdSetSize.Name = "cmdSetSize"
        Me.cmdSetSize.Size = New System.Drawing.Size(75, 23)
        Me.cmdSetSize.TabIndex = 19
        Me.cmdSetSize.Text = "Set size"
        Me.cmdSetSize.UseVisualStyleBackColor = True
        '
        'cboPaperTypes
        '
        Me.cboPaperTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaperTypes.FormattingEnabled = True
        Me.cboPaperTypes.Location = New System.Drawing.Point(527, 76)
        Me.cboPaperTypes.Name = "cboPaperTypes"
        Me.cboPaperTypes.Size = New System.Drawing.Size(185, 21)
        Me.cboPaperTypes.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(505, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "or"
        '
        'frmLabelPrinterSpec
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(805, 517)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboPaperTypes)
        Me.Controls.Add(Me.cmdSetSize)
        Me.Controls.Add(Me.lnkAboutThisPage)
        Me.Controls.Add(Me.chkPortrait)
        Me.Controls.Add(Me.cmdTestPrint)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.grpLayout)
        Me.Controls.Add(Me.txtHeight)
        Me.Controls.Add(Me.txtWidth)
        Me.Controls.Add(Me.cboUnits)
        Me.Controls.Add(Me.lblHeight)
        Me.Controls.Add(Me.lblWidth)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.txtLogo)
        Me.Controls.Add(Me.lblLogo)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSetFont)
        Me.Controls.Add(Me.lblSelectedFont)
        Me.Controls.Add(Me.cboPrinters)
        Me.Controls.Add(Me.lblPrinter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(658, 517)
        Me.Name = "frmLabelPrinterSpec"
        Me.Text = "frmLabelPrinterSpec"
        Me.grpLayout.ResumeLayout(False)
        Me.grpElements.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPrinter As System.Windows.Forms.Label
    Friend WithEvents cboPrinters As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelectedFont As System.Windows.Forms.Label
    Friend WithEvents cmdSetFont As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents lblLogo As System.Windows.Forms.Label
    Friend WithEvents txtLogo As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents cboUnits As System.Windows.Forms.ComboBox
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents pnlLabel As System.Windows.Forms.Panel
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents grpLayout As System.Windows.Forms.GroupBox
    Friend WithEvents grpElements As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents cmdTestPrint As System.Windows.Forms.Button
    Friend WithEvents chkPortrait As System.Windows.Forms.CheckBox
    Friend WithEvents lnkAboutThisPage As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdAddText As System.Windows.Forms.Button
    Friend WithEvents cmdSetSize As System.Windows.Forms.Button
    Friend WithEvents cboPaperTypes As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmailEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmailEditor))
        Me.grpElements = New System.Windows.Forms.GroupBox()
        Me.lstPlaceHolders = New System.Windows.Forms.ListBox()
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.lnkShowAbout = New System.Windows.Forms.LinkLabel()
        Me.pnlEditMode = New System.Windows.Forms.Panel()
        Me.btnText = New System.Windows.Forms.RadioButton()
        Me.btnHTML = New System.Windows.Forms.RadioButton()
        Me.cmdViewEdit = New System.Windows.Forms.Button()
        Me.cmdTest = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSendSave = New System.Windows.Forms.Button()
        Me.cboLanguage = New System.Windows.Forms.ComboBox()
        Me.pnlMessageType = New System.Windows.Forms.Panel()
        Me.lblMessageType = New System.Windows.Forms.Label()
        Me.pnlTo = New System.Windows.Forms.Panel()
        Me.txtTo = New System.Windows.Forms.TextBox()
        Me.lblToLit = New System.Windows.Forms.Label()
        Me.pnlSubject = New System.Windows.Forms.Panel()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.lblSubjectLit = New System.Windows.Forms.Label()
        Me.pnlEdit = New System.Windows.Forms.Panel()
        Me.cmdCenter = New System.Windows.Forms.Button()
        Me.cmdOList = New System.Windows.Forms.Button()
        Me.cmdPicture = New System.Windows.Forms.Button()
        Me.cmdUndo = New System.Windows.Forms.Button()
        Me.cmdOutdent = New System.Windows.Forms.Button()
        Me.cmdIndent = New System.Windows.Forms.Button()
        Me.cmdPaste = New System.Windows.Forms.Button()
        Me.cmdCopy = New System.Windows.Forms.Button()
        Me.cmdCut = New System.Windows.Forms.Button()
        Me.cmdUList = New System.Windows.Forms.Button()
        Me.cboFontSize = New System.Windows.Forms.ComboBox()
        Me.cboFont = New System.Windows.Forms.ComboBox()
        Me.cmdLink = New System.Windows.Forms.Button()
        Me.cmdUnderscore = New System.Windows.Forms.Button()
        Me.cmdItalic = New System.Windows.Forms.Button()
        Me.cmdBold = New System.Windows.Forms.Button()
        Me.cmdAttach = New System.Windows.Forms.Button()
        Me.wbHTMLEditor = New System.Windows.Forms.WebBrowser()
        Me.lblElementsLit = New System.Windows.Forms.Label()
        Me.txtHTML = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpElements.SuspendLayout()
        Me.pnlCommands.SuspendLayout()
        Me.pnlEditMode.SuspendLayout()
        Me.pnlMessageType.SuspendLayout()
        Me.pnlTo.SuspendLayout()
        Me.pnlSubject.SuspendLayout()
        Me.pnlEdit.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpElements
        '
        Me.grpElements.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpElements.Controls.Add(Me.lstPlaceHolders)
        Me.grpElements.Location = New System.Drawing.Point(2, 21)
        Me.grpElements.Name = "grpElements"
        Me.grpElements.Size = New System.Drawing.Size(183, 513)
        Me.grpElements.TabIndex = 0
        Me.grpElements.TabStop = False
        '
        'lstPlaceHolders
        '
        Me.lstPlaceHolders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstPlaceHolders.FormattingEnabled = True
        Me.lstPlaceHolders.Location = New System.Drawing.Point(3, 16)
        Me.lstPlaceHolders.Name = "lstPlaceHolders"
        Me.lstPlaceHolders.Size = New System.Drawing.Size(177, 494)
        Me.lstPlaceHolders.TabIndex = 0
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.lnkShowAbout)
        Me.pnlCommands.Controls.Add(Me.pnlEditMode)
        Me.pnlCommands.Controls.Add(Me.cmdViewEdit)
        Me.pnlCommands.Controls.Add(Me.cmdTest)
        Me.pnlCommands.Controls.Add(Me.cmdCancel)
        Me.pnlCommands.Controls.Add(Me.cmdSendSave)
        Me.pnlCommands.Location = New System.Drawing.Point(2, 540)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(938, 49)
        Me.pnlCommands.TabIndex = 6
        '
        'lnkShowAbout
        '
        Me.lnkShowAbout.AutoSize = True
        Me.lnkShowAbout.Location = New System.Drawing.Point(99, 19)
        Me.lnkShowAbout.Name = "lnkShowAbout"
        Me.lnkShowAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkShowAbout.TabIndex = 1
        Me.lnkShowAbout.TabStop = True
        Me.lnkShowAbout.Text = "About this page"
        '
        'pnlEditMode
        '
        Me.pnlEditMode.BackColor = System.Drawing.SystemColors.Control
        Me.pnlEditMode.Controls.Add(Me.btnText)
        Me.pnlEditMode.Controls.Add(Me.btnHTML)
        Me.pnlEditMode.Location = New System.Drawing.Point(290, 14)
        Me.pnlEditMode.Name = "pnlEditMode"
        Me.pnlEditMode.Size = New System.Drawing.Size(112, 23)
        Me.pnlEditMode.TabIndex = 4
        '
        'btnText
        '
        Me.btnText.AutoSize = True
        Me.btnText.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnText.Checked = True
        Me.btnText.Location = New System.Drawing.Point(3, 4)
        Me.btnText.Name = "btnText"
        Me.btnText.Size = New System.Drawing.Size(46, 17)
        Me.btnText.TabIndex = 1
        Me.btnText.TabStop = True
        Me.btnText.Text = "Text"
        Me.btnText.UseVisualStyleBackColor = True
        '
        'btnHTML
        '
        Me.btnHTML.AutoSize = True
        Me.btnHTML.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHTML.Location = New System.Drawing.Point(55, 4)
        Me.btnHTML.Name = "btnHTML"
        Me.btnHTML.Size = New System.Drawing.Size(55, 17)
        Me.btnHTML.TabIndex = 0
        Me.btnHTML.Text = "HTML"
        Me.btnHTML.UseVisualStyleBackColor = True
        '
        'cmdViewEdit
        '
        Me.cmdViewEdit.Location = New System.Drawing.Point(200, 15)
        Me.cmdViewEdit.Name = "cmdViewEdit"
        Me.cmdViewEdit.Size = New System.Drawing.Size(75, 23)
        Me.cmdViewEdit.TabIndex = 2
        Me.cmdViewEdit.Text = "View"
        Me.cmdViewEdit.UseVisualStyleBackColor = True
        '
        'cmdTest
        '
        Me.cmdTest.Location = New System.Drawing.Point(736, 14)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(75, 23)
        Me.cmdTest.TabIndex = 3
        Me.cmdTest.Text = "Test"
        Me.cmdTest.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 14)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdSendSave
        '
        Me.cmdSendSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSendSave.Location = New System.Drawing.Point(838, 14)
        Me.cmdSendSave.Name = "cmdSendSave"
        Me.cmdSendSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSendSave.TabIndex = 4
        Me.cmdSendSave.Text = "Send"
        Me.cmdSendSave.UseVisualStyleBackColor = True
        '
        'cboLanguage
        '
        Me.cboLanguage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLanguage.FormattingEnabled = True
        Me.cboLanguage.Location = New System.Drawing.Point(603, 5)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Size = New System.Drawing.Size(126, 21)
        Me.cboLanguage.TabIndex = 1
        '
        'pnlMessageType
        '
        Me.pnlMessageType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMessageType.Controls.Add(Me.cboLanguage)
        Me.pnlMessageType.Controls.Add(Me.lblMessageType)
        Me.pnlMessageType.Location = New System.Drawing.Point(193, 13)
        Me.pnlMessageType.Name = "pnlMessageType"
        Me.pnlMessageType.Size = New System.Drawing.Size(731, 26)
        Me.pnlMessageType.TabIndex = 0
        '
        'lblMessageType
        '
        Me.lblMessageType.Location = New System.Drawing.Point(3, 4)
        Me.lblMessageType.Name = "lblMessageType"
        Me.lblMessageType.Size = New System.Drawing.Size(594, 21)
        Me.lblMessageType.TabIndex = 0
        Me.lblMessageType.Text = "message type"
        Me.lblMessageType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlTo
        '
        Me.pnlTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTo.Controls.Add(Me.txtTo)
        Me.pnlTo.Controls.Add(Me.lblToLit)
        Me.pnlTo.Location = New System.Drawing.Point(192, 41)
        Me.pnlTo.Name = "pnlTo"
        Me.pnlTo.Size = New System.Drawing.Size(732, 30)
        Me.pnlTo.TabIndex = 1
        Me.pnlTo.Visible = False
        '
        'txtTo
        '
        Me.txtTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTo.Location = New System.Drawing.Point(42, 4)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(687, 20)
        Me.txtTo.TabIndex = 1
        '
        'lblToLit
        '
        Me.lblToLit.AutoSize = True
        Me.lblToLit.Location = New System.Drawing.Point(1, 7)
        Me.lblToLit.Name = "lblToLit"
        Me.lblToLit.Size = New System.Drawing.Size(23, 13)
        Me.lblToLit.TabIndex = 0
        Me.lblToLit.Text = "To:"
        '
        'pnlSubject
        '
        Me.pnlSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSubject.Controls.Add(Me.txtSubject)
        Me.pnlSubject.Controls.Add(Me.lblSubjectLit)
        Me.pnlSubject.Location = New System.Drawing.Point(193, 71)
        Me.pnlSubject.Name = "pnlSubject"
        Me.pnlSubject.Size = New System.Drawing.Size(732, 30)
        Me.pnlSubject.TabIndex = 3
        '
        'txtSubject
        '
        Me.txtSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubject.Location = New System.Drawing.Point(42, 4)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(687, 20)
        Me.txtSubject.TabIndex = 1
        '
        'lblSubjectLit
        '
        Me.lblSubjectLit.AutoSize = True
        Me.lblSubjectLit.Location = New System.Drawing.Point(1, 7)
        Me.lblSubjectLit.Name = "lblSubjectLit"
        Me.lblSubjectLit.Size = New System.Drawing.Size(46, 13)
        Me.lblSubjectLit.TabIndex = 0
        Me.lblSubjectLit.Text = "Subject:"
        '
        'pnlEdit
        '
        Me.pnlEdit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlEdit.Controls.Add(Me.cmdCenter)
        Me.pnlEdit.Controls.Add(Me.cmdOList)
        Me.pnlEdit.Controls.Add(Me.cmdPicture)
        Me.pnlEdit.Controls.Add(Me.cmdUndo)
        Me.pnlEdit.Controls.Add(Me.cmdOutdent)
        Me.pnlEdit.Controls.Add(Me.cmdIndent)
        Me.pnlEdit.Controls.Add(Me.cmdPaste)
        Me.pnlEdit.Controls.Add(Me.cmdCopy)
        Me.pnlEdit.Controls.Add(Me.cmdCut)
        Me.pnlEdit.Controls.Add(Me.cmdUList)
        Me.pnlEdit.Controls.Add(Me.cboFontSize)
        Me.pnlEdit.Controls.Add(Me.cboFont)
        Me.pnlEdit.Controls.Add(Me.cmdLink)
        Me.pnlEdit.Controls.Add(Me.cmdUnderscore)
        Me.pnlEdit.Controls.Add(Me.cmdItalic)
        Me.pnlEdit.Controls.Add(Me.cmdBold)
        Me.pnlEdit.Controls.Add(Me.cmdAttach)
        Me.pnlEdit.Location = New System.Drawing.Point(193, 101)
        Me.pnlEdit.Name = "pnlEdit"
        Me.pnlEdit.Size = New System.Drawing.Size(732, 30)
        Me.pnlEdit.TabIndex = 4
        '
        'cmdCenter
        '
        Me.cmdCenter.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCenter.Image = CType(resources.GetObject("cmdCenter.Image"), System.Drawing.Image)
        Me.cmdCenter.Location = New System.Drawing.Point(542, 3)
        Me.cmdCenter.Name = "cmdCenter"
        Me.cmdCenter.Size = New System.Drawing.Size(23, 23)
        Me.cmdCenter.TabIndex = 13
        Me.cmdCenter.Text = ">"
        Me.cmdCenter.UseVisualStyleBackColor = True
        '
        'cmdOList
        '
        Me.cmdOList.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOList.Image = CType(resources.GetObject("cmdOList.Image"), System.Drawing.Image)
        Me.cmdOList.Location = New System.Drawing.Point(321, 3)
        Me.cmdOList.Name = "cmdOList"
        Me.cmdOList.Size = New System.Drawing.Size(23, 23)
        Me.cmdOList.TabIndex = 6
        Me.cmdOList.UseVisualStyleBackColor = True
        '
        'cmdPicture
        '
        Me.cmdPicture.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPicture.Image = CType(resources.GetObject("cmdPicture.Image"), System.Drawing.Image)
        Me.cmdPicture.Location = New System.Drawing.Point(600, 4)
        Me.cmdPicture.Name = "cmdPicture"
        Me.cmdPicture.Size = New System.Drawing.Size(23, 23)
        Me.cmdPicture.TabIndex = 15
        Me.cmdPicture.UseVisualStyleBackColor = True
        '
        'cmdUndo
        '
        Me.cmdUndo.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUndo.Image = CType(resources.GetObject("cmdUndo.Image"), System.Drawing.Image)
        Me.cmdUndo.Location = New System.Drawing.Point(444, 3)
        Me.cmdUndo.Name = "cmdUndo"
        Me.cmdUndo.Size = New System.Drawing.Size(23, 23)
        Me.cmdUndo.TabIndex = 10
        Me.cmdUndo.UseVisualStyleBackColor = True
        '
        'cmdOutdent
        '
        Me.cmdOutdent.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOutdent.Image = CType(resources.GetObject("cmdOutdent.Image"), System.Drawing.Image)
        Me.cmdOutdent.Location = New System.Drawing.Point(482, 3)
        Me.cmdOutdent.Name = "cmdOutdent"
        Me.cmdOutdent.Size = New System.Drawing.Size(23, 23)
        Me.cmdOutdent.TabIndex = 11
        Me.cmdOutdent.Text = "<"
        Me.cmdOutdent.UseVisualStyleBackColor = True
        '
        'cmdIndent
        '
        Me.cmdIndent.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIndent.Image = CType(resources.GetObject("cmdIndent.Image"), System.Drawing.Image)
        Me.cmdIndent.Location = New System.Drawing.Point(511, 3)
        Me.cmdIndent.Name = "cmdIndent"
        Me.cmdIndent.Size = New System.Drawing.Size(23, 23)
        Me.cmdIndent.TabIndex = 12
        Me.cmdIndent.Text = ">"
        Me.cmdIndent.UseVisualStyleBackColor = True
        '
        'cmdPaste
        '
        Me.cmdPaste.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPaste.Image = CType(resources.GetObject("cmdPaste.Image"), System.Drawing.Image)
        Me.cmdPaste.Location = New System.Drawing.Point(415, 3)
        Me.cmdPaste.Name = "cmdPaste"
        Me.cmdPaste.Size = New System.Drawing.Size(23, 23)
        Me.cmdPaste.TabIndex = 9
        Me.cmdPaste.UseVisualStyleBackColor = True
        '
        'cmdCopy
        '
        Me.cmdCopy.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCopy.Image = CType(resources.GetObject("cmdCopy.Image"), System.Drawing.Image)
        Me.cmdCopy.Location = New System.Drawing.Point(386, 3)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.Size = New System.Drawing.Size(23, 23)
        Me.cmdCopy.TabIndex = 8
        Me.cmdCopy.UseVisualStyleBackColor = True
        '
        'cmdCut
        '
        Me.cmdCut.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCut.Image = CType(resources.GetObject("cmdCut.Image"), System.Drawing.Image)
        Me.cmdCut.Location = New System.Drawing.Point(357, 3)
        Me.cmdCut.Name = "cmdCut"
        Me.cmdCut.Size = New System.Drawing.Size(23, 23)
        Me.cmdCut.TabIndex = 7
        Me.cmdCut.UseVisualStyleBackColor = True
        '
        'cmdUList
        '
        Me.cmdUList.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUList.Image = CType(resources.GetObject("cmdUList.Image"), System.Drawing.Image)
        Me.cmdUList.Location = New System.Drawing.Point(292, 3)
        Me.cmdUList.Name = "cmdUList"
        Me.cmdUList.Size = New System.Drawing.Size(23, 23)
        Me.cmdUList.TabIndex = 5
        Me.cmdUList.UseVisualStyleBackColor = True
        '
        'cboFontSize
        '
        Me.cboFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFontSize.FormattingEnabled = True
        Me.cboFontSize.Location = New System.Drawing.Point(237, 5)
        Me.cboFontSize.Name = "cboFontSize"
        Me.cboFontSize.Size = New System.Drawing.Size(40, 21)
        Me.cboFontSize.TabIndex = 4
        '
        'cboFont
        '
        Me.cboFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFont.FormattingEnabled = True
        Me.cboFont.Location = New System.Drawing.Point(103, 4)
        Me.cboFont.Name = "cboFont"
        Me.cboFont.Size = New System.Drawing.Size(118, 21)
        Me.cboFont.TabIndex = 3
        '
        'cmdLink
        '
        Me.cmdLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLink.Image = CType(resources.GetObject("cmdLink.Image"), System.Drawing.Image)
        Me.cmdLink.Location = New System.Drawing.Point(571, 4)
        Me.cmdLink.Name = "cmdLink"
        Me.cmdLink.Size = New System.Drawing.Size(23, 23)
        Me.cmdLink.TabIndex = 14
        Me.cmdLink.UseVisualStyleBackColor = True
        '
        'cmdUnderscore
        '
        Me.cmdUnderscore.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUnderscore.Image = CType(resources.GetObject("cmdUnderscore.Image"), System.Drawing.Image)
        Me.cmdUnderscore.Location = New System.Drawing.Point(62, 3)
        Me.cmdUnderscore.Name = "cmdUnderscore"
        Me.cmdUnderscore.Size = New System.Drawing.Size(23, 23)
        Me.cmdUnderscore.TabIndex = 2
        Me.cmdUnderscore.UseVisualStyleBackColor = True
        '
        'cmdItalic
        '
        Me.cmdItalic.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdItalic.Image = CType(resources.GetObject("cmdItalic.Image"), System.Drawing.Image)
        Me.cmdItalic.Location = New System.Drawing.Point(33, 3)
        Me.cmdItalic.Name = "cmdItalic"
        Me.cmdItalic.Size = New System.Drawing.Size(23, 23)
        Me.cmdItalic.TabIndex = 1
        Me.cmdItalic.UseVisualStyleBackColor = True
        '
        'cmdBold
        '
        Me.cmdBold.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBold.Image = CType(resources.GetObject("cmdBold.Image"), System.Drawing.Image)
        Me.cmdBold.Location = New System.Drawing.Point(4, 3)
        Me.cmdBold.Name = "cmdBold"
        Me.cmdBold.Size = New System.Drawing.Size(23, 23)
        Me.cmdBold.TabIndex = 0
        Me.cmdBold.UseVisualStyleBackColor = True
        '
        'cmdAttach
        '
        Me.cmdAttach.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAttach.Location = New System.Drawing.Point(629, 3)
        Me.cmdAttach.Name = "cmdAttach"
        Me.cmdAttach.Size = New System.Drawing.Size(98, 23)
        Me.cmdAttach.TabIndex = 16
        Me.cmdAttach.Text = "Add attachment"
        Me.cmdAttach.UseVisualStyleBackColor = True
        '
        'wbHTMLEditor
        '
        Me.wbHTMLEditor.AllowNavigation = False
        Me.wbHTMLEditor.AllowWebBrowserDrop = False
        Me.wbHTMLEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wbHTMLEditor.IsWebBrowserContextMenuEnabled = False
        Me.wbHTMLEditor.Location = New System.Drawing.Point(192, 134)
        Me.wbHTMLEditor.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbHTMLEditor.Name = "wbHTMLEditor"
        Me.wbHTMLEditor.ScriptErrorsSuppressed = True
        Me.wbHTMLEditor.Size = New System.Drawing.Size(734, 400)
        Me.wbHTMLEditor.TabIndex = 5
        '
        'lblElementsLit
        '
        Me.lblElementsLit.AutoSize = True
        Me.lblElementsLit.Location = New System.Drawing.Point(2, 11)
        Me.lblElementsLit.Name = "lblElementsLit"
        Me.lblElementsLit.Size = New System.Drawing.Size(188, 13)
        Me.lblElementsLit.TabIndex = 8
        Me.lblElementsLit.Text = "Double click to add to your message..."
        '
        'txtHTML
        '
        Me.txtHTML.Location = New System.Drawing.Point(5, 4)
        Me.txtHTML.Multiline = True
        Me.txtHTML.Name = "txtHTML"
        Me.txtHTML.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHTML.Size = New System.Drawing.Size(27, 20)
        Me.txtHTML.TabIndex = 7
        Me.txtHTML.Visible = False
        '
        'frmEmailEditor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(939, 590)
        Me.Controls.Add(Me.txtHTML)
        Me.Controls.Add(Me.lblElementsLit)
        Me.Controls.Add(Me.wbHTMLEditor)
        Me.Controls.Add(Me.pnlEdit)
        Me.Controls.Add(Me.pnlSubject)
        Me.Controls.Add(Me.pnlTo)
        Me.Controls.Add(Me.pnlMessageType)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.grpElements)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmEmailEditor"
        Me.Text = "Form1"
        Me.grpElements.ResumeLayout(False)
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlCommands.PerformLayout()
        Me.pnlEditMode.ResumeLayout(False)
        Me.pnlEditMode.PerformLayout()
        Me.pnlMessageType.ResumeLayout(False)
        Me.pnlTo.ResumeLayout(False)
        Me.pnlTo.PerformLayout()
        Me.pnlSubject.ResumeLayout(False)
        Me.pnlSubject.PerformLayout()
        Me.pnlEdit.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpElements As System.Windows.Forms.GroupBox
    Friend WithEvents pnlCommands As System.Windows.Forms.Panel
    Friend WithEvents cmdTest As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSendSave As System.Windows.Forms.Button
    Friend WithEvents cboLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents pnlMessageType As System.Windows.Forms.Panel
    Friend WithEvents lblMessageType As System.Windows.Forms.Label
    Friend WithEvents pnlTo As System.Windows.Forms.Panel
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents lblToLit As System.Windows.Forms.Label
    Friend WithEvents pnlSubject As System.Windows.Forms.Panel
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents lblSubjectLit As System.Windows.Forms.Label
    Friend WithEvents pnlEdit As System.Windows.Forms.Panel
    Friend WithEvents cmdAttach As System.Windows.Forms.Button
    Friend WithEvents cmdLink As System.Windows.Forms.Button
    Friend WithEvents cmdUnderscore As System.Windows.Forms.Button
    Friend WithEvents cmdItalic As System.Windows.Forms.Button
    Friend WithEvents cmdBold As System.Windows.Forms.Button
    Friend WithEvents cboFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboFont As System.Windows.Forms.ComboBox
    Friend WithEvents lstPlaceHolders As System.Windows.Forms.ListBox
    Friend WithEvents cmdUList As System.Windows.Forms.Button
    Friend WithEvents wbHTMLEditor As System.Windows.Forms.WebBrowser
    Friend WithEvents lblElementsLit As System.Windows.Forms.Label
    Friend WithEvents cmdPaste As System.Windows.Forms.Button
    Friend WithEvents cmdCopy As System.Windows.Forms.Button
    Friend WithEvents cmdCut As System.Windows.Forms.Button
    Friend WithEvents cmdOutdent As System.Windows.Forms.Button
    Friend WithEvents cmdIndent As System.Windows.Forms.Button
    Friend WithEvents cmdViewEdit As System.Windows.Forms.Button
    Friend WithEvents cmdUndo As System.Windows.Forms.Button
    Friend WithEvents pnlEditMode As System.Windows.Forms.Panel
    Friend WithEvents btnHTML As System.Windows.Forms.RadioButton
    Friend WithEvents btnText As System.Windows.Forms.RadioButton
    Friend WithEvents txtHTML As System.Windows.Forms.TextBox
    Friend WithEvents lnkShowAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdPicture As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cmdOList As System.Windows.Forms.Button
    Friend WithEvents cmdCenter As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HTMLEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HTMLEditor))
        Me.wbHTMLEditor = New System.Windows.Forms.WebBrowser()
        Me.pnlEdit = New System.Windows.Forms.Panel()
        Me.cmdTable = New System.Windows.Forms.Button()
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
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlEditMode = New System.Windows.Forms.Panel()
        Me.btnEditor = New System.Windows.Forms.RadioButton()
        Me.cmdViewEdit = New System.Windows.Forms.Button()
        Me.btnRawHTML = New System.Windows.Forms.RadioButton()
        Me.txtHTML = New System.Windows.Forms.TextBox()
        Me.lstPlaceholders = New System.Windows.Forms.ListBox()
        Me.pnlEdit.SuspendLayout()
        Me.pnlEditMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'wbHTMLEditor
        '
        Me.wbHTMLEditor.AllowNavigation = False
        Me.wbHTMLEditor.AllowWebBrowserDrop = False
        Me.wbHTMLEditor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.wbHTMLEditor.IsWebBrowserContextMenuEnabled = False
        Me.wbHTMLEditor.Location = New System.Drawing.Point(198, 38)
        Me.wbHTMLEditor.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbHTMLEditor.Name = "wbHTMLEditor"
        Me.wbHTMLEditor.ScriptErrorsSuppressed = True
        Me.wbHTMLEditor.Size = New System.Drawing.Size(735, 481)
        Me.wbHTMLEditor.TabIndex = 2
        '
        'pnlEdit
        '
        Me.pnlEdit.Controls.Add(Me.cmdTable)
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
        Me.pnlEdit.Location = New System.Drawing.Point(197, 3)
        Me.pnlEdit.Name = "pnlEdit"
        Me.pnlEdit.Size = New System.Drawing.Size(739, 30)
        Me.pnlEdit.TabIndex = 1
        '
        'cmdTable
        '
        Me.cmdTable.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdTable.Image = My.Resources.Resources.table
        Me.cmdTable.Location = New System.Drawing.Point(629, 4)
        Me.cmdTable.Name = "cmdTable"
        Me.cmdTable.Size = New System.Drawing.Size(22, 22)
        Me.cmdTable.TabIndex = 16
        Me.cmdTable.UseVisualStyleBackColor = True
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
        Me.cmdAttach.Location = New System.Drawing.Point(657, 3)
        Me.cmdAttach.Name = "cmdAttach"
        Me.cmdAttach.Size = New System.Drawing.Size(77, 23)
        Me.cmdAttach.TabIndex = 17
        Me.cmdAttach.Text = "Attachments"
        Me.cmdAttach.UseVisualStyleBackColor = True
        Me.cmdAttach.Visible = False
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 5000
        Me.ToolTip.InitialDelay = 1000
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.ReshowDelay = 100
        '
        'pnlEditMode
        '
        Me.pnlEditMode.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnlEditMode.BackColor = System.Drawing.SystemColors.Control
        Me.pnlEditMode.Controls.Add(Me.btnEditor)
        Me.pnlEditMode.Controls.Add(Me.cmdViewEdit)
        Me.pnlEditMode.Controls.Add(Me.btnRawHTML)
        Me.pnlEditMode.Location = New System.Drawing.Point(4, 496)
        Me.pnlEditMode.Name = "pnlEditMode"
        Me.pnlEditMode.Size = New System.Drawing.Size(190, 23)
        Me.pnlEditMode.TabIndex = 11
        '
        'btnEditor
        '
        Me.btnEditor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEditor.AutoSize = True
        Me.btnEditor.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEditor.Checked = True
        Me.btnEditor.Location = New System.Drawing.Point(45, 3)
        Me.btnEditor.Name = "btnEditor"
        Me.btnEditor.Size = New System.Drawing.Size(79, 17)
        Me.btnEditor.TabIndex = 1
        Me.btnEditor.TabStop = True
        Me.btnEditor.Text = "WYSIWYG"
        Me.btnEditor.UseVisualStyleBackColor = True
        '
        'cmdViewEdit
        '
        Me.cmdViewEdit.Location = New System.Drawing.Point(0, 0)
        Me.cmdViewEdit.Name = "cmdViewEdit"
        Me.cmdViewEdit.Size = New System.Drawing.Size(44, 23)
        Me.cmdViewEdit.TabIndex = 0
        Me.cmdViewEdit.Text = "View"
        Me.cmdViewEdit.UseVisualStyleBackColor = True
        '
        'btnRawHTML
        '
        Me.btnRawHTML.AutoSize = True
        Me.btnRawHTML.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRawHTML.Location = New System.Drawing.Point(132, 3)
        Me.btnRawHTML.Name = "btnRawHTML"
        Me.btnRawHTML.Size = New System.Drawing.Size(55, 17)
        Me.btnRawHTML.TabIndex = 2
        Me.btnRawHTML.Text = "HTML"
        Me.btnRawHTML.UseVisualStyleBackColor = True
        '
        'txtHTML
        '
        Me.txtHTML.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHTML.Location = New System.Drawing.Point(7, 7)
        Me.txtHTML.Multiline = True
        Me.txtHTML.Name = "txtHTML"
        Me.txtHTML.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHTML.Size = New System.Drawing.Size(27, 20)
        Me.txtHTML.TabIndex = 0
        Me.txtHTML.Visible = False
        '
        'lstPlaceholders
        '
        Me.lstPlaceholders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstPlaceholders.FormattingEnabled = True
        Me.lstPlaceholders.Location = New System.Drawing.Point(-1, 37)
        Me.lstPlaceholders.Name = "lstPlaceholders"
        Me.lstPlaceholders.Size = New System.Drawing.Size(195, 459)
        Me.lstPlaceholders.TabIndex = 3
        '
        'HTMLEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lstPlaceholders)
        Me.Controls.Add(Me.txtHTML)
        Me.Controls.Add(Me.pnlEditMode)
        Me.Controls.Add(Me.pnlEdit)
        Me.Controls.Add(Me.wbHTMLEditor)
        Me.Name = "HTMLEditor"
        Me.Size = New System.Drawing.Size(935, 522)
        Me.pnlEdit.ResumeLayout(False)
        Me.pnlEditMode.ResumeLayout(False)
        Me.pnlEditMode.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents wbHTMLEditor As System.Windows.Forms.WebBrowser
    Friend WithEvents pnlEdit As System.Windows.Forms.Panel
    Friend WithEvents cmdCenter As System.Windows.Forms.Button
    Friend WithEvents cmdOList As System.Windows.Forms.Button
    Friend WithEvents cmdPicture As System.Windows.Forms.Button
    Friend WithEvents cmdUndo As System.Windows.Forms.Button
    Friend WithEvents cmdOutdent As System.Windows.Forms.Button
    Friend WithEvents cmdIndent As System.Windows.Forms.Button
    Friend WithEvents cmdPaste As System.Windows.Forms.Button
    Friend WithEvents cmdCopy As System.Windows.Forms.Button
    Friend WithEvents cmdCut As System.Windows.Forms.Button
    Friend WithEvents cmdUList As System.Windows.Forms.Button
    Friend WithEvents cboFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboFont As System.Windows.Forms.ComboBox
    Friend WithEvents cmdLink As System.Windows.Forms.Button
    Friend WithEvents cmdUnderscore As System.Windows.Forms.Button
    Friend WithEvents cmdItalic As System.Windows.Forms.Button
    Friend WithEvents cmdBold As System.Windows.Forms.Button
    Friend WithEvents cmdAttach As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents pnlEditMode As System.Windows.Forms.Panel
    Friend WithEvents btnEditor As System.Windows.Forms.RadioButton
    Friend WithEvents btnRawHTML As System.Windows.Forms.RadioButton
    Public WithEvents lstPlaceholders As System.Windows.Forms.ListBox
    Friend WithEvents cmdTable As System.Windows.Forms.Button
    Friend WithEvents txtHTML As System.Windows.Forms.TextBox
    Public WithEvents cmdViewEdit As System.Windows.Forms.Button

End Class

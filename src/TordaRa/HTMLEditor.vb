' Provides a rich-text HTML editor control that edits either in a browser document switched to
' design mode or as raw HTML in a text box, and returns the HTML from whichever view is active.
' Formatting buttons send editing commands to the browser document, and the placeholder list
' inserts %names at the caret. getCompiledText replaces those names through the
' getPlaceholderValue delegate, and the View/Edit button uses it to show a sample preview. setHTML
' records baseText, which htmlChanged compares against. When no browser document exists, the
' constructor falls back to the text box and hides the preview.
Option Compare Text

Public Class HTMLEditor

    ''' <summary>
    ''' Called with a placeholder name without its leading %, when a list item is right-clicked; it
    ''' must be set before then, because the call is made without a check.
    ''' </summary>
    Friend _getPlaceholderHelp As getHelpText = Nothing
    Public WriteOnly Property getPlaceholderHelp() As getHelpText
        Set(ByVal value As getHelpText)
            _getPlaceholderHelp = value
        End Set
    End Property

    Friend tagCompiler As getValue = Nothing
    Private _getPlaceholderValue As gettagValue = Nothing
    ''' <summary>
    ''' Keeps the caller's string delegate in tagCompiler and wraps it in an object-returning
    ''' gettagValue through getPHV. compileText only replaces placeholders once this has been set.
    ''' </summary>
    Public WriteOnly Property getPlaceholderValue() As getValue
        Set(ByVal value As getValue)
            tagCompiler = value
            _getPlaceholderValue = New gettagValue(Function(a As String, s As Boolean, o As Object) getPHV(a, s, o))
        End Set
    End Property

    Public WriteOnly Property showAttachments() As Boolean
        Set(ByVal value As Boolean)
            cmdAttach.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Handed to the attachment dialog and replaced by the dialog's list when it closes.
    ''' </summary>
    Public Property attachments() As New List(Of String)

    Private _maxImageWidth As Integer
    ''' <summary>
    ''' Passed to the resize dialog as its page width when a picture is inserted.
    ''' </summary>
    Public WriteOnly Property maxImageWidth() As Integer
        Set(ByVal value As Integer)
            _maxImageWidth = value
        End Set
    End Property

    ''' <summary>
    ''' Compared with the text given to setHTML. Under Option Compare Text, a change only in letter
    ''' case does not count. A Nothing baseText compares as an empty string.
    ''' </summary>
    Public ReadOnly Property htmlChanged() As Boolean
        Get
            Return getHTML() <> baseText
        End Get
    End Property

    Public ReadOnly Property html() As String
        Get
            Return getHTML()
        End Get
    End Property

    ''' <summary>
    ''' Wraps the current HTML for output. A pageWidth of 0 skips the table and an empty fontName
    ''' skips the div, so the defaults return the plain HTML.
    ''' </summary>
    Public Function getHTML(Optional pageWidth As Integer = 0, Optional fontName As String = "", Optional fontsize As Integer = 10) As String
        Dim text As String = getHTML()
        If pageWidth <> 0 Then
            ' For example, pageWidth 600 puts the text in a 600-wide middle cell between two empty
            ' cells, which centres it. A font div, if any, is applied afterwards and so sits
            ' outside the table.
            text = "<table width='100%'><tr><td></td><td width='" & pageWidth & "'>" & text & "</td><td></td></tr></table>"
        End If

        If fontName <> "" Then
            text = "<div style='font-family:" & fontName & ";font-size:" & fontsize & "pt;'>" & text & "</div>"
        End If

        Return text
    End Function

    ''' <summary>
    ''' If text is given it is compiled as it is, and pageWidth and the font arguments are then
    ''' ignored. If it is empty, the editor's current HTML is wrapped by getHTML first.
    ''' </summary>
    Public Function getCompiledText(Optional sample As Boolean = False, Optional text As String = "", Optional pageWidth As Integer = 0, Optional fontName As String = "", Optional fontsize As Integer = 10, Optional obj As Object = Nothing) As String
        If text = "" Then text = getHTML(pageWidth, fontName, fontsize)
        Return compileText(text, sample, obj)
    End Function

    ''' <summary>
    ''' Holds the text last loaded by setHTML and is the reference for htmlChanged.
    ''' </summary>
    Private baseText As String


    ''' <summary>
    ''' Loads both views with the same HTML. showInEditor then shows the formatted view and clears
    ''' the raw-HTML check, unless there is no browser document.
    ''' </summary>
    Public Sub setHTML(ByVal value As String)
        baseText = value
        txtHTML.Text = value
        showInEditor(value)
    End Sub

    ''' <summary>
    ''' Stays Nothing when the browser has no document, and the code that uses it checks for that.
    ''' </summary>
    Private ReadOnly htmlDoc As mshtml.IHTMLDocument2

    Private Event loadComplete As EventHandler
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        setToolTips()


        ' Gives the browser an empty page so that a document and body exist to edit.
        wbHTMLEditor.DocumentText = "<html><body></body></html>"
        ' Without a browser engine (Mono) there is no document: the HTML text mode does the editing.
        If wbHTMLEditor.Document IsNot Nothing Then wbHTMLEditor.Document.Encoding = "utf-8"

        htmlDoc = wbHTMLEditor.Document?.DomDocument

        ' Design mode makes the body editable, which all the ExecCommand buttons rely on.
        If htmlDoc IsNot Nothing Then htmlDoc.designMode = "On"

        Dim objFonts As System.Drawing.Text.InstalledFontCollection
        objFonts = New Drawing.Text.InstalledFontCollection
        For Each objFont As FontFamily In objFonts.Families
            cboFont.Items.Add(objFont.Name)
        Next

        ' The FontSize editing command takes the HTML sizes 1 to 7, not point sizes.
        For intCount As Integer = 1 To 7
            cboFontSize.Items.Add(intCount)
        Next

        wbHTMLEditor.Refresh(WebBrowserRefreshOption.Completely)

        ' Pumps messages until the refresh has finished, so that the handlers below attach to the
        ' loaded document and not to one about to be replaced.
        Do While wbHTMLEditor.Document IsNot Nothing AndAlso wbHTMLEditor.IsBusy
            Application.DoEvents()
        Loop

        wbHTMLEditor.Document?.AttachEventHandler("ondblclick", AddressOf doubleClick)

        ' Lets Ctrl+V go through pasteIt, so clipboard HTML is cleaned before it is inserted.
        wbHTMLEditor.Document?.AttachEventHandler("onkeydown", AddressOf KeyPressed)

        ' Attached by hand rather than with Handles so that enableEditor can detach it while it
        ' sets the check itself.
        AddHandler btnRawHTML.CheckedChanged, AddressOf btnEditor_CheckedChanged
        ' The preview also needs the browser document, so it is hidden together with the formatted
        ' view.
        If wbHTMLEditor.Document Is Nothing Then enableEditor(False) : hideView()

        RaiseEvent loadComplete(Me, Nothing)

        ' Visibility and layout of the placeholder list are set only here, so this must be called
        ' again whenever the list's items change.
        setPlaceHolders()

    End Sub
    ''' <summary>
    ''' Runs when the constructor raises loadComplete.
    ''' </summary>
    Private Sub loadCompleted(ByVal sender As Object, ByVal e As Object) Handles Me.loadComplete
        isLoaded = True
    End Sub


    Dim isLoaded As Boolean = False

    ''' <summary>
    ''' When the list has items, it takes the left side, the browser fills the rest, and the
    ''' edit-mode panel sits below the list. Otherwise the browser takes the full width. The text
    ''' box is then put over the browser so both modes use the same area.
    ''' </summary>
    Public Sub setPlaceHolders()
        lstPlaceholders.Visible = lstPlaceholders.Items.Count > 0
        If lstPlaceholders.Visible Then
            wbHTMLEditor.Width = Width - lstPlaceholders.Width
            wbHTMLEditor.Left = lstPlaceholders.Right
            pnlEditMode.Top = lstPlaceholders.Bottom
            pnlEditMode.Anchor = AnchorStyles.Left Or AnchorStyles.Top
        Else
            wbHTMLEditor.Width = Width
            wbHTMLEditor.Left = 0
            pnlEditMode.Top = pnlEdit.Top + cmdBold.Top
            pnlEditMode.Anchor = AnchorStyles.Left Or AnchorStyles.Bottom
        End If

        txtHTML.Location = wbHTMLEditor.Location
        txtHTML.Size = wbHTMLEditor.Size
    End Sub
    ''' <summary>
    ''' Switching to raw mode copies the body's HTML into the text box. Switching back loads the
    ''' text box into the body, so edits made in either view carry over.
    ''' </summary>
    Private Sub btnEditor_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If btnRawHTML.Checked Then
            showRawHTML()
        Else
            showInEditor(txtHTML.Text)
        End If
    End Sub

    ''' <summary>
    ''' With no browser document, the text box stays the only editor.
    ''' </summary>
    Private Sub showInEditor(ByVal html As String)
        If wbHTMLEditor.Document Is Nothing Then enableEditor(False) : Exit Sub
        ' The body can be missing right after navigation, so messages are pumped until it exists.
        Do While wbHTMLEditor.Document.Body = Nothing
            Application.DoEvents()
        Loop

        wbHTMLEditor.Document.Body.InnerHtml = html

        enableEditor(True)
    End Sub

    ''' <summary>
    ''' Expects a browser document. It is only reached from the raw-mode toggle, which enableEditor
    ''' has already left checked when no document exists.
    ''' </summary>
    Private Sub showRawHTML()
        txtHTML.Text = wbHTMLEditor.Document.Body.InnerHtml

        enableEditor(False)
    End Sub

    ''' <summary>
    ''' Returns the body HTML in formatted mode (empty if there is no body) and the text box
    ''' contents in raw mode.
    ''' </summary>
    Friend Function getHTML() As String
        If isWYSIWYG() Then
            If Not wbHTMLEditor.Document.Body Is Nothing Then Return wbHTMLEditor.Document.Body.InnerHtml
            Return ""
        Else
            Return txtHTML.Text
        End If
    End Function
    ''' <summary>
    ''' The button caption tracks the state. View compiles the text with sample values and shows it
    ''' read-only, and Edit restores the uncompiled source from the text box.
    ''' </summary>
    Private Sub cmdView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdViewEdit.Click
        If cmdViewEdit.Text = "View" Then
            ' The text box holds the editable source during the preview, because the browser body
            ' is overwritten with the compiled result.
            If isWYSIWYG() Then txtHTML.Text = wbHTMLEditor.Document.Body.InnerHtml
            Dim text As String = txtHTML.Text
            ' Turning design mode off stops the sample preview from being edited.
            htmlDoc.designMode = "Off"
            showInEditor(getCompiledText(True, text))
            enableView(False)
        Else
            ' Edit reloads the saved source into the body in formatted mode. In raw mode the text
            ' box is shown again with its text untouched.
            If isWYSIWYG() Then
                showInEditor(txtHTML.Text)
            Else
                enableEditor(False)
            End If
            htmlDoc.designMode = "On"
            enableView(True)
        End If
    End Sub

    Private Function isWYSIWYG() As Boolean
        Return btnEditor.Checked
    End Function


    Private phHelpForm As frmPHhelp

    Private Sub lstPlaceholders_Mousedown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lstPlaceholders.MouseDown
        Dim lb As ListBox = sender
        ' MouseDown comes before the list changes its own selection, so the item under the pointer
        ' is selected here. A click below the last item gives -1 and no placeholder.
        lb.SelectedIndex = lb.IndexFromPoint(e.X, e.Y)
        Dim ph As String = ""
        If lb.SelectedIndex > -1 Then ph = lb.SelectedItem.trim

        If ph.StartsWith("%") Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' An earlier help form is closed first, so the one kept here is the only one open,
                ' and it is closed when the control is disposed.
                If Not phHelpForm Is Nothing AndAlso Not phHelpForm.IsDisposed Then phHelpForm.Close()
                phHelpForm = New frmPHhelp
                ' The help callback gets the name without its %, the same form compileText passes
                ' to getPlaceholderValue.
                Dim helpText As String = _getPlaceholderHelp(ph.Substring(1))
                ' An empty help text leaves the new form created but not shown.
                If helpText <> "" Then
                    With phHelpForm
                        .Location = New Point(MousePosition.X + 50, MousePosition.Y)
                        .helpText = helpText
                        .Text = lb.SelectedItem
                        .Show()
                    End With
                End If
            ElseIf htmlDoc Is Nothing OrElse Not isWYSIWYG() Then
                ' Without a browser engine, or in HTML text mode, the placeholder goes into the HTML
                ' text at the caret.
                txtHTML.SelectedText = ph
            Else
                ' Pastes the placeholder at the current selection in the document, replacing any
                ' selected text.
                Dim rng As mshtml.IHTMLTxtRange = htmlDoc.selection.createRange()
                rng.pasteHTML(ph)
                ' Collapsing to the end puts the caret after the inserted placeholder, so typing
                ' continues after it.
                rng.collapse(False)
                rng.select()
            End If

            ' Clears the selection so no item stays highlighted after an insert or a help request.
            lb.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmdBold_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBold.Click
        wbHTMLEditor.Document.ExecCommand("Bold", False, Nothing)
    End Sub

    Private Sub cmdItalic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdItalic.Click
        wbHTMLEditor.Document.ExecCommand("Italic", False, Nothing)
    End Sub

    Private Sub cmdUnderscore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUnderscore.Click
        wbHTMLEditor.Document.ExecCommand("Underline", False, Nothing)
    End Sub

    Private Sub cmdLink_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLink.Click
        ' Passing true for showUI lets the browser show its own prompt for the link address.
        wbHTMLEditor.Document.ExecCommand("CreateLink", True, Nothing)
    End Sub

    Private Sub cboFont_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboFont.SelectedIndexChanged
        wbHTMLEditor.Document.ExecCommand("FontName", False, cboFont.SelectedItem)
    End Sub

    Private Sub cboFontSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboFontSize.SelectedIndexChanged
        ' The selected item is one of the sizes 1 to 7 added in the constructor.
        wbHTMLEditor.Document.ExecCommand("FontSize", False, cboFontSize.SelectedItem)
    End Sub

    Private Sub cmdUList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUList.Click
        wbHTMLEditor.Document.ExecCommand("InsertUnorderedList", False, Nothing)
    End Sub

    Private Sub cmdOList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOList.Click
        wbHTMLEditor.Document.ExecCommand("InsertOrderedList", False, Nothing)
    End Sub

    Private Sub cmdCut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCut.Click
        wbHTMLEditor.Document.ExecCommand("Cut", False, Nothing)
    End Sub

    Private Sub cmdCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCopy.Click
        wbHTMLEditor.Document.ExecCommand("Copy", False, Nothing)
    End Sub

    Private Sub cmdPaste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPaste.Click
        pasteIt()
    End Sub

    Private Sub cmdTable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdTable.Click
        Me.Hide()
        Dim frm As New frmTable
        If frm.showDialog = DialogResult.OK Then
            With Me.wbHTMLEditor.Document
                With .DomDocument
                    ' If a control such as an image is selected, the selection is cleared before
                    ' the table HTML is pasted at the selection's range.
                    If .selection.type = "Control" Then
                        .selection.clear()
                    End If
                    .selection.createRange.pasteHTML(frm.tableHTML)
                End With
            End With
        End If

        Me.Show()
    End Sub
    Private Sub cmdAttach_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAttach.Click

        ' The dialog works on the current list, and whatever list it holds afterwards replaces it,
        ' whatever the dialog result.
        Dim frm As New frmEmailAttachment
        frm.attachments = _attachments
        frm.ShowDialog()
        _attachments = frm.attachments
        frm = Nothing
    End Sub

    Private Sub doubleClick(ByVal sender As Object, ByVal e As EventArgs)

        Try

            ' Grows the range under the caret to the whole word and selects it.
            Dim rng As mshtml.IHTMLTxtRange = wbHTMLEditor.Document.DomDocument.selection.createRange()
            rng.expand("word")
            rng.select()

        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Ctrl+V is handled by pasteIt. Setting ReturnValue to False cancels the browser's own paste,
    ''' so the content is not inserted twice.
    ''' </summary>
    Private Sub KeyPressed(ByVal sender As Object, ByVal e As HtmlElementEventArgs)
        If e.CtrlKeyPressed Then
            If e.KeyPressedCode = Keys.V Then
                pasteIt()
                e.ReturnValue = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefers the clipboard's HTML format, cleaned by extractHtml, and falls back to plain text.
    ''' Any failure is reported in a message box instead of being thrown.
    ''' </summary>
    Private Sub pasteIt()
        Try
            Dim iData As IDataObject = Clipboard.GetDataObject()
            If iData.GetDataPresent(DataFormats.Html) Then
                Dim text As String = iData.GetData(DataFormats.Html)
                Dim rng As mshtml.IHTMLTxtRange = wbHTMLEditor.Document.DomDocument.selection.createRange()
                rng.pasteHTML(extractHtml(text))
            ElseIf iData.GetDataPresent(DataFormats.Text) Then
                Dim rng As mshtml.IHTMLTxtRange = wbHTMLEditor.Document.DomDocument.selection.createRange()
                rng.pasteHTML(iData.GetData(DataFormats.Text))
            End If
        Catch ex As Exception
            msgbox("Paste failed - " & ex.Message, MsgBoxStyle.OkOnly, "")
        End Try
    End Sub

    ''' <summary>
    ''' Clipboard HTML carries a header and context around the copied part, which sits between
    ''' StartFragment and EndFragment comments. Every such fragment is collected in order, and a
    ''' missing end marker takes the rest of the text. With no start marker the result is empty. For
    ''' example, "hdr&lt;!--StartFragment--&gt;&lt;b&gt;x&lt;/b&gt;&lt;!--EndFragment--&gt;" gives
    ''' "&lt;b&gt;x&lt;/b&gt;".
    ''' </summary>
    Private Function extractHtml(ByVal msText As String) As String
        Dim text As String = ""
        Dim startPos As Integer = 0
        Dim endPos As Integer = 0
        Do
            startPos = msText.IndexOf("<!--StartFragment-->", startPos)
            If startPos = -1 Then Exit Do
            startPos += "<!--StartFragment-->".Length
            endPos = msText.IndexOf("<!--EndFragment-->", startPos)
            If endPos = -1 Then
                endPos = msText.Length
            End If
            text = text & msText.Substring(startPos, endPos - startPos)
            ' Searching resumes from the end marker, so the next fragment is found after it.
            startPos = endPos
        Loop

        ' Removes font, span, xml, del and ins tags and prefixed tags such as o:p, both opening
        ' and closing, while keeping the text between them.
        extractHtml = System.Text.RegularExpressions.Regex.Replace(text, "<[/]?(font|span|xml|del|ins|[ovwxp]:\w+)[^>]*?>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        ' Because the leading group is greedy, each pass removes one class, lang, style, size,
        ' face or prefixed attribute per tag, the last one in the tag. For example, <p class=x
        ' style='a'> becomes <p class=x > after this pass and <p  > after the next.
        extractHtml = System.Text.RegularExpressions.Regex.Replace(extractHtml, "<([^>]*)(?:class|lang|style|size|face|[ovwxp]:\w+)=(?:'[^']*'|""[^""]*""|[^\s>]+)([^>]*)>", "<$1$2>", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        extractHtml = System.Text.RegularExpressions.Regex.Replace(extractHtml, "<([^>]*)(?:class|lang|style|size|face|[ovwxp]:\w+)=(?:'[^']*'|""[^""]*""|[^\s>]+)([^>]*)>", "<$1$2>", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        extractHtml = extractHtml.Replace("xmlns:o=""urn:schemas-microsoft-com:office:office""", "")
        extractHtml = extractHtml.Replace(" Class=MsoNormal style=""MARGIN: 0cm""", "")
        ' A line break in clipboard HTML stands where the source wrapped a line at a space, so it
        ' becomes a space rather than joining the two words.
        extractHtml = extractHtml.Replace(vbCrLf, " ")
    End Function

    ''' <summary>
    ''' Wraps a placeholder name so that the list can be sorted by length.
    ''' </summary>
    Private Class clsTag
        Implements IComparable(Of clsTag)

        Property name As String
        Public Sub New(ByVal pName As String)
            name = pName
        End Sub

        ''' <summary>
        ''' Orders by length alone, longest first. For example, "%FullName" (9) against "%Full" (5)
        ''' returns -1, so "%FullName" sorts ahead. Names of equal length compare as equal.
        ''' </summary>
        Public Function compareTo(ByVal other As HTMLEditor.clsTag) As Integer Implements IComparable(Of HTMLEditor.clsTag).CompareTo
            If Me.name.Length = other.name.Length Then
                Return 0
            Else
                Return IIf(other.name.Length < Me.name.Length, -1, 1)
            End If
        End Function


    End Class


    Private Sub cmdUndo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUndo.Click
        wbHTMLEditor.Document.ExecCommand("Undo", False, Nothing)
    End Sub


    Private Sub cmdIndent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdIndent.Click
        wbHTMLEditor.Document.ExecCommand("Indent", False, Nothing)
    End Sub

    Private Sub cmdOutdent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOutdent.Click
        wbHTMLEditor.Document.ExecCommand("Outdent", False, Nothing)
    End Sub

    Private Sub cmdCenter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCenter.Click
        wbHTMLEditor.Document.ExecCommand("JustifyCenter", False, Nothing)
    End Sub


    ''' <summary>
    ''' Only jpg, jpeg, gif and png files can be picked. The resize dialog gets the chosen path and
    ''' the width limit.
    ''' </summary>
    Private Sub cmdPicture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPicture.Click

        Dim fileDialog As New System.Windows.Forms.OpenFileDialog
        fileDialog.Title = "Select an image file"
        fileDialog.Filter = "images|*.jpg;*.jpeg;*.gif;*.png"
        If fileDialog.ShowDialog = DialogResult.Cancel Then Exit Sub

        Dim resizeForm As New frmResizeImage
        resizeForm.filePath = fileDialog.FileName
        resizeForm.pageWidth = _maxImageWidth
        ' The path inserted is the one read back from the resize dialog after OK, and nothing is
        ' inserted if the dialog is not confirmed.
        If resizeForm.ShowDialog = DialogResult.OK Then
            insertImage(resizeForm.filePath)
        End If
        fileDialog = Nothing
    End Sub

    Private Sub insertImage(ByVal imgSrc As String)
        ' Inserts an image element at the selection with the given path as its source.
        wbHTMLEditor.Document.ExecCommand("InsertImage", False, imgSrc)
    End Sub

    ''' <summary>
    ''' True shows the formatted view with its toolbar. False shows the raw text box instead. The
    ''' raw-mode check always ends up as the opposite of tf.
    ''' </summary>
    Private Sub enableEditor(ByVal tf As Boolean)
        wbHTMLEditor.Visible = tf
        pnlEdit.Enabled = tf
        txtHTML.Visible = Not tf
        ' The handler is detached while the check is set, so this change does not run
        ' btnEditor_CheckedChanged and load or copy the HTML again.
        RemoveHandler btnRawHTML.CheckedChanged, AddressOf btnEditor_CheckedChanged
        btnRawHTML.Checked = Not tf
        AddHandler btnRawHTML.CheckedChanged, AddressOf btnEditor_CheckedChanged
    End Sub

    ''' <summary>
    ''' False locks the toolbar, the placeholder list, the mode buttons and the greyed list during
    ''' the preview, and changes the caption to Edit. True undoes all of these.
    ''' </summary>
    Private Sub enableView(ByVal tf As Boolean)
        pnlEdit.Enabled = tf
        lstPlaceholders.Enabled = tf
        lstPlaceholders.BackColor = IIf(tf, Color.White, Color.FromKnownColor(KnownColor.Control))

        cmdViewEdit.Text = IIf(tf, "View", "Edit")

        btnRawHTML.Enabled = tf
        btnEditor.Enabled = tf


    End Sub

    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(cmdBold, "Make the selection bold")
            .SetToolTip(cmdItalic, "Make the selection italic")
            .SetToolTip(cmdUnderscore, "Underscore the selection")
            .SetToolTip(cmdLink, "Add a hyperlink")
            .SetToolTip(cboFont, "Change the font for the selection")
            .SetToolTip(cboFontSize, "Change the font size for the selection")
            .SetToolTip(cmdUList, "Set the selection as an unordered list")
            .SetToolTip(cmdOList, "Set the selection as an oprdered list")
            .SetToolTip(cmdCut, "Cut the selection")
            .SetToolTip(cmdCopy, "Copy the selection")
            .SetToolTip(cmdPaste, "Paste copied text")
            .SetToolTip(cmdUndo, "Undo")
            .SetToolTip(cmdOutdent, "Move the current line to the left")
            .SetToolTip(cmdIndent, "Move the current line to the right")
            .SetToolTip(cmdPicture, "Insert a picture")
            .SetToolTip(cmdTable, "Insert a table")
            .SetToolTip(lstPlaceholders, "Click on an element to add it to your text." & vbCr &
                        "The element will be replaced with the corresponding information when the message is sent." &
                        vbCr & "Right-click for help")

            .SetToolTip(cmdViewEdit, "Toggles between editing and viewing text with palceholders replaced with sample values")
            .SetToolTip(btnEditor, "Lets you change and format the text")
            .SetToolTip(btnRawHTML, "Lets you view and change the underlying HTML")
        End With
    End Sub

    Private Sub HTMLEditor_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        If Not phHelpForm Is Nothing Then
            If Not phHelpForm.IsDisposed Then
                phHelpForm.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adapts the caller's string-returning delegate to the object-returning gettagValue form that
    ''' compileText calls.
    ''' </summary>
    Private Function getPHV(ByVal placeholder As String, ByVal sample As Boolean, ByVal obj As Object) As Object

        Return tagCompiler(placeholder, sample, obj)
    End Function

    ''' <summary>
    ''' Replaces each placeholder of the list (the items that start with %) in text with its value
    ''' from getPlaceholderValue, which gets the name without the %, as the help does. Longer
    ''' names go first, so "%FullName" is not taken as "%Full" followed by "Name". Without a
    ''' getPlaceholderValue the text is returned unchanged.
    ''' </summary>
    Private Function compileText(ByVal text As String, ByVal sample As Boolean, ByVal obj As Object) As String
        If _getPlaceholderValue Is Nothing Then Return text
        Dim tags As New List(Of clsTag)
        For Each item As String In lstPlaceholders.Items
            If item.Trim.StartsWith("%") Then tags.Add(New clsTag(item.Trim))
        Next
        tags.Sort()
        For Each tag As clsTag In tags
            ' Replace changes every occurrence of the name, and its value is fetched once per name
            ' found in the text.
            If text.Contains(tag.name) Then text = text.Replace(tag.name, CStr(_getPlaceholderValue(tag.name.Substring(1), sample, obj)))
        Next
        Return text
    End Function

    ''' <summary>
    ''' Hides the View/Edit button, so no sample preview can be started.
    ''' </summary>
    Public Sub hideView()
        cmdViewEdit.Visible = False
    End Sub


    ''' <summary>
    ''' getValue is what callers supply and returns a string. gettagValue is the internal wrapper,
    ''' and compileText converts its result with CStr.
    ''' </summary>
    Public Delegate Function getValue(ByVal placeholder As String, ByVal sample As Boolean, ByVal obj As Object) As String
    Public Delegate Function getHelpText(ByVal placeholder As String) As String
    Public Delegate Function gettagValue(ByVal placeholder As String, ByVal sample As Boolean, ByVal obj As Object) As Object

End Class

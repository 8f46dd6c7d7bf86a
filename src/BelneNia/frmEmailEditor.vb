' Edits an HTML email template for one message type and language, in a WebBrowser switched to
' design mode or, when no browser document exists, in a plain HTML text box. Before showing the
' form, the caller sets messageType, showTo and showSubject; Shown then loads the template through
' getText and lays out the panels with setPage. The shared attachments list, the uncompiled
' subject in tempSubj and the raw HTML in txtHTML are kept while the user switches between editing
' and a compiled preview built against a generated test entrant. Save writes a UTF-8 text file to
' the competition's Email_Text folder, while Send and Test compile the placeholders against
' currEntrant and pass the result to sendEmail.
Option Compare Text
Imports Microsoft
Imports System.IO
Imports System.Text

Public Class frmEmailEditor
    ''' <summary>
    ''' The browser's MSHTML document, used for design mode and for pasting placeholders; it is
    ''' Nothing when no browser engine is present, and the HTML text box is then the only editor.
    ''' </summary>
    Private htmlDoc As MSHTML.IHTMLDocument2
    ''' <summary>
    ''' Attachment paths loaded from the template, handed to the attachment dialog, written as
    ''' "att:" lines on save and passed to sendEmail.
    ''' </summary>
    Private attachments As New List(Of String)
    ''' <summary>
    ''' Suffix for the chosen language: "", "_fr", "_de" or "_tr". It is passed to getTemplate and
    ''' appended to the saved file name, so "Reminder" in French is saved as Reminder_fr.txt.
    ''' </summary>
    Private languageCode As String = ""
    ''' <summary>
    ''' Set through messageType before the form is shown. It picks the template, the test entrant's
    ''' results and the placeholder groups, and the value "Edit" stops getText from loading a
    ''' template.
    ''' </summary>
    Private _messageType As String = ""
    ''' <summary>
    ''' Loads an empty page and turns on design mode so the page becomes the editing surface. The
    ''' text box is placed exactly over the browser so that showEdit can swap the two by visibility
    ''' alone.
    ''' </summary>
    Private Sub frmEmailEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setToolTips()
        wbHTMLEditor.DocumentText = "<html><body></body></html>"
        ' Without a browser engine (Mono) there is no document: the HTML text box does the editing.
        If wbHTMLEditor.Document IsNot Nothing Then wbHTMLEditor.Document.Encoding = "utf-8"
        htmlDoc = wbHTMLEditor.Document?.DomDocument
        If htmlDoc IsNot Nothing Then htmlDoc.designMode = "On"
        txtHTML.Location = wbHTMLEditor.Location
        txtHTML.Size = wbHTMLEditor.Size
        If htmlDoc Is Nothing Then
            ' The text box takes the browser's place; the browser's commands and preview are off.
            wbHTMLEditor.Visible = False : txtHTML.Visible = True : cmdViewEdit.Visible = False : pnlEditMode.Visible = False
            ' The formatting controls all call Document.ExecCommand, which needs a browser
            ' document, so only the attach button stays enabled.
            For Each ctl As Control In pnlEdit.Controls : ctl.Enabled = ctl Is cmdAttach : Next
        End If
        Dim FontsCollection As New System.Drawing.Text.InstalledFontCollection()
        For Each Font As FontFamily In FontsCollection.Families
            cboFont.Items.Add(Font.Name())
        Next
        ' Sizes 1 to 7 match the HTML font-size scale that the FontSize command accepts.
        For i As Integer = 1 To 7
            cboFontSize.Items.Add(i)
        Next
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex to 0 raises SelectedIndexChanged, which already calls getText, and
    ''' getText then runs again directly. setPage depends on the panel visibility set by showTo and
    ''' showSubject before the form is shown.
    ''' </summary>
    Private Sub frmEmailEditor_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        With cboLanguage.Items
            .Add("English")
            .Add("French")
            .Add("German")
            .Add("Turkish")
        End With
        cboLanguage.SelectedIndex = 0
        lblMessageType.Text = _messageType
        getText()
        setPage()
        ' The handler is attached here and not through Handles, so showEdit runs only for toggles
        ' made after the template is loaded.
        AddHandler btnText.CheckedChanged, AddressOf btnText_CheckedChanged
    End Sub
    ''' <summary>
    ''' tempSubj keeps the subject with its placeholders while the preview shows the compiled
    ''' subject; the Edit branch and Save put it back.
    ''' </summary>
    Private tempFrom As String = ""
    Private tempSubj As String = ""
    ''' <summary>
    ''' Returns to edit mode and reloads the template for the new language, which replaces whatever
    ''' is in the editor. Option Compare Text makes the string cases match without regard to case.
    ''' </summary>
    Private Sub cboLanguage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLanguage.SelectedIndexChanged
        cmdViewEdit.Text = "View"
        pnlEditMode.Visible = htmlDoc IsNot Nothing
        Select Case cboLanguage.SelectedItem
            Case "French"
                languageCode = "_fr"
            Case "German"
                languageCode = "_de"
            Case "Turkish"
                languageCode = "_tr"
            Case Else
                languageCode = ""
        End Select
        getText()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The button reads "View" while the user is editing. Checking btnText first runs showEdit when
    ''' HTML mode was active, which pushes the text box's HTML into the browser before it is read.
    ''' </summary>
    Private Sub cmdViewEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewEdit.Click
        getTestEntrant()
        btnText.Checked = True
        If cmdViewEdit.Text = "View" Then
            cmdViewEdit.Text = "Edit"
            tempSubj = txtSubject.Text
            ' txtHTML keeps the uncompiled HTML while the browser shows the compiled preview; the
            ' Edit branch writes it back.
            txtHTML.Text = wbHTMLEditor.Document.Body.InnerHtml
            ' The subject is compiled with no entrant, and the body is compiled with the test
            ' entrant that getTestEntrant just built.
            txtSubject.Text = emailCompileText(tempSubj, Nothing, False)
            wbHTMLEditor.Document.Body.InnerHtml = emailCompileText(txtHTML.Text, currEntrant, False)
            pnlEditMode.Visible = False
        Else
            cmdViewEdit.Text = "View"
            txtSubject.Text = tempSubj
            showEdit()
            wbHTMLEditor.Document.Body.InnerHtml = txtHTML.Text
            pnlEditMode.Visible = True
        End If
    End Sub
    Private Sub btnText_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        showEdit()
    End Sub
    ''' <summary>
    ''' Text mode copies the text box's HTML into the browser and shows the browser; HTML mode
    ''' copies the browser's body into the text box and shows the text box. Without a browser
    ''' document it does nothing, and the text box stays the editor.
    ''' </summary>
    Private Sub showEdit()
        If wbHTMLEditor.Document Is Nothing Then Exit Sub
        If btnText.Checked Then
            wbHTMLEditor.Document.Body.InnerHtml = txtHTML.Text
            txtHTML.Visible = False
            wbHTMLEditor.Visible = True
        Else
            txtHTML.Text = wbHTMLEditor.Document.Body.InnerHtml
            wbHTMLEditor.Visible = False
            txtHTML.Visible = True
        End If
    End Sub
    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click
        Dim address As String
        ' Forcing text mode flushes HTML-box edits into the browser before bodyHtml reads them.
        btnText.Checked = True
        getTestEntrant()
        address = InputBox("Send the test message to...", appTitle, currComp.QueryEmail)
        ' InputBox returns an empty string when cancelled, so a cancel or a blank address sends
        ' nothing. The test send passes False for log.
        If address.Trim <> "" Then sendMessage(address, False)
    End Sub
    ''' <summary>
    ''' Builds a test entrant whose results suit the message type: "All entrants", "Award winners"
    ''' and any other type get both acceptances and an award, and entrants with no acceptances get
    ''' neither. It then replaces the shared linesList with one italic sample line.
    ''' </summary>
    Private Sub getTestEntrant()
        Select Case _messageType
            Case "All entrants" : makeTestEntrant(True, True)
            Case "Award winners" : makeTestEntrant(True, True)
            Case "Accepted entrants without awards" : makeTestEntrant(True, False)
            Case "Entrants with no acceptances" : makeTestEntrant(False, False)
            Case Else : makeTestEntrant(True, True)
        End Select
        linesList = New List(Of String)
        linesList.Add("<i>file names etc</i>")
    End Sub
    Private Sub cmdSendSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendSave.Click
        Dim folder As DirectoryInfo, textFile As String, tw As TextWriter
        btnText.Checked = True
        ' The button label set by getText decides whether this saves the template or sends the
        ' message.
        If cmdSendSave.Text = "Save" Then
            ' In preview mode the editor holds compiled text, so the raw subject and HTML are
            ' restored before saving.
            If cmdViewEdit.Text <> "View" Then
                txtSubject.Text = tempSubj
                wbHTMLEditor.Document.Body.InnerHtml = txtHTML.Text
            End If
            folder = New DirectoryInfo(Path.Combine(currComp.directory, "Email_Text"))
            If Not folder.Exists Then folder.Create()
            textFile = Path.Combine(folder.FullName, _messageType + languageCode + ".txt")
            ' The old file is removed before the empty check, so saving an empty body leaves no
            ' file for this type and language, which the message treats as using the standard
            ' text.
            If FileIO.FileSystem.FileExists(textFile) Then FileIO.FileSystem.DeleteFile(textFile, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            If bodyHtml() = "" Then
                MsgBox("You have not entered any text - the standard PhotEx message text will be used", vbOKOnly, appTitle)
                Exit Sub
            Else
                ' The file layout is an optional "sub:" line (only when the subject panel is
                ' shown), one "att:" line per attachment, then the body HTML.
                tw = FileIO.FileSystem.OpenTextFileWriter(textFile, False, System.Text.Encoding.UTF8)
                If pnlSubject.Visible Then
                    tw.WriteLine("sub:" & txtSubject.Text)
                End If
                For Each attachment As String In attachments
                    tw.WriteLine("att:" & attachment)
                Next
                tw.WriteLine(bodyHtml())
                tw.Close() : tw.Dispose()
            End If
            Close()
        Else
            sendMessage()
        End If
    End Sub
    ''' <summary>
    ''' Compiles the body for currEntrant and sends only when the result is not empty and hasError
    ''' is not set after both isInvalid checks. The body is wrapped in a minimal HTML document, and
    ''' the subject is compiled for the same entrant at send time.
    ''' </summary>
    Private Sub sendMessage(Optional ByVal toAdd As String = "", Optional ByVal log As Boolean = True)
        Dim txt As String
        Me.Cursor = Cursors.WaitCursor
        txt = emailCompileText(bodyHtml(), currEntrant, False)
        Me.Cursor = Cursors.Default
        If txt <> "" Then
            isInvalid(toAdd, "To address", True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, False, True)
            isInvalid(txtSubject.Text, "Subject", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False)
            If Not hasError Then
                Me.Cursor = Cursors.WaitCursor
                sendEmail(toAdd, "<HTML><HEAD></HEAD><BODY>" & txt & "</BODY></HTML>", emailCompileText(txtSubject.Text, currEntrant, False), attachments, "", True, False, True)
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub
    Private Sub cmdBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBold.Click
        wbHTMLEditor.Document.ExecCommand("Bold", False, Nothing)
    End Sub
    Private Sub cmdItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItalic.Click
        wbHTMLEditor.Document.ExecCommand("Italic", False, Nothing)
    End Sub
    Private Sub cmdUnderscore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnderscore.Click
        wbHTMLEditor.Document.ExecCommand("Underline", False, Nothing)
    End Sub
    ''' <summary>
    ''' Passing True shows the browser's own hyperlink dialog to collect the address.
    ''' </summary>
    Private Sub cmdLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLink.Click
        wbHTMLEditor.Document.ExecCommand("CreateLink", True, Nothing)
    End Sub
    Private Sub cboFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFont.SelectedIndexChanged
        ' The selected installed font name is applied to the current selection.
        wbHTMLEditor.Document.ExecCommand("FontName", False, cboFont.SelectedItem)
    End Sub
    Private Sub cboFontSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFontSize.SelectedIndexChanged
        wbHTMLEditor.Document.ExecCommand("FontSize", False, cboFontSize.SelectedItem)
    End Sub
    Private Sub cmdUList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUList.Click
        wbHTMLEditor.Document.ExecCommand("InsertUnorderedList", False, Nothing)
    End Sub
    Private Sub cmdOList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOList.Click
        wbHTMLEditor.Document.ExecCommand("InsertOrderedList", False, Nothing)
    End Sub
    Private Sub cmdCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCut.Click
        wbHTMLEditor.Document.ExecCommand("Cut", False, Nothing)
    End Sub
    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        wbHTMLEditor.Document.ExecCommand("Copy", False, Nothing)
    End Sub
    Private Sub cmdPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPaste.Click
        wbHTMLEditor.Document.ExecCommand("Paste", False, Nothing)
    End Sub
    Private Sub cmdUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUndo.Click
        wbHTMLEditor.Document.ExecCommand("Undo", False, Nothing)
    End Sub
    Private Sub cmdIndent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIndent.Click
        wbHTMLEditor.Document.ExecCommand("Indent", False, Nothing)
    End Sub
    Private Sub cmdOutdent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutdent.Click
        wbHTMLEditor.Document.ExecCommand("Outdent", False, Nothing)
    End Sub
    Private Sub cmdCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCenter.Click
        wbHTMLEditor.Document.ExecCommand("JustifyCenter", False, Nothing)
    End Sub
    Private Sub cmdPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPicture.Click
        With New OpenFileDialog
            .Title = "Select an image file"
            .Filter = "images|*.jpg;*.jpeg;*.gif;*.png"
            ' Any result other than Cancel inserts the chosen file's local path as the image
            ' source.
            If .ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                insertImage(.FileName)
            End If
        End With
    End Sub
    Private Sub cmdAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAttach.Click
        ' The button stays disabled while the modal attachment dialog is open and is enabled again
        ' once the dialog closes.
        cmdAttach.Enabled = False
        With New frmEmailAttachment
            .attachments = attachments
            .ShowDialog()
        End With
        cmdAttach.Enabled = True
    End Sub
    Private Sub insertImage(ByVal imgSrc As String)
        wbHTMLEditor.Document.ExecCommand("InsertImage", False, imgSrc)
    End Sub
    Private Sub lstPlaceHolders_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPlaceHolders.SelectedIndexChanged
        Dim range As MSHTML.IHTMLTxtRange
        ' Only entries starting with "%" are inserted, so the "-" separator lines do nothing when
        ' clicked. The test trims the item, but the text that is inserted is not trimmed.
        If lstPlaceHolders.SelectedIndex > -1 AndAlso lstPlaceHolders.SelectedItem.trim.startswith("%") Then
            ' Without a browser engine the placeholder goes into the HTML text at the caret.
            If htmlDoc Is Nothing Then txtHTML.SelectedText = lstPlaceHolders.SelectedItem : Exit Sub
            ' Pastes at the current selection, then collapses the range to its end and selects it,
            ' which leaves the caret after the inserted placeholder.
            range = htmlDoc.selection.createRange
            range.pasteHTML(lstPlaceHolders.SelectedItem)
            range.collapse(False)
            range.select()
        End If
    End Sub
    Private Sub getText()
        ' For "Edit" the current content is kept, and only the button label is refreshed.
        If _messageType <> "Edit" Then
            txtHTML.Text = getTemplate(_messageType, languageCode, Nothing)
            ' templateSubject and templateAttachmentList are read right after getTemplate. When
            ' the template has no subject, "%exhibition" is used.
            txtSubject.Text = IIf(templateSubject = "", "%exhibition", templateSubject)
            If wbHTMLEditor.Document IsNot Nothing Then wbHTMLEditor.Document.Body.InnerHtml = txtHTML.Text
            ' The template's attachments are the ones shown, saved and sent.
            attachments.Clear() : attachments.AddRange(templateAttachmentList)
            tempSubj = txtSubject.Text
            ' The text box is reloaded from bodyHtml so that it matches what the editor now holds.
            txtHTML.Text = bodyHtml()
            addElements()
        End If
        cmdSendSave.Text = IIf(pnlTo.Visible, "Send", "Save")
    End Sub
    ''' <summary>The message body: the browser's, or without a browser engine the HTML text box's.</summary>
    Private Function bodyHtml() As String
        Return If(wbHTMLEditor.Document Is Nothing, txtHTML.Text, wbHTMLEditor.Document.Body.InnerHtml)
    End Function
    ''' <summary>
    ''' Rebuilds the placeholder list: common competition fields, entrant fields, groups for some
    ''' message types, and sign-off fields, with "-" lines between groups. It ends with one
    ''' "%if(...)" per condition gathered in op, followed by "%endIf". Because hasEmailSuffix is
    ''' always added, the condition block always appears; "Acknowledgement", for example, ends with
    ''' %if(hasEmailSuffix), %if(hasPrint), %if(hasPDI), %endIf.
    ''' </summary>
    Private Sub addElements()
        lstPlaceHolders.Items.Clear()
        Dim op As New List(Of String)
        With lstPlaceHolders.Items
            .Add("%Organisation")
            .Add(IIf(currComp.IsExhibition, "%Exhibition", "%Competition"))
            .Add("%EntriesOpenDate")
            .Add("%EntriesCloseDate")
            .Add("%TimeZone")
            .Add("%QueryEmail")
            op.Add("hasEmailSuffix")
            .Add("%PrintsAddress")
            .Add("-")
            .Add("%EntrantWithHonours")
            .Add("%Entrant")
            .Add("%Address")
            .Add("%EntrantID")
            .Add("%ClubName")
            ' These = comparisons ignore case under Option Compare Text, but the StartsWith call
            ' below uses .NET's case-sensitive comparison.
            If _messageType = "Invitation" Or _messageType = "Reminder" Then
                .Add("-")
                .Add("%EntryForm")
                .Add("%WebSite")
                .Add("%TimeToGo")
            End If
            If _messageType = "NoPayment" Or _messageType = "UnderPayment" Then
                .Add("-")
                .Add("%Fee")
                .Add("%FeePaid")
                .Add("%PaymentDue")
                .Add("%Refund")
                .Add("%PayPal")
                op.Add("hasPayPal")
            End If
            If _messageType = "Acknowledgement" Then
                .Add("-")
                .Add("%Entries")
                op.Add("hasPrint")
                op.Add("hasPDI")
            End If
            If _messageType = "Missing" Then

            End If
            ' Matches every message type whose name begins with "Results".
            If _messageType.StartsWith("Results") Then
                .Add("-")
                .Add("%Awards")
                .Add("%Acceptances")
                .Add("%Acceptances+FileNames")
                .Add("%Results")
                .Add("%NonAccepted")
                op.Add("hasAnyAward")
                op.Add("hasAward")
                op.Add("hasCommended")
                op.Add("hasAcceptance")
                op.Add("Acceptances=1")
                op.Add("Acceptances>1")
                op.Add("hasPrint")
                op.Add("hasPDI")
                op.Add("hasMissingPrint")
                op.Add("hasMissingPDI")
            End If
            .Add("-")
            .Add("%Signoff")
            .Add("%Signature")
            .Add("%Logo")
            .Add("%Footer")
            If op.Count > 0 Then
                .Add("-")
                For Each itm As String In op
                    .Add("%if(" & itm & ")")
                Next
                .Add("%endIf")
            End If
        End With
    End Sub
    ''' <summary>
    ''' Stacks the visible panels below the message-type panel in the order To, Subject, Edit, and
    ''' gives the editor the remaining height. At a client height of 590 with To hidden, Subject
    ''' sits at 39, Edit at 69, and the editor at 99 with height 590 - 99 - 49 = 442.
    ''' </summary>
    Private Sub setPage()
        Dim h As Integer = pnlMessageType.Top
        If pnlMessageType.Visible Then h += pnlMessageType.Height
        If pnlTo.Visible Then
            pnlTo.Top = h
            h += pnlTo.Height
        End If
        If pnlSubject.Visible Then
            pnlSubject.Top = h
            h += pnlSubject.Height
        End If
        If pnlEdit.Visible Then
            pnlEdit.Top = h
            h += pnlEdit.Height
        End If
        If wbHTMLEditor.Visible Then
            wbHTMLEditor.Top = h
            ' The height left between the stacked panels and the command panel at the bottom goes
            ' to the editor, and the text box is given the same bounds so the two stay
            ' interchangeable.
            wbHTMLEditor.Height = Me.ClientSize.Height - h - pnlCommands.Height
            txtHTML.Location = wbHTMLEditor.Location
            txtHTML.Size = wbHTMLEditor.Size
        End If
    End Sub

    ''' <summary>
    ''' Must be set before the form is shown, because Shown and getText read it.
    ''' </summary>
    Public WriteOnly Property messageType() As String
        Set(ByVal value As String)
            _messageType = value
        End Set
    End Property
    ''' <summary>
    ''' Controls the layout, and through getText the Send or Save label, so it must also be set
    ''' before the form is shown.
    ''' </summary>
    Public WriteOnly Property showTo() As Boolean
        Set(ByVal value As Boolean)
            pnlTo.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' Besides the layout, this decides whether Save writes a "sub:" line.
    ''' </summary>
    Public WriteOnly Property showSubject() As Boolean
        Set(ByVal value As Boolean)
            pnlSubject.Visible = value
        End Set
    End Property
    Private Sub lnkShowAbout_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkShowAbout.LinkClicked
        showAbout("")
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
            .SetToolTip(lstPlaceHolders, "Click on an element to add it to your text." & vbCr & _
                        "The element will be replaced with the corresponding information when the message is sent.")
            .SetToolTip(cmdViewEdit, "Toggles between the editing and viewing the message as it will be sent")
            .SetToolTip(btnText, "Lets you change the text")
            .SetToolTip(btnHTML, "Lets you view and change the underlying HTML")
            .SetToolTip(cmdTest, "Click to create a message you can send to yourself to check that the email is correct.")
        End With
    End Sub
    ''' <summary>
    ''' Replaces the global currEntrant with a generated entrant. Every medium of currComp is
    ''' cloned, and each class is given MaxEntries entries whose scores sit just above or below the
    ''' acceptance threshold, so that previews and test sends have award, acceptance and rejection
    ''' data.
    ''' </summary>
    Private Sub makeTestEntrant(Optional ByVal acc As Boolean = False, Optional ByVal awd As Boolean = False)
        Dim medA As clsMedium, medE As clsMedium
        Dim clsA As clsClass, clsE As clsClass
        Dim AT As Integer
        Dim e As Integer
        Dim ent As clsEntry
        Dim eIdx As Integer = 1
        Dim awL As clsAward
        currEntrant = New clsEntrant(Nothing)
        With currEntrant
            .FirstName = "Test"
            .LastName = "Entrant"
            .Honours = "Hons"
            .Post = "House name|Street name|City|PostCode|Country"
            .Language = "en"
            .Email = currComp.QueryEmail
            ' The entrant's language follows the language combo and defaults to "en".
            Select Case cboLanguage.SelectedItem
                Case "French" : .Language = "fr"
                Case "German" : .Language = "de"
                Case "Italian" : .Language = "it"
                Case "Turkish" : .Language = "tr"
            End Select
            For Each medA In currComp.MediumList
                medE = medA.clone(currEntrant, False)
                currEntrant.MediumList.Add(medE)
                For Each clsA In medA.ClassList
                    clsE = medE.getClass(clsA.Name)
                    ' If the class has no acceptance threshold, MaxScore - 4 is used and is also
                    ' written to the test entrant's class. With MaxScore 20 that gives 16, so
                    ' the entries below get 20 (award), 17 (accepted) or 15.
                    AT = clsA.MaxScore - 4
                    If clsA.AcceptanceThreshold > 0 Then
                        AT = clsA.AcceptanceThreshold
                    Else
                        clsE.AcceptanceThreshold = AT
                    End If
                    For e = 1 To clsA.MaxEntries
                        ent = New clsEntry(Nothing)
                        clsE.EntryList.Add(ent)
                        ent.parent = clsE
                        ent.Round = e
                        ' eIdx numbers entries from 1 across all media and classes, so IDs never
                        ' repeat within the test entrant.
                        ent.ID = eIdx
                        ent.Text = "dummy entry " & CStr(e)
                        ' Image file names are set only for PDI or both-type media.
                        If medA.isPDI Or medA.IsBoth Then
                            ent.ImageFileName = "dummy file " & CStr(e) & ".jpg"
                            ent.ImageHomePath = "dummy filepath " & CStr(e) & ".jpg"
                        End If
                        ' When awd is set, entry 1 takes the class maximum score, is accepted, and
                        ' gets one award named after the class; with circuit options it also gets
                        ' a second-location suffix.
                        If awd And e = 1 Then
                            ' first is award
                            ent(-1) = clsA.MaxScore
                            ent.IsAccepted = True
                            awL = New clsAward(ent)
                            ent.AwardList.Add(awL)
                            awL.Name = clsA.nameLit(False) & IIf(optCircuit AndAlso optCircuitAddLocation, " Second location", "") & " Award"
                        ElseIf acc And e <= clsA.MaxEntries / 2 Then
                            ' first n are accepted
                            ent(-1) = AT + 1
                            ent.IsAccepted = True
                        Else
                            ' rest are unaccepted
                            ent(-1) = AT - 1
                        End If
                        ' For circuits, rounds 1 to 3 get AT + e, AT and AT - e, so with AT 16 and
                        ' e 2 they get 18, 16 and 14.
                        If optCircuit Then
                            ent(1) = AT + e
                            ent(2) = AT
                            ent(3) = AT - e
                        End If
                        eIdx += 1
                    Next
                Next
            Next
        End With
        ' Creates three circuit locations that all point at the current competition file, and each
        ' loads its data.
        If optCircuit Then
            circuitLocations.Clear()
            circuitLocations.Add(New clsCircuitLocation("First location" & vbTab & currComp.CompFilePath))
            circuitLocations.Add(New clsCircuitLocation("Second location" & vbTab & currComp.CompFilePath))
            circuitLocations.Add(New clsCircuitLocation("Third location" & vbTab & currComp.CompFilePath))
            For Each cl As clsCircuitLocation In circuitLocations
                cl.getData()
            Next
        End If
    End Sub
    Private Sub wbHTMLEditor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles wbHTMLEditor.Validating
        ' Refreshes the Send or Save label from pnlTo's visibility whenever the browser validates.
        cmdSendSave.Text = IIf(pnlTo.Visible, "Send", "Save")

    End Sub
End Class

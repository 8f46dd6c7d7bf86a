' Builds an email from text that may hold simple HTML, sends one copy to each stored recipient
' through an SMTP client, and appends one line per outcome to a shared log file. Callers set
' recipients, subject, text, images and attachments through the properties and helpers, then call
' send. For each recipient, send calls makeEmail, which strips the HTML into a plain-text body,
' runs convertImageRefrences to turn local image sources into cid references, and adds those files
' as linked resources of an HTML view. The shared initialise step loads the settings and prepares
' the log that writelogMessage appends to, and the first constructor runs it while mailSenderID is
' still empty. Option Compare Text makes the = and <> string comparisons in this file
' case-insensitive.
Option Compare Text
Imports System.Net.Mail
Imports System.Text.RegularExpressions
Imports System.Threading
Public Class clsEmailMessage
    ''' <summary>
    ''' Holds one embedded image: its source as it appeared in the text, and the content ID that
    ''' replaces that source in the HTML view.
    ''' </summary>
    Class clsMailImage
        Public property path    as string  'file URL or path in the message
        Public ReadOnly property fileName as string
             get
                If _path.startsWith("file") then 
                    Return modCommon.URLDecode(_path.Replace("file:///", ""))
                else 
                   return  _path 
                    
                End If
            End Get

        End Property    
        'Content ID - used to recreate the image inline in the message
        Public property cid as string

        public  sub New()
        End Sub

    End Class
    ''' <summary>
    ''' Addresses to send to; send skips any entry that modCommon.isEmailAddress rejects.
    ''' </summary>
    Private _recipients As New List(Of String)
    ''' <summary>
    ''' Set by send to the address whose copy the SMTP server last accepted; the constructor resets
    ''' it to empty.
    ''' </summary>
    Private _lastRecipient As String = ""
    ''' <summary>
    ''' Replaces every stored recipient with one trimmed address, where AddRecipient appends
    ''' instead.
    ''' </summary>
    Public WriteOnly Property Recipient As String
        Set(value As String)
            _recipients.clear
            _recipients.Add(value.Trim)
        End Set
    End Property
    Public WriteOnly Property AddRecipient As String
        Set(value As String)
            _recipients.add(value.Trim)
        End Set
    End Property

    Private _subject As String = ""
    Public WriteOnly Property subject As String
        Set(value As String)
            _subject = value.Trim
        End Set

    End Property

    ''' <summary>
    ''' File paths attached to every copy. send empties this list after its loop, so a second send
    ''' of the same object carries no attachments.
    ''' </summary>
    Private _attachmentList As New List(of string)
    
    ''' <summary>
    ''' Raw body text. The HTML tags it contains decide in makeEmail whether an HTML view is built.
    ''' </summary>
    Public  property Text as string
        Get
            return  _Text
        end get
        set(value as string)  
            _Text =value
        end set
    end property
    
    ''' <summary>
    ''' Appends with no separator, so callers supply their own spacing.
    ''' </summary>
    Public WriteOnly Property AddText As String
        Set(value As String)
            _Text += value.Trim
        End Set

    End Property  
    ''' <summary>
    ''' Prefixes an HTML line break, and one such call is enough for makeEmail to treat the whole
    ''' body as HTML.
    ''' </summary>
    Public WriteOnly Property AddLine As String
        Set(value As String)
           _Text += "<br />" + value.Trim
        End Set

    End Property    

    ''' <summary>
    ''' Images to embed. AddImage and convertImageRefrences fill this list, and send clears it after
    ''' its loop.
    ''' </summary>
    Private _imageList As New List(of clsMailImage)

    ''' <summary>
    ''' Inserts a CRLF, not an HTML break. When the text is treated as HTML, StripHTML turns this
    ''' CRLF into a space, so it only separates lines in a plain-text body.
    ''' </summary>
    Public WriteOnly Property AddLineAtStart As String
        Set(value As String)
           _Text = value.Trim + vbCrLf + _Text
        End Set
    End Property    
    ''' <summary>
    ''' The assigned value is ignored, so any assignment, such as newline = "", appends one CRLF.
    ''' </summary>
    Public WriteOnly Property newline As String
        Set(value As String)
        _Text += vbCrLf 
        End Set
    End Property    
    ''' <summary>
    ''' Paths are stored unchecked; makeEmail checks each one for being in use when the message is
    ''' built.
    ''' </summary>
    Friend    sub addAttachment(att as string)
        _attachmentList.add(att)
    End sub    
    Friend   sub addAttachments(att as list(of String))
        ' A Nothing list is ignored rather than raising an error.
        If att IsNot Nothing then  _attachmentList.addrange(att)
    end sub
    Private _showSentMessage As Boolean = False
    ''' <summary>
    ''' When True, each success and failure is reported in a message box. The constructor sets it to
    ''' the opposite of silent.
    ''' </summary>
    Public WriteOnly Property showSentMessage As Boolean
        Set(value As Boolean)
            _showSentMessage = value
        End Set
    End Property
    Private _logEntry As Boolean = True
    ''' <summary>
    ''' Parsed with CBool, so "True", "False" or a number are accepted, and any other text raises an
    ''' InvalidCastException.
    ''' </summary>
    Public WriteOnly property logEntry as string 
        Set(value as string)
            _logEntry = CBool(value) 
        End set
    End Property    
    Private _LogEntryText as string =""
    ''' <summary>
    ''' When not empty, this replaces the subject as the Re: text of log entries.
    ''' </summary>
    Public WriteOnly Property logEntryText as string

        Set(value as string)
            _LogEntryText = value
        End Set
    End Property
    ''' <summary>
    ''' Only read in makeEmail, where it is passed to frmCheckAttachment as msgCount.
    ''' </summary>
    Private _messagesInBatch As Integer=0
    ''' <summary> tells log entry how many messages are in a batch
    ''' </summary>
         Public WriteOnly Property messagesInBatch As Integer
        Set(value As Integer)
            _messagesInBatch = value
        End Set
    End Property
    Public ReadOnly Property recipients As Integer
        Get
            Return _recipients.count
        End Get
    End Property

    Public ReadOnly Property lastRecipient As String
        Get
            Return _lastRecipient
        End Get
    End Property

    Public ReadOnly Property attachments As Integer
        Get
            return _attachmentList . Count
        End Get
    End Property
    Public ReadOnly Property attachmentList As List(of string)
        Get
            ' Returns the list itself, not a copy, so a caller's changes alter what makeEmail
            ' attaches.
            return _attachmentList  
        End Get
    End Property
    Private _sent as integer = 0
    ''' <summary>
    ''' Count of copies the server accepted, incremented by MsgSendSuceeded.
    ''' </summary>
    Public ReadOnly Property sent As integer
        Get
            return _sent
        End Get
    End Property
    Private _failed As Integer = 0
    ''' <summary>
    ''' Count of failures, incremented by MsgSendFail. Unlike sent it is writable, and send bases
    ''' its return value on it.
    ''' </summary>
    Public Property failed As integer
        Get
            return _failed
        End Get
        set(ByVal value As Integer)
            _failed=value
        End Set
    End Property
    Friend Shared emailClient As New SmtpClient  'postmark client
    
    ''' <summary>
    ''' Local part of the sender address. The constructor only runs initialise while this is empty,
    ''' so it also marks whether initialisation has happened.
    ''' </summary>
    Friend Shared mailSenderID as String = ""   ' organisation that is sending the emails

    ''' <summary>
    ''' Named system mutex, not owned at creation. writelogMessage waits on it with WaitOne, which
    ''' coordinates with any process that opens the same name. send and checkLog use SyncLock on the
    ''' same object, which is a Monitor lock inside this process only.
    ''' </summary>
    Friend Shared emailLogLock As New Mutex(False, "IXRORIO_EmailLog")
    Friend Shared bypassEmailLog as Boolean = False  'set true to suppress further logging after file access failure
    Friend Shared cantSendMailShown as Boolean = False  'set true once an offline error raised to avoid repeats
    ''' <summary>
    ''' Holds the last composed failure text, in the form "code: message", from MsgSendFail.
    ''' </summary>
    Friend Shared lastEmailError as String = "" 
    
    ''' <summary>
    ''' Only accepts an existing file that modCommon.fileInUse does not report as in use, and shows
    ''' the same "does not exist" box when either check fails. The image gets a fresh cid, and a
    ''' paragraph holding an img tag that points to it is appended: align "center" gives &lt;p
    ''' align=center&gt;&lt;img src='cid:...'&gt;&lt;/p&gt;. Because that tag already uses cid:,
    ''' convertImageRefrences leaves it as it is.
    ''' </summary>
    Friend sub AddImage (  byval value as String, optional ByVal  align as string ="" )
        value=value.trim   
        If FileIO.FileSystem.fileExists(value) andAlso not modCommon.fileInUse(value,True,False) then 
            Dim image As New clsMailImage()
            With image 
                .path = value
                ' A GUID without dashes has 32 hex digits, and Substring(7, 25) keeps the last 25
                ' of them, so each cid is the fixed prefix plus 25 hex digits and differs per
                ' image.
                .cid ="lanmevia." & System.Guid.NewGuid.ToString().Replace("-", "").Substring(7, 25)
                     
            End With   
            _imageList.add(image)
            _Text &= "<p" & Iif(align <> "", " align="& align,"") &  "><img src='cid:" &image.cid & "'></p>"
        else 
           MsgBox("Image file " & value & " does not exist",MsgBoxStyle.OkOnly,appTitle)    
        end if
    End Sub
    
       ''' <summary>
        ''' Convert the image name in the message to a cid for inline embedding 
        ''' MUST be called even if no images so that standard HTML and line breaks are 
        ''' converted to rich text
        ''' </summary>
        ''' <remarks></remarks>
        private  sub convertImageRefrences
              ' Scans _Text for each img tag and rewrites its source in place. recordItem flags a
              ' tag that runs to the end of the text, and that flag stops the whole scan, leaving
              ' any later tags unchanged.
              if _Text <>"" then  'any images stored as file link?
                Dim startat As Integer = 0
                dim tagAttrib as String
                dim tagClosorAt as Integer
                dim recordItem as Boolean 
                While startat > -1
                    recordItem = False                    
                    ' The search begins one character past startat, so after a rewrite it resumes
                    ' beyond the tag just replaced.
                    startat = _Text.IndexOf("<img", startat + 1, StringComparison.OrdinalIgnoreCase)
                    If startat = -1 Then
                        Exit While
                    End If
                  '  find src field
                    tagClosorAt = _Text.IndexOf("src=", startat, StringComparison.OrdinalIgnoreCase)
                    ' Moves past "src=" and remembers an opening quote, if there is one, so the
                    ' value can end at the matching quote.
                    if tagClosorAt >1 then  
                        tagClosorAt = tagClosorAt+4
                        tagAttrib=""
                        if _Text.chars(tagClosorAt)= """" or  _Text.chars(tagClosorAt) = "'" then  tagAttrib = _Text.Chars(tagClosorAt)
                        ' Reaching the last character of the text while skipping quotes and spaces
                        ' ends the scan.
                        while _Text.chars(tagClosorAt) = """" or _Text.chars(tagClosorAt) = "'" or _Text.Chars(tagClosorAt) = " "
                            if _Text.chars(tagClosorAt) = ">" or  tagClosorAt = _Text.length-1 then                      
                                recordItem = True
                                exit while  
                            else 
                                tagClosorAt += 1 
                            end if
                        End While
                        If recordItem  then Exit while
                        '  now find the end of the src ie the closing quote
                        dim srcendpos as Integer = tagClosorAt + 1
                        ' The value runs until the remembered quote or a '>'. For an unquoted src,
                        ' tagAttrib is empty, so only '>' ends it and any spaces become part of
                        ' the value.
                        while not (_Text.Chars(srcendpos) = tagattrib or _Text.Chars(srcendpos) = ">")
                            if srcendpos = _Text.Length-1 then 
                                recordItem = true
                                Exit while 
                            end if
                            srcendpos += 1
                        end while 
                        ' For <img src="C:\pics\a.png" width=10>, tagClosorAt points at C and
                        ' srcendpos at the closing quote, so imagefile is C:\pics\a.png.
                        dim imagefile As string = _Text.Substring(tagClosorAt, srcendpos - tagClosorAt)
                        If recordItem then exit while
                        ' A web image stays a link; the scan goes on to the images after it.
                        If imagefile.toLower.startsWith("http://") orelse imagefile.toLower.startsWith("https://") then
                            startat = srcendpos
                            Continue While
                        End If
              
                        dim image As New clsMailImage()
                        image.path = imagefile

                        Dim imgparams As string = ""
                        ' Steps past the closing quote so that imgparams starts with the
                        ' attributes that follow the source.
                        if _Text.chars(srcendpos)= tagattrib then srcendpos+= 1
                        ' Tags already using cid:, such as those AddImage writes, keep their text
                        ' and are not added to _imageList a second time.
                        If not image.path.StartsWith("cid:",StringComparison.OrdinalIgnoreCase) then 
                            while _Text.chars(srcendpos) <> ">"
                                If srcendpos = _Text.Length-1 Then
                                    recordItem = True
                                    Exit while
                                End If
                                imgparams &= _Text.chars(srcendpos)
                                srcendpos += 1
                            end while
                            If recordItem then exit while
                            image.cid = "lanmevia." & System.Guid.NewGuid.ToString().Replace("-", "").Substring(7, 25)            
                            ' Continuing the example, the tag becomes <img src='cid:X' width=10>:
                            ' imgparams " width=10" is kept, and the text after the old '>' is
                            ' reattached.
                            _Text = _Text.Substring(0, startat) + "<img src='cid:" & image.cid &"'" & imgparams & ">" + _Text.substring(srcendpos + 1 )
                            _imageList.Add(image)
                            ' Moves ten characters into the rebuilt tag, so the next search, which
                            ' starts one character later, cannot match this tag again.
                            srcendpos = startat+10
                        end if  
                        startat = srcendpos   'ensures we continue searching from the end of this image
                    end if   
                End While
    
            End If
        
        end sub

#Region "create and send message"


    ''' <summary>
    ''' Initialisation (loading settings and checking the log) only runs while mailSenderID is
    ''' empty. Once it is set, later fromOrg values are ignored here.
    ''' </summary>
    public  sub New (optional ByVal fromOrg as string="", optional ByVal toAddress as String="",optional ByVal subject as string="", optional ByVal text as String="", _
           optional ByVal silent as Boolean = False, optional ByVal log As Boolean = True, optional ByVal copyMe As Boolean=False )
        If  mailSenderId="" then initialise(fromOrg)
        ' The Recipient setter trims the address, but subject and text are stored here untrimmed,
        ' unlike through the subject and AddText setters.
        Recipient =  toAddress
        If copyMe then 
            ' Adds a second recipient built from mailSenderID and the fixed sender domain.
            AddRecipient = mailSenderID & "@lanvadex.net" 
        end if 
        _subject =subject
             
        _Text = text
        _showSentMessage = not silent
        _logEntry = log
        _lastRecipient = ""
    End Sub
    ''' <summary>
    ''' Initialise email settings and email client. Should be run at start of application use to be sure it has a valid client
    ''' and email log file
    ''' </summary>
    ''' <param name="fromOrg"></param>
    ''' <remarks></remarks>
    Public shared Sub initialise(ByVal fromOrg as string )
        ' Settings are imported before checkLog, which reads EmailLogFile and EmailLogRetireAt.
        importEmailSettings(modCommon.appCommonFolder("EmailSettings.xml"))

        checkLog() 
       
        ' An empty fromOrg keeps the existing mailSenderID.
        if fromOrg <> "" then mailsenderId = fromOrg
    End Sub
    
    private shared sub checkLog
        'clear out old log entries
        If EmailLogFile <> "" andAlso FileIO.FileSystem.FileExists(EmailLogFile) then
            Dim Lines As String()
            SyncLock emailLogLock
                lines = FileIO.FileSystem.readAllText(EmailLogFile).linesToArray(True)
            End SyncLock
            Dim retireentries As Integer = 0
            Try
                For ent As Integer = 0 To Lines.length - 1
                    If Not Lines(ent).StartsWith("Email log") Then
                        Dim p As Integer = Lines(ent).IndexOf(" ")
                        If p > -1 AndAlso Date.Parse(Lines(ent).Substring(0, p)) > Now.AddDays(-EmailLogRetireAt) Then
                            retireentries = ent
                            Exit For
                        End If
                    End If
                Next
            Catch ex As Exception
                ' A leading date that Date.Parse cannot read lands here. Answering Yes empties the
                ' file; No keeps it and retires nothing.
                If MsgBox("Your email log is incorrectly formatted - delete it?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                    writeAllText(EmailLogFile, "", False)
                Else 
                    retireentries = 0 
                end if
            End Try
            If retireentries > 0 Then
                If MsgBox("You have entries in your email log older than " & EmailLogRetireAt & "days - delete them?" & vbLf & "(You can change the time you keep them for in email options)", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                    Dim s As String = ""
                    ' Rewrites the file with only the kept lines, each ended by CRLF.
                    For ent As Integer = retireentries To Lines.length - 1
                        s &= Lines(ent) & vbCrLf
                    Next
                    writeAllText(EmailLogFile, s, False)
                End If

            End If
        Else
            ' With no log file known, the dialog repeats until a file name is chosen, because
            ' cancelling only shows a message. The chosen path is then saved through
            ' exportEmailSettings.
            Dim directoryDialog As New SaveFileDialog
            directoryDialog.Title = "Select a location for the email log"
            directoryDialog.FileName = "IXRORIO_Email_Log.txt"
            directoryDialog.DefaultExt  =".txt"
            Do 
                If directoryDialog .ShowDialog = DialogResult.Cancel Then
                    MsgBox("An email log is required", vbOKOnly, appTitle)

                else 
                     emailLogFile = directoryDialog.FileName
                End If
            Loop until emailLogFile <>""    
            directoryDialog = Nothing
            exportEmailSettings(modCommon.appCommonFolder("EmailSettings.xml"))
        End If
    End sub

    ''' <summary>
    ''' Returns True without sending when waitUntilOnline reports offline, and returns False when
    ''' makeEmail stops at the attachment form. One MailMessage with a single To address is built
    ''' per valid recipient. A failed-recipient error is logged and the loop moves on. Any other
    ''' SmtpException is logged and ends the method with True, unless its message mentions the
    ''' hourly SMTP quota, in which case it is rethrown. After the loop the result is True when any
    ''' failure has been counted on this object.
    ''' </summary>
    Friend Function  send() As Boolean
        If not waitUntilOnline then return true     
        Dim smtp As SmtpClient = modCommon.postMarkClient
        ' The Using block disposes the client from modCommon.postMarkClient when the loop ends.
        Using smtp
            For Each address As String In _recipients
                If modCommon.isEmailAddress(address) Then
                    Dim mail As New MailMessage(mailsenderId & "@lanvadex.net", address)
                    If makeEmail(mail) = False Then Return False

                    ' Sending and the success or failure logging run under this lock, so two sends
                    ' within this process do not interleave.
                    SyncLock emailLogLock
                        Try 
                            smtp.Send(mail)
                            _lastRecipient = address
                            MsgSendSuceeded(address)
                        Catch ex As SmtpFailedRecipientException
                            MsgSendFail(ex.Message, ex.StatusCode, ex.FailedRecipient)
                        Catch ex2 As SmtpException
                            Dim ex2msg As String =""
                            If ex2.innerException IsNot Nothing then ex2msg = vbCr  &ex2.InnerException.Message
                            MsgSendFail(ex2.message & ex2msg, ex2.StatusCode, address)
                            If ex2.Message.Contains("hourly SMTP Quota") Then 
                               throw ex2
                            else   
                               Return True
                            End If 
                         Finally
                            ' The attachments and the message are disposed after each copy,
                            ' releasing the attached files. The next recipient gets a new
                            ' MailMessage built by makeEmail.
                            mail.Attachments.Dispose : mail.Dispose
                        End Try 
                    End SyncLock                    
                End If
            Next
        End Using
        ' Clearing these lists leaves later sends of this object with no attachments and no linked
        ' images.
        _imageList.Clear()
        _attachmentList.Clear()
       
        Return _failed >0
    End Function
    ''' <summary>
    ''' Counts the success, and logs it when either this message or the EmailLogAll setting asks for
    ''' logging.
    ''' </summary>
    Private Sub MsgSendSuceeded(ByVal toAdd As String)
        If _showSentMessage Then MsgBox("Message sent to " & toAdd, MsgBoxStyle.Information, appTitle)
        _sent+=1
        If _logEntry or modEmail_settings.EmailLogAll  Then
            setLogMessage(toAdd, Iif(_LogEntryText ="", _subject, _LogEntryText))
        End If
    End Sub

    ''' <summary>
    ''' Every failure is counted and logged, whatever _logEntry is. Timeout texts get a box pointing
    ''' to the Timeout setting. Other errors show the text with the code prefixed when there is one,
    ''' so a code and a text give "code: text".
    ''' </summary>
    Private Sub MsgSendFail(errMsg As String, Optional ByVal code As String = "", Optional toAdd As String = "")
        _failed +=1 
        Dim errMsg1 As String = IIf(code = "", "", code & ": ") & errMsg
        If _showSentMessage Then
            If errMsg.ToLower.Contains("timeout") or errMsg.ToLower.Contains("timed out")  Then 
                MsgBox ( "There was no reply from the email host and the message was not sent." &vbCr & "Increase the Timeout parameter on the email setup page and try again.",MsgBoxStyle.Exclamation,appTitle)
            Else 
                If toAdd = "" Then
                    MsgBox("Unable to send email" & vbCr & errMsg1,MsgBoxStyle.Exclamation,appTitle)
                Else
                    MsgBox("Mail could not be sent to " & toAdd & vbCr & errMsg1,MsgBoxStyle.Exclamation,AppTitle)
                End If
            End IF
            
        End If
        setLogMessage(toAdd, Iif(_LogEntryText ="", _subject, _LogEntryText),errMsg1)
        lastEmailError = errMsg1
    End Sub

    ''' <summary>
    ''' The entry reads "To:" address " Re:" subject or log text, with " ***Failure*** " and the
    ''' error appended for failures.
    ''' </summary>
    Friend Sub setLogMessage(ByVal toAdd As String, ByVal ref As String, Optional ByVal errorMsg As String = "")
        writelogMessage("To:" & toAdd & " Re:" & ref & IIf(errorMsg <> "", " ***Failure*** " & errorMsg , ""))
    End Sub
    ''' <summary>
    ''' Waits up to one second for the named mutex. On success it appends one line dated
    ''' "dd-MMM-yyyy HH:mm", with CRs removed and LFs turned into spaces so each entry stays on one
    ''' line for checkLog. On timeout, a note goes on the clipboard, the user is told, and
    ''' bypassEmailLog stops all later log writes in this process while sending continues.
    ''' </summary>
    Public Shared Sub writelogMessage(ByVal msg As String)
        If Not bypassEmailLog AndAlso EmailLogFile <> "" Then
            If EmailLogLock.waitOne(1000) then 
                WriteAllText(EmailLogFile, Format(Now, "dd-MMM-yyyy HH:mm") & " " & msg.Replace(vbCr, "" ).Replace(vbLf," " ) & vbCrLf, True)
                EmailLogLock.ReleaseMutex
            Else 
                System.Windows.Forms.Clipboard.Clear
                System.Windows.Forms.Clipboard.SetText("VelraRia - log access blocked")
                MsgBox("VelraRia is unable to write to the log file." & vbCr & "An error report has been placed on the clipboard. Please paste it into an email message and send it to " & vbCr & "support@lanmevia.com" & vbCr & "Emails will continue to be sent but not logged", MsgBoxStyle.OkOnly, appTitle)
                bypassEmailLog = true        
            End If
        End If
    End Sub
    ''' <summary>
    ''' Backing field of Text. convertImageRefrences rewrites it in place, so after a send it holds
    ''' cid references in place of file sources.
    ''' </summary>
    Private _Text as String = ""
    ''' <summary>
    ''' The body is treated as HTML when it contains "&lt;p", "&lt;br" or "/&gt;". The plain body
    ''' comes from StripHTML on the text before conversion. convertImageRefrences must then run
    ''' before the view is built, so the view's cid references match the LinkedResources. Images
    ''' whose file no longer exists are left out, and their cid stays unresolved. For later
    ''' recipients the text already holds cid sources, so no new images are found and those from the
    ''' first pass are linked again.
    ''' </summary>
    Private function makeEmail(ByVal message As MailMessage) As Boolean
        With message
            .Subject = _subject
            .From = New MailAddress(mailsenderId & "@lanvadex.net") 'ensures the reply address is us
            'provides connectivity to images by modifying the HTML so they connect to the sent file 
            If  _Text.toLower.contains("<p") Or _Text.toLower.contains("<br") or  _Text.toLower.contains("/>") Then
                .Body = StripHTML(_Text)
                
                convertImageRefrences
              
                Dim imagelink As AlternateView =
                 AlternateView.CreateAlternateViewFromString(_text, System.Text.Encoding.UTF8, "text/html")
                .AlternateViews.Add(imagelink)
               
                For Each im As clsMailImage In _imageList
                    If FileIO.FileSystem.FileExists(im.fileName) Then
                        Dim imageResource As New LinkedResource(im.fileName)
                        imageResource.ContentId = im.cid
                        imageLink.LinkedResources.add(imageresource)
                    End If
                Next
            Else
                .Body = _Text
                .IsBodyHtml = False
            End If
            ' Each attachment reported in use opens frmCheckAttachment. Abort sets modCommon.abort
            ' and returns False so send stops; Cancel drops this attachment; any other result uses
            ' the path the form returns.
            For Each attachment As String In _attachmentList
                If modCommon.fileInUse(attachment,True,True) Then
                    Dim editAttachmentForm As New frmCheckAttachment()
                    editAttachmentForm.filePath = attachment
                    editAttachmentForm.msgCount = _messagesInBatch
                    editAttachmentForm.ShowDialog()
                    If editAttachmentForm.DialogResult = DialogResult.Abort Then
                        modCommon.abort=true
                        Return False
                    end if
                    If editAttachmentForm.DialogResult = DialogResult.Cancel Then
                        attachment = ""
                    Else
                        attachment = editAttachmentForm.filePath
                    End If
                    editAttachmentForm = Nothing
                End If
                If attachment <> "" Then
                    Dim mailAttachment As New Attachment(attachment)
                    .Attachments.add(mailAttachment)
                end if 
            Next
        End With

        Return True
    End function
    
    ''' <summary>
    ''' strip a simple usage of HTML from a string and convert to plain text
    ''' </summary>
    ''' <param name="source"></param>
    ''' <returns></returns>
    ''' <remarks>Fails with complex HTML (e.g. tables, frames etc. 
    ''' Should Not be used on a source page!</remarks>
    Public Function StripHTML(ByVal source As String) As String
        Try
            ' Line breaks in the source become spaces and runs of spaces collapse to one, so only
            ' tags decide where lines break in the output.
            Dim result As String = source.Replace(vbCr, " ").Replace(vbLf, " ")
            result = result.Replace(vbTab, String.Empty)
            result = Regex.Replace(result, "( )+", " ")

            ' Head, script and style tags are first normalised to a bare form so a third pattern
            ' can remove each block with its contents. Because .* is greedy, everything from the
            ' first opening tag to the last closing tag of that kind goes.
            result = Regex.Replace(result, "<( )*head([^>])*>", "<head>", RegexOptions.IgnoreCase)
            'Remove Everything Between <Head> and </Head>
            result = Regex.Replace(result, "(<( )*(/)( )*head( )*>)", "</head>", RegexOptions.IgnoreCase)
            'Replace Closing Tags of the head section
            result = Regex.Replace(result, "(<head>).*(</head>)", String.Empty, RegexOptions.IgnoreCase)
            'Remove Everthing Between <HEAD> and </head>

            result = Regex.Replace(result, "<( )*script([^>])*>", "<script>", RegexOptions.IgnoreCase)
            'Replace all <Script...> with <script>
            result = Regex.Replace(result, "(<( )*(/)( )*script( )*>)", "</script>", RegexOptions.IgnoreCase)
            'Replace </Script> with </script>
            result = Regex.Replace(result, "(<script>).*(</script>)", String.Empty, RegexOptions.IgnoreCase)
            'Remove Everthing Between <script> and </script>

            result = Regex.Replace(result, "<( )*style([^>])*>", "<style>", RegexOptions.IgnoreCase)
            'Replace all <Style...> with <style> 
            result = Regex.Replace(result, "(<( )*(/)( )*style( )*>)", "</style>", RegexOptions.IgnoreCase)
            'Replace </Style> with </style>
            result = Regex.Replace(result, "(<style>).*(</style>)", String.Empty, RegexOptions.IgnoreCase)
            'Remover Everything Between <style> and </style>

            result = Regex.Replace(result, "<( )*td([^>])*>", vbTab, RegexOptions.IgnoreCase)
            '<td replaced by Tab

            result = Regex.Replace(result, "<( )*th([^>])*>", vbTab, RegexOptions.IgnoreCase)
            '<th replaced by Tab

            result = Regex.Replace(result, "<( )*br( )*>", vbCr, RegexOptions.IgnoreCase)
            'new line

            result = Regex.Replace(result, "<( )*br( )*/>", vbCr, RegexOptions.IgnoreCase)
            'new line

            result = Regex.Replace(result, "<( )*li( )*>", vbCr, RegexOptions.IgnoreCase)
            'Line Breaks
            result = Regex.Replace(result, "</div([^>])*>", "%o", RegexOptions.IgnoreCase)
            'Closing div to new line for outdent
            result = Regex.Replace(result, "<( )*div([^>])*>", "%i", RegexOptions.IgnoreCase)
            'Opening div to tab for indent
            result = Regex.Replace(result, "<( )*tr([^>])*>", vbCr & vbCr, RegexOptions.IgnoreCase)
            'Two new lines for <Tr>

            result = Regex.Replace(result, "<( )*p([^>])*>", vbCr & vbCr, RegexOptions.IgnoreCase)
            'Two new lines for <p>
            result = Regex.Replace(result, "<( )*p([^>])*/>", vbCr & vbCr, RegexOptions.IgnoreCase)
            'Two new lines for self closing <p>

            result = Regex.Replace(result, "<[^>]*>", String.Empty, RegexOptions.IgnoreCase)
            'Remove remaining tags

            result = Regex.Replace(result, ChrW(160), " ", RegexOptions.IgnoreCase)
            result = Regex.Replace(result, "&nbsp;", " ", RegexOptions.IgnoreCase)
            result = Regex.Replace(result, "&bull;", " * ", RegexOptions.IgnoreCase)
            'Replace a set of selected entities
            result = Regex.Replace(result, "&lsaquo;", "<", RegexOptions.IgnoreCase)
            result = Regex.Replace(result, "&rsaquo;", ">", RegexOptions.IgnoreCase)
            result = Regex.Replace(result, "&trade;", "(tm)", RegexOptions.IgnoreCase)
            result = Regex.Replace(result, "&frasl;", "/", RegexOptions.IgnoreCase)
            result = Regex.Replace(result, "&lt;", "<", RegexOptions.IgnoreCase)
            result = Regex.Replace(result, "&gt;", ">", RegexOptions.IgnoreCase)
            result = Regex.Replace(result, "&copy;", "(c)", RegexOptions.IgnoreCase)
            result = Regex.Replace(result, "&reg;", "(r)", RegexOptions.IgnoreCase)
            result = Regex.Replace(result, "&quot;", """", RegexOptions.IgnoreCase)
            ' Any other entity with two to six characters between & and ; is dropped, so the named
            ' replacements must come before this line.
            result = Regex.Replace(result, "&(.{2,6});", String.Empty, RegexOptions.IgnoreCase)
            'all other entities
            result = result.Replace(vbLf, vbCr)
            ' These replacements remove spaces between line breaks and tabs, so lines holding only
            ' whitespace collapse.
            result = Regex.Replace(result, "(" & vbCr & ")( )+(" & vbCr & ")", vbCr & vbCr, RegexOptions.IgnoreCase)
            'some clean upnew lines and spaces
            result = Regex.Replace(result, "(" & vbTab & ")( )+(" & vbTab & ")", vbTab & vbTab, RegexOptions.IgnoreCase)
            result = Regex.Replace(result, "(" & vbTab & ")( )+(" & vbCr & ")", vbTab & vbCr, RegexOptions.IgnoreCase)
            result = Regex.Replace(result, "(" & vbCr & ")( )+(" & vbTab & ")", vbCr & vbTab, RegexOptions.IgnoreCase)
            result = Regex.Replace(result, "(" & vbCr & ")(" & vbTab & ")+(" & vbCr & ")", vbCr & vbCr, RegexOptions.IgnoreCase)
            result = Regex.Replace(result, "(" & vbCr & ")(" & vbTab & ")+", vbCr & vbTab, RegexOptions.IgnoreCase)
            ' Each pass replaces runs matching the current pattern, three CRs or five tabs at
            ' first, with two CRs or four tabs, then lengthens both patterns by one character. The
            ' pass count is fixed from the length before the loop.
            Dim NewLines As String = vbCr & vbCr & vbCr
            Dim NewTabs As String = vbTab & vbTab & vbTab & vbTab & vbTab
            For i As Integer = 0 To result.Length - 1
                result = result.Replace(NewLines, vbCr & vbCr)
                result = result.Replace(NewTabs, vbTab & vbTab & vbTab & vbTab)
                NewLines = NewLines & vbCr
                NewTabs = NewTabs & vbTab
            Next i

            ' Example: "<p>Hi<br />there</p>" reaches this split as CR CR "Hi" CR "there", because
            ' <p> gives two CRs, <br /> gives one and </p> is dropped. The lines are then rejoined
            ' with CRLF.
            Dim lines As String() = result.linesToArray(False)

            result = ""
            Dim indentlevel As Integer = 0

            ' The %i and %o markers stand for div tags. Each %i adds five spaces of indent for
            ' this line and later lines, and each %o removes five, never going below zero.
            For Each nextLine As String In lines
                If indentlevel > 0 Then nextLine = Space(indentlevel) & nextLine
                While nextLine.Contains("%i")
                    indentlevel += 5
                    nextLine = regex.Replace(nextLine, "%i", space(5))
                End While
                While nextLine.Contains("%o")
                    indentlevel -= 5
                    If indentLevel < 0 Then indentlevel = 0
                    nextLine = Regex.Replace(nextLine, "%o", "")
                End While

                result &= nextLine & vbCrLf
            Next
            Return result
        Catch ex As Exception
            ' On any exception the user is told and the untouched source is returned, so the plain
            ' body may then still contain HTML.
            MsgBox("Error converting email HTML to plain text : " & ex.Message, MsgBoxStyle.OkOnly, appTitle)
            Return source
        End Try
    End Function

#End Region
End Class

' Prepares a competition for judging on the web and brings the judged data back. The module also
' holds a class that writes reports either into Word or into plain text. upload saves the
' competition and sends its specification. After the user confirms, it puts the entrants file on
' the server, asks the web service to reload it, and sends any local images that the Images folder
' listing lacks. Download rebuilds EntrantList from the service's XML and keeps a copy in
' webEntrantList, which getwebClassEntries later filters to the current class. Shared state runs
' through svcEntrant (set by getSvcRef), uploadError (the last failure text), abort (checked
' during the image loop) and NetCredentials (set by hasWebImages). Option Compare Text makes every
' =, <> and Like on strings in the file case-insensitive.
Option Compare Text

Imports System.Net

Module modReviewSupport

    ''' <summary>
    ''' Assigned only by getSvcRef; Download calls getSvcRef first, but deleteReviewImages uses this
    ''' field directly, so getSvcRef must already have succeeded.
    ''' </summary>
    Friend svcEntrant As WSEntrant.WSEntrant

    ''' <summary>
    ''' Replaced after a successful Download with a new list holding the same entrant objects, so a
    ''' later EntrantList.Clear leaves it intact.
    ''' </summary>
    Friend webEntrantList As New List(Of clsEntrant)
    Friend webClassEntries As New List(Of clsEntry)
    ''' <summary>
    ''' Holds the message of the last image failure; nothing in this module clears it.
    ''' </summary>
    Friend uploadError As String = ""

    ''' <summary>Upload the review data to the web</summary>
    Friend Function upload(lblStatus As Label, pgrBar As ProgressBar) As Boolean

        Dim currCompetition = currComp
        currCompetition.save()

        setStatus(lblStatus, setCompOrEx("Uploading the competition specification"), Nothing)
        uploadPCSStoWeb(currComp, True)

        ' A re-upload overwrites whatever the judges changed on the web, and an upload before
        ' entries close drops web entries not yet downloaded, so either case asks first. The close
        ' check compares only the date part (midnight) with Now, so on the closing day itself no
        ' warning is shown.
        Dim doUpload As Boolean = True
        If currComp.ReviewUploaded Then
            doUpload = MsgBox("The entrant data has already been uploaded." & vbCr &
                         "If you upload again, any changes made by the judges since your last ""Apply review"" will be lost." & vbCr &
                         "Upload?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes
        Else
            If currCompetition.EntriesClose.Date > Now Then
                doUpload = MsgBox("The " & setCompOrEx("competition") & " is still open for entries." & vbCr &
                              "If you upload now, any entries made since your last download will be lost." & vbCr &
                              "Upload?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes
            End If
        End If

        If doUpload Then

            setStatus(lblStatus, "Uploading the entrant data", Nothing)
            ' Only an entrants failure makes upload return False; the image step's result is not
            ' checked.
            If Not reUploadEntrants(currCompetition.entrantsFilePath) Then Return False
            uploadMissingImages(lblStatus, pgrBar)
        End If
        Return True
    End Function

    Friend Function uploadMissingImages(lblStatus As Label, pgrBar As ProgressBar) As Boolean
        ' Reset so that a cancel from an earlier run does not stop this one; the loop below reads
        ' it after each DoEvents.
        abort = False
        Dim currCompetition = currComp
        setStatus(lblStatus, "Obtaining a list of images on the web", Nothing)
        Dim content As String = getFTPsiteContent(IO.Path.Combine(currCompetition.webCompetitionFolder, "Images"))

        Dim localImageFiles As List(Of String) = getEntrantImageFiles()
        ' Nothing means the user cancelled a missing-file prompt; an empty list means no entry has
        ' an image. Both stop here with False.
        If localImageFiles Is Nothing OrElse localImageFiles.Count = 0 Then Return False

        Dim imageList As New List(Of String)
        ' An empty listing is treated as an empty folder, so every local image is queued.
        If content = "" Then
            imageList.AddRange(localImageFiles)
        Else
            setStatus(lblStatus, "Checking for missing image files", Nothing)
            ' The listing is read as file names separated by '/'. Example: local a.jpg and B.JPG
            ' against a listing "a.jpg/b.jpg" queue nothing, because the match ignores case.
            Dim webImages() As String = content.Split("/"c)
            Dim webImageList As New List(Of String)
            If webImages Is Nothing Then Return False
            For i = 0 To webImages.Length - 1
                webImageList.Add(webImages(i))
            Next
            For Each fp In localImageFiles
                If Not webImageList.Contains(fp, StringComparer.OrdinalIgnoreCase) Then imageList.Add(fp)
            Next
        End If
        If imageList.Count > 0 Then
            ' A single missing file is only announced; with two or more, Cancel stops before
            ' anything is sent.
            If imageList.Count = 1 Then
                MsgBox("There is 1 image file missing on the web" & vbCr &
                       "This will now be uploaded")
            Else
                Dim yesNo As MsgBoxResult = MsgBox("There are " & CStr(imageList.Count) & " image files missing on the web" & vbCr &
                                                   "These will now be uploaded", MsgBoxStyle.OkCancel)
                If yesNo = MsgBoxResult.Cancel Then Return False
            End If

            setStatus(lblStatus, "", Nothing)
            Using wc = New WebClient
                wc.Credentials = NetCredentials
                makeFTPFolder(currComp.webCompetitionFolder & "/Images")
                setProgress(pgrBar, imageList.Count)
                For Each imFile As String In imageList
                    Application.DoEvents()
                    If abort Then Return False
                    ' Used only to name the file in error messages; the actual transfer goes to
                    ' the Images folder.
                    Dim remPath As String = currCompetition.webCompetitionFolder & "/" & "Images" & "/" & imFile
                    Dim locPath As String = IO.Path.Combine(currCompetition.ImageFolder, imFile)
                    Try
                        ' Sent by FTP to the web server, as the competition files are: remPath names
                        ' no server.
                        uploadFile(locPath, currCompetition.webCompetitionFolder & "/Images")
                    Catch ex As Exception
                        uploadError = ex.Message & " for " & remPath
                        reportWebException(ex.Message, remPath, True)
                        ' The first failed file ends the run; files already sent stay on the
                        ' server.
                        Return False
                    End Try
                    progress(pgrBar)
                Next
            End Using
            setProgress(pgrBar, 0)
        End If

        setStatus(lblStatus, "", Nothing)
        currCompetition = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Collects bare image file names, not paths, from every entry of every entrant, because the
    ''' web listing is compared by name and the upload rebuilds the path from ImageFolder. For a
    ''' missing file, OK skips it and Cancel returns Nothing.
    ''' </summary>
    Private Function getEntrantImageFiles() As List(Of String)
        Dim fileList As New List(Of String)
        For Each entrant In currEntrantList
            For Each entry In entrant.entries
                If entry.ImageFileName <> "" Then
                    If FileIO.FileSystem.FileExists(entry.imageFilePath) Then
                        fileList.Add(entry.ImageFileName)
                    Else
                        uploadError = "File " & entry.ImageFileName & " in " & entry.compClass.className & " ID=" & CStr(entry.ID) & " not found"
                        If MsgBox("File " & entry.ImageFileName & " in " & entry.compClass.className & " ID=" & CStr(entry.ID) & " not found",
                                  MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then Return Nothing
                    End If
                End If
            Next
        Next

        Return fileList
    End Function
    ''' <summary>
    ''' Puts fPath on the server as Entrants.xml in the competition folder, then asks the web
    ''' service to reload entrants with the entry FTP user, directory and password. A failure at
    ''' either step shows a message and returns False.
    ''' </summary>
    Friend Function reUploadEntrants(fPath As String) As Boolean

        Dim currCompetition = currComp
        ' The entrants file must be on the server, as Entrants.xml, before the service is asked to
        ' reload it (the callers that apply a review pass a temporary file).
        If Not uploadFile(fPath, currComp.webCompetitionFolder, "Entrants.xml") Then
            MsgBox("Error uploading entrants.xml", , appTitle)
            Return False
        End If

        Dim errMess As String = ""
        ' This local variable hides the module's svcEntrant, so the shared reference is left as it
        ' was.
        Dim svcEntrant = getWSEntrantReference(errMess)
        ' Both calls report failure as a non-empty message, so an empty errMess after this line
        ' means the reload succeeded.
        If errMess = "" Then errMess = svcEntrant.reloadEntrants(currCompetition.PCSEntryFTPUserID, currCompetition.PCSEntryDirectory, currCompetition.PCSEntryFTPPassword)
        If errMess <> "" Then
            MsgBox(errMess, , appTitle)
            Return False
        End If
        currCompetition = Nothing
        Return True

    End Function

    ''' <summary>
    ''' Numbers the current class's entries round by round. All round-1 entries come first in
    ''' EntrantList order, then round 2, up to MaxEntries. Example: entrant A has rounds 1 and 2,
    ''' and B has round 1 only. The result is A1=1, B1=2, A2=3. Find takes the first entry for a
    ''' round, so a second entry with the same round keeps its old SeqNo.
    ''' </summary>
    Friend Sub setRoundSeq()

        Dim seq As Integer = 1
        For r = 1 To currClass.MaxEntries
            For Each entrant In EntrantList
                Dim thisMedium As clsMedium = entrant.findMedium(currClass.medium.Name)
                If thisMedium IsNot Nothing Then
                    Dim thisClass As clsClass = thisMedium.findClass(currClass.Name)
                    If thisClass IsNot Nothing Then
                        Dim thisEntry As clsEntry = thisClass.EntryList.Find(Function(t) t.Round = r)
                        If thisEntry IsNot Nothing Then
                            thisEntry.SeqNo = seq
                            seq += 1
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    Friend Function Download() As Boolean

        Dim currCompetition = currComp
        Dim res As String = ""
        Try
            ' Any exception from reaching the service is reported as a connection failure; a
            ' non-XML reply is shown by getSvcResult and comes back as "".
            If getSvcRef() Then res = getSvcResult(svcEntrant.getEntrants(currCompetition.PCSEntryFTPUserID,
                                        currCompetition.PCSEntryDirectory, currCompetition.PCSEntryFTPPassword))
        Catch ex As Exception
            MsgBox("Cannot connect to server", MsgBoxStyle.Exclamation, appTitle)
            Return False
        End Try
        If res <> "" Then
            ' Cleared before the import, so a failed import leaves EntrantList emptied or partly
            ' filled, and webEntrantList unchanged.
            EntrantList.Clear()
            If importFromXMLstring(res, False) Then
                webEntrantList = New List(Of clsEntrant)(EntrantList)
                Return True
            End If
        End If
        currCompetition = Nothing
        Return False

    End Function
    ''' <summary>
    ''' Declared without a return type, so it returns an Object holding the Boolean. Callers use it
    ''' directly in If.
    ''' </summary>
    Friend Function getSvcRef()
        Dim errMess As String = ""
        svcEntrant = getWSEntrantReference(errMess)
        If errMess = "" Then
            Return True
        Else
            MsgBox(errMess, , appTitle)
            Return False
        End If
    End Function
    Friend Function getSvcResult(res As String) As String
        ' A reply counts as data when it is empty or starts with "<". Anything else is an error
        ' message: for example, a 500-character reply shows its first 300 characters and yields
        ' "".
        If res = "" OrElse res.StartsWith("<") Then Return res
        MsgBox(res.Substring(0, Math.Min(res.Length, 300)), MsgBoxStyle.Exclamation, appTitle)
        Return ""
    End Function

    Friend Function deleteReviewImages() As Boolean

        If MsgBox("About to delete the image files from the web", MsgBoxStyle.OkCancel, appTitle) <> MsgBoxResult.Ok Then
            Return False
        End If

        Dim currCompetition = currComp
        Dim rawRes As String = svcEntrant.removeImageFiles(currCompetition.PCSEntryFTPUserID, currCompetition.PCSEntryDirectory, currCompetition.PCSEntryFTPPassword)
        getSvcResult(rawRes)
        ' Success means the service returned exactly nothing; an XML reply passes getSvcResult
        ' silently but still gives False.
        Return rawRes = ""
    End Function

    ''' <summary>
    ''' Portfolio media cannot be reviewed, and a review needs at least one non-portfolio medium
    ''' with images. With both kinds, the user may go on; with portfolio only, two messages appear
    ''' and the result is False. A portfolio medium never counts toward hasImagesMed, even if it has
    ''' images.
    ''' </summary>
    Friend Function checkValid() As Boolean

        Dim hasPortfolioMed As Boolean = False
        Dim hasImagesMed As Boolean = False
        For Each thisMedium In currComp.MediumList
            If thisMedium.IsPortfolio Then
                hasPortfolioMed = True
            Else
                If thisMedium.hasImages Then hasImagesMed = True
            End If
        Next
        If hasPortfolioMed Then
            If hasImagesMed Then
                If MsgBox("You can't review the portfolio medium on the web - continue?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then Return False
            Else
                MsgBox("You can't review the portfolio medium on the web", MsgBoxStyle.OkOnly, appTitle)
            End If
        End If
        If Not hasImagesMed Then
            MsgBox("You can't review print-only classes on the web", MsgBoxStyle.OkOnly, appTitle)
            Return False
        End If
        Return True

    End Function

    Friend Sub getwebClassEntries()

        ' Cleared first so repeated calls do not duplicate entries.
        webClassEntries.Clear()

        For Each entrant In webEntrantList
            ' Matches by medium name and class name rather than by object, because webEntrantList
            ' holds objects built from the downloaded XML.
            Dim thisMed As clsMedium = entrant.findMedium(currClass.medium.Name)
            If thisMed IsNot Nothing Then
                Dim thisClass As clsClass = thisMed.findClass(currClass.Name)
                If thisClass IsNot Nothing Then
                    webClassEntries.AddRange(thisClass.EntryList)
                End If
            End If
        Next

    End Sub

    Friend Function findCompEntry(revEntry As clsEntry) As clsEntry
        ' Pairs a downloaded entry with the local one by ID; returns Nothing when no local entry
        ' has that ID.
        Return currClass.compEntries.Find(Function(e) e.ID = revEntry.ID)
    End Function

    Friend Function hasWebImages() As Boolean
        Dim currCompetition = currComp
        ' Replaces the shared NetCredentials with the competition's entry FTP login; the folder
        ' listing on the next line and later image uploads use them.
        NetCredentials = New NetworkCredential(currCompetition.PCSEntryFTPUserID, Decrypt(currCompetition.PCSEntryFTPPassword, currCompetition.PCSEntryFTPUserID))
        Dim content As String = getFTPsiteContent(IO.Path.Combine(currCompetition.webCompetitionFolder, "Images"))
        Return content <> ""
    End Function

End Module

''' <summary>
''' Builds a report either in a Word document through NetOffice or, when Word is absent, switched
''' off by optUseOffice, or fails to start, in a StringWriter saved as text. Exactly one of wordApp
''' and currString is in use. Usage is: construct, call write, writeLine and newPage, then call
''' close once, which saves the output and quits Word.
''' </summary>
Public Class clsWordExport

    Private wordCheckDone As Boolean = False

    Private wordApp As NetOffice.WordApi.Application = Nothing
    Private currString As IO.StringWriter = Nothing
    Private currDoc As NetOffice.WordApi.Document = Nothing
    Private normalStyle As Object = Nothing
    ''' <summary>
    ''' Word's proofing settings as found at start; the constructor turns them off and close puts
    ''' them back.
    ''' </summary>
    Private wrdCheckGrammarAsYouType As Boolean
    Private wrdCheckGrammarWithSpelling As Boolean
    Private wrdContextualSpeller As Boolean
    Private wrdCheckSpellingAsYouType As Boolean

    ''' <summary>
    ''' Format values passed to SaveAs and ExportAsFixedFormat in close.
    ''' </summary>
    Private Const WdSaveFormatwdFormatDocument97 As Integer = 0
    Private Const WdSaveFormatwdFormatDocumentDefault As Integer = 16
    Private Const WdExportFormatwdExportFormatPDF As Integer = 17

    ''' <summary>
    ''' Called from close to tell the shell that associations changed, so a file saved to a desktop
    ''' path shows up.
    ''' </summary>
    <Runtime.InteropServices.DllImport("Shell32.dll", EntryPoint:="SHChangeNotify")>
    Private Shared Function SHChangeNotify(eventId As Integer, flags As Integer, item1 As IntPtr, item2 As IntPtr) As Integer
    End Function

    Public Shared ReadOnly Property hasWord As Boolean
        Get
            ' True when the Word.Application ProgID is registered under HKEY_CLASSES_ROOT.
            Return Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("word.application") IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property savePath As String
        Get
            Return _savePath
        End Get
    End Property
    Public WriteOnly Property fileName As String
        Set(value As String)
            _FileName = value
        End Set
    End Property

    Private _savePath As String = ""
    Private _FileName As String = ""
    Sub New(Optional templatePath As String = "", Optional fileName As String = "", Optional visible As Boolean = False)
        _FileName = fileName

        ' Errors from starting Word are swallowed, so any failure falls back to text output.
        Try
            If hasWord AndAlso optUseOffice Then
                wordApp = New NetOffice.WordApi.Application
                If visible Then wordApp.Visible = True
            End If
        Catch ex As Exception

        End Try
        If wordApp Is Nothing Then
            currString = New IO.StringWriter
        Else
            If templatePath = "" Then
                currDoc = wordApp.Documents.Add()
            Else
                ' With Word already started, a missing template makes it quit before throwing, so
                ' no Word process is left running; callers must catch FileNotFoundException.
                If Not FileIO.FileSystem.FileExists(templatePath) Then
                    wordApp.Quit()
                    wordApp.Dispose()
                    wordApp = Nothing
                    Throw New IO.FileNotFoundException(templatePath & " does not exist")
                End If
                currDoc = wordApp.Documents.Add(templatePath)
                ' Clears the template's text but keeps its styles, so writeDoc can apply them.
                currDoc.Range.Text = ""
            End If

            normalStyle = currDoc.Styles("Normal")

            ' These options apply to the whole Word application, which is why close restores them
            ' before quitting.
            With wordApp.Options
                wrdCheckGrammarAsYouType = .CheckGrammarAsYouType
                wrdCheckGrammarWithSpelling = .CheckGrammarWithSpelling
                wrdContextualSpeller = .ContextualSpeller
                wrdCheckSpellingAsYouType = .CheckSpellingAsYouType

                .CheckGrammarAsYouType = False
                .CheckGrammarWithSpelling = False
                .ContextualSpeller = False
                .CheckSpellingAsYouType = False
            End With
        End If
    End Sub
    Sub close(Optional pSavePath As String = "", Optional isDoc As Boolean = False, Optional abort As Boolean = False)

        _savePath = pSavePath
        If currDoc Is Nothing Then
            ' In text mode an abort writes nothing, and there is no Word to clean up.
            If abort Then Return
            ' Adds .txt only when there is no extension, e.g. "report" becomes "report.txt".
            If _savePath <> "" AndAlso IO.Path.GetExtension(_savePath) = "" Then _savePath &= ".txt"
            Dim op As New outputWriter("", ".txt", "", _savePath, False, "", False)
            op.write(currString.ToString)
            op.close()
        Else
            If abort Then
                ' Not abort is False here, so the document closes without saving.
                If wordApp IsNot Nothing Then currDoc.Close(Not abort)
            Else
                If _savePath = "" Then
                    Dim sfd As New SaveFileDialog
                    ' Word versions before 12 offer .doc only; isDoc forces .doc on later ones.
                    If wordApp.Version < 12 Or isDoc Then
                        sfd.Filter = "*.doc|*.doc"
                        sfd.DefaultExt = ".doc"
                    Else
                        sfd.Filter = "*.doc;*.docx|*.doc;*.docx"
                        sfd.DefaultExt = ".docx"
                    End If

                    sfd.AddExtension = True
                    sfd.FileName = _FileName
                    ' Cancelling leaves _savePath empty, so nothing is saved and the document is
                    ' still closed below.
                    If sfd.ShowDialog = DialogResult.OK Then
                        _savePath = sfd.FileName
                    End If
                    sfd = Nothing
                End If
                If _savePath <> "" Then
                    ' Because of Option Compare Text, ".PDF" also matches and the file is exported
                    ' instead of saved.
                    If IO.Path.GetExtension(_savePath) = ".pdf" Then
                        currDoc.ExportAsFixedFormat(savePath, WdExportFormatwdExportFormatPDF)
                    Else
                        ' Only a .doc extension selects the older format; any other extension is
                        ' saved in Word's default format.
                        Dim strFmt As Integer = IIf(IO.Path.GetExtension(_savePath) = ".doc", WdSaveFormatwdFormatDocument97, WdSaveFormatwdFormatDocumentDefault)

                        ' Saves only when fileInUse reports the target free. An existing file is
                        ' deleted first so SaveAs writes a fresh one.
                        If Not fileInUse(New IO.FileInfo(_savePath), True, False) Then
                            If FileIO.FileSystem.FileExists(_savePath) Then FileIO.FileSystem.DeleteFile(_savePath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                            currDoc.SaveAs(_savePath, strFmt, Nothing, Nothing, True)
                        End If
                    End If
                End If
                currDoc.Close(False)
            End If
        End If

        ' Lowercased first, so "Desktop" in any case triggers the refresh.
        If _savePath.ToLower.Contains("desktop") Then
            Const SHCNE_ASSOCCHANGED As Integer = &H8000000
            Const SHCNF_FLUSH = &H1000
            SHChangeNotify(SHCNE_ASSOCCHANGED, SHCNF_FLUSH, IntPtr.Zero, IntPtr.Zero)
        End If

        ' Restores the user's proofing settings and quits Word, even when it was made visible.
        If wordApp IsNot Nothing Then
            With wordApp.Options
                .CheckGrammarAsYouType = wrdCheckGrammarAsYouType
                .CheckGrammarWithSpelling = wrdCheckGrammarWithSpelling
                .ContextualSpeller = wrdContextualSpeller
                .CheckSpellingAsYouType = wrdCheckSpellingAsYouType
            End With

            wordApp.Quit()
            wordApp.Dispose()
            wordApp = Nothing
        End If
    End Sub

    Sub write(s As String, Optional style As String = "")
        writeDoc(s, style, False)
    End Sub
    Sub writeLine(Optional s As String = "", Optional style As String = "")
        writeDoc(s, style, True)
    End Sub

    Sub newPage()
        If wordApp IsNot Nothing Then
            ' Character 12 (form feed) typed into Word makes a page break; text output uses three
            ' blank lines instead.
            wordApp.Selection.TypeText(Chr(12))
        Else
            For i = 1 To 3
                currString.WriteLine("")
            Next
        End If

    End Sub

    ''' <summary>
    ''' Text mode ignores style. In Word mode the named style is applied to the selection before
    ''' typing; an unknown style name raises an error. That error is shown with the text, and the
    ''' rest of this call is skipped.
    ''' </summary>
    Private Sub writeDoc(s As String, style As String, lineBreak As Boolean)
        If style = "" Then style = "Normal"
        If wordApp Is Nothing Then
            If lineBreak Then
                currString.WriteLine(s)
            Else
                currString.Write(s)
            End If
        Else
            With wordApp.Selection
                Try
                    .Style = currDoc.Styles(style)
                    .TypeText(s)
                    If lineBreak Then .TypeParagraph()
                Catch ex As Exception
                    MsgBox("Word Error " & ex.Message & ": " & s, , appTitle)
                End Try
            End With
        End If

    End Sub

End Class

' Builds HTML e-mail bodies for competition entrants from text templates. getTemplate finds and
' reads a template file for a language, putting its Sub: and Att: lines into templateSubject and
' templateAttachmentList. emailCompileText then resolves the %if(...)%else...%endif blocks through
' compileIf and the nested clsIfElem class, and after that replaces %tags with competition and
' entrant data. Many tags are given as tagData delegates, which run only when the tag appears. The
' module fields thisEntrant, language, hasScores, _isLetter, selType, linesList and
' circuitLocations carry state between these calls, so the entrant and language must be set before
' conditions and tags are evaluated.
Option Compare Text
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports EvteTo.modPCS_Common

Module modCompileEmail
    ''' <summary>
    ''' Read by the isLetter condition; emailCompileText also sets it from its own isLetter argument
    ''' on every call.
    ''' </summary>
    Private _isLetter As Boolean = False
    ''' <summary>
    ''' Set by getTemplate and read by getTimeToGo, getAwards, getFooter and getSignOff; EN means no
    ''' file-name suffix.
    ''' </summary>
    Dim language As String = "EN" ' default language
    ''' <summary>
    ''' Recomputed by each emailCompileText call: True when any class of the current competition has
    ''' MaxScore above zero. The compHasScores condition tests it.
    ''' </summary>
    Dim hasScores As Boolean = False
    ''' <summary>
    ''' Circuit locations are labelled by their index into this string, so location 0 is A and
    ''' location 2 is C, both in the column headers and in the footer legend.
    ''' </summary>
    Private Const alphabet As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
    ''' <summary>
    ''' The list order sets the result-grid columns, and getEntryLine reads the mark for location i
    ''' at entry index i + 1.
    ''' </summary>
    Friend circuitLocations As New List(Of clsCircuitLocation)
    ''' <summary>
    ''' Lines printed by the %List tag and counted by listCount conditions; when it is Nothing,
    ''' %List expands to an empty string.
    ''' </summary>
    Friend linesList As List(Of String)
    ''' <summary>
    ''' Entrant read by conditions and entrant tags; set by getTemplate, which falls back to
    ''' currEntrant, and by emailCompileText when an entrant is passed.
    ''' </summary>
    Private thisEntrant As clsEntrant
    ''' <summary>
    ''' Current result filter, set by setResults and read by textForEntry and getEntryLine to decide
    ''' whether acceptance marks are added.
    ''' </summary>
    Private selType As sel
    ''' <summary>
    ''' This and the attachment list are reset on every getTemplate call and refilled from its Sub:
    ''' and Att: lines, so a later getTemplate call replaces them, including the nested calls made
    ''' for %Footer and %SignOff.
    ''' </summary>
    Friend templateSubject As String = ""
    Friend templateAttachmentList As New List(Of String)
    Friend Const htmlHeader As String = "<HTML><HEAD></HEAD><BODY>"
    Friend Const htmlFooter As String = "</BODY></HTML>"


    Friend Const Tab5 As String = "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;"
    Friend Const Tab10 As String = Tab5 & Tab5

    ''' <summary>
    ''' Width in pixels used for thumbnails, patronage badges and the image column of result tables.
    ''' </summary>
    Friend Const badgeWidth As Integer = 100

    Private Enum sel
        accepted
        notAccepted
        all
    End Enum

    Public WriteOnly Property isLetter As Boolean
        Set(value As Boolean)
            _isLetter = value
        End Set
    End Property


    ''' <summary>
    ''' Finds a template file and returns its body with line breaks removed. It looks first in the
    ''' competition's Email_Text folder with the language suffix, then there without it, then in
    ''' appFamilyFolder with and without the suffix. An empty string means no file was found; for
    ''' example msgType "ack" with language "fr" tries ack_fr.txt before ack.txt.
    ''' </summary>
    Friend Function getTemplate(msgType As String, Optional lang As String = "", Optional entrant As clsEntrant = Nothing) As String
        ' set global appFamilt for access to basic resources
        appFamily = IIf(currComp.IsExhibition, "PhotEx", "PhotoComp")

        ' thisEntrant is module-wide, so this choice also decides which entrant later conditions
        ' and tags read.
        thisEntrant = entrant
        If thisEntrant Is Nothing Then thisEntrant = currEntrant
        templateAttachmentList.Clear()
        templateSubject = ""

        ' Get template
        If lang = "" Then
            ' An explicit lang wins; otherwise optEmailUseEnglish or a missing entrant forces
            ' English.
            If optEmailUseEnglish Or thisEntrant Is Nothing Then
                language = "EN"
            Else
                language = thisEntrant.Language
            End If
        Else
            ' A leading underscore is dropped, so "_fr" and "fr" give the same file suffix.
            language = IIf(lang.StartsWith("_"), lang.Substring(1), lang)
        End If
        ' Option Compare Text makes this test ignore case, so "en" also maps to the unsuffixed
        ' file.
        Dim suffix As String = IIf(language = "EN", "", "_" & language)
        Dim tmpPath As String = IO.Path.Combine(currComp.directory, "Email_Text\" & msgType & suffix & ".txt")
        If Not FileExists(tmpPath) Then
            tmpPath = IO.Path.Combine(currComp.directory, "Email_Text\" & msgType & ".txt")
            If Not FileExists(tmpPath) Then
                tmpPath = appFamilyFolder("Email_Text\" & msgType & suffix & ".txt")
                If Not FileExists(tmpPath) Then
                    tmpPath = appFamilyFolder("Email_Text\" & msgType & ".txt")
                    If Not FileExists(tmpPath) Then
                        Return ""
                    End If
                End If
            End If
        End If

        Dim txtStream As IO.StreamReader = OpenTextFileReader(tmpPath, System.Text.Encoding.UTF8)
        Dim template As String = ""
        Do While Not txtStream.EndOfStream
            Dim tmpStr As String = txtStream.ReadLine
            ' A Sub: line sets the subject, and a later one replaces an earlier one. Each Att:
            ' line adds one attachment entry. Neither kind of line goes into the body.
            If tmpStr.StartsWith("Sub:", StringComparison.OrdinalIgnoreCase) Then
                templateSubject = tmpStr.Substring(4)
            ElseIf tmpStr.StartsWith("Att:", StringComparison.OrdinalIgnoreCase) Then
                templateAttachmentList.Add(tmpStr.Substring(4))
            Else
                ' Lines are joined with nothing between them, so a word split across two lines of
                ' the file runs together, and any layout must come from markup or tags in the
                ' text.
                template &= tmpStr 'end of line removed
            End If
        Loop
        txtStream.Close()
        txtStream.Dispose()
        Return template
    End Function

    ''' <summary>
    ''' Literal text between conditional blocks; compileIf reads its txt property unchanged.
    ''' </summary>
    Private Class clsIfText
        Private _txt As String
        Property txt As String
            Get
                Return _txt
            End Get
            Set(ByVal value As String)
                _txt = value
            End Set
        End Property

        Public Sub New(str As String)
            txt = str
        End Sub
    End Class

    ''' <summary>
    ''' One %if(cond)...%endif block: cond is the text inside the parentheses, and innerText is the
    ''' body up to the matching %endif, which may hold %else and nested blocks.
    ''' </summary>
    Private Class clsIfElem
        Private _innerText As String = ""
        Private _cond As String
        Private negate As Boolean = False

        Property innerText As String
            Get
                Return _innerText
            End Get
            Set(ByVal value As String)
                _innerText = value
            End Set
        End Property
        Property cond As String
            Get
                Return _cond
            End Get
            Set(ByVal value As String)
                _cond = value
            End Set
        End Property

        ''' <summary>
        ''' The branches split at the first %else outside nested blocks, and the + 5 skips "%else". Only
        ''' the chosen branch is compiled again, so its nested blocks resolve and the other branch's
        ''' conditions are never evaluated.
        ''' </summary>
        Function txt() As String
            Dim elseN As Integer = topLevelElse(innerText)
            If ifConditionTrue(cond) Then ' the condiional statement is true
                If elseN = -1 Then
                    Return compileIf(innerText)
                Else
                    Return compileIf(innerText.Substring(0, elseN))
                End If
            Else ' the conditional statement is false
                If elseN = -1 Then
                    Return ""
                Else
                    Return compileIf(innerText.Substring(elseN + 5))
                End If
            End If
        End Function

        ''' <summary>
        ''' Scans left to right, counting %if( and %endif, so that an %else inside a nested block is
        ''' skipped. For "A%if(x)B%else C%endif%else D" the depth is 1 at the first %else and 0 at
        ''' the second, whose index is returned; -1 means no top-level %else.
        ''' </summary>
        Private Function topLevelElse(text As String) As Integer
            Dim depth As Integer = 0
            Dim i As Integer = 0
            Do While i < text.Length
                If String.Compare(text, i, "%if(", 0, 4, StringComparison.OrdinalIgnoreCase) = 0 Then
                    depth += 1
                    i += 4
                ElseIf String.Compare(text, i, "%endif", 0, 6, StringComparison.OrdinalIgnoreCase) = 0 Then
                    depth -= 1
                    i += 6
                ElseIf depth = 0 AndAlso String.Compare(text, i, "%else", 0, 5, StringComparison.OrdinalIgnoreCase) = 0 Then
                    Return i
                Else
                    i += 1
                End If
            Loop
            Return -1
        End Function

        ''' <summary>
        ''' Splits at whichever of " and " or " or " comes first; the left part is tested alone and
        ''' the rest as one element. For "hasPrint or hasPDI" the " or " is at index 8, so
        ''' "hasPrint" is tested first. A True result returns at once, and otherwise Substring(12)
        ''' leaves "hasPDI".
        ''' </summary>
        Private Function ifConditionTrue(cond As String) As Boolean
            Dim andN As Integer = cond.IndexOf(" and ", StringComparison.OrdinalIgnoreCase)
            If andN = -1 Then andN = Integer.MaxValue
            Dim orN As Integer = cond.IndexOf(" or ", StringComparison.OrdinalIgnoreCase)
            If orN = -1 Then orN = Integer.MaxValue

            ' The two indexes are equal only when neither word is present, since both are then
            ' Integer.MaxValue.
            If andN = orN Then ' only one element is tested
                Return ifElemTrue(cond.Trim)
            Else
                ' There are multi elements in condition being tested
                Dim firstElemTrue As Boolean = ifConditionTrue(cond.Substring(0, Math.Min(orN, andN)))

                ' A true left side settles an or, and a false left side settles an and, so the
                ' right side is never tested in those cases.
                If firstElemTrue And orN < Integer.MaxValue Then Return True
                If Not firstElemTrue And andN < Integer.MaxValue Then Return False
                cond = cond.Substring(Math.Min(orN, andN) + IIf(orN < Integer.MaxValue, 4, 5))
                Return ifElemTrue(cond.Trim)
            End If
        End Function

        ''' <summary>
        ''' Returns returnValue when the named test holds and its opposite otherwise, so a leading
        ''' "not " flips the result: "not hasPrint" gives False for an entrant with prints and True
        ''' for one without.
        ''' </summary>
        Private Function ifElemTrue(cond As String) As Boolean
            Dim returnValue As Boolean = True
            If cond.Trim.StartsWith("not ", StringComparison.OrdinalIgnoreCase) Then
                returnValue = False
                cond = cond.Trim.Substring(4).Trim
            End If

            Dim entrant As clsEntrant = thisEntrant
            ' Acceptances are counted afresh on every call, across all media, classes and entries
            ' of the entrant. A missing entrant leaves the count at zero.
            Dim nAcceptances As Integer = 0
            If entrant IsNot Nothing Then
                For Each med As clsMedium In entrant.MediumList
                    For Each compClass As clsClass In med.ClassList
                        For Each entry As clsEntry In compClass.EntryList
                            If entry.IsAccepted Then nAcceptances += 1
                        Next
                    Next
                Next
            End If

            ' Option Compare Text makes these names case-insensitive. The &gt; forms match
            ' conditions written inside HTML-escaped templates.
            Select Case cond
                Case "isLetter"
                    If _isLetter Then Return returnValue
                Case "hasEmailSuffix"
                    If entrant.Suffix <> "" Then Return returnValue
                Case "compHasScores"
                    If hasScores Then Return returnValue
                Case "hasSuffix"
                    If entrant.Suffix <> "" Then Return returnValue
                Case "hasPayPal"
                    If currComp.PayByPayPal Then Return returnValue
                Case "hasPrint"
                    If entrant.hasPrints Then Return returnValue
                Case "hasPDI"
                    If entrant.hasPDIs Then Return returnValue
                Case "hasClub"
                    If entrant.ClubName <> "None" Then Return returnValue
                Case "hasAnyAward"
                    If entrant.hasAward(False, "All") Then Return returnValue
                Case "hasMissingPrint"
                    If entrant.hasMissingPrint Then Return returnValue
                ' Both spellings are accepted as the same test.
                Case "hasMissingPDI", "hasMisisngPDI"
                    If entrant.hasMissingPDI Then Return returnValue
                Case "hasAward"
                    If entrant.hasAward(True, "All") Then Return returnValue
                Case "hasCommended"
                    If entrant.hasAward(False, "All") And Not entrant.hasAward(True, "All") Then Return returnValue
                Case "hasAcceptance"
                    If nAcceptances > 0 Then Return returnValue
                Case "Acceptances=1"
                    If nAcceptances = 1 Then Return returnValue
                Case "Acceptances&gt;1"
                    If nAcceptances > 1 Then Return returnValue
                Case "attached=1"
                    If entrant.emailAttachmentCount = 1 Then Return returnValue
                Case "attached&gt;1"
                    If entrant.emailAttachmentCount > 1 Then Return returnValue
                Case Else
                    ' For example, "listCount&gt;2" becomes "listCount>2", leaving ">2", so this
                    ' tests linesList.Count > 2. Only =, > and < are handled. When linesList is
                    ' Nothing, the condition is treated as unrecognised.
                    If cond.StartsWith("listCount", StringComparison.OrdinalIgnoreCase) AndAlso linesList IsNot Nothing Then
                        cond = cond.Replace("&gt;", ">").Replace("&lt;", "<")
                        ' Substring(9) drops "listCount"; the first remaining character is the
                        ' operator and the rest is the number.
                        Dim tmp As String = cond.Substring(9).Trim
                        Dim cnt As Integer = parseInt(tmp.Substring(1).Trim)
                        Select Case tmp.Substring(0, 1)
                            Case "="
                                Return linesList.Count = cnt
                            Case ">"
                                Return linesList.Count > cnt
                            Case "<"
                                Return linesList.Count < cnt
                        End Select
                    End If
                    ' An unrecognised name shows this message and then reaches the final return,
                    ' giving False, or True when negated.
                    MsgBox("The condition %if(" & cond & ") is not recognised", , appTitle)
            End Select
            entrant = Nothing
            Return Not returnValue
        End Function
    End Class

    Private Function makeLink(uri As String, text As String)
        If Not uri.ToLower.StartsWith("http:") AndAlso Not uri.ToLower.StartsWith("https:") Then uri = "http://" & uri
        Return "<a href='" & uri & "'>" & text & "</a>"
    End Function

    ''' <summary>
    ''' Turns template text into the final HTML body. Conditionals are resolved first, so tags
    ''' inside a branch that is not taken are gone before their delegates could run. Tags are then
    ''' replaced in a fixed order. The last three are expanded after the plain-text line-break
    ''' conversion, so their markup does not affect that test.
    ''' </summary>
    Friend Function emailCompileText(rawText As String, Optional entrant As clsEntrant = Nothing, Optional isLetter As Boolean = False) As String
        ' This line and the hasScores loop below reset module state that the %if conditions read.
        _isLetter = isLetter
        ' An empty input returns at once and leaves thisEntrant as it was.
        If rawText = "" Then Return ""
        If entrant IsNot Nothing Then thisEntrant = entrant

        Dim cComp As clsCompetition = currComp

        hasScores = False
        For Each med As clsMedium In cComp.MediumList
            For Each compClass As clsClass In med.ClassList
                If compClass.MaxScore > 0 Then
                    hasScores = True
                End If
            Next
        Next

        ' Conditions see thisEntrant, _isLetter, hasScores and linesList as they stand at this
        ' point.
        Dim compText As String = compileIf(rawText)

        ' The close date is shown as day-month-year, with " at H:mm" added unless the time is
        ' exactly midnight; a close at 17:30 adds " at 17:30".
        Dim dateString As String = Format(cComp.EntriesClose, "d-MMM-yyyy")
        If Format(cComp.EntriesClose, "H:mm") <> "0:00" Then dateString &= " at " & Format(cComp.EntriesClose, "H:mm")
        ' Longer tags are replaced before shorter tags that are their prefixes, for example
        ' %EntriesOpenDate and %EntriesCloseDate before %Entries, %FeePaid before %Fee and
        ' %ClubName before %Club. Reversing such a pair would leave the tail of the longer tag in
        ' the text.
        replaceTag(compText, "%Organisation", cComp.Organiser)
        replaceTag(compText, "%Exhibition", cComp.DisplayName)
        replaceTag(compText, "%Competition", cComp.DisplayName)
        replaceTag(compText, "%QueryEmail", "<a href='mailto:" & cComp.QueryEmail & "'>" & cComp.QueryEmail & "</a>")
        replaceTag(compText, "%EntriesOpenDate", Format(cComp.EntriesOpen, "d-MMM-yyyy"))
        replaceTag(compText, "%EntriesCloseDate", dateString)
        replaceTag(compText, "%TimeToGo", AddressOf getTimeToGo)
        replaceTag(compText, "%EntryForm", makeLink(cComp.orgID & "@" & optPCSServer, "here"))
        replaceTag(compText, "%WebSite", makeLink(optClubWebSite, optClubWebSite))
        replaceTag(compText, "%TimeZone", cComp.TimeZone)
        ' Address parts are separated by |, and each part becomes a new line indented by five
        ' spaces.
        replaceTag(compText, "%PrintsAddress", Tab5 & cComp.Address.Replace("|", "<br />" & Tab5))
        replaceTag(compText, "%Logo", getLogo())
        replaceTag(compText, "%Signature", AddressOf getSignature)

        replaceTag(compText, "%Year", Format(cComp.EntriesClose, "yyyy"))

        ' Entrant tags stay in the text when no entrant is known.
        If thisEntrant IsNot Nothing Then
            With thisEntrant
                ' The %ID value is the entrant's e-mail, followed by | and the suffix when there
                ' is one.
                replaceTag(compText, "%Unsubscribe", getEmailText("Unsubscribe",
                                                                    "%orgID", optOrgID,
                                                                    "%org", currComp.Organiser,
                                                                    "%comp", currComp.Name,
                                                                    "%ID", .Email & IIf(.Suffix <> "", "|" & .Suffix, "")))
                ' Entrant-supplied text goes through htmlText, so characters such as < and & show
                ' literally instead of being read as markup.
                replaceTag(compText, "%EntrantWithHonours", htmlText(.FullName))
                replaceTag(compText, "%EntrantID", .ID)
                replaceTag(compText, "%EntrantEmail", htmlText(.Email))
                replaceTag(compText, "%Entrant", htmlText(.ShortName))
                replaceTag(compText, "%FirstName", htmlText(.FirstName))
                replaceTag(compText, "%Address", htmlText(.fullAddress(6, vbLf, True)).Replace(vbLf, "<br />"))
                replaceTag(compText, "%Entries", AddressOf getAckText)
                replaceTag(compText, "%PrintEntries", AddressOf getPrintCount)
                replaceTag(compText, "%PDIEntries", AddressOf getPDICount)
                replaceTag(compText, "%FeePaid", .FeeCcy & Format(thisEntrant.FeePaid, "0.00"))
                replaceTag(compText, "%Fee", .FeeCcy & Format(thisEntrant.Fee, "0.00"))
                ' PaymentDue is Fee minus FeePaid and Refund is the reverse; with Fee 30 and
                ' FeePaid 20 they show 10.00 and -10.00 after the currency.
                replaceTag(compText, "%PaymentDue", .FeeCcy & Format(.Fee - .FeePaid, "0.00"))
                replaceTag(compText, "%Refund", .FeeCcy & Format(.FeePaid - .Fee, "0.00"))
                replaceTag(compText, "%PayPalAccount", currComp.PPAccount)
                replaceTag(compText, "%Awards", AddressOf getAwards)
                replaceTag(compText, "%ClubName", IIf(.ClubName = "None", "", htmlText(.ClubName)))
                replaceTag(compText, "%Club", IIf(.ClubName = "None", "", htmlText(.ClubName)))
                replaceTag(compText, "%NonAccepted", Function() getNonAccepted())
                ' %Acceptances+FileNames must be replaced before %Acceptances, which is its
                ' prefix.
                replaceTag(compText, "%Acceptances+FileNames", AddressOf getAcceptedWithFileNames)
                replaceTag(compText, "%Acceptances", Function() getAccepted())
                replaceTag(compText, "%Results", Function() getAllResults())
                replaceTag(compText, "%List", AddressOf getLinesList)
                ' The integer count converts to text for the String overload.
                replaceTag(compText, "%AttCount", .emailAttachmentCount)
            End With
        End If

        ' Don't add <br /> if there are already html codes
        If Not (compText.Contains("<") And compText.Contains(">")) Then compText = compText.Replace(vbCrLf, "<br>")

        ' %SignOff and %Footer compile their own templates through nested getTemplate and
        ' emailCompileText calls. These reset templateSubject, templateAttachmentList and
        ' _isLetter, and point thisEntrant at currEntrant.
        replaceTag(compText, "%SignOff", AddressOf getSignOff)
        replaceTag(compText, "%Patronage", AddressOf getPatronage)
        replaceTag(compText, "%Footer", AddressOf getFooter)
        ' This collapses a doubled article left when a name starting with "The" follows "the" in
        ' the template. The match ignores case and takes whole words only.
        Return System.Text.RegularExpressions.Regex.Replace(compText, "\bthe the\b", "The", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
    End Function

    ''' <summary>
    ''' HTML-encodes entrant and entry text before it is placed in markup.
    ''' </summary>
    Private Function htmlText(value As String) As String
        Return System.Net.WebUtility.HtmlEncode(value)
    End Function

    ''' <summary>
    ''' Builds the %Entries acknowledgement: a heading and one table for each class with entries,
    ''' and one row for each entry. If any class has no compClass, the whole result is an empty
    ''' string, including classes already added.
    ''' </summary>
    Private Function getAckText() As String
        Dim returnVal As String = ""
        For Each med As clsMedium In thisEntrant.MediumList
            For Each cls As clsClass In med.ClassList
                If cls.compClass Is Nothing Then Return ""
                If cls.hasEntry Then
                    returnVal &= "<p /><div style='margin-left:20px;'>" & cls.className(True) & "</div>"
                    returnVal &= "<div style='margin-left:20px;'><table width='580 px' border='0' cellspacing='2' cellpadding='2'>"
                    For Each ent As clsEntry In cls.EntryList
                        returnVal &= "<tr valign='middle'>"
                        ' With image acknowledgements on and an image medium, a thumbnail is made
                        ' on first use and linked by file path. A missing image file leaves an
                        ' empty cell of the same width.
                        If optEmailAckImages AndAlso med.hasImages Then
                            If FileExists(ent.imageFilePath) Then
                                If Not FileExists(pathToThumbnail(ent)) Then makeThumbnail(ent.imageFilePath, getThumbPath("", ""), badgeWidth)
                                returnVal &= "<td> " & htmlText(ent.Text) & " (" & htmlText(ent.ImageHomePath) & ")</td><td width='" & badgeWidth & "' align='center'><img src='file:///" & pathToThumbnail(ent) & "'/></td>"
                            ElseIf med.hasImages Then
                                returnVal &= "<td>" & htmlText(ent.Text) & " (" & htmlText(ent.ImageHomePath) & ")</td><td width='" & badgeWidth & "'>&nbsp;</td>"
                            End If
                        Else
                            returnVal &= "<td>" & htmlText(ent.Text) & "</td>"
                        End If
                        returnVal &= "</tr>"
                    Next
                    returnVal &= "</table></div>"
                End If
            Next
        Next
        Return returnVal
    End Function

    Private Function getPrintCount() As String
        Return getEntryCount("Print")
    End Function

    Private Function getPDICount() As String
        Return getEntryCount("PDI")
    End Function

    ''' <summary>
    ''' Counts every entry, accepted or not; "PDI" counts PDI-only media, and any other value counts
    ''' the remaining media.
    ''' </summary>
    Private Function getEntryCount(typ As String) As String
        Dim count As Integer = 0
        For Each med As clsMedium In thisEntrant.MediumList
            If (typ = "PDI" AndAlso med.isPDIOnly) Or (typ <> "PDI" AndAlso Not med.isPDIOnly) Then
                For Each cls As clsClass In med.ClassList
                    count += cls.EntryList.Count
                Next
            End If
        Next
        Return CStr(count)
    End Function

    ''' <summary>
    ''' Looks for a Patronage folder in the competition folder, then in its parent, and shows each
    ''' image file found there as a badge.
    ''' </summary>
    Private Function getPatronage() As String
        Dim returnVal As String = ""
        Dim totalWidth As Integer = 0
        Dim compDir As New IO.DirectoryInfo(currComp.directory)
        If Not IO.Directory.Exists(IO.Path.Combine(compDir.FullName, "Patronage")) Then
            compDir = IO.Directory.GetParent(currComp.directory)
        End If
        If Not IO.Directory.Exists(IO.Path.Combine(compDir.FullName, "Patronage")) Then Return ""

        Dim patronageDir As New IO.DirectoryInfo(IO.Path.Combine(compDir.FullName, "Patronage"))
        For Each fi As IO.FileInfo In patronageDir.GetFiles
            ' The commas around both the list and the extension make only whole extensions match,
            ' so a partial extension such as .ti does not match.
            If ",.jpg,.jpeg,.png,.gif,.tif,.tiff,".Contains("," & fi.Extension.ToLower & ",") Then
                Dim imgPath As String = fi.FullName
                Dim imgSize As Size = Nothing
                ' Using releases the file before convertImageFile reads it.
                Using bmp As New Bitmap(fi.FullName)
                    imgSize = bmp.Size
                End Using
                ' Wider images are scaled to badgeWidth with the aspect ratio kept, so 400 by 300
                ' becomes 100 by 75.
                If imgSize.Width > badgeWidth Then
                    ' The resized copy is a PNG with the same base name in the temporary folder, and
                    ' the e-mail links to that copy.
                    Dim newName As String = IO.Path.GetFileNameWithoutExtension(fi.Name) & ".png"
                    imgPath = IO.Path.Combine(IO.Path.GetTempPath(), newName)
                    Dim newSize As New SizeF(badgeWidth, imgSize.Height * badgeWidth / imgSize.Width)
                    convertImageFile(fi.FullName, imgPath, newSize, badgeWidth)
                End If
                returnVal &= "&nbsp;&nbsp<img src='" & imgPath & "' alt='Patronage badge' />&nbsp;&nbsp;"
                ' Each badge adds 240 pixels to the centred container, so three badges give a
                ' 720-pixel div. When no file matches, an empty string is returned.
                totalWidth += 240
            End If
        Next
        If totalWidth = 0 Then Return ""
        Return "<p><div style='width : " & totalWidth & "px; margin: auto;'>" & returnVal & "</div></p>"
    End Function

    ''' <summary>
    ''' Splits str into literal runs and conditional blocks, then joins each part's txt; for a
    ''' block, txt recursively compiles only the chosen branch. For "A%if(isLetter)B%else C%endif D"
    ''' the parts are "A", a block with cond isLetter and body "B%else C", and " D". The result is
    ''' "AB D" for a letter and "A C D" otherwise.
    ''' </summary>
    Private Function compileIf(str As String) As String

        'divide the str into a list of clsIfText() which are the false and unresolved parts 
        'and clsIfElem() which are resolved if statements
        Dim ifList As New List(Of Object)
        Dim newIdx As Integer = 0
        Dim oldIdx As Integer = 0

        Do While newIdx < str.Length
            oldIdx = str.IndexOf("%if(", newIdx, StringComparison.OrdinalIgnoreCase)
            If oldIdx = -1 Then
                ifList.Add(New clsIfText(str.Substring(newIdx)))
                Exit Do
            End If
            If oldIdx - newIdx > 0 Then
                ifList.Add(New clsIfText(str.Substring(newIdx, oldIdx - newIdx)))
            End If
            ' The condition ends at the first ) after %if(, so a condition cannot itself contain a
            ' parenthesis.
            newIdx = str.IndexOf(")", oldIdx)
            If newIdx = -1 Then
                ' A malformed template gives an empty result rather than partial text.
                MsgBox("The email text is missing a ) for " & str.Substring(oldIdx, Math.Min(10, str.Length - oldIdx)) & "...", , appTitle)
                Return ""
            End If

            Dim ifElem As New clsIfElem
            ifList.Add(ifElem)
            ifElem.cond = str.Substring(oldIdx + 4, newIdx - oldIdx - 4).Trim

            ' Nesting is counted from 1. Each %if( found before the next %endif goes one level
            ' deeper, and each %endif goes one level out, until the %endif that closes this block
            ' is reached.
            Dim nIfs As Integer = 1
            Dim insideIdx As Integer = newIdx + 1
            Dim searchIndex As Integer = newIdx

            Do
                Dim ifIndex As Integer = str.IndexOf("%if(", searchIndex, StringComparison.OrdinalIgnoreCase)
                If ifIndex = -1 Then ifIndex = Integer.MaxValue
                Dim endifIndex As Integer = str.IndexOf("%endif", searchIndex, StringComparison.OrdinalIgnoreCase)
                If endifIndex = -1 Then
                    MsgBox("The email text is missing a %endif for %if(" & ifElem.cond & ")", , appTitle)
                    Return ""
                End If
                If ifIndex < endifIndex Then
                    nIfs += 1
                    searchIndex = ifIndex + 4
                Else
                    nIfs -= 1
                    If nIfs = 0 Then
                        newIdx = endifIndex
                        Exit Do
                    End If
                    searchIndex = endifIndex + 6
                End If
            Loop
            ' The body runs from just after the ) up to the matching %endif, which it does not
            ' include.
            ifElem.innerText = str.Substring(insideIdx, newIdx - insideIdx)

            ' Skips the six characters of %endif; if that ends the text, the loop stops without
            ' adding a trailing literal.
            newIdx += 6
        Loop

        Dim returnText As String = ""
        For Each elem As Object In ifList
            ' Late-bound call: clsIfText exposes txt as a property and clsIfElem as a function,
            ' and both return text.
            returnText &= elem.txt
        Next
        Return returnText
    End Function

    ''' <summary>
    ''' The tagData overload invokes its delegate only when the tag occurs, so lists, thumbnails and
    ''' nested templates are built only for templates that use them. The presence test ignores case.
    ''' </summary>
    Public Sub replaceTag(ByRef txt As String, tag As String, proc As tagData)
        If txt.IndexOf(tag, StringComparison.OrdinalIgnoreCase) > -1 Then txt = Replace(txt, tag, proc.Invoke)
    End Sub
    Public Sub replaceTag(ByRef txt As String, tag As String, value As String)
        If txt.IndexOf(tag, StringComparison.OrdinalIgnoreCase) > -1 Then txt = Replace(txt, tag, value)
    End Sub
    ''' <summary>
    ''' Signature for tag values computed on demand.
    ''' </summary>
    Delegate Function tagData() As String

    ''' <summary>
    ''' Counts calendar days to the close date, plus one while the current time is not yet past the
    ''' closing time. With closing at 17:00 two days ahead, 10:00 today gives 3 and 18:00 gives 2.
    ''' </summary>
    Private Function getTimeToGo() As String
        Dim days As Integer = (currComp.EntriesClose.Date - Now.Date).Days + IIf(Now.TimeOfDay > currComp.EntriesClose.TimeOfDay, 0, 1)
        Dim returnValue As String = setPlural(days, "day", "", True, False)

        ' Only these languages have a fixed word; any other language keeps the English text from
        ' setPlural. Option Compare Text makes the match ignore case.
        Select Case language
            Case "de"
                returnValue = days & " Tage"
            Case "es"
                returnValue = days & " días"
            Case "fr"
                returnValue = days & " jours"
            Case "tr"
                returnValue = days & " gün"
            Case "id"
                returnValue = days & " hari"
        End Select
        Return returnValue
    End Function

    ''' <summary>
    ''' Lists entrant awards and entry awards together, sorted by the award sequence key set just
    ''' before Sort.
    ''' </summary>
    Private Function getAwards() As String
        Dim returnVal As String = "<div style=""margin-left: 40px;"">"
        Dim awdList As New List(Of clsAward)
        For Each awd As clsAward In thisEntrant.AwardList
            awdList.Add(awd)
        Next
        For Each ent As clsEntry In thisEntrant.entries
            For Each awd As clsAward In ent.awards
                awdList.Add(awd)
            Next
        Next
        clsAward.setSortKey(cskAwardSeq)
        awdList.Sort()
        For Each awd As clsAward In awdList
            ' In English, commended awards are worded inline. Other entrant awards use the
            ' EntrantAward text and other entry awards use the WasAwarded text, both from
            ' getEmailText.
            If (language = "EN" Or optEmailUseEnglish) And awd.Name.Contains("Commended") Then
                returnVal &= "<br />&quot;" & htmlText(awd.parent.Text) & "&nbsp;&quot;was&nbsp;" & awd.Name
            ElseIf TypeOf awd.parent Is clsEntrant Then
                returnVal &= "<br />" & getEmailText("EntrantAward", "%awd", awd.Name) & "<br />"
            Else
                currClass = CType(awd.parent, clsEntry).compClass
                returnVal &= "<br />&quot;" & htmlText(awd.parent.Text) & "&nbsp;&quot;" & getEmailText("WasAwarded", "%awd", awd.Name)
            End If
        Next
        Return returnVal & "</div><p />"
    End Function

    Private Function getAccepted(Optional fName As Boolean = False) As String
        Return setResults(sel.accepted)
    End Function
    Private Function getAcceptedWithFileNames() As String
        Return setResults(sel.accepted, True)
    End Function

    Private Function getNonAccepted(Optional fName As Boolean = False) As String
        Return setResults(sel.notAccepted)
    End Function
    Private Function getAllResults(Optional fName As Boolean = False) As String
        Return setResults(sel.all)
    End Function

    ''' <summary>
    ''' Writes the chosen entries class by class, either as plain tables or as circuit grids
    ''' followed by one legend. selType is stored module-wide so that textForEntry and getEntryLine
    ''' can see which filter is active.
    ''' </summary>
    Private Function setResults(pSelType As sel, Optional fname As Boolean = False) As String
        selType = pSelType
        Dim returnVal As String = ""
        If Not optCircuit Then
            returnVal = "<p /><div style='margin-left: 40px;'>"
        End If
        For Each med As clsMedium In thisEntrant.MediumList
            If med.hasEntry Then
                For Each compClass As clsClass In med.ClassList
                    Dim entryList As New List(Of clsEntry)
                    For Each ent As clsEntry In compClass.EntryList
                        ' AndAlso binds tighter than Or, so this reads as: all, or (accepted
                        ' filter and entry accepted), or (not-accepted filter and entry not
                        ' accepted).
                        If selType = sel.all Or selType = sel.accepted AndAlso ent.IsAccepted Or selType = sel.notAccepted AndAlso Not ent.IsAccepted Then
                            entryList.Add(ent)
                        End If
                    Next
                    ' Classes with no selected entries get no heading.
                    If entryList.Count > 0 Then
                        If optCircuit Then
                            returnVal &= setCircuitResults(compClass, entryList)
                        Else
                            returnVal &= setSingleResults(compClass, entryList, fname)
                        End If
                    End If
                Next
                returnVal &= "<p />"
            End If
        Next
        If optCircuit Then
            returnVal &= circuitFooter()
        Else
            returnVal &= "</div><p />"
        End If
        Return returnVal
    End Function

    Private Function getLogo() As String
        If FileExists(optEmailLogo) Then
            Return "<img src='" & optEmailLogo & "'>"
        Else
            Return ""
        End If
    End Function

    Private Function getSignature() As String
        If FileExists(optEmailSignature) Then
            Return "<img src='" & optEmailSignature & "'>"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Each line of linesList starts a new line indented by ten spaces; when linesList is Nothing,
    ''' an empty string is returned.
    ''' </summary>
    Private Function getLinesList() As String
        Dim returnVal As String = ""
        If linesList IsNot Nothing Then
            For Each str As String In linesList
                returnVal &= "<br />" & Tab10 & str
            Next
        End If
        Return returnVal
    End Function

    Private Function getSection(cls As clsClass) As String
        cls = cls.compClass
        Return "<p />" & cls.nameLit(Not optEmailUseEnglish) & " " &
                    cls.medium.NameLit(Not optEmailUseEnglish) & "<p />"
    End Function

    ''' <summary>
    ''' Compiled in the current language through a nested emailCompileText call, as is getSignOff
    ''' below.
    ''' </summary>
    Private Function getFooter() As String
        Return emailCompileText(getTemplate("footer", language))
    End Function

    Private Function getSignOff() As String
        Return emailCompileText(getTemplate("signOff", language))
    End Function

    ''' <summary>
    ''' One class: a heading, with the acceptance mark when that option is on and the threshold is
    ''' set, then a table of entries, optionally with thumbnails.
    ''' </summary>
    Private Function setSingleResults(cls As clsClass, selEntries As List(Of clsEntry), fname As Boolean) As String
        Dim txt As String = "<p />" & cls.className(True)
        If optEmailShowAccepted AndAlso cls.compClass.AcceptanceThreshold > 0 Then txt &= " (" & getEmailText("AcceptMark", "%mark", cls.compClass.AcceptanceThreshold) & ")"
        txt &= "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;" &
                "<table width='580 px' border='0' cellspacing='2' cellpadding='2'>"
        For Each er As clsEntry In selEntries
            txt &= "<tr valign='middle'>"
            Dim entryTxt As String = textForEntry(er, fname)
            If optEmailResultsImages AndAlso cls.compClass.medium.hasImages Then
                If FileExists(er.imageFilePath) Then
                    If Not FileExists(pathToThumbnail(er)) Then makeThumbnail(er.imageFilePath, getThumbPath("", ""), badgeWidth)
                    txt &= "<td> " & entryTxt & "</td><td width='" & badgeWidth & "' align='center'><img src='file:///" & pathToThumbnail(er) & "'/></td>"
                Else
                    txt &= "<td>" & entryTxt & "</td><td width='" & badgeWidth & "'>&nbsp;</td>"
                End If
            Else
                txt &= "<td>" & entryTxt & "</td>"
            End If
            txt &= "</tr>"
        Next
        txt &= "</table>"
        Return txt
    End Function

    ''' <summary>
    ''' Builds one entry's text: the quoted identifier, the image path when asked, a score or
    ''' disqualification for scored classes, and an acceptance note only in the all-results list.
    ''' </summary>
    Private Function textForEntry(er As clsEntry, fname As Boolean) As String
        Dim retVal As String = """" & htmlText(er.identifier) & """ "
        If fname Then retVal &= "&nbsp;&nbsp;(" & htmlText(er.ImageHomePath) & ")&nbsp;"
        If er.entryClass.compClass.MaxScore > 0 Then
            If er.Disqualified Then
                retVal &= "&nbsp;" & getEmailText("Disqualified")
            Else
                retVal &= "&nbsp;" & getEmailText("Scored", "%mark", er(-1))
            End If
        End If
        If selType = sel.all AndAlso optEmailShowAccepted AndAlso er.IsAccepted Then
            ' Scored classes use the Accepted text, and unscored ones use Accepted2.
            retVal &= "&nbsp;" & IIf(er.entryClass.compClass.MaxScore > 0, getEmailText("Accepted"), getEmailText("Accepted2"))
        End If
        Return retVal
    End Function

    Private Function setCircuitResults(cls As clsClass, selEntries As List(Of clsEntry)) As String
        Dim txt As String = ""
        ' One column for each location, plus the entry-name column.
        txt = "<table width='100%' border='1' cols=" & circuitLocations.Count + 1 & ">" & circuitHeader(cls)
        txt &= "<tbody align='center'>"
        For Each er As clsEntry In selEntries
            txt &= getEntryLine(er)
        Next
        Return txt & "</tbody></table>"
    End Function

    ''' <summary>
    ''' Two header rows: the class name with a lettered column for each location, then each
    ''' location's acceptance threshold for this class.
    ''' </summary>
    Private Function circuitHeader(eClass As clsClass) As String
        Dim returnValue As String = "<thead align='center'><tr><th align='left'>" & eClass.className(True) & "</th>"
        For i As Integer = 0 To circuitLocations.Count - 1
            returnValue &= "<th width='80'>" & alphabet(i) & "</th>"
        Next
        returnValue &= "</tr><tr><th>&nbsp;</th>"
        For i As Integer = 0 To circuitLocations.Count - 1
            circuitLocations(i).exhibtion.findMedium(eClass.medium.Name).findClass(eClass.Name)
            returnValue &= "<th>Acc (" & accThreshold(eClass, i) & ")</th>"
        Next
        Return returnValue & "</tr></thead>"
    End Function

    ''' <summary>
    ''' Marks of zero or less show as a blank cell. In the all-results list, a mark below that
    ''' location's threshold gets optCircuitReject and any other mark gets optCircuitAccept; with
    ''' threshold 12, a mark of 11 is rejected and 12 is accepted.
    ''' </summary>
    Private Function getEntryLine(er As clsEntry)
        Dim returnValue As String = "<tr><td align='left'>" & htmlText(er.Text) & "</td>"
        For iLoc As Integer = 0 To circuitLocations.Count - 1
            Dim mark As Integer = er(iLoc + 1)
            Dim markTxt As String = "&nbsp;"
            If mark > 0 Then
                markTxt = mark
                If selType = sel.all Then
                    markTxt &= IIf(mark < accThreshold(er.compClass, iLoc), " " & optCircuitReject, " " & optCircuitAccept)
                End If
            End If
            returnValue &= "<td align='center'>" & markTxt & "</td>"
        Next
        Return returnValue & "</tr>"
    End Function

    ''' <summary>
    ''' Looks up the medium and class of the same names in the location's exhibition and returns
    ''' that class's threshold.
    ''' </summary>
    Private Function accThreshold(cls As clsClass, locNdx As Integer) As Integer
        Return circuitLocations(locNdx).exhibtion.findMedium(cls.medium.Name).findClass(cls.Name).AcceptanceThreshold
    End Function

    ''' <summary>
    ''' Legend for the accept and reject symbols, each shown only when set, followed by one
    ''' letter-to-location line for each circuit location.
    ''' </summary>
    Private Function circuitFooter() As String
        Dim returnValue As String = "<p />"
        If optCircuitAccept <> "" Then
            returnValue &= optCircuitAccept & " = Accepted<br />"
        End If
        If optCircuitReject <> "" Then
            returnValue &= optCircuitReject & " = Not accepted<br />"
        End If
        For i As Integer = 0 To circuitLocations.Count - 1
            returnValue &= alphabet(i) & " = " & circuitLocations(i).name & "<br />"
        Next

        Return returnValue & "<p />"
    End Function
End Module

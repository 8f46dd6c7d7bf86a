' Holds one competition entry: its flat fields, its awards, per-pass scores and reviews, plus the
' ranking, file and XML logic built on them. Score, rank, held and star values are read through
' scorePass, which picks a pass and grows ScorePassList on demand. Context such as the competition
' class, medium and entrant comes from walking the late-bound parent chain, so an entry must be
' attached before those members are used. Entries are loaded tag by tag through setXMLTag and
' endXMLsection, and saved by writeData. Option Compare Text makes every = and <> on strings here
' case-insensitive.
Option Compare Text

Imports System.IO
Imports System.Globalization

Public Class clsEntryBase

    Public Overridable Property ID As Integer = 0
    Public Overridable Property EntrantID As Integer = 0
    Public Overridable Property Round As Integer = 1
    Public Overridable Property Text As String = ""
    Public Overridable Property TextIsTitle As Boolean = True
    Public Overridable Property SeqNo As Integer = 0
    Public Overridable Property HasQualifier As Boolean = False
    Public Overridable Property ImageFileName As String = ""
    Public Overridable Property ImageHomePath As String = ""
    Public Overridable Property Fingerprint As String = ""
    Public Overridable Property ImageReceivedDate As Date = #1/1/1900#
    Public Overridable Property IsAccepted As Boolean = False
    Public Overridable Property PreSelected As Boolean = True
    Public Overridable Property InterclubEntrant As String = ""
    Public Overridable Property Technique As String = ""
    Public Overridable Property Narrative As String = ""
    Public Overridable Property Genre As String = ""
    Public Overridable Property NewImage As Boolean = False
    Public Overridable Property UpdatedOn As Date = #1/1/1900#
    Public Overridable Property Disqualified As Boolean = False
    Public Overridable Property DisqualAcc As Boolean = False

    ''' <summary>
    ''' Owned by this entry: updateFrom clears and refills these lists with clones parented to Me,
    ''' and writeData emits them in this order.
    ''' </summary>
    Public ReadOnly Property AwardList As New List(Of clsAward)
    Public ReadOnly Property ScorePassList As New List(Of clsScorePass)  'for accessing, use score, baseScore, held and hasStar properties
    Public ReadOnly Property ReviewList As New List(Of clsReview)

    ''' <summary>
    ''' Late-bound owner; entryClass casts it to clsClass, and entrant walks two further parent
    ''' levels above it.
    ''' </summary>
    Public Property parent As Object

    Public ReadOnly Property QualText As String
        Get
            ' Example: Text "Dawn" with a qualifier gives "Dawn (Q)".
            Return _Text & qual()
        End Get
    End Property

    Private Function qual() As String
        ' The marker needs both a class that defines qualifier text and an entry flagged
        ' HasQualifier; a missing compClass yields no marker.
        If compClass IsNot Nothing AndAlso compClass.QualifierText <> "" AndAlso HasQualifier = True Then
            Return " (Q)"
        Else
            Return ""
        End If
    End Function

    Public ReadOnly Property entryClass As clsClass
        Get
            Return _Parent
        End Get
    End Property

    Public ReadOnly Property compClass As clsClass
        Get
            Return entryClass.compClass
        End Get
    End Property

    Public ReadOnly Property entrant As clsEntrant
        Get
            ' Late-bound walk up three parent levels; it fails at run time if the chain is shorter
            ' or ends in something other than a clsEntrant.
            Return CType(parent.parent.parent, clsEntrant)
        End Get
    End Property

    Public ReadOnly Property isEmpty As Boolean
        Get
            ' For PDI media an entry counts as empty when it has no image file name; for other
            ' media only the Text matters.
            Return IIf(compClass.medium.isPDI, _ImageFileName = "", _Text = "")
        End Get
    End Property

    Public ReadOnly Property imageFilePath As String
        Get
            Return Path.Combine(compClass.medium.competition.ImageFolder, _ImageFileName)
        End Get
    End Property

    ''' <summary>
    ''' Every pass argument of -1 resolves to currScorePass inside scorePass, and even a read can
    ''' append missing passes.
    ''' </summary>
    Public Property score(Optional pass As Integer = -1) As Single
        Get
            Return scorePass(pass).Score
        End Get
        Set(value As Single)
            scorePass(pass).Score = value
        End Set
    End Property

    Public ReadOnly Property baseScore(Optional pass As Integer = -1) As Single
        Get
            Return scorePass(pass).baseScore
        End Get
    End Property

    ''' <summary>
    ''' Score used to sort entries and calculate ranks - returns award points if the maximum possible score for the class if not exhib
    ''' </summary>
    Public ReadOnly Property sortScore(Optional pass As Integer = -1) As Single
        Get
            ' Exhibitions rank purely on the raw score of the pass, with no award or star bonus.
            If currComp.IsExhibition Then Return scorePass(pass).Score

            Dim _sortScore As Single = 0.0!
            If hasAward() Then
                For Each aw In _AwardList
                    _sortScore += aw.scoreValue
                Next
                ' Adding MaxScore + 2 puts any awarded entry above every unawarded one. Example:
                ' MaxScore 20 with one award worth 5 gives 27. Award values ignore the pass
                ' argument.
                _sortScore += compClass.MaxScore + 2
            Else
                _sortScore = scorePass(pass).Score
                ' A star replaces the score with MaxScore + 1, above any plain score but below
                ' every award. With MaxScore 20 this is 21.
                If hasStar() Then _sortScore = compClass.MaxScore + 1
            End If
            Return _sortScore
        End Get
    End Property

    Public ReadOnly Property points As Integer
        Get
            Dim pt As Integer = 0

            ' Acceptance points count only for entries without awards. Example: accepted with
            ' awards worth 3 and 2 scores 5, while accepted with none scores AcceptedPointsValue.
            If IsAccepted AndAlso awards.Count = 0 Then pt += compClass.AcceptedPointsValue
            For Each a In _AwardList
                pt += a.scoreValue
            Next
            Return pt
        End Get
    End Property

    Public Property held(Optional pass As Integer = -1) As Boolean
        Get
            Return scorePass(pass).Held
        End Get
        Set(value As Boolean)
            scorePass(pass).Held = value
        End Set
    End Property

    Public Property hasStar(Optional pass As Integer = -1) As Boolean
        Get
            Return scorePass(pass).HasStar
        End Get
        Set(value As Boolean)
            scorePass(pass).HasStar = value
        End Set
    End Property

    Public ReadOnly Property rank(Optional pass As Integer = -1) As Single
        Get
            Return scorePass(pass).Rank
        End Get
    End Property

    Public Property scoreRank(Optional pass As Integer = -1) As Integer
        Get
            Return scorePass(pass).ScoreRank
        End Get
        Set(value As Integer)
            scorePass(pass).ScoreRank = value
        End Set
    End Property

    Public Property userRank(Optional pass As Integer = -1) As Integer
        Get
            Return scorePass(pass).UserRank
        End Get
        Set(value As Integer)
            scorePass(pass).UserRank = value
        End Set
    End Property

    ''' <summary>
    ''' With excludeCommended, only an award that is not a commendation counts.
    ''' </summary>
    Public ReadOnly Property hasAward(Optional excludeCommended As Boolean = False) As Boolean
        Get
            If Not excludeCommended Then
                Return AwardList.Count > 0
            Else
                For Each aw In _AwardList
                    If Not aw.isCommended Then Return True
                Next
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property hasCommended As Boolean
        Get
            For Each aw In _AwardList
                If aw.isCommended Then Return True
            Next
            Return False
        End Get
    End Property

    Public Property isHeldBack(Optional pass As Integer = -1) As Boolean
        Get
            ' A class with MaxScore 0 is unscored, so the explicit Held flag decides. Otherwise
            ' any entry that is not scored counts as held back, and the setter's Held value is
            ' ignored by this getter.
            If entryClass.compClass.MaxScore = 0 Then
                Return scorePass(pass).Held
            Else
                Return isUnscored(pass)
            End If
        End Get
        Set(value As Boolean)
            scorePass(pass).Held = value
        End Set
    End Property

    Public ReadOnly Property isScored(Optional pass As Integer = -1) As Boolean
        Get
            ' Any award makes an entry scored whatever its score.
            If hasAward() Then
                Return True
            ElseIf entryClass.isPortfolio Then
                ' Portfolios test the base score of the pass rather than sortScore.
                Return scorePass(pass).baseScore > 0.0
            Else
                ' Through sortScore, a starred entry counts as scored whenever MaxScore is zero or
                ' more.
                Return sortScore(pass) > 0.0
            End If
        End Get
    End Property

    Public ReadOnly Property isUnscored(Optional pass As Integer = -1) As Boolean
        Get
            Return Not isScored(pass)
        End Get
    End Property

    Public ReadOnly Property award As clsAward
        Get
            If hasAward() Then
                ' The last award added wins; awardName uses the same choice.
                Return AwardList(AwardList.Count - 1)
            Else
                Return Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property awards As List(Of clsAward)
        Get
            Return _AwardList
        End Get
    End Property

    Public ReadOnly Property awardName As String
        Get
            If hasAward() Then
                Return AwardList(AwardList.Count - 1).Name
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly property awardString() as String
        Get
            Dim pt As String = ""
            ' Names are joined by single spaces, and the trailing space is trimmed off.
            For Each a In AwardList
                pt += a.Name & " "
            Next
            Return pt.Trim
        End Get
    End Property

    Public ReadOnly Property hasValidImage As Boolean
        Get
            If compClass.medium.isPDI Then
                Return imageIsReadable
            Else
                ' Non-PDI entries are valid once a received date other than the 1/1/1900 default
                ' has been set.
                Return ImageReceivedDate <> #1/1/1900#
            End If
        End Get
    End Property

    ''' <summary>
    ''' Cache for imageIsReadable: -1 not yet checked, 0 unreadable, 1 readable.
    ''' </summary>
    Private _imageIsReadable As Integer = -1

    Public ReadOnly Property imageIsReadable As Boolean
        Get
            ' The file is tested only once per instance, so later changes to it are not seen.
            If _imageIsReadable = -1 Then
                If Not FileIO.FileSystem.FileExists(imageFilePath) Then
                    _imageIsReadable = 0
                    Return False
                End If
                Dim strm As FileStream = Nothing
                Dim b As Bitmap = Nothing
                Try
                    strm = New FileStream(imageFilePath, FileMode.Open, FileAccess.Read)
                    ' Image data is validated on load, and copying into a new Bitmap makes the
                    ' image decode fully before its size is checked.
                    Using img As Image = Image.FromStream(strm, True, True)
                        b = New Bitmap(img)
                    End Using
                Catch ex As Exception
                    ' A load failure returns False without caching, so the next call tries the
                    ' file again.
                    Return False
                Finally
                    If strm IsNot Nothing Then strm.Close()
                End Try
                ' Only a bitmap with a positive width and height is cached as readable.
                _imageIsReadable = IIf(b IsNot Nothing AndAlso b.Size.Width > 0 And b.Size.Height > 0, 1, 0)
                If b IsNot Nothing Then b.Dispose()
            End If

            Return _imageIsReadable = 1
        End Get
    End Property

    Public ReadOnly Property judgeScores(Optional pass As Integer = -1) As Collection
        Get
            Return scorePass(pass).JudgeScores
        End Get
    End Property

    Public ReadOnly Property judgeScore(ndx As Integer, Optional pass As Integer = -1) As Integer
        Get
            ' Collection indexes start at 1, so ndx runs from 1 to Count; any index above Count
            ' gives 0.
            If ndx > scorePass(pass).JudgeScores.Count Then Return 0

            Return scorePass(pass).JudgeScores(ndx)
        End Get
    End Property

    Public ReadOnly Property hasMaxJudgeScore(Optional pass As Integer = -1) As Boolean
        Get
            For Each jScore As Integer In scorePass(pass).JudgeScores
                ' Compares each judge score with the optJudgeMaxScore setting.
                If jScore = optJudgeMaxScore Then Return True
            Next
            Return False
        End Get
    End Property

    Public ReadOnly Property identifier As String
        Get
            If Text <> "" Then Return _Text
            If _ImageFileName <> "" Then Return _ImageFileName
            ' Falls back to the numeric ID, converted to a string, when both Text and
            ' ImageFileName are empty.
            Return _ID
        End Get
    End Property

    Private Function scorePass(pass As Integer) As clsScorePass
        ' Example: ScorePassList holds 1 pass and pass is 3. The loop adds passes 1, 2 and 3, and
        ' index 3 is returned. When pass is below Count, nothing is added.
        If pass = -1 Then pass = currScorePass
        For s = _ScorePassList.Count To pass
            _ScorePassList.Add(New clsScorePass(Me, s))
        Next
        Return _ScorePassList(pass)
    End Function

    Public Sub New(Optional parent As Object = Nothing)
        _Parent = parent
    End Sub

    Friend Function clone(ByVal parent As Object, Optional children As Boolean = True) As clsEntry
        ' The copy is a clsEntry under the given parent, filled by updateFrom.
        Dim rEntry As New clsEntry(parent)
        rEntry.updateFrom(Me, children)
        Return rEntry
    End Function

    Friend Sub updateFrom(ByVal obj As Object, Optional children As Boolean = True)
        ' obj is late-bound, so any object exposing these members can act as a source, and each
        ' value is converted explicitly.
        With obj
            _ID = CInt(.ID)
            _EntrantID = CInt(.EntrantID)
            _Round = CInt(.Round)
            _Text = CStr(.Text)
            _TextIsTitle = CBool(.TextIsTitle)
            _SeqNo = CInt(.SeqNo)
            _HasQualifier = CBool(.HasQualifier)
            _ImageFileName = CStr(.ImageFileName)
            _ImageHomePath = CStr(.ImageHomePath)
            _Fingerprint = CStr(.Fingerprint)
            _ImageReceivedDate = CDate(.ImageReceivedDate)
            _IsAccepted = CBool(.IsAccepted)
            _PreSelected = CBool(.PreSelected)
            _InterclubEntrant = CStr(.InterclubEntrant)
            _Technique = CStr(.Technique)
            _Narrative = CStr(.Narrative)
            _Genre = CStr(.Genre)
            _NewImage = CBool(.NewImage)
            _UpdatedOn = CDate(.UpdatedOn)
            _Disqualified = CBool(.Disqualified)
            _DisqualAcc = CBool(.DisqualAcc)

            ' Without children, the award, score pass and review lists keep their current
            ' contents.
            If children Then
                AwardList.Clear()
                For Each awb As clsAwardBase In .AwardList
                    AwardList.Add(awb.clone(Me, children))
                Next

                ScorePassList.Clear()
                For Each spb As clsScorePassBase In .ScorePassList
                    ScorePassList.Add(spb.clone(Me, children))
                Next

                ReviewList.Clear()
                For Each rev As clsReviewBase In .ReviewList
                    ReviewList.Add(rev.clone(Me, children))
                Next
            End If
        End With
    End Sub

    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        ' The subclass hook xmlPropertyValue may transform the raw text before parsing.
        Dim obj = xmlPropertyValue(tag, value)
        ' ID and EntrantID are not handled here because writeData stores them as attributes.
        ' Unknown tags are ignored.
        Select Case tag
            Case "Round" : _Round = parseInt(obj)
            Case "Text" : _Text = obj
            Case "TextIsTitle" : _TextIsTitle = parseTF(obj)
            Case "SeqNo" : _SeqNo = parseInt(obj)
            Case "HasQualifier" : _HasQualifier = parseTF(obj)
            Case "ImageFileName" : _ImageFileName = obj
            Case "ImageHomePath" : _ImageHomePath = obj
            Case "Fingerprint" : _Fingerprint = obj
            ' Dates use parseDateEx, matching the d-MM-yyyy HH:mm:ss invariant format that
            ' writeData emits.
            Case "ImageReceivedDate" : _ImageReceivedDate = parseDateEx(obj, False)
            Case "IsAccepted" : _IsAccepted = parseTF(obj)
            Case "PreSelected" : _PreSelected = parseTF(obj)
            Case "InterclubEntrant" : _InterclubEntrant = obj
            Case "Technique" : _Technique = obj
            Case "Narrative" : _Narrative = obj
            Case "Genre" : _Genre = obj
            Case "NewImage" : _NewImage = parseTF(obj)
            Case "UpdatedOn" : _UpdatedOn = parseDateEx(obj, False)
            Case "Disqualified" : _Disqualified = parseTF(obj)
            Case "DisqualAcc" : _DisqualAcc = parseTF(obj)
        End Select
    End Sub

    Public Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        ' When its section closes, the finished entry is added to the late-bound parent's
        ' EntryList.
        parent.EntryList.add(cls)
    End Sub

    ''' <summary>
    ''' Hook for subclasses; the base version returns the text unchanged.
    ''' </summary>
    Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    Public Overridable Sub writeData(ByVal fPath As String, Optional append As Boolean = False)

        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        ' Closes the document after this single entry, so the file holds just this entry.
        xmlwriter.WriteEndDocument()
    End Sub

    Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)
    ''' <summary>
    ''' Optional hook run after the child lists, letting a caller add extra elements inside the
    ''' Entry element.
    ''' </summary>
    Public writeDataCallback As writeDataCallbackDelegate

    Public Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("Entry")
            .WriteAttributeString("ID", xmlExportObject("ID", _ID))
            .WriteAttributeString("EntrantID", xmlExportObject("EntrantID", _EntrantID))
            ' A field is written only when it differs from its property initializer, so a reader
            ' starting from the defaults rebuilds the same values.
            If _Round <> 1 Then .WriteElementString("Round", xmlExportObject("Round", _Round))
            If _Text <> "" Then .WriteElementString("Text", xmlExportObject("Text", _Text))
            If Not _TextIsTitle Then .WriteElementString("TextIsTitle", "False")
            If _SeqNo <> 0 Then .WriteElementString("SeqNo", xmlExportObject("SeqNo", _SeqNo))
            If _HasQualifier Then .WriteElementString("HasQualifier", "True")
            If _ImageFileName <> "" Then .WriteElementString("ImageFileName", xmlExportObject("ImageFileName", _ImageFileName))
            If _ImageHomePath <> "" Then .WriteElementString("ImageHomePath", xmlExportObject("ImageHomePath", _ImageHomePath))
            If _Fingerprint <> "" Then .WriteElementString("Fingerprint", xmlExportObject("Fingerprint", _Fingerprint))
            If _ImageReceivedDate <> #1/1/1900# Then .WriteElementString("ImageReceivedDate", xmlExportObject("ImageReceivedDate", _ImageReceivedDate.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            If _IsAccepted Then .WriteElementString("IsAccepted", "True")
            If Not _PreSelected Then .WriteElementString("PreSelected", "False")
            If _InterclubEntrant <> "" Then .WriteElementString("InterclubEntrant", xmlExportObject("InterclubEntrant", _InterclubEntrant))
            If _Technique <> "" Then .WriteElementString("Technique", xmlExportObject("Technique", _Technique))
            If _Narrative <> "" Then .WriteElementString("Narrative", xmlExportObject("Narrative", _Narrative))
            If _Genre <> "" Then .WriteElementString("Genre", xmlExportObject("Genre", _Genre))
            If _NewImage Then .WriteElementString("NewImage", "True")
            If _UpdatedOn <> #1/1/1900# Then .WriteElementString("UpdatedOn", xmlExportObject("UpdatedOn", _UpdatedOn.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            If _Disqualified Then .WriteElementString("Disqualified", "True")
            If _DisqualAcc Then .WriteElementString("DisqualAcc", "True")

            For Each ab In _AwardList
                ab.writeData(xmlwriter)
            Next
            For Each sp In _ScorePassList
                sp.writeData(xmlwriter)
            Next
            For Each rev In _ReviewList
                rev.writeData(xmlwriter)
            Next

            If writeDataCallback IsNot Nothing Then writeDataCallback(xmlwriter)

            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Export hook for subclasses; the base version returns every value unchanged.
    ''' </summary>
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function

    Public Sub delete(deleteImageFiles As Boolean, Optional deleteThumbnails As Boolean = True)
        ' The entry is unlinked from both its own class list and the competition class's
        ' compEntries before any files are touched.
        entryClass.EntryList.Remove(Me)
        compClass.compEntries.Remove(Me)
        ' The image file is deleted only when the medium has images, the caller asked for it, a
        ' file name is set and the file exists.
        If entryClass.medium.hasImages And deleteImageFiles And _ImageFileName <> "" AndAlso FileIO.FileSystem.FileExists(imageFilePath) Then
            ' optDeleteDiscarded chooses permanent deletion over the recycle bin, and only error
            ' dialogs are shown.
            FileIO.FileSystem.DeleteFile(imageFilePath, FileIO.UIOption.OnlyErrorDialogs, CInt(IIf(optDeleteDiscarded, FileIO.RecycleOption.DeletePermanently, FileIO.RecycleOption.SendToRecycleBin)))
        End If
        If deleteThumbnails Then deleteThumbnail()
    End Sub

    Friend Sub deleteThumbnail()
        Dim fiImg = New FileInfo(pathToThumbnail(Me))
        ' A thumbnail that is in use is left in place rather than deleted.
        If fiImg.Exists AndAlso Not fileInUse(fiImg.FullName, False, False) Then fiImg.Delete()
    End Sub

    Friend Sub formatTitleText()
        ' An empty title is left as is.
        If _Text = "" Then Exit Sub
        Dim s As String
        _Text = _Text.Trim
        s = _Text
        'first remove name
        _Text = Replace(_Text, entrant.ShortName, "", , , vbTextCompare)
        _Text = Replace(_Text, entrant.FirstName & "-" & entrant.LastName, "", , , vbTextCompare)
        _Text = Replace(_Text, entrant.FirstName & "_" & entrant.LastName, "", , , vbTextCompare)
        _Text = Replace(_Text, entrant.FirstName & entrant.LastName, "", , , vbTextCompare)
        ' If the title consisted only of the name, it is left empty.
        If _Text = "" Then Exit Sub
        ' A trailing " by" is cut off only when a name was actually removed, so titles that
        ' genuinely end in "by" keep it.
        If _Text <> s AndAlso _Text.EndsWith(" by", StringComparison.InvariantCultureIgnoreCase) Then
            _Text = _Text.Substring(0, _Text.Length - 3)
        End If
        ' Final formatting depends on the entrant's language, the class's MaxEntries and the
        ' competition's MaxTextLength.
        _Text = formatTitle(_Text.Trim, entrant.Language, compClass.MaxEntries, currComp.MaxTextLength)
    End Sub

    Friend Sub assignAward(awd As clsAward, Optional log As Boolean = True)
        AwardList.Add(awd)
        ' An Available value of 99 is never changed; any other value is decremented on each
        ' assignment.
        If awd.Available <> 99 Then awd.Available -= 1
        ' Logged to the recovery log unless log is False.
        If log Then writeRecoveryLog(Me, cLogTypeAward, awd.Name, 0)
    End Sub

    Friend Sub removeAward(awd As clsAward, Optional log As Boolean = True)
        AwardList.Remove(awd)
        ' The count is restored on the class's award with the same name, compared
        ' case-insensitively, not on the object passed in.
        Dim a = compClass.AwardList.Find(Function(c) c.Name = awd.Name)
        If a IsNot Nothing AndAlso a.Available <> 99 Then a.Available += 1
        If log Then writeRecoveryLog(Me, cLogTypeUnAward, awd.Name, 0)
    End Sub

    Friend Sub removeAward(awdName As String)
        ' Removes the first award with this name and logs the removal; if no award has that name,
        ' nothing happens.
        Dim a = _AwardList.Find(Function(aw) aw.Name = awdName)
        If a IsNot Nothing Then removeAward(a)
    End Sub

End Class

' Models one competition entrant on top of clsEntrantBase and derives most of its answers by
' walking its media, their classes and each class's entries: whether it has prints or PDIs, what
' is missing, which awards it won, its totals and what it owes. Sorting is driven by the shared
' sortKeys list, which CompareTo reads through SortKey, so setSortKey must run before any sort.
' Fees start at calcFee, which sends group owners to calcGroupFee and other entrants to
' calcEntrantFee. Every fee lookup reads the field ccyNdx, so setCCYndx must run first to pick the
' currency. The XML hooks fill missing currency, payment method or country on load and encrypt or
' decrypt the four money tags.
Option Compare Text
Option Explicit On

Imports System.Xml
Public Class clsEntrant : Inherits clsEntrantBase : Implements IComparable(Of clsEntrant)

    ''' <summary>
    ''' Shared by every entrant, so one setSortKey call changes how all entrants compare; the first
    ''' key decides and each later key only breaks ties.
    ''' </summary>
    Public Shared sortKeys As New List(Of Short)
    ''' <summary>
    ''' Replaces the whole key list with the given keys in order; a negated key sorts that field in
    ''' descending order.
    ''' </summary>
    Public Shared Sub setSortKey(ByVal ParamArray key() As Short)
        sortKeys = New List(Of Short)(key)
    End Sub

    Public Property isNew As Boolean = False
    Public Property wasUpdated As Boolean = False
    Public Property memberListEntry As clsEntrant = Nothing
    Private _package As clsPackage
    ''' <summary>
    ''' Looked up once and cached; the cache is dropped whenever PackageID is zero, and updateFrom
    ''' clears it so the next read finds the package again.
    ''' </summary>
    Public ReadOnly Property package As clsPackage
        Get
            If PackageID = 0 Then
                _package = Nothing
            ElseIf _package Is Nothing Then
                _package = findPackageByID(PackageID)
            End If
            Return _package
        End Get
    End Property

    Private _club As clsClub = Nothing
    ''' <summary>
    ''' Finds the club by name in clubList and caches it; when no club has that name and ClubName is
    ''' not empty, a new club is made and added to clubList, so reading this property can grow that
    ''' list.
    ''' </summary>
    Public ReadOnly Property club As clsClub
        Get
            ' With no clubList the cached value is returned, which stays Nothing until a list is
            ' present.
            If _club Is Nothing And Not clubList Is Nothing Then
                _club = clubList.Find(Function(c) c.Name = ClubName)
                If _club Is Nothing AndAlso ClubName <> "" Then
                    _club = New clsClub
                    _club.Name = ClubName
                    clubList.Add(_club)
                End If
            End If
            Return _club
        End Get
    End Property

    Public ReadOnly Property emailID As String
        Get
            Return getEmailID(Email, Suffix)
        End Get
    End Property
    Public ReadOnly Property UID As String
        Get
            ' Gives the email-based ID when there is one, otherwise ShortName, so entrants without
            ' an email still have an identifier.
            Return IIf(emailID = "", ShortName, emailID)
        End Get
    End Property

    Public ReadOnly Property geography As String
        Get
            ' "Home" when both countries are UK countries or the names match; Option Compare Text
            ' makes that match ignore case. Otherwise it is empty, and the fee methods add this
            ' value to property names such as "FeePrintAny" & geography.
            Return If(isUK(Country) AndAlso isUK(currComp.HomeCountry), "Home", IIf(Country = currComp.HomeCountry, "Home", ""))
        End Get
    End Property

    Public ReadOnly Property isInGroup As Boolean
        Get
            Return IsGroupOwner Or IsGroupMember
        End Get
    End Property

    Public ReadOnly Property inLastDownload As Boolean
        Get
            ' #1/1/1900# marks a date that was never set, so an entrant that was never downloaded
            ' is never part of the last download.
            Return If(EntrantDownloadedOn <> #1/1/1900#, EntrantDownloadedOn.Date = currComp.LastDownload.Date, False)
        End Get
    End Property

#Region "Multi Client Address"

    ''' <summary>
    ''' ndx is 1-based and empty address parts are dropped before indexing; with three lines, ndx 4
    ''' gives an empty string rather than an error.
    ''' </summary>
    Default Public ReadOnly Property addressLine(ndx As Integer, maxLines As Integer, Optional addCtry As Boolean = True) As String
        Get
            Dim sep() As String = makeFullAddress(Post, Country, maxLines, "|", addCtry).Split(New Char() {"|"c}, StringSplitOptions.RemoveEmptyEntries)
            If ndx > sep.Length Then Return ""
            Return sep(ndx - 1)
        End Get
    End Property

    Public ReadOnly Property fullAddress(ByVal maxLines As Integer, Optional delim As String = vbCrLf, Optional addCtry As Boolean = True) As String
        Get
            Return makeFullAddress(Post, Country, maxLines, delim, addCtry)
        End Get
    End Property

#End Region

    Public ReadOnly Property emailTo As String
        Get
            ' Group members who gave a results address get mail there; everyone else gets their
            ' main email.
            Return If(IsGroupMember AndAlso ResultsEmail <> "", ResultsEmail, Email)
        End Get
    End Property

    Public ReadOnly Property hasPrints As Boolean
        Get
            For Each pMed In MediumList
                If (pMed.IsPrint Or pMed.IsBoth) And pMed.hasEntry Then Return True
            Next
            Return False
        End Get
    End Property

    Public ReadOnly Property hasPDIs As Boolean
        Get
            For Each pMed In MediumList
                If (pMed.isPDI) And pMed.hasEntry Then Return True
            Next
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Only looks at media that are print or both, and returns True at the first entry still
    ''' carrying the 1900 received-date marker.
    ''' </summary>
    Public ReadOnly Property hasMissingPrint As Boolean
        Get
            Dim res As Boolean = False
            For Each med In MediumList
                If med.IsPrint Or med.IsBoth Then
                    For Each cls As clsClass In med.ClassList
                        For Each ent As clsEntry In cls.EntryList
                            If ent.ImageReceivedDate = #1/1/1900# Then Return True
                        Next
                    Next
                End If
            Next
            Return res
        End Get
    End Property

    Public ReadOnly Property hasMissingPDI As Boolean
        Get
            Dim res As Boolean = False
            For Each med In MediumList
                If med.isPDI Then
                    For Each cls As clsClass In med.ClassList
                        For Each ent As clsEntry In cls.EntryList
                            ' A PDI counts as missing when no file exists at its image path, so
                            ' this checks the disk for each entry.
                            If Not FileIO.FileSystem.FileExists(ent.imageFilePath) Then Return True
                        Next
                    Next
                End If
            Next
            Return res
        End Get
    End Property

    Public ReadOnly Property hasAcceptance(Optional mtype As String = "All") As Boolean
        Get
            Return searchEntries("Acc", mtype)
        End Get
    End Property

    ''' <summary>
    ''' excludeCommended picks the "AwdNC" code over "Awd", and entries are asked for awards with
    ''' commendations left out.
    ''' </summary>
    Public ReadOnly Property hasAward(ByVal excludeCommended As Boolean, Optional mtype As String = "All") As Boolean
        Get
            Return searchEntries(IIf(excludeCommended, "AwdNC", "Awd"), mtype)
        End Get
    End Property

    Public ReadOnly Property hasEntrantAward As Boolean
        Get
            Return AwardList.Count > 0
        End Get
    End Property
    Public ReadOnly Property hasMedal As Boolean
        Get
            Return searchEntries("Mdl")
        End Get
    End Property
    Public ReadOnly Property hasRibbon As Boolean
        Get
            Return searchEntries("Rbn")
        End Get
    End Property
    Public ReadOnly Property hasCommended As Boolean
        Get
            Return searchEntries("Com")
        End Get
    End Property

    '... Data - not saved in class XML
    Private _seqNo As Int32
    Public Property seqNo As Integer
        Get
            Return _seqNo
        End Get
        Set(ByVal value As Integer)
            _seqNo = value
        End Set
    End Property

    Private _EntrantScore As Single = 0
    Public Property score As Single
        Get
            Return _EntrantScore
        End Get
        Set(ByVal value As Single)
            _EntrantScore = value
        End Set
    End Property

    Private _EntrantPoints As Single = 0
    Public Property points As Single
        Get
            Return _EntrantPoints
        End Get
        Set(ByVal value As Single)
            _EntrantPoints = value
        End Set
    End Property

    Private _EntrantAcceptances As Integer = 0
    Public Property Acceptances As Integer
        Get
            Return _EntrantAcceptances
        End Get
        Set(ByVal value As Integer)
            _EntrantAcceptances = value
        End Set
    End Property

    ''' <summary>
    ''' Uses _TotalScore from recalcTotals or setTotalScore, not the score property. When
    ''' reportHalfMarks is False, CInt rounds halves to even, so 6.5 shows as 6 and 7.5 as 8.
    ''' </summary>
    Public ReadOnly Property formattedScore(reportHalfMarks As Boolean, Optional suppressZero As Boolean = True) As String
        Get
            ' A zero total shows as an empty string by default, or as "0" when suppressZero is
            ' False.
            If _TotalScore = 0 Then Return IIf(suppressZero, "", "0")
            If reportHalfMarks Then
                Dim score As Integer = Int(_TotalScore)
                ' For 7.5, Int gives 7, the 0.5 remainder adds "½" and the result is "7½". A whole
                ' 7 gives "7 ", so whole and half scores have the same width.
                Return score & IIf(_TotalScore - score > 0, "½", " ")
            End If
            Return CInt(_TotalScore)
        End Get
    End Property

    Private _Rank As Integer = 0
    Public Property rank As Integer
        Get
            Return _Rank
        End Get
        Set(ByVal value As Integer)
            _Rank = value
        End Set
    End Property

    ''' <summary>
    ''' When no currency was stored, the currency of the entrant's country is used, so reads never
    ''' give an empty string while a country currency exists.
    ''' </summary>
    Public Overrides Property FeeCcy As String
        Get
            Return If(MyBase.FeeCcy = "", getCCY(Country), MyBase.FeeCcy)
        End Get
        Set(value As String)
            MyBase.FeeCcy = value
        End Set
    End Property

    Private _ReportClass As String = ""
    Public Property ReportClass As String
        Get
            Return _ReportClass
        End Get
        Set(ByVal value As String)
            _ReportClass = value
        End Set
    End Property

    ''' <summary>
    ''' The latest request time, or the 1900 marker when there were no requests.
    ''' </summary>
    Public ReadOnly Property lastPaymentRequestDate As Date
        Get
            Dim res As Date = #1/1/1900#
            For Each pRqst As clsPayPalRequest In PayPalRequestList
                If pRqst.At > res Then res = pRqst.At
            Next
            Return res
        End Get
    End Property

    Public Property emailAttachmentCount As Integer = 0

    Friend allAwardList As List(Of clsAward)

    Friend Function searchEntries(ByVal prop As String) As Boolean
        Return searchEntries(prop, "All")
    End Function

    ''' <summary>
    ''' mtype "All" searches every medium, "Prt" print media, "PDI" PDI media, and media that are
    ''' both are searched for any mtype. The first match found returns True.
    ''' </summary>
    Friend Function searchEntries(ByVal prop As String, ByVal mtype As String) As Boolean
        For Each med As clsMedium In MediumList
            If mtype = "All" OrElse med.IsBoth OrElse (mtype = "Prt" AndAlso med.IsPrint) OrElse (mtype = "PDI" AndAlso med.isPDI) Then
                For Each cls As clsClass In med.ClassList
                    For Each ent As clsEntry In cls.EntryList
                        ' Disqualified entries never count toward any flag.
                        If Not ent.Disqualified Then
                            Select Case prop
                                Case "Acc" : If ent.IsAccepted Then Return True
                                Case "Awd" : If ent.hasAward(False) Then Return True
                                Case "AwdNC" : If ent.hasAward(True) Then Return True
                                ' "Mdl", "Rbn" and "Com" are checked against each award on the
                                ' entry; any other code matches nothing and the search gives
                                ' False.
                                Case Else
                                    For Each aWrd As clsAward In ent.AwardList
                                        Select Case prop
                                            Case "Mdl" : If aWrd.isMedal Then Return True
                                            Case "Rbn" : If aWrd.isRibbon Then Return True
                                            Case "Com" : If aWrd.isCommended Then Return True
                                        End Select
                                    Next
                            End Select
                        End If
                    Next
                Next
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' DefaultClasses holds "medium|class" strings, one per medium.
    ''' </summary>
    Public ReadOnly Property defaultClass(med As clsMedium) As String
        Get
            Dim res As String = DefaultClasses.Find(Function(dc) dc.Split("|")(0) = med.Name)
            ' With no stored default, the first class of the competition's medium with the same
            ' name is used.
            Return If(res Is Nothing, currComp.findMedium(med.Name).ClassList(0).Name, res.Split("|")(1))
        End Get
    End Property

    ''' <summary>
    ''' Counts every entry in print or both media and how many have a received date set. Three of
    ''' five received gives "3~5", the web form gives "5", and with no prints the result is "~  ".
    ''' </summary>
    Public ReadOnly Property printString(Optional ByVal isWeb As Boolean = False) As String
        Get
            Dim totPrints As Integer = 0, mailedPrints As Integer = 0
            For Each med As clsMedium In MediumList
                If med.IsPrint Or med.IsBoth Then
                    For Each cls As clsClass In med.ClassList
                        For Each ent As clsEntry In cls.EntryList
                            totPrints = totPrints + 1
                            If ent.ImageReceivedDate <> #1/1/1900# Then mailedPrints = mailedPrints + 1
                        Next
                    Next
                End If
            Next
            If totPrints > 0 Then
                Return If(isWeb, CStr(totPrints), mailedPrints & "~" & totPrints)
            End If
            Return "~  "
        End Get
    End Property

    Public ReadOnly Property PDIstring(Optional ByVal isWeb As Boolean = False) As String
        Get
            Dim totPDIs As Integer = 0, savedPDIs As Integer = 0
            For Each med As clsMedium In MediumList
                If med.isPDI Then
                    For Each cls As clsClass In med.ClassList
                        For Each ent As clsEntry In cls.EntryList
                            totPDIs = totPDIs + 1
                            ' Works like printString, but a PDI counts as saved when its image
                            ' file exists on disk.
                            If FileIO.FileSystem.FileExists(ent.imageFilePath) Then savedPDIs = savedPDIs + 1
                        Next
                    Next
                End If
            Next
            If totPDIs > 0 Then
                Return If(isWeb, CStr(totPDIs), savedPDIs & "~" & totPDIs)
            End If
            Return "~  "
        End Get
    End Property

    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

#Region "Get / Save entrant"
    Friend Sub updateFrom(obj As clsEntrant, Optional children As Boolean = True)
        MyBase.updateFrom(obj, children)
        ' The base copy may change PackageID, so the cached package is cleared.
        _package = Nothing
    End Sub

#End Region

#Region "Sort KEY"
    ''' <summary>
    ''' Returns the field compared for one key. Score and points are negated, so the larger value
    ''' sorts first: totals 12 and 9 give -12 and -9, and 12 comes first.
    ''' </summary>
    Public Function SortKey(sortType As Short) As Object
        Select Case sortType
            Case cskSeqNo : Return _seqNo
            Case cskName, cskEntrantName : Return SortName()
            Case cskScore : Return _TotalScore * -1
            Case cskPoints : Return _TotalPoints * -1
            Case cskAcceptance : Return _AcceptanceCount

            Case cskEAScore : Return _EntrantScore
            Case cskEAPoints : Return _EntrantPoints
            Case cskEAAcceptance : Return _EntrantAcceptances
            Case cskRank : Return _Rank
            Case cskEmail : Return Email
            Case cskEmailID : Return emailID
            Case cskCountry : Return Country
            Case cskLastUpdate : Return EntrantLastUpdated
            Case cskEntrantClub : Return ClubName
            ' A negated key (descending) reads the field of its positive key; CompareTo's sign
            ' then reverses the order.
            Case Is < 0 : Return SortKey(-sortType)
        End Select
        ' Keys with no case of their own fall back to ID, which still gives an order.
        Return ID
    End Function

    Public Overrides Function ToString() As String
        Return FullName()
    End Function

    ''' <summary>
    ''' Compares key by key and stops at the first difference. The keys are Objects compared
    ''' late-bound, and Option Compare Text makes string keys ignore case. The -1 or 1 result is
    ''' multiplied by the sign of the key, so a negated key reverses the order.
    ''' </summary>
    Function CompareTo(other As clsEntrant) As Integer Implements IComparable(Of clsEntrant).CompareTo
        For Each pKey In sortKeys
            If SortKey(pKey) <> other.SortKey(pKey) Then Return IIf(other.SortKey(pKey) > SortKey(pKey), -1, 1) * Math.Sign(pKey)
        Next
        Return 0
    End Function
#End Region

    Public ReadOnly Property hasEntry As Boolean
        Get
            Return MediumList.Find(Function(pMed) pMed.hasEntry) IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property entries As List(Of clsEntry)
        Get
            Dim res As New List(Of clsEntry)
            For Each med As clsMedium In MediumList
                For Each cls As clsClass In med.ClassList
                    res.AddRange(cls.EntryList)
                Next
            Next
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Labels need a saved entrant with ID above zero and every print entry already recorded.
    ''' </summary>
    Public ReadOnly Property canPrintLabels As Boolean
        Get
            If ID <= 0 Then Return False
            Return Not hasUnrecordedPrints
        End Get
    End Property

    ''' <summary>
    ''' Only media flagged IsPrint are checked here, not media that are both; an entry ID of zero or
    ''' below counts as unrecorded.
    ''' </summary>
    Public ReadOnly Property hasUnrecordedPrints As Boolean
        Get
            For Each med As clsMedium In MediumList
                If med.IsPrint Then
                    For Each cls As clsClass In med.ClassList
                        For Each ent As clsEntry In cls.EntryList
                            If ent.ID <= 0 Then Return True
                        Next
                    Next
                End If
            Next
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Deletes every entry, removes the entrant from currEntrantList, may archive its download, and
    ''' takes its ID out of the package.
    ''' </summary>
    Friend Sub delete(ByVal deleteImageFiles As Boolean, Optional ByVal deleteFromPackage As Boolean = True, Optional deleteDownload As Boolean = False)
        For Each med As clsMedium In MediumList
            For Each cls As clsClass In med.ClassList
                ' The count is taken once at loop start, and each pass deletes whatever entry is
                ' at index 0.
                For i = 1 To cls.EntryList.Count
                    cls.EntryList(0).delete(deleteImageFiles, True)
                Next
                ' Each competition class keeps a cached entry list, which has to be rebuilt after
                ' its entries are removed.
                cls.compClass.invalidateCompEntriesCache()
            Next
        Next
        currEntrantList.Remove(Me)
        If deleteDownload Then deleteDownloadFolder()
        ' The package property is read only after the entries are deleted and still finds the
        ' package through PackageID.
        If Not package Is Nothing And deleteFromPackage Then
            package.EntrantIDs.Remove(ID)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the backup folder but renames its Entrant.pcse to Deleted.txt, first removing any
    ''' earlier Deleted.txt because MoveTo will not overwrite.
    ''' </summary>
    Friend Sub deleteDownloadFolder()
        Dim fName As String = downloadBackupDirectory(emailID, False).FullName,
            opt As New IO.FileInfo(IO.Path.Combine(downloadBackupDirectory(emailID, False).FullName, "Entrant.pcse"))

        If opt.Exists Then
            Dim newName As String = IO.Path.Combine(fName, "Deleted.txt")
            If FileIO.FileSystem.FileExists(newName) Then FileIO.FileSystem.DeleteFile(newName,
                                                                                       FileIO.UIOption.OnlyErrorDialogs,
                                                                                       FileIO.RecycleOption.DeletePermanently)
            opt.MoveTo(newName)
        End If
    End Sub

#Region "Totals"
    Friend Function setTotalScore(tCls As clsClass) As Single
        setTotalScore(tCls.medium.Name, tCls.Name)
        Return _TotalScore
    End Function

    ''' <summary>
    ''' "All" works as a wildcard for medium or class. accepted = 0 means each class uses its own
    ''' AcceptedPointsValue. This overwrites the same _TotalScore and _TotalPoints that recalcTotals
    ''' fills.
    ''' </summary>
    Friend Function setTotalScore(ByVal medName As String, ByVal clsName As String, Optional ByVal accepted As Single = 0) As Single
        _TotalScore = 0 : _TotalPoints = 0

        For Each med As clsMedium In MediumList
            If medName = "All" Or medName = med.Name Then
                For Each cls As clsClass In med.ClassList
                    If clsName = "All" Or clsName = cls.Name Then
                        addToTotal(cls, IIf(accepted = 0, cls.compClass.AcceptedPointsValue, accepted))
                    End If
                Next
            End If
        Next
        ' When nothing was scored, points stand in as the score, so ranking by score still orders
        ' entrants on points.
        If _TotalScore = 0 Then _TotalScore = _TotalPoints
        Return _TotalScore
    End Function

    ''' <summary>
    ''' Only pre-selected entries count. Score is summed, each award adds its scoreValue, and an
    ''' accepted entry without awards adds acc. For scores 8 and 9, one award worth 5 and one plain
    ''' acceptance with acc 1, the totals are score 17 and points 6.
    ''' </summary>
    Private Sub addToTotal(ByVal cls As clsClass, ByVal acc As Single)
        For Each ent As clsEntry In cls.EntryList
            If ent.PreSelected Then
                _TotalScore += ent.score
                For Each pAward As clsAward In ent.awards
                    _TotalPoints += pAward.scoreValue
                Next
                If ent.IsAccepted AndAlso ent.awards.Count = 0 Then _TotalPoints += acc
            End If
        Next
    End Sub

    '... Totals - not saved in class XML
    Private _MediaCount As Integer
    Public ReadOnly Property MediaCount As Integer
        Get
            Return _MediaCount
        End Get
    End Property

    Private _ClassCount As Integer
    Public ReadOnly Property ClassCount As Integer
        Get
            Return _ClassCount
        End Get
    End Property

    Private _EntryCount As Integer
    Public ReadOnly Property EntryCount As Integer
        Get
            Return _EntryCount
        End Get
    End Property

    Private _AcceptanceCount As Integer
    Public ReadOnly Property AcceptanceCount As Integer
        Get
            Return _AcceptanceCount
        End Get
    End Property

    Private _MedalCount As Integer
    Public ReadOnly Property MedalCount As Integer
        Get
            Return _MedalCount
        End Get
    End Property

    Private _CommendCount As Integer
    Public ReadOnly Property CommendCount As Integer
        Get
            Return _CommendCount
        End Get
    End Property
    Public ReadOnly Property AwardCount As Integer
        Get
            Return _MedalCount + _CommendCount
        End Get
    End Property

    Private _TotalScore As Single
    Public ReadOnly Property TotalScore As Single
        Get
            Return _TotalScore
        End Get
    End Property

    Private _TotalPoints As Integer
    Public ReadOnly Property TotalPoints As Integer
        Get
            Return _TotalPoints
        End Get
    End Property

    Private _MailBackCount As Integer
    Public ReadOnly Property MailBackCount As Integer
        Get
            Return _MailBackCount
        End Get
    End Property

    Private _DestroyCount As Integer
    Public ReadOnly Property DestroyCount As Integer
        Get
            Return _DestroyCount
        End Get
    End Property

    Private _HoldCount As Integer
    Public ReadOnly Property HoldCount As Integer
        Get
            Return _HoldCount
        End Get
    End Property

    Private _ForwardCount As Integer
    Public ReadOnly Property ForwardCount As Integer
        Get
            Return _ForwardCount
        End Get
    End Property

    ''' <summary>
    ''' Each medium recalculates its own totals first, then the entrant adds them up, so medium
    ''' totals are always fresh when summed.
    ''' </summary>
    Friend Sub recalcTotals()
        _MediaCount = 0 : _ClassCount = 0 : _EntryCount = 0 : _AcceptanceCount = 0 : _MedalCount = 0 : _CommendCount = 0 : _TotalScore = 0 : _TotalPoints = 0 : _MailBackCount = 0 : _DestroyCount = 0 : _HoldCount = 0 : _ForwardCount = 0
        For Each med As clsMedium In MediumList
            med.recalcTotals()
            ' A medium counts only when it has entries.
            If med.EntryCount > 0 Then _MediaCount += 1
            _ClassCount += med.ClassCount
            _EntryCount += med.EntryCount
            _AcceptanceCount += med.AcceptanceCount
            _MedalCount += med.MedalCount
            _CommendCount += med.CommendCount
            _TotalScore += med.TotalScore
            _TotalPoints += med.TotalPoints
            _MailBackCount += med.MailBackCount
            _DestroyCount += med.DestroyCount
            _HoldCount += med.HoldCount
            _ForwardCount += med.ForwardCount
            med = Nothing
        Next
    End Sub
#End Region

    Friend Function calcFee(inPackage As Boolean) As Single
        ' Group members pay nothing on their own, because the owner's fee covers them; with no
        ' currencies set up there is nothing to charge.
        If currComp.CCYList.Count = 0 OrElse IsGroupMember Then Return 0

        If IsGroupOwner Then
            ' Same email, in a group and with at least one entry: these are the members whose fees
            ' the owner pays.
            Dim elist As List(Of clsEntrant) = currEntrantList.FindAll(Function(e) e.Email = Email And e.isInGroup AndAlso e.hasEntry)
            Return calcGroupFee(Me, elist)

        Else
            Return calcEntrantFee(inPackage)
        End If
    End Function

    Friend Function calcEntrantFee(inPackage As Boolean) As Single
        Dim baseFee As Single = 0, extras As Single = 0
        calcEntrantFee(inPackage, baseFee, extras)
        Return baseFee + extras
    End Function

    ''' <summary>
    ''' 1-based currency column used by all the fee getters, because the fee Collections are
    ''' 1-based. It is set by setCCYndx and shared between calls.
    ''' </summary>
    Dim ccyNdx As Integer = 0
    ''' <summary>
    ''' Returns the entry fee in baseFee and the print and offer charges in extras, apart, so
    ''' calcGroupFee can discount the base part only.
    ''' </summary>
    Friend Sub calcEntrantFee(inPackage As Boolean, ByRef baseFee As Single, ByRef extras As Single)
        With currComp
            ' A fixed fee skips every rule below, including prints and offers, and leaves extras
            ' as it was.
            If FeeFixed Then
                baseFee = Fee
                Exit Sub
            End If

            '... Base fee = per entry/class fee
            Dim classCount As Integer = 0
            For Each pMed In .MediumList : classCount += pMed.ClassList.Count : Next
            Call setCCYndx()

            If hasEntry Then
                Dim entCount As Integer = 0, clsCount As Integer = 0, prtCount As Integer = 0
                For Each med As clsMedium In MediumList
                    For Each cls As clsClass In med.ClassList
                        entCount += cls.EntryList.Count
                        If cls.EntryList.Count > 0 Then clsCount += 1
                        ' Prints count toward return postage only for media that are not PDI-only,
                        ' only when prints are mailed back ("M"), and, if the competition returns
                        ' prints only to home entrants, only for home entrants.
                        If Not med.isPDIOnly AndAlso PrintDisposal = "M" AndAlso (Not .PrintReturnHomeOnly Or geography = "Home") _
                         Then prtCount += cls.EntryList.Count
                    Next
                Next
                Dim entrantFee As Single = 0, unitCount As Integer = 0
                ' Per-entry pricing charges each entry. Per-class pricing charges each class with
                ' entries, and because FeeClass is taken off FeeFirst, the first class costs
                ' FeeFirst: FeeFirst 20, FeeClass 5 and three classes give 15 + 5×3 = 30.
                If .FeePerEntry Then
                    entrantFee = getFee("FeeFirst") : unitCount = entCount
                Else
                    entrantFee = getFee("FeeFirst") - getFee("FeeClass") : unitCount = clsCount
                End If
                If unitCount > 0 Then
                    ' Up to the early-bird date every unit gets the early rate. After it, EBUnits
                    ' keeps its stored value unless the payment made no longer covers those units.
                    If Today <= .EBDate Then
                        EBUnits = unitCount
                    ElseIf (getFee("FeeEB") > 0) Then
                        ' An unpaid entrant that did not pay through PayPal is judged against its
                        ' recorded Fee.
                        Dim paidAmount As Single = FeePaid
                        If paidAmount = 0 AndAlso PaymentMethod <> "PP" Then paidAmount = Fee
                        ' EBUnits drops to the number of early units the payment covers. With
                        ' entrantFee 10, FeeEB 2, five stored units and 16 paid, floor((16 - 10) /
                        ' 2) gives 3.
                        If (getFee("FeeEB") > 0) AndAlso paidAmount < entrantFee + (getFee("FeeEB") * EBUnits) Then
                            EBUnits = Math.Floor((paidAmount - entrantFee) / getFee("FeeEB"))
                            If EBUnits < 0 Then EBUnits = 0
                        End If
                        ' There can never be more early units than units charged.
                        If EBUnits > unitCount Then EBUnits = unitCount
                    End If
                    ' Early units cost FeeEB and the rest cost FeeClass. Per entry with FeeFirst
                    ' 10, FeeEB 2, FeeClass 3, five entries and three early units: 10 + 6 + 6 =
                    ' 22.
                    baseFee = entrantFee + (getFee("FeeEB") * EBUnits) + (getFee("FeeClass") * (unitCount - EBUnits))
                End If

                '... apply minimum baseFee, if any
                If baseFee < getFee("FeeMin") Then baseFee = getFee("FeeMin")

                '... apply maximum baseFee, if any
                If getFee("FeeMax") > 0 AndAlso baseFee > getFee("FeeMax") Then baseFee = getFee("FeeMax")

                '... apply discount, if any
                If .MemberDiscount > 0 AndAlso isMember Then baseFee = Math.Round(baseFee * (1 - .MemberDiscount / 100), 2)

                '... apply age-related discount, if any: to entrants under the age limit
                If .AgeDiscount > 0 AndAlso Not OverAgeLimit Then baseFee = baseFee * (1 - .AgeDiscount / 100)

                '... round baseFee down if less than 10-pence 'cos of conversion
                If baseFee < 0.1 Then baseFee = 0

                '... add printing supplement if applicable
                If geography = "" Then baseFee = baseFee + getFee("FeeSupplement")

                ' After the minimum, maximum (when above zero), member discount rounded to two
                ' places and unrounded age discount, the base is cleared below 0.1 and overseas
                ' entrants get the supplement. Prints are then charged for the counted mailed
                ' prints.
                extras += getPrintsFee(prtCount, inPackage)
            End If

            ' Offers are charged even when the entrant has no entries.
            If BuysOffer1 Then extras += getOfferFee(1)
            If BuysOffer2 Then extras += getOfferFee(2)
            If BuysOffer3 Then extras += getOfferFee(3)

        End With
    End Sub

    ''' <summary>
    ''' Each fee property is a Collection with one value per currency; a currency index past its end
    ''' gives 0.
    ''' </summary>
    Friend Function getFee(fType As String) As Single
        Dim paramList As Collection = CType(currComp.getProperty(fType), Collection)
        Return If(ccyNdx > paramList.Count, 0, parseSng(paramList(ccyNdx)))
    End Function

    ''' <summary>
    ''' FeePrintOne is charged per mailed print. The one-off FeePrintAny is added only outside a
    ''' package and only when there are prints to return.
    ''' </summary>
    Friend Function getPrintsFee(mailedPrintsCount As Integer, inPackage As Boolean) As Single
        Call setCCYndx()
        Dim extras As Single = getPrintfee("FeePrintOne") * mailedPrintsCount
        If (Not inPackage And mailedPrintsCount > 0) Then extras += getPrintfee("FeePrintAny")
        Return extras
    End Function

    ''' <summary>
    ''' Home entrants first try the fee name with "Home" added, and a blank value at their currency
    ''' falls back to the general fee.
    ''' </summary>
    Private Function getPrintfee(fType As String) As Single
        '... check for specific home fee
        If geography = "Home" Then
            Dim homeFeeList As Collection = CType(currComp.getProperty(fType & "Home"), Collection)
            If hasPrtFee(homeFeeList) Then
                If Not homeFeeList(ccyNdx).ToString = "" Then
                    Return parseSng(homeFeeList(ccyNdx))
                End If
            End If
        End If

        Dim paramList As Collection = CType(currComp.getProperty(fType), Collection)
        Return If(hasPrtFee(paramList), parseSng(paramList(ccyNdx)), 0)
    End Function

    ''' <summary>
    ''' True when the list has a value at the current currency index.
    ''' </summary>
    Private Function hasPrtFee(feeCol As Collection) As Boolean
        Return feeCol.Count > 0 AndAlso Not ccyNdx > feeCol.Count
    End Function

    ''' <summary>
    ''' ndx is 1-based into OfferList, and an offer past the end costs 0. Home entrants read
    ''' "FeeHome", others read "Fee".
    ''' </summary>
    Friend Function getOfferFee(ndx As Integer) As Single
        setCCYndx()
        If ndx > currComp.OfferList.Count Then Return 0
        Dim paramList As Collection = CType(currComp.OfferList(ndx - 1).getProperty("Fee" & geography), Collection)

        If geography = "Home" Then
            Dim basicList As Collection = CType(currComp.OfferList(ndx - 1).getProperty("Fee"), Collection)
            If ccyNdx > paramList.Count AndAlso ccyNdx > basicList.Count Then
                Return 0
            ElseIf ccyNdx > paramList.Count OrElse paramList(ccyNdx).ToString = "" Then
                ' A home price missing or blank for this currency falls back to the basic price,
                ' which is returned without parseSng and so relies on implicit conversion.
                Return basicList(ccyNdx)
            Else
                Return parseSng(paramList(ccyNdx))
            End If
        Else
            Return If(ccyNdx > paramList.Count, 0, parseSng(paramList(ccyNdx)))
        End If
    End Function

    ''' <summary>
    ''' Aligns each member with the owner, sums the members' base fees and extras, discounts the
    ''' base total and adds one group print charge.
    ''' </summary>
    Friend Function calcGroupFee(owner As clsEntrant, elist As List(Of clsEntrant)) As Single
        Dim inPackage As Boolean = (owner.PrintDisposal = "M")
        Dim sglist As New List(Of clsEntrant)
        Dim totClasses As Integer = 0, totPrints As Integer = 0
        For Each ent As clsEntrant In elist
            If ent.Email = owner.Email Then
                With ent
                    ' Non-owners take the owner's disposal, payment, country and currency, and are
                    ' marked as group members, so this changes the member records as well as
                    ' computing a fee.
                    If Not .IsGroupOwner Then
                        .PrintDisposal = owner.PrintDisposal
                        .PDIDisposal = owner.PDIDisposal
                        .PaymentMethod = owner.PaymentMethod
                        .Country = owner.Country
                        .FeeCcy = owner.FeeCcy
                        .IsGroupMember = True
                    End If
                    For Each med As clsMedium In .MediumList
                        For Each cls As clsClass In med.ClassList
                            ' totClasses counts entries, not classes, and is used as the entries
                            ' measure for the group discount.
                            totClasses += cls.EntryList.Count
                            If med.isPDIOnly = False Then totPrints += cls.EntryList.Count
                        Next
                    Next
                    If .hasEntry Then sglist.Add(ent)
                End With
            End If
        Next
        With owner
            ' Inside this With block, unqualified members such as setCCYndx, PrintDisposal,
            ' geography and getFee belong to Me; when called from calcFee, Me is the owner.
            Call setCCYndx()
            Dim baseTotal As Single = 0, extraTotal As Single = 0
            ' No group discount when the competition leaves members out of group pricing and the
            ' owner is a local member.
            Dim applyDiscount As Boolean = Not (currComp.GroupExcludeMember And .IsLocalMember)
            For Each ent As clsEntrant In sglist
                Dim feeEach As Single = 0, extraFee As Single = 0
                ' applyDiscount is passed as the inPackage flag, so when the discount applies each
                ' member's one-off print charge is left out and the group charge is added once
                ' below.
                ent.calcEntrantFee(applyDiscount, feeEach, extraFee)
                baseTotal += feeEach
                extraTotal += extraFee
            Next

            Dim totFeeEach As Single = baseTotal
            Dim discount As Single = getGroupDiscount(sglist.Count, totClasses)
            ' The discount applies to base fees only; base 100 with a 10% discount gives 90,
            ' rounded to two places. Extras stay whole.
            If discount > 0 And applyDiscount Then totFeeEach = Math.Round(baseTotal * (1 - discount / 100), 2)

            '... add printing fee for group
            If applyDiscount AndAlso totPrints > 0 AndAlso PrintDisposal = "M" _
             Then extraTotal = extraTotal + getFee("FeePrintAny" & geography)

            ' With no discount, the member extras (each including its own one-off print charge)
            ' are simply added to the undiscounted base.
            calcGroupFee = totFeeEach + extraTotal
        End With
    End Function

    ''' <summary>
    ''' Counts entrants or entries depending on GroupFeeByEntrant.
    ''' </summary>
    Friend Function getGroupDiscount(entrants As Integer, entries As Integer) As Integer
        With currComp
            If .GroupFeeList.Count > 0 Then
                '... find highest level of discount
                Dim testVal As Integer = IIf(.GroupFeeByEntrant, entrants, entries)

                ' Scans from the last tier back and returns the first threshold reached, so tiers
                ' listed from low to high give the best discount. With 3→5 and 6→10, seven gives
                ' 10, four gives 5 and two gives 0.
                For ndx As Integer = .GroupFeeList.Count - 1 To 0 Step -1
                    If testVal >= .GroupFeeList(ndx).Threshold Then Return .GroupFeeList(ndx).Discount
                Next
            End If
            Return 0
        End With
    End Function

    ''' <summary>
    ''' Stores the 1-based position of the currency whose symbol matches FeeCcy; if several match,
    ''' the last one is kept.
    ''' </summary>
    Friend Sub setCCYndx()
        With currComp
            For ndx As Integer = 0 To .CCYList.Count - 1
                If .CCYList(ndx).Symbol = FeeCcy Then ccyNdx = ndx + 1
            Next
            ' ccyNdx is not reset first, so with no match it keeps its previous value, or 1 on
            ' first use.
            If ccyNdx = 0 Then ccyNdx = 1
        End With
    End Sub

    ''' <summary>
    ''' Copies personal details from another record and clears the group, package and interest
    ''' flags, so the entrant starts outside any group.
    ''' </summary>
    Friend Sub updatePersonalData(ent As clsEntrant)
        With ent
            LastName = .LastName
            FirstName = .FirstName
            Honours = .Honours
            DateOfBirth = .DateOfBirth
            Language = .Language
            Email = .Email
            Suffix = .Suffix
            PSAXnum = .PSAXnum
            Post = .Post
            Country = .Country
            Phone = .Phone
            MemberAlias = .MemberAlias
            ClubName = .ClubName
            IsLocalMember = .IsLocalMember
            MembershipNumber = .MembershipNumber
        End With
        IsInterested = False
        IsGroupOwner = False
        IsGroupMember = False
        IsPackageOwner = False

        ' For each medium in the source defaults, the source's "medium|class" replaces any
        ' existing default for that medium.
        Dim newClasses As New List(Of String)(ent.DefaultClasses)
        For Each med As String In newClasses
            DefaultClasses.RemoveAll(Function(d) d.Split("|")(0) = med.Split("|")(0))
            DefaultClasses.Add(med)
        Next

        ' A class where the source has entries then becomes that medium's default; if several
        ' classes have entries, the last one wins.
        For Each med As clsMedium In ent.MediumList
            For Each cls As clsClass In med.ClassList
                If cls.hasEntry Then
                    DefaultClasses.RemoveAll(Function(d) d.Split("|")(0) = med.Name)
                    DefaultClasses.Add(med.Name & "|" & cls.Name)
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Runs after an entrant's XML has been read and fills missing data before the base class
    ''' finishes.
    ''' </summary>
    Public Overrides Sub endXMLsection(ByVal cls As Object, ByVal parent As Object)
        With Me
            If appIsExhibition Then
                If .PackageID > 0 And PackageList.Count > 0 And Not optDebug _
              AndAlso PackageList.Find(Function(p) p.ID = .PackageID) Is Nothing Then
                    ' In exhibition mode a missing package either ends the application or switches
                    ' to debug mode, which also skips this check for later entrants.
                    If MsgBox("Unable to locate package " & .PackageID & " for entrant " & .ID & " - continue in debug mode?",
                              vbYesNo, appTitle) = vbNo Then End
                    optDebug = True
                End If
                ' The currency falls back to the club default when there is no competition,
                ' otherwise to the first currency of the competition.
                If .FeeCcy = "" Then
                    If currComp Is Nothing Then
                        .FeeCcy = optClubDefaultCCYsymbol
                    ElseIf currComp.CCYList.Count > 0 Then
                        .FeeCcy = currComp.CCYList(0).Symbol
                    End If
                    ' Only for records that had no currency: payment methods the competition does
                    ' not accept become "CA".
                    If currComp IsNot Nothing AndAlso Not currComp.PayByPayPal And .PaymentMethod = "PP" _
                Then .PaymentMethod = "CA"

                    If currComp IsNot Nothing AndAlso Not currComp.PayByCC And .PaymentMethod = "CC" _
                Then .PaymentMethod = "CA"
                End If
            Else
                ' Outside exhibition mode, an empty country becomes the competition's home
                ' country, or the club's when there is no competition.
                If .Country = "" Then
                    If currComp Is Nothing Then
                        .Country = optClubHomeCountry
                    Else
                        .Country = currComp.HomeCountry
                    End If
                End If
            End If
        End With
        MyBase.endXMLsection(cls, parent)
    End Sub

    ''' <summary>
    ''' The four money tags are stored encrypted and decrypted as they are read; every other tag
    ''' passes through unchanged.
    ''' </summary>
    Public Overrides Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Select Case tag
            Case "Fee", "FeePaid", "PPPayment", "PPReference" : Return Decrypt(value, "YOUR_ENCRYPTION_KEY")
        End Select
        Return value
    End Function

    ''' <summary>
    ''' Encrypts the same four tags with the same key on export, so a saved file loads back through
    ''' xmlPropertyValue.
    ''' </summary>
    Friend Overrides Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Select Case tag
            Case "Fee", "FeePaid", "PPPayment", "PPReference" : Return Encrypt(obj, "YOUR_ENCRYPTION_KEY")
        End Select
        Return obj
    End Function

End Class

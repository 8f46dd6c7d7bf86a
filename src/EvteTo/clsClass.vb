' Models one competition class inside a medium, with its entries, ID allocation, totals, result
' flags and ranking. The class's entries are gathered from every entrant into a lazily built list,
' compEntries. That list stays cached until invalidateCompEntriesCache clears it, so callers must
' invalidate after entrants or their entries change. Entry IDs come from the competition, the
' medium or this class, under IDlock, depending on the competition's ID sequence setting.
' recalcTotals fills the counters from EntryList, while ranking and the result flags work on
' compEntries. Option Compare Text makes the = and > string comparisons here case-insensitive.
Option Compare Text

Partial Public Class clsClass
    Inherits clsClassBase
    Implements IComparable(Of clsClass)

    ''' <summary>
    ''' Nothing until compEntries is first read, and reset to Nothing by invalidateCompEntriesCache.
    ''' </summary>
    Private _compEntries As List(Of clsEntry)
    Private _lastEntryID As Integer = 0
    ''' <summary>
    ''' Pool of unused ID numbers for randomID. Each number drawn is removed from the pool, so it is
    ''' not handed out twice.
    ''' </summary>
    Private _IDnos As New List(Of Short)
    ''' <summary>
    ''' Seeded from the millisecond part of the clock, a value from 0 to 999.
    ''' </summary>
    Private rnd As New Random(DateTime.Now.Millisecond)
    Private _isVirtual As Boolean
    Friend classJudges As New List(Of clsJudge)

    ''' <summary>
    ''' Has a public setter but is not touched by recalcTotals.
    ''' </summary>
    Private _maxEntryScore As Single = 0
    ''' <summary>
    ''' Filled by recalcTotals and stale until it runs. Only EntryCount can also be set from
    ''' outside.
    ''' </summary>
    Private _EntryCount As Integer = 0
    Private _AcceptanceCount As Integer
    Private _MedalCount As Integer
    Private _CommendCount As Integer
    Private _TotalScore As Single
    Private _TotalPoints As Integer
    Private _MailBackCount As Integer
    Private _DestroyCount As Integer
    Private _HoldCount As Integer
    Private _ForwardCount As Integer

    Public ReadOnly Property index
        Get
            ' Linear search by name, case-insensitive under Option Compare Text. A class that is
            ' not found gives 0, the same as the first position.
            For i = 0 To medium.ClassList.Count - 1
                If medium.ClassList(i).Name = Name Then
                    Return i
                End If
            Next
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Collects this class's entries across every entrant by matching medium and class names, so
    ''' two entrants with 3 entries each give a list of 6.
    ''' </summary>
    Public ReadOnly Property compEntries As List(Of clsEntry)
        Get
            'use delayed instantiation to build the blocking specific entry list
            If _compEntries Is Nothing Then
                _compEntries = New List(Of clsEntry)
                ' With no current entrant list, an empty list is cached and stays empty until the
                ' cache is invalidated.
                If currEntrantList IsNot Nothing Then
                    For Each c In currEntrantList
                        Dim m = c.findMedium(medium.Name)
                        If m IsNot Nothing Then
                            Dim cl = m.findClass(Name)
                            If cl IsNot Nothing Then
                                _compEntries.AddRange(cl.EntryList)
                            End If
                        End If
                    Next
                End If
            End If
            Return _compEntries
        End Get
    End Property
    Public Property lastEntryID As Integer
        Get
            Return _lastEntryID
        End Get
        Set(value As Integer)
            _lastEntryID = value
        End Set
    End Property
    ''' <summary>
    ''' With preliminary set on a print or both medium, a placeholder ID is returned and the
    ''' sequence setting is ignored. If IDSequence matches no case, the getter ends without a Return
    ''' and yields 0.
    ''' </summary>
    Public ReadOnly Property nextEntryID(Optional preliminary As Boolean = False) As Integer
        Get
            SyncLock IDlock
                If preliminary AndAlso (medium.IsPrint Or medium.IsBoth) Then
                    Return currComp.nextPrintPlaceholderID
                End If
                Select Case currComp.IDSequence
                    Case clsCompetition.idSequenceEnum.BasedOnCompetition
                        Return medium.competition.nextEntryID
                    Case clsCompetition.idSequenceEnum.BasedOnMedium
                        Return medium.nextEntryID
                    Case clsCompetition.idSequenceEnum.BasedOnClass
                        ' Incremented inside the lock so that concurrent callers get distinct
                        ' numbers. A last ID of 41 returns 42.
                        _lastEntryID += 1
                        Return _lastEntryID
                End Select
            End SyncLock
        End Get
    End Property

    Public Property IDnos As List(Of Short)
        Get
            Return _IDnos
        End Get
        Set(value As List(Of Short))
            _IDnos = value
        End Set
    End Property

    Public ReadOnly Property randomID As Integer
        Get
            SyncLock IDlock
                If IDnos.Count > 0 Then
                    ' Random.Next excludes its upper bound, so any pool index can be chosen.
                    Dim ndx = rnd.Next(0, IDnos.Count)
                    Dim id = IDnos(ndx)
                    IDnos.RemoveAt(ndx)
                    Return id
                End If
                ' With the pool empty, gives the entry count plus one, for example 6 for 5
                ' entries. Nothing is consumed, so repeated calls return the same number until the
                ' count changes.
                Return compEntries.Count + 1
            End SyncLock
        End Get
    End Property

    Public Overloads Property nameLit(Optional translate As Boolean = False) As String
        Get
            Dim result As String = ""
            If translate Then
                ' Under Option Compare Text the language code is matched case-insensitively. An
                ' unknown code leaves result empty and falls through to the base literal.
                Select Case userdata.languageCode
                    Case "de" : result = NameLit_de
                    Case "es" : result = NameLit_es
                    Case "fr" : result = NameLit_fr
                    Case "it" : result = NameLit_it
                    Case "tr" : result = NameLit_tr
                End Select
            End If
            ' Fallback order is the translated literal, then the base literal, then Name.
            If result = "" Then result = MyBase.NameLit
            If result = "" Then
                Return Name
            End If
            Return result
        End Get
        Set(value As String)
            MyBase.NameLit = value
        End Set
    End Property

    Public ReadOnly Property className(Optional translate As Boolean = False) As String
        Get
            ' With several media, the medium's literal is appended after a space to tell
            ' same-named classes apart.
            If currComp.MediumList.Count > 1 Then
                Return nameLit(translate) + " " + medium.nameLit(translate)
            Else
                Return compClass.nameLit(translate)
            End If
        End Get
    End Property

    Public ReadOnly Property preferredExtension
        Get
            ' String.Contains is case-sensitive whatever Option Compare says, so "JPG" falls to
            ' the last branch and gives ".JPG". "png" gives ".png".
            If PreferredFileType.Contains("jpg") Then
                preferredExtension = ".jpg"
            ElseIf PreferredFileType.Contains(".tif") Then
                preferredExtension = ".tif"
            Else
                preferredExtension = "." + PreferredFileType
            End If
        End Get
    End Property

    Public ReadOnly Property isReviewOnly As Boolean
        Get
            ' A maximum score of zero marks the class as review-only.
            Return MaxScore = 0
        End Get
    End Property

    Public ReadOnly Property isMarked As Boolean
        Get
            Dim marked As Boolean = False
            ' Stops at the first marked entry.
            For Each e In compEntries
                If e.isMarked Then
                    marked = True
                    Exit For
                End If
            Next
            Return marked
        End Get
    End Property

    Public ReadOnly Property maxScorePass As Integer
        Get
            Dim result As Integer = 0
            For Each e In compEntries
                With e
                    ' Uses the highest pass index, that is count minus one. Lists with 1, 3 and 2
                    ' passes give 2, and no entries give 0.
                    If e.ScorePassList.Count - 1 > result Then result = e.ScorePassList.Count - 1
                End With
            Next
            Return result
        End Get
    End Property

    Public ReadOnly Property clubsInClass As List(Of clsClub)
        Get
            Dim result As New List(Of clsClub)
            For Each er In compEntries
                With er
                    ' Deduplicates by club name, case-insensitively, keeping clubs in order of
                    ' first appearance.
                    If result.Find(Function(c) c.Name = .entrant.ClubName) Is Nothing Then
                        result.Add(.entrant.club)
                    End If
                End With
            Next
            Return result
        End Get
    End Property

    Public ReadOnly Property OversizeAction As String
        Get
            ' A non-empty class setting overrides the competition default.
            If ClassOversizeAction = "" _
                    Then Return currComp.DefaultOversizeAction _
                    Else Return ClassOversizeAction
        End Get
    End Property

    Public ReadOnly Property leagueClassName As String
        Get
            ' A medium named Print with a class named Mono gives "Print:Mono".
            Return medium.Name + ":" + Name
        End Get
    End Property

    Public Property isVirtual As Boolean
        Get
            Return _isVirtual
        End Get
        Set(value As Boolean)
            _isVirtual = value
        End Set
    End Property

    Public Property maxEntryScore As Single
        Get
            Return _maxEntryScore
        End Get
        Set(value As Single)
            _maxEntryScore = value
        End Set
    End Property

    Public Property EntryCount As Integer
        Get
            Return _EntryCount
        End Get
        Set(value As Integer)
            _EntryCount = value
        End Set
    End Property

    Public ReadOnly Property AcceptanceCount As Integer
        Get
            Return _AcceptanceCount
        End Get
    End Property

    Public ReadOnly Property MedalCount As Integer
        Get
            Return _MedalCount
        End Get
    End Property

    Public ReadOnly Property CommendCount As Integer
        Get
            Return _CommendCount
        End Get
    End Property

    Public ReadOnly Property AwardCount As Integer
        Get
            ' Derived from counters set by recalcTotals, so it is stale until that runs.
            Return _MedalCount + _CommendCount
        End Get
    End Property

    Public ReadOnly Property TotalScore As Single
        Get
            Return _TotalScore
        End Get
    End Property

    Public ReadOnly Property TotalPoints As Integer
        Get
            Return _TotalPoints
        End Get
    End Property

    Public ReadOnly Property MailBackCount As Integer
        Get
            Return _MailBackCount
        End Get
    End Property

    Public ReadOnly Property DestroyCount As Integer
        Get
            Return _DestroyCount
        End Get
    End Property

    Public ReadOnly Property HoldCount As Integer
        Get
            Return _HoldCount
        End Get
    End Property

    Public ReadOnly Property ForwardCount As Integer
        Get
            Return _ForwardCount
        End Get
    End Property

    ''' <summary>
    ''' Counters are zeroed first, so each call gives the true totals.
    ''' </summary>
    Friend Sub recalcTotals()
        _EntryCount = 0 : _AcceptanceCount = 0 : _MedalCount = 0 : _CommendCount = 0 : _TotalScore = 0 : _TotalPoints = 0 : _MailBackCount = 0 : _DestroyCount = 0 : _HoldCount = 0 : _ForwardCount = 0
        ' Works over this object's own EntryList, not the aggregated compEntries.
        For Each en In EntryList
            With en
                ' In an exhibition, only preselected entries are counted. Otherwise every entry is
                ' counted.
                If Not currComp.IsExhibition Or .PreSelected Then
                    _EntryCount += 1
                    'count accepted entries
                    If .IsAccepted Then _AcceptanceCount += 1
                    'add the class points value
                    If .IsAccepted AndAlso .awards.Count = 0 Then _TotalPoints += en.compClass.AcceptedPointsValue
                    'process all award types
                    For Each a In .AwardList
                        With a
                            ' Acceptance points are added only when an entry has no awards, and an
                            ' awarded entry earns each award's scoreValue instead. An accepted
                            ' entry with one medal worth 5 adds 1 medal and 5 points.
                            If .isMedal Or .isPlace Then _MedalCount += 1
                            If .isCommended Or .isRibbon Then _CommendCount += 1
                            _TotalPoints += a.scoreValue
                        End With
                    Next
                    'add up the highest pass score for each entry
                    _TotalScore += en(-1)
                    'anything to do with disposal of printed images is unique to the medium
                    If medium.IsPrint() Then
                        ' Only destroy, hold and forward are counted for print media, so a print
                        ' entrant with mail disposal is counted nowhere.
                        Select Case en.entrant.PrintDisposal
                            Case clitDisposalDestroy
                                _DestroyCount += 1
                            Case clitDisposalHold
                                _HoldCount += 1
                            Case clitDisposalForward
                                _ForwardCount += 1
                        End Select
                    ElseIf en.entrant.PrintDisposal = clitDisposalMail Then
                        _MailBackCount += 1
                    End If
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Bit flags: 1 means some entry has a score above zero and 2 means some entry has an award. A
    ''' value of 0 means not yet known, so a class with neither is rescanned on every read.
    ''' </summary>
    Private resultType As Byte = 0
    Public ReadOnly Property hasScores As Boolean
        Get
            If resultType = 0 Then setResultsType()
            ' The Byte result, 0 or 1, is converted to Boolean.
            Return resultType And 1
        End Get
    End Property

    Public ReadOnly Property hasAwards As Boolean
        Get
            If resultType = 0 Then setResultsType()
            Return resultType And 2
        End Get
    End Property

    Public ReadOnly Property hasScoresAndAwards As Boolean
        Get
            If resultType = 0 Then setResultsType()
            ' Both bits set gives 3.
            Return resultType = 3
        End Get
    End Property

    ''' <summary>
    ''' Once nonzero, the flags are cached and not recomputed when entries change.
    ''' </summary>
    Private Sub setResultsType()
        resultType = 0
        For Each er In compEntries
            With er
                If .scoreEntry > 0 Then
                    resultType = resultType Or 1
                End If
                If .hasAward Then
                    resultType = resultType Or 2
                End If
            End With
        Next
    End Sub

    Public ReadOnly Property hasAcceptance As Boolean
        Get
            For Each en In compEntries
                If en.IsAccepted Then Return True
            Next
            Return False
        End Get
    End Property

    Public Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    Public Function SortKey()
        Return Name
    End Function

    Public Overrides Function ToString() As String
        Return SortKey()
    End Function

    ''' <summary>
    ''' Under Option Compare Text, names differing only in case compare equal. "Colour" against
    ''' "Mono" gives -1.
    ''' </summary>
    Public Overloads Function CompareTo(ByVal other As clsClass) As Integer _
        Implements IComparable(Of clsClass).CompareTo

        Select Case SortKey()
            Case other.SortKey()
                Return 0
            Case Else
                Return IIf(other.SortKey() > SortKey(), -1, 1)
        End Select

    End Function

    Public ReadOnly Property hasEntry As Boolean
        Get
            ' When the grandparent is a competition, the aggregated entries are checked. Otherwise
            ' only this object's own entries are.
            If TypeOf parent.parent Is clsCompetition Then
                Return compEntries.Count > 0
            Else
                Return EntryList.Count > 0
            End If
        End Get
    End Property

    Public ReadOnly Property hasReviewComments As Boolean
        Get
            For Each e In EntryList
                If e.hasComment Then Return True
            Next
            Return False
        End Get
    End Property

    Public Overrides Sub writeData(ByVal xmlwriter As clsXMLwriter)
        'if exporting this class for a medium, ignore the medium
        If TypeOf medium.parent Is clsCompetition Then
            MyBase.writeData(xmlwriter)
            Exit Sub
        End If
        With xmlwriter
            .WriteStartElement("Class")
            .WriteAttributeString("Name", xmlExportObject("Name", Name))

            ' The isPortfolio attribute is written only when true, so its absence means false.
            If isPortfolio Then .WriteAttributeString("isPortfolio", "True")

            'output the entries
            For Each er In EntryList
                er.writeData(xmlwriter)
            Next

            ' Closed after the entries so that they nest inside the Class element.
            .WriteEndElement()
        End With
    End Sub

    Friend Sub invalidateCompEntriesCache()
        ' The next read of compEntries rebuilds the list from the entrants.
        _compEntries = Nothing
    End Sub

    Friend Sub addCompEntry(ByVal er As clsEntry)
        ' Reading compEntries first builds the list, so the entry is appended to the rebuilt list.
        ' It survives a later invalidation only if it is reachable through an entrant.
        compEntries.Add(er)
    End Sub

    Friend Sub rankEntries(Optional ByVal preserve As Boolean = False)

        ' An empty list leaves every rank unchanged.
        If compEntries.Count <= 0 Then Exit Sub

        Dim entrys As List(Of clsEntry)
        If preserve Then
            ' preserve sorts a copy so the cached order is kept. The scoreRank values are still
            ' written onto the shared entry objects.
            entrys = New List(Of clsEntry)(compEntries)
        Else
            entrys = compEntries
        End If

        ' The rank loop below relies on this key ordering entries from the highest score first.
        clsEntry.setSortKey(cskScore)
        entrys.Sort()
        Dim score = entrys(0).sortScore
        Dim rank = 1

        For i = 0 To entrys.Count - 1
            Dim e = entrys(i)
            If e.sortScore = 0.0 Then
                ' A zero score marks the entry as unranked.
                e.scoreRank = Integer.MaxValue
            Else
                ' A lower score gives either dense ranks or positional ranks. For scores 30, 30
                ' and 28, dense ranking gives 1, 1, 2 and positional gives 1, 1, 3.
                If e.sortScore < score Then rank = IIf(optTopNbyRank, rank + 1, i + 1)
                e.scoreRank = rank
                score = e.sortScore
            End If
        Next

        For i = 0 To entrys.Count - 1
            'deal with exhibitions that assign a starting rank number to a won award
            If entrys(i).userRank > 0 Then
                ' Applied after the computed ranks so that the other entries sharing the chosen
                ' rank are shifted before the user rank is stored.
                reRank(entrys, i, entrys(i).userRank)
                entrys(i).scoreRank = entrys(i).userRank
            End If
        Next

        If Not preserve Then
            ' The cached list is re-sorted by rank, then score, then ID.
            clsEntry.setSortKey(cskRank, cskScore, cskID)
            entrys.Sort()
        End If

    End Sub

    Private Sub reRank(entries As List(Of clsEntry), ByVal ndx As Integer, ByVal newRank As Integer)

        'gather the entries with the same rank as the first arg, starting with the firt arg
        Dim sameRank As New Collection
        ' Holds list indices, starting with the entry being given a user rank.
        sameRank.Add(ndx)

        Dim i = 0
        ' getNextRankEntry increments before each test, so scanning starts at index 1. Entries
        ' that carry a user rank are skipped.
        While getNextRankEntry(entries, i)
            If entries(i).scoreRank = newRank Then
                sameRank.Add(i)
            ElseIf entries(i).scoreRank > newRank Then
                Exit While
            End If
        End While

        'rank all sharers that follow the first one bumping them up one rank, if necessary
        If i < entries.Count AndAlso
                entries(ndx).scoreRank < Integer.MaxValue AndAlso
                entries(i).scoreRank = entries(ndx).scoreRank + 1 Then
            ' If the entry where the scan stopped sits exactly one rank past the original entry's
            ' rank, it is bumped first, recursively, so the shift cascades down the ranks.
            reRank(entries, i, entries(i).scoreRank)
        End If

        'now rank the original tied entries
        For Each i In sameRank
            ' Each collected entry, the original included, moves down one rank. Unranked entries
            ' at MaxValue are left alone, which also avoids overflow.
            If entries(i).scoreRank < Integer.MaxValue Then entries(i).scoreRank += 1
        Next

    End Sub

    Private Function getNextRankEntry(entries As List(Of clsEntry), ByRef ndx As Integer) As Boolean
        ' ndx is passed ByRef and is left at or past Count when the scan ends, which the caller's
        ' i < entries.Count test relies on.
        ndx += 1
        If ndx > entries.Count - 1 Then Return False
        Do While entries(ndx).userRank > -1
            ndx += 1
            If ndx > entries.Count - 1 Then Return False
        Loop
        Return True
    End Function

End Class

' Rebuilds a league of competitions from result files and then totals each entrant's counted
' entries per class. buildResults calls buildLeague first. For each competition whose file exists
' and imports, buildLeague has storeResults copy the imported currComp and currEntrantList into
' that competition's LeagueClassList. After that, buildResults regroups the stored entries into
' lClsList by move, merge and membership rules and sums them. Everything reads shared state
' (currLeague, currComp, currEntrantList, membersList), and Option Compare Text makes every = and
' > on names case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Collections.Generic

Public Class clsLeague
    Inherits clsLeagueBase
    Implements IComparable(Of clsLeague)

    Public Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    ''' <summary>
    ''' Brings the league up to date: each competition that has a file is read and its results are
    ''' stored in the league (class, league entrant, entries); a missing one keeps its stored
    ''' results (see useStoredComp). Every class gets a spec named "Medium:Class", every entrant a
    ''' league entrant (matched by name) and every alias (Aname) its entrant. Returns False when the
    ''' user stops. Runs on currLeague, which the league classes read.
    ''' </summary>
    Friend Function buildLeague() As Boolean
        For Each lComp As clsLeagueComp In LeagueCompList
            ' The conditions short-circuit, so import runs only for an existing file. A failed
            ' import falls through to useStoredComp exactly like a missing file, leaving that
            ' competition's earlier results in place.
            If lComp.Path <> "" AndAlso FileIO.FileSystem.FileExists(lComp.Path) AndAlso importLeagueCompetition(lComp.Path) Then
                storeResults(lComp)
            ElseIf Not lComp.useStoredComp() Then
                Return False
            End If
        Next
        ' Totals are reset and recounted over all competitions, stored ones included, so repeated
        ' builds don't accumulate.
        For Each lEnt As clsLeagueEntrant In LeagueEntrantList
            lEnt.totalEntries = 0
        Next
        For Each lComp As clsLeagueComp In LeagueCompList
            For Each lCls As clsLeagueClass In lComp.LeagueClassList
                ' After this loop every league class in every competition has a Spec, because a
                ' class with no spec gets a new one added to the list.
                lCls.Spec = LeagueClassSpecList.Find(Function(s) s.Name = lCls.Name)
                If lCls.Spec Is Nothing Then
                    lCls.Spec = New clsLeagueClassSpec(Me) With {.Name = lCls.Name}
                    LeagueClassSpecList.Add(lCls.Spec)
                End If
                For Each lce As clsLeagueCompEntrant In lCls.LeagueCompEntrantList
                    lce.entrant.totalEntries += lce.LeagueEntryList.Count
                Next
            Next
        Next
        ' Sorting uses clsLeagueClassSpec.CompareTo, which orders by Name.
        LeagueClassSpecList.Sort()
        ' Someone combined with a member who has entered none of the competitions.
        For Each lEnt As clsLeagueEntrant In LeagueEntrantList.ToArray
            If lEnt.Aname <> "" AndAlso findAliasEntrant(lEnt.Aname) Is Nothing Then
                Dim mbr As clsEntrant = membersList.Find(Function(m) m.ShortName = lEnt.Aname)
                If mbr Is Nothing Then
                    ' No member has that ShortName, so the alias itself becomes the first name,
                    ' with an empty last name, counted as a paid-up member.
                    addEntrant(lEnt.Aname, "", True, True)
                Else
                    addEntrant(mbr.FirstName, mbr.LastName, True, mbr.IsPaidUp)
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Replaces the stored results of lComp with those of the competition just read (currComp).
    ''' </summary>
    Private Sub storeResults(lComp As clsLeagueComp)
        ' Clearing first makes a re-read replace the stored results rather than append. This loop
        ' ranks every class and creates its league class even when it has no entries, so er.rank
        ' is set before entries are copied below.
        lComp.LeagueClassList.Clear()
        For Each med As clsMedium In currComp.MediumList
            For Each cls As clsClass In med.ClassList
                cls.rankEntries(False)
                lComp.getLeagueClass(cls)
            Next
        Next
        For Each ent As clsEntrant In currEntrantList
            For Each med As clsMedium In ent.MediumList
                For Each cls As clsClass In med.ClassList
                    ' Skipping empty classes means an entrant gets a league entrant only once they
                    ' have at least one entry.
                    If cls.EntryList.Count = 0 Then Continue For
                    ' Entrants are matched by first and last name, case-insensitively. A new name
                    ' gets the next ID.
                    Dim lEnt As clsLeagueEntrant = LeagueEntrantList.Find(Function(l) l.FirstName = ent.FirstName AndAlso l.LastName = ent.LastName)
                    If lEnt Is Nothing Then lEnt = addEntrant(ent.FirstName, ent.LastName, ent.isMember, ent.IsPaidUp)
                    ' Each league class has one record per entrant ID, created on first use, so
                    ' all of that entrant's entries in the class go into one list.
                    Dim lce As clsLeagueCompEntrant = lComp.getLeagueClass(cls.leagueClassName).getLeagueCompEntrant(lEnt.ID)
                    For Each er As clsEntry In cls.EntryList
                        ' Ranks are capped, so for example a rank of 150000 is stored as 99999.
                        Dim rank As Single = er.rank
                        lce.LeagueEntryList.Add(New clsLeagueEntry(lce) With {.Score = er.score, .Rank = IIf(rank < 99999, rank, 99999), .Award = er.awardName})
                    Next
                Next
            Next
        Next
    End Sub

    Private Function addEntrant(firstName As String, lastName As String, isMember As Boolean, isPaidUp As Boolean) As clsLeagueEntrant
        Dim lEnt As New clsLeagueEntrant(Me) With {.FirstName = firstName, .LastName = lastName, .IsMember = isMember, .IsPaidUp = isPaidUp}
        ' The new ID is one more than the largest existing ID, or 1 for an empty list. For
        ' example, existing IDs 1, 2 and 5 give 6.
        lEnt.ID = 1 + LeagueEntrantList.Select(Function(l) l.ID).DefaultIfEmpty(0).Max
        LeagueEntrantList.Add(lEnt)
        Return lEnt
    End Function

    ''' <summary>
    ''' Builds the league, then gives each competition its list of league classes (lClsList) with
    ''' each counted entrant's Entries, Score and Points (leList). An entrant's entries in a class go
    ''' to the class the entrant's move names (none if excluded), then to the class that class
    ''' merges with, whose spec rules them; ignored classes, and non-members or non-paid-up
    ''' entrants where the league excludes them, are left out; an alias counts for the entrant it
    ''' names. Each entry's points follow the spec (setPoints); of an entrant's entries in a
    ''' competition the first MaxEntries count, and of those the IncludeHighEntries best (else all
    ''' but the ExcludeLowEntries lowest) make the score and points.
    ''' </summary>
    Friend Function buildResults() As Boolean
        If Not buildLeague() Then Return False
        For Each lComp As clsLeagueComp In LeagueCompList
            ' A fresh list per run keeps counted results separate from the raw LeagueClassList and
            ' stops them accumulating across builds.
            lComp.lClsList = New List(Of clsLeagueClass)
            For Each lCls As clsLeagueClass In lComp.LeagueClassList
                For Each lce As clsLeagueCompEntrant In lCls.LeagueCompEntrantList
                    Dim lEnt As clsLeagueEntrant = lce.entrant
                    Dim toName As String = lCls.Name
                    ' When the entrant has an item for this class name, its ToClass replaces the
                    ' target class name.
                    If lEnt(lCls.Name) IsNot Nothing Then toName = lEnt(lCls.Name).ToClass
                    Dim spec As clsLeagueClassSpec = LeagueClassSpecList.Find(Function(s) s.Name = toName)
                    ' A merge is followed one step only. If A merges with B, entries count under B
                    ' even if B merges elsewhere. A MergeWith naming no spec leaves spec Nothing,
                    ' so the entries are skipped.
                    If spec IsNot Nothing AndAlso Not spec.Ignore AndAlso spec.MergeWith <> "" Then spec = LeagueClassSpecList.Find(Function(s) s.Name = spec.MergeWith)
                    If spec Is Nothing OrElse spec.Ignore Then Continue For
                    ' The membership checks below apply to the aliased entrant, not the alias.
                    If lEnt.Aname <> "" Then lEnt = findAliasEntrant(lEnt.Aname)
                    If (ExcludeNonMembers AndAlso Not lEnt.IsMember) OrElse (ExcludeNonPaidUpMembers AndAlso Not lEnt.IsPaidUp) Then Continue For
                    ' Counted records are keyed by entrant ID, so an alias's entries join the
                    ' named entrant's own entries in the same class.
                    Dim counted As clsLeagueCompEntrant = lComp.getlcls(spec.Name).getLent(lEnt.ID)
                    For Each le As clsLeagueEntry In lce.LeagueEntryList
                        ' Cloning onto the counted record leaves the stored entry untouched. The
                        ' spec must be set before setPoints, which follows it.
                        Dim entry As clsLeagueEntry = le.clone(counted)
                        entry.leagueClassSpec = spec
                        entry.setPoints()
                        counted.LeagueEntryList.Add(entry)
                    Next
                Next
            Next
            For Each lCls As clsLeagueClass In lComp.lClsList
                For Each counted As clsLeagueCompEntrant In lCls.leList
                    Dim entries As List(Of clsLeagueEntry) = counted.LeagueEntryList
                    ' MaxEntries keeps the first entries in list order, not the best. For example,
                    ' MaxEntries 3 with 5 entries keeps the first 3, and Entries becomes 3.
                    If lCls.Spec.MaxEntries > 0 AndAlso entries.Count > lCls.Spec.MaxEntries Then entries = entries.GetRange(0, lCls.Spec.MaxEntries)
                    counted.Entries = entries.Count
                    ' IncludeHighEntries takes precedence when both it and ExcludeLowEntries are
                    ' set. A copy is passed so counted.LeagueEntryList itself stays whole.
                    If lCls.Spec.IncludeHighEntries > 0 Then
                        entries = qualifyingList(New List(Of clsLeagueEntry)(entries), lCls.Spec.IncludeHighEntries)
                    ElseIf lCls.Spec.ExcludeLowEntries > 0 Then
                        entries = qualifyingList(New List(Of clsLeagueEntry)(entries), lCls.Spec.ExcludeLowEntries, True)
                    End If
                    ' Score and Points use the filtered list, while Entries counts the entries
                    ' before high/low filtering.
                    counted.Score = entries.Sum(Function(e) e.Score)
                    counted.Points = entries.Sum(Function(e) e.Points)
                Next
            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' The league entrant whose name ("First Last") an alias (Aname) gives; Nothing if none.
    ''' </summary>
    Friend Function findAliasEntrant(ByVal aName As String) As clsLeagueEntrant
        ' The stored short name is trimmed before the case-insensitive comparison.
        Return LeagueEntrantList.Find(Function(e) e.shortName.Trim = aName)
    End Function
#Region "sort"
    Public Function SortKey()
        Return Name
    End Function
    Public Overrides Function ToString() As String
        Return SortKey()
    End Function
    Function CompareTo(ByVal other As clsLeague) As Integer _
        Implements IComparable(Of clsLeague).CompareTo
        If SortKey() = other.SortKey() Then
            Return 0 ' equal 
        Else
            ' IIf returns Object, which Option Strict Off converts to Integer. Names differing
            ' only in case compare equal under Option Compare Text.
            Return IIf(other.SortKey() > SortKey(), -1, 1) ' ascending
        End If
    End Function
#End Region
End Class

''' <summary>
''' Award names sort ascending and case-insensitively by Name.
''' </summary>
Public Class clsLeagueAward
    Inherits clsLeagueAwardBase
    Implements IComparable(Of clsLeagueAward)

    Public Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

#Region "sort"
    Public Function SortKey()
        Return Name
    End Function
    Public Overrides Function ToString() As String
        Return SortKey()
    End Function
    Function CompareTo(ByVal other As clsLeagueAward) As Integer _
        Implements IComparable(Of clsLeagueAward).CompareTo
        If SortKey() = other.SortKey() Then
            Return 0 ' equal 
        Else
            Return IIf(other.SortKey() > SortKey(), -1, 1) ' ascending
        End If
    End Function
#End Region
End Class

Partial Public Class clsLeagueClass
    Inherits clsLeagueClassBase
    Implements IComparable(Of clsLeagueClass)
    ''' <summary>
    ''' Spec can be Nothing when the class is created before its spec exists; buildLeague fills it
    ''' in.
    ''' </summary>
    Public Property Spec As clsLeagueClassSpec
    ''' <summary>
    ''' leList holds the counted records filled by getLent, separate from the raw
    ''' LeagueCompEntrantList.
    ''' </summary>
    Public Property leList As List(Of clsLeagueCompEntrant) = New List(Of clsLeagueCompEntrant)
    ''' <summary>
    ''' Finds or creates the raw record for an entrant ID, so each ID appears at most once in
    ''' LeagueCompEntrantList.
    ''' </summary>
    Friend Function getLeagueCompEntrant(ByVal ID As Integer)
        Dim lce As clsLeagueCompEntrant = LeagueCompEntrantList.Find(Function(e) e.ID = ID)
        If lce Is Nothing Then
            lce = New clsLeagueCompEntrant(Me)
            lce.ID = ID
            LeagueCompEntrantList.Add(lce)
        End If
        Return lce

    End Function
    Friend Function getLent(ByVal id As Integer) As clsLeagueCompEntrant
        Dim lce As clsLeagueCompEntrant = leList.Find(Function(e) e.ID = id)
        If lce Is Nothing Then
            lce = New clsLeagueCompEntrant(Me)
            lce.ID = id
            leList.Add(lce)
        End If
        Return lce
    End Function
    ''' <summary>
    ''' If no entrant has that short name, findAliasEntrant returns Nothing and reading .ID raises
    ''' NullReferenceException.
    ''' </summary>
    Friend Function getLent(ByVal aName As String) As clsLeagueCompEntrant
        Return getLent(currLeague.findAliasEntrant(aName).ID)
    End Function
    Public Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
#Region "sort"
    Public Function SortKey()
        Return Name
    End Function
    Public Overrides Function ToString() As String
        Return SortKey()
    End Function
    Function CompareTo(ByVal other As clsLeagueClass) As Integer _
        Implements IComparable(Of clsLeagueClass).CompareTo
        If SortKey() = other.SortKey() Then
            Return 0 ' equal 
        Else
            Return IIf(other.SortKey() > SortKey(), -1, 1) ' ascending
        End If
    End Function
#End Region
End Class

Public Class clsLeagueClassSpec
    Inherits clsLeagueClassSpecBase
    Implements IComparable(Of clsLeagueClassSpec)
    ''' <summary>
    ''' Lists this spec with the specs that merge directly into it. For example, "A" with "B"
    ''' merging into it gives "A + B". Names are read from currLeague, and indirect merges are not
    ''' listed.
    ''' </summary>
    Public ReadOnly Property extName() As String
        Get
            extName = MyBase.Name
            For Each cls As clsLeagueClassSpec In currLeague.LeagueClassSpecList
                If cls IsNot Me AndAlso cls.MergeWith = MyBase.Name Then
                    extName = extName & " + " & cls.Name
                End If
            Next
        End Get
    End Property
    Public Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
#Region "sort"
    Public Function SortKey()
        Return Name
    End Function
    Public Overrides Function ToString() As String
        Return SortKey()
    End Function
    Function CompareTo(ByVal other As clsLeagueClassSpec) As Integer _
        Implements IComparable(Of clsLeagueClassSpec).CompareTo
        If SortKey() = other.SortKey() Then
            Return 0 ' equal 
        Else
            Return IIf(other.SortKey() > SortKey(), -1, 1) ' ascending
        End If
    End Function
#End Region
End Class

Partial Public Class clsLeagueComp
    Inherits clsLeagueCompBase
    Implements IComparable(Of clsLeagueComp)
    Public Property lClsList As List(Of clsLeagueClass)
    Friend Function getLeagueClass(ByVal compClass As clsClass) As clsLeagueClass
        Return getLeagueClass(compClass.leagueClassName)
    End Function
    Friend Function getLeagueClass(ByVal className As String) As clsLeagueClass
        Dim lc As clsLeagueClass = LeagueClassList.Find(Function(l) l.Name = className)
        If lc Is Nothing Then
            lc = New clsLeagueClass(Me)
            lc.Name = className
            ' The spec is looked up once at creation and may be Nothing.
            lc.Spec = currLeague.LeagueClassSpecList.Find(Function(l) l.Name = className)
            LeagueClassList.Add(lc)
        End If
        Return lc
    End Function

    Friend Function getlcls(ByVal className As String) As clsLeagueClass
        ' lClsList must be assigned first, as buildResults does, because a Nothing list fails on
        ' Find.
        Dim lcls As clsLeagueClass = lClsList.Find(Function(l) l.Name = className)
        If lcls Is Nothing Then
            lcls = New clsLeagueClass(Me)
            lcls.Name = className
            lcls.Spec = currLeague.LeagueClassSpecList.Find(Function(l) l.Name = className)
            lClsList.Add(lcls)
        End If
        Return lcls
    End Function
    ''' <summary>
    ''' Once set, this flag stops the missing-competition dialog for this competition. The
    ''' write-only haveAsked property lets callers reset it.
    ''' </summary>
    Private _haveAsked As Boolean = False
    Public WriteOnly Property haveAsked As Boolean
        Set(ByVal value As Boolean)
            _haveAsked = value
        End Set
    End Property
    Friend Function useStoredComp() As Boolean
        ' The dialog appears only when ShowMissingMessage is set and this competition hasn't asked
        ' yet. Later calls return True without asking, and only Cancel returns False, which stops
        ' buildLeague.
        If ShowMissingMessage And Not _haveAsked Then
            _haveAsked = True
            Dim frmm As frmMissingComp = New frmMissingComp
            frmm.missing = Me
            frmm.ShowDialog()
            If frmm.DialogResult = DialogResult.Cancel Then Return False
        End If
        Return True
    End Function
    Friend Function hasClass(ByVal name As String) As Boolean
        Return LeagueClassList.Find(Function(lc) lc.Name = name) IsNot Nothing
    End Function
    Public Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
#Region "sort"
    Public Function SortKey()
        ' Competitions sort by CompDate, which ToString also returns.
        Return CompDate
    End Function
    Public Overrides Function ToString() As String
        Return SortKey()
    End Function
    Function CompareTo(ByVal other As clsLeagueComp) As Integer _
        Implements IComparable(Of clsLeagueComp).CompareTo
        If SortKey() = other.SortKey() Then
            Return 0 ' equal 
        Else
            Return IIf(other.SortKey() > SortKey(), -1, 1) ' ascending
        End If
    End Function
#End Region
End Class

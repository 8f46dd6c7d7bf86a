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
    ''' Loads each league competition that has a file (a missing one asks whether to go on, see
    ''' useStoredComp) and adds a class spec named "Medium:Class" for every class not yet listed.
    ''' Returns False when the user stops. Runs on currLeague, which the league classes read.
    ''' The league entrants, aliases, class moves and member exclusions are not built here yet.
    ''' </summary>
    Friend Function buildLeague() As Boolean
        For Each lComp As clsLeagueComp In LeagueCompList
            If lComp.Path <> "" AndAlso FileIO.FileSystem.FileExists(lComp.Path) AndAlso importLeagueCompetition(lComp.Path) Then
                For Each med As clsMedium In currComp.MediumList
                    For Each cls As clsClass In med.ClassList
                        If LeagueClassSpecList.Find(Function(s) s.Name = cls.leagueClassName) Is Nothing Then
                            LeagueClassSpecList.Add(New clsLeagueClassSpec(Me) With {.Name = cls.leagueClassName})
                        End If
                        lComp.getLeagueClass(cls)
                    Next
                Next
            ElseIf Not lComp.useStoredComp() Then
                Return False
            End If
        Next
        LeagueClassSpecList.Sort()
        Return True
    End Function

    ''' <summary>
    ''' Builds the league and gives each competition its list of classes for the report. The
    ''' per-class scores, points and entries of the entrants are not worked out here yet.
    ''' </summary>
    Friend Function buildResults() As Boolean
        If Not buildLeague() Then Return False
        For Each lComp As clsLeagueComp In LeagueCompList
            lComp.lClsList = New List(Of clsLeagueClass)
            For Each lCls As clsLeagueClass In lComp.LeagueClassList
                If lCls.Spec IsNot Nothing AndAlso Not lCls.Spec.Ignore Then lComp.getlcls(lCls.Name)
            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' The league entrant known by this name, or by it as an alias (Aname); Nothing if none.
    ''' </summary>
    Friend Function findAliasEntrant(ByVal aName As String) As clsLeagueEntrant
        Return LeagueEntrantList.Find(Function(e) e.FirstName & " " & e.LastName = aName OrElse (e.Aname <> "" AndAlso e.Aname = aName))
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
            Return IIf(other.SortKey() > SortKey(), -1, 1) ' ascending
        End If
    End Function
#End Region
End Class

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
        ' Option Compare Text makes this comparison case-insensitive, so names differing only in
        ' case count as equal. other must not be Nothing.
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
    Public Property Spec As clsLeagueClassSpec
    Public Property leList As List(Of clsLeagueCompEntrant) = New List(Of clsLeagueCompEntrant)
    Friend Function getLeagueCompEntrant(ByVal ID As Integer)
        ' Find-or-create keeps at most one entrant per ID in the list.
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
    Friend Function getLent(ByVal aName As String) As clsLeagueCompEntrant
        ' Relies on findAliasEntrant returning an entrant, whose ID then selects or creates the
        ' entry.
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
    Public ReadOnly Property extName() As String
        Get
            extName = MyBase.Name
            ' Appends every other spec whose MergeWith names this one, e.g. spec "A" with spec "B"
            ' merging into it gives "A + B", in list order.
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
        ' With Option Compare Text the name match ignores case. An unknown name creates a class
        ' and adds it, so repeat calls with the same name return the same instance.
        Dim lc As clsLeagueClass = LeagueClassList.Find(Function(l) l.Name = className)
        If lc Is Nothing Then
            lc = New clsLeagueClass(Me)
            lc.Name = className
            ' Spec stays Nothing when no spec has the same name.
            lc.Spec = currLeague.LeagueClassSpecList.Find(Function(l) l.Name = className)
            LeagueClassList.Add(lc)
        End If
        Return lc
    End Function

    Friend Function getlcls(ByVal className As String) As clsLeagueClass
        ' lClsList has no initial value, so it must be assigned before this runs, unlike leList.
        Dim lcls As clsLeagueClass = lClsList.Find(Function(l) l.Name = className)
        If lcls Is Nothing Then
            lcls = New clsLeagueClass(Me)
            lcls.Name = className
            lcls.Spec = currLeague.LeagueClassSpecList.Find(Function(l) l.Name = className)
            lClsList.Add(lcls)
        End If
        Return lcls
    End Function
    Private _haveAsked As Boolean = False
    Public WriteOnly Property haveAsked As Boolean
        Set(ByVal value As Boolean)
            _haveAsked = value
        End Set
    End Property
    Friend Function useStoredComp() As Boolean
        ' Asks at most once per instance, and only when ShowMissingMessage is set. The flag is set
        ' before the dialog, so after a Cancel later calls return True; set haveAsked to False to
        ' ask again.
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
        Dim hl As clsLeagueClass = LeagueClassList.Find(Function(lc) lc.Name = name)
        Return hl IsNot Nothing
    End Function
    Public Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
#Region "sort"
    Public Function SortKey()
        Return CompDate
    End Function
    Public Overrides Function ToString() As String
        Return SortKey()
    End Function
    Function CompareTo(ByVal other As clsLeagueComp) As Integer _
        Implements IComparable(Of clsLeagueComp).CompareTo
        ' With Option Strict Off, SortKey returns Object and this comparison is late-bound on the
        ' runtime type of CompDate.
        If SortKey() = other.SortKey() Then
            Return 0 ' equal 
        Else
            Return IIf(other.SortKey() > SortKey(), -1, 1) ' ascending
        End If
    End Function
#End Region
End Class

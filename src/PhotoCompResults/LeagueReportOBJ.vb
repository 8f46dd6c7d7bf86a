' Builds a league table: clsLeagueReport keeps one clsLeagueReportEntrant per entrant, created on
' first lookup by getLrEnt, and setEntrantRank then orders and ranks them. Each entrant row holds
' per-round score and points arrays sized from currLeague's competition list. Its default indexer
' returns score, points or their sum for a round, as the parent report's class spec says. Option
' Compare Text makes string comparisons here, such as the entrant ID match, case-insensitive.
Option Compare Text


Public Class clsLeagueReport
    Friend leagueReportEntrantList As New List(Of clsLeagueReportEntrant)
    Public Property name As String
    Public Property spec As clsLeagueClassSpec
    Public ReadOnly Property byPoints As Boolean
        Get
            Return spec.ByPoints
        End Get
    End Property
    Public ReadOnly Property byBoth As Boolean
        Get
            Return spec.ByBoth
        End Get
    End Property

    Public Property compCount As Integer

    ''' <summary>
    ''' Find-or-create: returns the existing row for entID, or adds a new one owned by this report,
    ''' so repeated calls with one ID never make duplicate rows.
    ''' </summary>
    Friend Function getLrEnt(entID As String) As clsLeagueReportEntrant
        getLrEnt = leagueReportEntrantList.Find(Function(e As clsLeagueReportEntrant) e.EntrantID = entID)
        If getLrEnt Is Nothing Then
            getLrEnt = New clsLeagueReportEntrant(Me) With {.EntrantID = entID}
            leagueReportEntrantList.Add(getLrEnt)
        End If

    End Function


    Friend Sub setEntrantRank()
        If leagueReportEntrantList.Count > 0 Then
            leagueReportEntrantList.Sort(AddressOf reportsorter)
            Dim lastResult As Single = leagueReportEntrantList(0).Result
            Dim rank As Integer = 1
            For ent As Integer = 0 To leagueReportEntrantList.Count - 1
                ' Competition ranking over the sorted list: rank moves to position plus one only
                ' when Result drops, so results 10, 10, 8 give ranks 1, 1, 3; the Entries
                ' tie-break changes order but not rank.
                If leagueReportEntrantList(ent).Result < lastResult Then rank = ent + 1
                leagueReportEntrantList(ent).Rank = rank
                lastResult = leagueReportEntrantList(ent).Result
            Next ent
        End If
    End Sub

    ''' <summary>
    ''' Orders by Result descending, then by Entries descending, so with equal results the entrant
    ''' with more entries comes first.
    ''' </summary>
    Private Function reportsorter(x As clsLeagueReportEntrant, y As clsLeagueReportEntrant) As Integer
        Dim s As Integer = y.Result.CompareTo(x.Result)
        If s = 0 Then
            s = y.Entries.CompareTo(x.Entries)
        End If
        Return s
    End Function

End Class
Public Class clsLeagueReportEntrant
    Private _EntrantID As Integer
    Overridable Property EntrantID As String
        Get
            Return _EntrantID
        End Get
        Set(value As String)
            _EntrantID = value
        End Set
    End Property
    Overridable Property Entries As Integer
    Overridable Property Result As Single
    Overridable Property Rank As Integer
    ReadOnly Property LeagueEntryList As List(Of clsLeagueEntry)
    Property parent As Object
    ''' <summary>
    ''' Needs currLeague set with its competitions loaded, since the round arrays take their length
    ''' from LeagueCompList; Rank stays 99999 until setEntrantRank runs.
    ''' </summary>
    Sub New(Optional parent As Object = Nothing)
        _EntrantID = 0
        _Entries = 0
        _Result = 0
        _Rank = 99999
        _LeagueEntryList = New List(Of clsLeagueEntry)
        _parent = parent
        ReDim scoreForRound(currLeague.LeagueCompList.Count - 1)
        ReDim pointsForRound(scoreForRound.GetUpperBound(0))
    End Sub

    Public ReadOnly Property entrant As clsLeagueEntrant
        Get
            Return currLeague.LeagueEntrantList.Find(Function(e As clsLeagueEntrant) e.ID = EntrantID)
        End Get
    End Property

    Public ReadOnly Property fullname As String
        Get
            Return entrant.FirstName & " " & entrant.LastName
        End Get
    End Property

    Friend scoreForRound() As Single
    Friend pointsForRound() As Single
    Default Public ReadOnly Property resultForRound(rnd As Integer) As Single
        Get
            ' parent must be the owning clsLeagueReport, as getLrEnt passes it; byBoth is checked
            ' first, so it wins over byPoints.
            Dim myReport As clsLeagueReport = parent
            If myReport.byBoth Then
                Return pointsForRound(rnd) + scoreForRound(rnd)
            ElseIf myReport.byPoints Then
                Return pointsForRound(rnd)
            Else
                Return scoreForRound(rnd)
            End If
        End Get
    End Property

End Class

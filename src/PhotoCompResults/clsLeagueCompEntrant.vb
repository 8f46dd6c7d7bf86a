' Records one entrant's totals in a league competition and orders entrants by a shared,
' configurable list of sort keys. Names and the league entrant itself are looked up by ID in
' currLeague.LeagueEntrantList on every access. setSortKey must be called before sorting, because
' CompareTo walks sortKeys.
Option Compare Text
Public Class clsLeagueCompEntrant : Inherits clsLeagueCompEntrantBase : Implements IComparable(Of clsLeagueCompEntrant)
#Region "properties"
    Overridable Property Entries As Integer = 0
    Overridable Property Score As Single = 0
    Overridable Property Points As Single = 0
    Overridable Property Rank As Integer = 99999
    Public Shared sortKeys As List(Of Short)
    Public ReadOnly Property AName As String
        Get
            Return findLeagueEntrant.Aname
        End Get
    End Property

    Public ReadOnly Property name As String
        Get
            Return findLeagueEntrant.shortName
        End Get
    End Property

    Public Shared Sub setSortKey(ParamArray key() As Short)

        sortKeys = New List(Of Short)(key)

    End Sub
    Public ReadOnly Property entrant As clsLeagueEntrant
        Get
            Return currLeague.LeagueEntrantList.Find(Function(e) e.ID = ID)
        End Get
    End Property
#End Region
#Region "constructors"
    ''' <summary>
    ''' Returns Nothing when no league entrant has this ID.
    ''' </summary>
    Friend Function findLeagueEntrant() As clsLeagueEntrant
        findLeagueEntrant = currLeague.LeagueEntrantList.Find(Function(e) e.ID = ID)
    End Function
    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

#End Region
#Region "IComparable"
    Public Function SortKey(sortType As Short) As Object
        Select Case sortType
            Case cskScore
                SortKey = Score
            Case cskPoints
                SortKey = Points
            Case Else
                ' Any key other than score or points sorts by the entrant's sortName, compared
                ' case-insensitively.
                SortKey = findLeagueEntrant.sortName
        End Select
    End Function

    Public Overrides Function ToString() As String
        Return ID
    End Function

    Public Function CompareTo(other As clsLeagueCompEntrant) As Integer Implements IComparable(Of clsLeagueCompEntrant).CompareTo

        ' Keys are tried in order, and the first one that differs decides. The key's sign
        ' multiplies the result, so a negative key reverses that field. Example: with a positive
        ' key, this Score 12 against the other's 15 gives -1, so this entrant sorts first.
        For Each k In sortKeys
            If SortKey(k) <> other.SortKey(k) Then
                Return IIf(other.SortKey(k) > SortKey(k), -1, 1) * Math.Sign(k)
            End If
        Next

        Return 0

    End Function
#End Region

End Class

' Represents a league entrant with its per-class results and any class-move rules, ordered by last
' name and then first name. The default property returns the first move rule whose FromClass
' matches the given name case-insensitively, or Nothing if none does.
Option Compare Text
Partial Public Class clsLeagueEntrant : Inherits clsLeagueEntrantBase : Implements IComparable(Of clsLeagueEntrant)
#Region "properties"
    Public Property totalEntries As Integer = 0
    Public ReadOnly Property leagueClassList As List(Of clsLeagueClass)
        Get
            Return _LeagueClassList
        End Get
    End Property
    Private _LeagueClassList As New List(Of clsLeagueClass)
    Default Public ReadOnly Property ClassMoveSpec(clsName As String) As clsLeagueEntrantMoveClass
        Get
            Return LeagueEntrantMoveClassList.Find(Function(ms As clsLeagueEntrantMoveClass) ms.FromClass = clsName)
        End Get
    End Property

#End Region
#Region "constructors"

    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
#End Region
#Region "IComparable"
    Public Function SortKey() As Object
        Return LastName & ":" & FirstName
    End Function

    Public Overrides Function ToString() As String
        Return SortKey()
    End Function

    Public Function CompareTo(other As clsLeagueEntrant) As Integer Implements IComparable(Of clsLeagueEntrant).CompareTo
        If SortKey() = other.SortKey Then Return 0
        ' Sorts ascending and case-insensitively under Option Compare Text, so names that differ
        ' only in case compare equal.
        Return IIf(other.SortKey > SortKey, -1, 1)
    End Function
#End Region
#Region "sorting Class"
#End Region

End Class

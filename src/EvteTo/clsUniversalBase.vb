' Grouping types (club, medium, class, group) that each hold a list of entrants and sum their
' figures. The count and score properties hold whatever the last recalcTotals call left, so they
' are stale after Elist changes until it is called again.
Option Compare Text

Public Class clsUEBase
    Public Property Name As String

    Private _Elist As New List(Of clsEntrant)
    Public Property Elist As List(Of clsEntrant)
        Get
            Return _Elist
        End Get
        Set(value As List(Of clsEntrant))
            _Elist = value
        End Set
    End Property

    Public ReadOnly Property EntrantCount As Integer
    Public ReadOnly Property MediaCount As Integer
    Public ReadOnly Property ClassCount As Integer
    Public ReadOnly Property EntryCount As Integer
    Public ReadOnly Property AcceptanceCount As Integer
    Public ReadOnly Property MedalCount As Integer
    Public ReadOnly Property CommendCount As Integer
    Public ReadOnly Property AwardCount As Integer
        Get
            ' Worked out on each read, so after a recalc with 2 medals and 3 commendations it
            ' gives 5.
            Return MedalCount + CommendCount
        End Get
    End Property

    Public ReadOnly Property TotalScore As Single
    Public ReadOnly Property TotalPoints As Integer

    ''' <summary>
    ''' Clears the totals, then adds each entrant's figures, so every call gives the true totals.
    ''' </summary>
    Friend Sub recalcTotals()
        _EntrantCount = 0 : _MediaCount = 0 : _ClassCount = 0 : _EntryCount = 0 : _AcceptanceCount = 0 : _MedalCount = 0 : _CommendCount = 0 : _TotalScore = 0 : _TotalPoints = 0
        For Each b As clsEntrant In Elist
            ' An entrant with no entries adds nothing to EntrantCount but still adds its other
            ' figures.
            If b.EntryCount > 0 Then _EntrantCount += 1
            _MediaCount += b.MediaCount
            _ClassCount += b.ClassCount
            _EntryCount += b.EntryCount
            _AcceptanceCount += b.AcceptanceCount
            _MedalCount += b.MedalCount
            _CommendCount += b.CommendCount
            _TotalScore += b.TotalScore
            _TotalPoints += b.TotalPoints
        Next
    End Sub
End Class

Public Class clsUEClub
    Inherits clsUEBase
    Implements IComparable(Of clsUEClub)
    ''' <summary>The club's name under the name that the club fields read.</summary>
    Public ReadOnly Property ClubName As String
        Get
            Return Name
        End Get
    End Property

    Public Function CompareTo(other As clsUEClub) As Integer Implements IComparable(Of clsUEClub).CompareTo
        ' Ascending by Name, ignoring case; "abc" and "ABC" compare equal.
        If Name <> other.Name Then Return IIf(other.Name > Name, -1, 1) Else Return 0
    End Function
End Class

Public Class clsUEMedium
    Inherits clsUEBase

End Class

Public Class clsUEClass
    Inherits clsUEBase
    Public ReadOnly Property ClassName As String
        Get
            Return Name
        End Get
    End Property

End Class

Friend Class clsUEGroup
    Inherits clsUEBase
    Implements IComparable(Of clsUEGroup)
    Public Property OwnerID As String
    Public Property Owner As clsEntrant

    Public Function CompareTo(other As clsUEGroup) As Integer Implements IComparable(Of clsUEGroup).CompareTo
        ' Orders by the owner's SortName, so Owner must be set on both groups before sorting.
        If Owner.SortName <> other.Owner.SortName Then Return IIf(other.Owner.SortName > Owner.SortName, -1, 1) Else Return 0
    End Function

End Class

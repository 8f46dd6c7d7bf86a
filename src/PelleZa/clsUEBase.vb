' Aggregates per-entrant statistics into summaries for clubs, mediums, classes and owner groups.
' Each subclass shares the base's entrant list and counters. recalcTotals sums the counters from
' the entrants in Elist, so Elist must be filled before it is called. Club and group summaries can
' be sorted, clubs by name and groups by their owner's sort name.
Option Compare Text
Public Class clsUEBase

  Public Property Name As String
  Public Property Elist As New List(Of clsEntrant)
  Public ReadOnly Property EntrantCount As Integer
  Public ReadOnly Property MediaCount As Integer
  Public ReadOnly Property ClassCount As Integer
  Public ReadOnly Property EntryCount As Integer
  Public ReadOnly Property AcceptanceCount As Integer
  Public ReadOnly Property MedalCount As Integer
  Public ReadOnly Property CommendCount As Integer
  ''' <summary>
  ''' Computed on every read rather than accumulated, so 2 medals and 3 commendations give 5.
  ''' </summary>
  Public ReadOnly Property AwardCount As Integer
    Get
      Return _MedalCount + _CommendCount
    End Get
  End Property
  Public ReadOnly Property TotalScore As Single
  Public ReadOnly Property TotalPoints As Integer

  Friend Sub recalcTotals()
    For Each e As clsEntrant In Elist
      ' An entrant with zero entries is not counted here, though its other figures are still added
      ' below.
      If e.EntryCount > 0 Then _EntrantCount += 1
      _MediaCount += e.MediaCount
      _ClassCount += e.ClassCount
      _EntryCount += e.EntryCount
      _AcceptanceCount += e.AcceptanceCount
      _MedalCount += e.MedalCount
      _CommendCount += e.CommendCount
      _TotalScore += e.TotalScore
      _TotalPoints += e.TotalPoints
    Next e
  End Sub
End Class

Public Class clsUEClub
  Inherits clsUEBase
  Implements IComparable(Of clsUEClub)

  Public Function CompareTo(other As clsUEClub) As Integer Implements IComparable(Of clsUEClub).CompareTo
    ' Option Compare Text makes this ordering case-insensitive, so names differing only in case
    ' compare equal.
    Return If(Name = other.Name, 0, IIf(other.Name > Name, -1, 1))

  End Function
End Class

Public Class clsUEMedium
  Inherits clsUEBase

End Class

Public Class clsUEClass
  Inherits clsUEBase

End Class

Friend Class clsUEGroup
  Inherits clsUEBase
  Implements IComparable(Of clsUEGroup)

  Public Property OwnerID As String
  Public Property Owner As clsEntrant

  Public Function CompareTo(other As clsUEGroup) As Integer Implements IComparable(Of clsUEGroup).CompareTo
    ' Groups sort by their owner's SortName, so Owner must be set on both groups before sorting.
    Return If(Owner.SortName = other.Owner.SortName, 0, IIf(other.Owner.SortName > Owner.SortName, -1, 1))
  End Function
End Class

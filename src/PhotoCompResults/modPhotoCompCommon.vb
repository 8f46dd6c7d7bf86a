' Ranks clubs and entrants by score for results output. clubResults registers each entrant's club
' through getClub, totals every club in clubList for the given class, and hands that list to
' setAggregatedClubRank. Both rank functions sort a copy of their input, leaving the caller's list
' order untouched. Equal scores share a rank, and the next lower score takes its position number.
' The three genre routines are empty.
Option Explicit On
Option Strict On


Module modPhotoCompCommon
    '
    ' Aggregate Club results, set ranks and return a list.
    '
    Friend Function clubResults(ByVal compEntrants As List(Of clsEntrant), ByVal resClass As clsClass) As List(Of clsClub)
        'First create the Photo Comp club list with club scores.
        For Each ent As clsEntrant In compEntrants
            getClub(ent)
        Next
        ' clubList is not local here, so any clubs it already held are totalled and ranked as
        ' well.
        For Each cb As clsClub In clubList
            cb.setTotalScore(compEntrants, resClass)
        Next
        '
        Return setAggregatedClubRank(clubList)
    End Function
    Friend Function setAggregatedClubRank(ByVal clubList As List(Of clsClub)) As List(Of clsClub)
        '
        '   Sort clubList result into required order.
        '
        Dim clubSorted As List(Of clsClub) = New List(Of clsClub)(clubList)  'clone
        clsClub.setSortKey(cskScore)
        clubSorted.Sort()
        '
        '   Now assign rank
        '
        If clubSorted.Count > 0 Then
            Dim lastScore As Single = clubSorted(0).score
            Dim rank As Integer = 1
            For i As Integer = 0 To clubSorted.Count - 1
                ' Scores of 30, 30, 25 in sorted order give ranks 1, 1, 3, because rank jumps to i
                ' + 1 only when the score drops below the previous one.
                If clubSorted(i).score < lastScore Then rank = i + 1
                clubSorted(i).rank = rank
                lastScore = clubSorted(i).score
            Next
        End If
        Return clubSorted
    End Function
    Friend Function setAggregatedEntrantRank(ByVal entList As List(Of clsEntrant)) As List(Of clsEntrant)
        '
        '   Sort entList result into required order.
        '
        Dim entrantSorted As List(Of clsEntrant) = New List(Of clsEntrant)(entList)  'clone
        clsEntrant.setSortKey(cskScore)
        entrantSorted.Sort()
        ' Unlike the club list, this one is reversed after sorting, so its order is the opposite
        ' of clsEntrant's Sort order.
        entrantSorted.Reverse()
        '
        '   Now assign rank
        '
        If entrantSorted.Count > 0 Then
            Dim lastScore As Single = entrantSorted(0).score
            Dim rank As Integer = 1
            For i As Integer = 0 To entrantSorted.Count - 1
                If entrantSorted(i).TotalScore < lastScore Then rank = i + 1
                entrantSorted(i).rank = rank
                lastScore = entrantSorted(i).TotalScore
            Next
        End If
        Return entrantSorted
    End Function
    Friend Sub setGenreCombo(ByVal pnl As Panel)
        '
    End Sub
    Friend Sub setGenreFromCombo(ByVal pnl As Panel, ByVal er As clsEntry)
        '
    End Sub
    Friend Sub setComboFromGenre(ByVal pnl As Panel, ByVal er As clsEntry)
        '
    End Sub
End Module

Option Strict Off
Option Explicit On

Module modPhotoCompCommon

	' Sets each entrant's club membership and returns the ranked club results
	Friend Function clubResults(ByVal compEntrants As List(Of clsEntrant), ByVal resClass As clsClass) As List(Of clsClub)

		Dim entEnum As List(Of clsEntrant).Enumerator
		Dim clubEnum As List(Of clsClub).Enumerator
		Dim club As clsClub

		' Set the entrant membership across all clubs
		Try
			entEnum = compEntrants.GetEnumerator
			Do While entEnum.MoveNext
				Call modClubMembers.getClub(entEnum.Current)
			Loop
		Finally
			entEnum.Dispose()
		End Try
		' Get the aggregated club score lists
		Try
			' Every entrant's membership is set before any club total is worked out, so each total
			' sees the complete membership.
			clubEnum = clubList.GetEnumerator
			Do While clubEnum.MoveNext
				club = clubEnum.Current
				Call club.setTotalScore(compEntrants, resClass)
			Loop
		Finally
			clubEnum.Dispose()
		End Try
		Return setAggregatedClubRank(clubList)

    End Function

    Friend Function setAggregatedClubRank(ByVal clubList As List(Of clsClub)) As List(Of clsClub)

        ' Set the rank order for the current trophy
        Dim thisRank As Integer
        Dim thisScore As Single
        ' A copy is sorted so the caller's list keeps its order; the club objects are shared, so
        ' ranks set here show through the caller's list too.
        Dim lst As New List(Of clsClub)(clubList)

        Call clsClub.setSortKey(New Short() {cskScore})
        lst.Sort()

        If lst.Count > 0 Then
            ' Allocate ranks
            thisScore = lst.Item(0).score
            thisRank = 1

            ' Equal scores share a rank, and the next lower score takes its position. For example,
            ' scores 90, 80, 80, 70 in that order get ranks 1, 2, 2, 4.
            For i = 0 To lst.Count - 1
                If lst.Item(i).score < thisScore Then
                    thisRank = i + 1
                End If
                lst.Item(i).rank = thisRank
                thisScore = lst.Item(i).score
            Next i
        End If
        Return lst
    End Function
    Friend Function setAggregatedEntrantRank(ByVal entList As List(Of clsEntrant)) As List(Of clsEntrant)

        ' Set the rank order for the current trophy
        Dim thisRank As Integer
        Dim thisScore As Single
        Dim lst As New List(Of clsEntrant)(entList)

        Call clsEntrant.setSortKey(New Short() {cskScore})
        lst.Sort()
        ' The rank loop expects the highest score first.
        lst.Reverse()

        If lst.Count > 0 Then
            ' Allocate ranks
            thisScore = lst.Item(0).score
            thisRank = 1

            For i = 0 To lst.Count - 1
                If lst.Item(i).TotalScore < thisScore Then
                    thisRank = i + 1
                End If
                lst.Item(i).rank = thisRank
                thisScore = lst.Item(i).TotalScore
            Next i
        End If
        Return lst

    End Function

    Friend Sub setGenreCombo(ByVal pnl As Panel)

    End Sub

    Friend Sub setGenreFromCombo(ByVal pnl As Panel, ByVal er As clsEntry)

    End Sub

    Friend Sub setComboFromGenre(ByVal pnl As Panel, ByVal er As clsEntry)

    End Sub

    ''' <summary>What a results screen lists: clubs, photographers or images.</summary>
    Friend Enum resultsType
        club
        entrant
        image
    End Enum

    ''' <summary>
    ''' One set of results for frmResults: a class (Name "All" for every class, with a medium named
    ''' "All" for every medium), what is ranked, and the lowest rank that is listed.
    ''' </summary>
    Friend Class resultsSpec
        Friend resClass As clsClass
        Friend resType As resultsType
        Friend resScope As Integer
    End Class

End Module

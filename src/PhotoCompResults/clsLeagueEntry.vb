' Computes an entry's league points from the class spec assigned through the write-only
' leagueClassSpec property, and orders entries by points, score or their sum, as that spec says.
' The spec must be set before setPoints, SortKey or CompareTo is used.
Option Compare Text
Public Class clsLeagueEntry : Inherits clsLeagueEntryBase : Implements IComparable(Of clsLeagueEntry)
#Region "properties"
    Dim _leagueClassSpec As clsLeagueClassSpec
    WriteOnly Property leagueClassSpec As clsLeagueClassSpec
        Set(value As clsLeagueClassSpec)
            _leagueClassSpec = value
        End Set
    End Property

#End Region
#Region "functions"

    Friend Sub setPoints()

        ' Reset first, so repeated calls recompute the points rather than add to earlier ones.
        Points = 0
        With _leagueClassSpec
            If .LeagueAwardList.Count = 0 Then
                Dim sc = Score
                ' Scaling only when both maxima are positive, which avoids dividing by zero.
                ' Example: Score 15, MaxScore 20, MaxClassScore 10 gives 7.5 with half marks, else 7
                ' (at least 1).
                If .MaxClassScore > 0 And .MaxScore > 0 Then
                    If .UseHalfMarks Then
                        sc = Score * .MaxClassScore / .MaxScore
                    Else
                        sc = Math.Max(Math.Floor(Score * .MaxClassScore / .MaxScore), 1)
                    End If
                End If
                ' MaxRank 0 means no rank limit, and MinScore is checked against the scaled score:
                ' with sc 7 and MinScore 8, the entry gets 0 points.
                If sc >= .MinScore And (.MaxRank = 0 Or Rank <= .MaxRank) Then
                    Points += sc
                End If
            ElseIf Award <> "" Then
                ' Award names match case-insensitively. An award not in the list earns
                ' NoAwardPoints, just as an entry with no award does.
                Dim leagueAward = .LeagueAwardList.Find(Function(a) a.Name = Award)
                Points += If(leagueAward Is Nothing, .NoAwardPoints, leagueAward.PointsValue)
            Else
                Points += .NoAwardPoints
            End If
        End With
    End Sub

#End Region
#Region "constructors"
    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
#End Region
#Region "IComparable"
    Public Function SortKey() As Object
        ' ByBoth takes precedence over ByPoints: Points 5 and Score 18 give a key of 23.
        If _leagueClassSpec.ByBoth Then
            Return Points + Score
        End If
        Return IIf(_leagueClassSpec.ByPoints, Points, Score)
    End Function

    Public Overrides Function ToString() As String
        Return SortKey()
    End Function

    Public Function CompareTo(other As clsLeagueEntry) As Integer Implements IComparable(Of clsLeagueEntry).CompareTo
        If SortKey() = other.SortKey Then Return 0
        Return IIf(other.SortKey > SortKey, -1, 1)
    End Function
#End Region

End Class

' Wraps an awarded entry so a list can be sorted by the award's report sequence and then by the
' entrant's last name, the two keys CompareTo checks in turn; Option Compare Text makes the name
' comparison ignore case.
Option Compare Text

Class clsAwardedEntry
    Implements IComparable(Of clsAwardedEntry)

    Private _er As clsEntry

    Public ReadOnly Property er() As clsEntry
        Get
            Return _er
        End Get
    End Property

    Public Sub New(ByVal er As Object)
        _er = CType(er, clsEntry)
    End Sub

    Public Function SortKey(ByVal sortType As Short) As Object
        Select Case sortType

            Case 0      'primary
                ' The award is read with no hasAward check, so only entries that carry an award
                ' belong here.
                Return er.award.ReportSeq
            Case Else      '2ndary
                Return er.entrant.LastName
        End Select
    End Function

    Public Function CompareTo(other As clsAwardedEntry) As Integer Implements IComparable(Of clsAwardedEntry).CompareTo
        For i As Integer = 0 To 1
            If Not SortKey(i) = other.SortKey(i) Then
                Return IIf(other.SortKey(i) > SortKey(i), -1, 1)
            End If
        Next

        Return 0
    End Function

    Friend Function setNull(ByVal s As String) As String
        If s.Trim = "" Then Return "&nbsp;"
        Return s.Trim
    End Function

End Class

'clsAwardedEntry

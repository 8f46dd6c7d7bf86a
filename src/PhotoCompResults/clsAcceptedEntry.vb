' Wraps an accepted entry so a list of them can be sorted and written out as HTML table rows.
' CompareTo checks the SortKey values from index 0 upward and stops at the first one that differs.
' The keys in order are country, the entrant's sort name, the award sequence and the title. The
' two shared switches apply to every instance and should be set before sorting.
Option Compare Text

Class clsAcceptedEntry
    Implements IComparable(Of clsAcceptedEntry)

    Private _er As clsEntry

    ''' <summary>
    ''' These are shared, so changing either one changes the order of every list sorted afterwards.
    ''' </summary>
    Private Shared _byCountry As Boolean = True
    Private Shared _ukFirst As Boolean = True

    Public Shared WriteOnly Property byCountry() As Boolean
        Set(ByVal value As Boolean)
            _byCountry = value
        End Set
    End Property

    Public Shared WriteOnly Property ukFirst() As Boolean
        Set(ByVal value As Boolean)
            _ukFirst = value
        End Set
    End Property

    Public ReadOnly Property er() As clsEntry
        Get
            Return _er
        End Get
    End Property

    Public ReadOnly Property country() As String
        Get
            If _ukFirst Then
                ' The home nations get a leading space and a digit so they sort ahead of other
                ' countries in a fixed order; for example "Wales" becomes " 3Wales", which falls
                ' after " 1England" and before "Argentina".
                Select Case _er.entrant.Country
                    Case "England" : Return " 1" & _er.entrant.Country
                    Case "Scotland" : Return " 2" & _er.entrant.Country
                    Case "Wales" : Return " 3" & _er.entrant.Country
                    Case "Northern Ireland" : Return " 4" & _er.entrant.Country
                    Case "Channel Islands" : Return " 5" & _er.entrant.Country
                End Select
            End If
            Return _er.entrant.Country
        End Get
    End Property

    Public ReadOnly Property sortName() As String
        Get
            Return _er.entrant.SortName
        End Get
    End Property

    Public ReadOnly Property awardSeq() As Integer
        Get
            If _er.hasAward Then
                Return _er.award.ReportSeq
            End If
            ' Entries without an award get the largest Integer, so they sort after the awarded
            ' entries of the same entrant.
            Return Integer.MaxValue
        End Get
    End Property

    Public ReadOnly Property awardName() As String
        Get
            If _er.hasAward Then
                Return _er.award.Name
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property title() As String
        Get
            Return _er.Text
        End Get
    End Property

    Public Sub New(ByVal er As Object)
        _er = CType(er, clsEntry)
    End Sub

    Public Function SortKey(ByVal sortType As Short) As Object
        Select Case sortType

            Case 0      'primary
                ' With byCountry off, every entry returns the same empty key, so the sort starts
                ' at sortName.
                Return IIf(_byCountry, country, "")
            Case 1      '2ndary
                Return sortName
            Case 2      '3ndary
                Return awardSeq
            Case Else      'any other
                Return title
        End Select
    End Function

    Public Function CompareTo(other As clsAcceptedEntry) As Integer Implements IComparable(Of clsAcceptedEntry).CompareTo
        For i As Integer = 0 To 4
            ' Under Option Compare Text, string keys compare without regard to case; indexes 3 and
            ' 4 both return the title.
            If Not SortKey(i) = other.SortKey(i) Then
                Return IIf(other.SortKey(i) > SortKey(i), -1, 1)
            End If
        Next

        Return 0
    End Function

    Friend Function acceptanceHTML() As String
        Dim entrantName As String = _er.entrant.FullName
        ' prevName holds the unencoded name of the last row written, so consecutive rows for one
        ' entrant show the name only once.
        If entrantName = prevName Then
            entrantName = "&nbsp;"
        Else
            prevName = entrantName
            entrantName = System.Net.WebUtility.HtmlEncode(entrantName)
        End If
        Return "<tr><td width=400>" & setNull(entrantName) & "</td>" &
               "<td width=400>" & setNull(System.Net.WebUtility.HtmlEncode(_er.Text)) & "</td>" &
               "<td width=300>" & setNull(System.Net.WebUtility.HtmlEncode(awardName)) & "</td></tr>"
    End Function

    Friend Function setNull(ByVal s As String) As String
        ' Whitespace-only cells become a non-breaking space so the cell still renders.
        If s.Trim = "" Then Return "&nbsp;"
        Return s.Trim
    End Function

End Class

'clsAcceptedEntry

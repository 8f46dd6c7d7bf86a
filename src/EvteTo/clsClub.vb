Option Compare Text

Imports System.Collections.Generic
Imports System.Linq.Enumerable
Public Class clsClub
    Inherits clsClubBase
    Implements IComparable(Of clsClub)

    ''' <summary>
    ''' Shared by every club, so one setSortKey call sets the order for all clubs, and CompareTo
    ''' fails until it has been called.
    ''' </summary>
    Public Shared sortKeys As List(Of Short)
    ''' <summary>
    ''' Key codes in the order given; the first key whose values differ decides the comparison.
    ''' </summary>
    Public Shared Sub setSortKey(ParamArray key() As Short)
        sortKeys = New List(Of Short)(key)
    End Sub
    Public ReadOnly Property codeToPrint As String
        Get
            ' Option Compare Text applies, so every string test in this class ignores case.
            If Code = "" Then
                ' Without a code, the first four letters of the name in capitals are used, e.g.
                ' "Riverside" gives "RIVE"; shorter names are used whole.
                Return Name.Substring(0, System.Math.Min(Name.Length, 4)).ToUpper
            Else
                Return Code
            End If
        End Get
    End Property


    Public ReadOnly Property repShortName() As String
        Get

            Return repFirstName & " " & repLastName
        End Get
    End Property

    Public ReadOnly Property repFullName() As String
        Get
            Return repFirstName & " " & repLastName & " " & repHonours
        End Get
    End Property

    ''' <summary>
    ''' Rebuilt from currEntrantList on every read, so changes to that list show at once but each
    ''' read walks the whole list.
    ''' </summary>
    Public ReadOnly Property Entrants As List(Of clsEntrant)
        Get
            Entrants = New List(Of clsEntrant)
            For Each entrnt As clsEntrant In currEntrantList
                If entrnt.ClubName = Name Then Entrants.Add(entrnt)
            Next
        End Get
    End Property

    Public ReadOnly Property Entries As Integer
        Get
            Entries = 0
            For Each entrnt As clsEntrant In Entrants
                Entries += entrnt.entries.Count
            Next
        End Get
    End Property

    Property elist As New List(Of clsEntry)
    Property eNdx As Integer
    ''' <summary>
    ''' Lowest entrant ID in the club, or 0 when the club has no entrants.
    ''' </summary>
    Public ReadOnly Property ID As Integer
        Get
            Dim lowestID As Integer = Integer.MaxValue
            ID = 0
            For Each entrnt As clsEntrant In Entrants
                If entrnt.ID < lowestID Then lowestID = entrnt.ID : ID = entrnt.ID
            Next
        End Get
    End Property

    ''' <summary>
    ''' With no class given, an entrant counts if it has any entry; a given class is matched by
    ''' reference, not by name. Entrants with no entries are never included.
    ''' </summary>
    Public ReadOnly Property enteredEntrants(Optional cls As clsClass = Nothing) As Collection
        Get
            Dim entered As Boolean
            enteredEntrants = New Collection
            For Each entrnt As clsEntrant In Entrants
                entered = False
                For Each ent As clsEntry In entrnt.entries
                    If cls Is Nothing OrElse ent.entryClass Is cls Then entered = True : Exit For
                Next
                If entered Then enteredEntrants.Add(entrnt)
            Next
        End Get
    End Property

    Public ReadOnly Property isHomeClub As Boolean
        Get
            isHomeClub = (Name = optHomeClubName)
        End Get
    End Property

    Public ReadOnly Property shortName As String
        Get
            ' Same as codeToPrint but without upper-casing.
            shortName = IIf(Code = "", Name.Substring(0, System.Math.Min(Name.Length, 4)), Code)
        End Get
    End Property

    Property eCount As Integer

    Property seqER As New List(Of clsEntry)

    ' Total score for the club at all levels (medium, Class)
    Property score As Single = 0.0

    ' Total points for the club at all levels (medium, Class)
    Property points As Single = 0.0

    ' Total acceptances for the club.

    Property Acceptances As Single = 0

    ReadOnly Property formattedScore(reportHalfMarks As Boolean, Optional suppressZero As Boolean = True) As String
        Get
            If score = 0 Then
                ' A zero score prints blank unless suppressZero is False.
                Return IIf(suppressZero, "", "0")

            ElseIf reportHalfMarks Then
                ' Any fractional part prints as a half, e.g. 7.5 and 7.25 both give "7½"; whole
                ' scores get a trailing space so both forms are the same length.
                Dim iscore As Integer = Int(score)
                Return iscore & IIf(score - iscore > 0, "½", " ")
            Else
                ' CInt rounds halves to even, e.g. 6.5 gives 6 and 7.5 gives 8.
                Return CInt(score)
            End If
        End Get
    End Property

    Property rank As Integer = 0       ' Only applies to the TOTAL score row.


    ''' <summary>
    ''' Compute the total score for a club at the level specified (All or a medium, All or a class)
    ''' </summary>
    ''' <remarks>
    '''This code was based on that previously used to generate club summaries. It creates running totals for medium and class that can be used with "Print each sub-total"
    '''</remarks>
    Friend Function setTotalScore(EntrantList As List(Of clsEntrant), tCls As clsClass) As Single   'returns current Total
        Return setTotalScore(EntrantList, tCls.medium.Name, tCls.Name)
    End Function

    ''' <summary>
    ''' Overwrites score as well as returning it. "All" matches every medium or class; other names
    ''' must match the medium and class names.
    ''' </summary>
    Friend Function setTotalScore(entrantlist As List(Of clsEntrant), medName As String, clsName As String) As Single   'returns current Total


        score = 0
        'reset the score.
        For Each entrnt As clsEntrant In entrantlist
            If entrnt.ClubName = Name Then
                For Each med In entrnt.MediumList
                    If medName = "All" Or medName = med.Name Then
                        For Each cls In med.ClassList
                            If clsName = "All" Or clsName = cls.Name Then
                                For Each ent As clsEntry In cls.EntryList
                                    score += ent.JAscore
                                Next
                            End If
                        Next
                    End If
                Next
            End If
        Next

        Return score
    End Function

    Public Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    Public Function SortKey(sortType As Short) As Object
        Select Case sortType
            Case cskID : Return ID
            Case cskScore : Return score
            Case cskPoints : Return points
            Case cskAcceptance : Return Acceptances
            Case cskRank : Return rank
            Case cskCountry : Return Country
            ' A negated key (descending) reads the field of its positive key.
            Case Is < 0 : Return SortKey(-sortType)
            ' Any unlisted code sorts by name.
            Case Else : Return name
        End Select
    End Function


    Public Overrides Function ToString() As String
        Return Name
    End Function


    ''' <summary>
    ''' Places in ascending sequence
    ''' </summary>
    ''' <param name="other">clubsummary being compared</param>
    ''' <remarks>the order of sorting must be in reverse order to match the way that order by works 
    ''' main sort key must be the last added
    ''' Sign used to get direction of sort correct
    ''' </remarks>
    Public Function CompareTo(other As clsClub) As Integer Implements IComparable(Of clsClub).CompareTo
        For Each nDX As Short In sortKeys
            ' The result is multiplied by Math.Sign of the key code, so a negative code reverses
            ' that key and a code of 0 returns 0 at the first difference.
            If SortKey(nDX) <> other.SortKey(nDX) Then Return IIf(other.SortKey(nDX) > SortKey(nDX), -1, 1) * System.Math.Sign(nDX)
        Next

        Return 0


    End Function

End Class

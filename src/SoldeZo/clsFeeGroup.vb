' Fee groups are keyed by a short code in Name, and groupName expands that code into a readable
' description for display. Fee groups sort by the raw code, compared case-insensitively.
Option Compare Text
Public Class clsFeeGroup : Inherits clsFeeGroupBase : Implements IComparable(Of clsFeeGroup)
    ReadOnly Property groupName As Object
        Get
            ' Starts as a single space, so a first character other than A, M or N leaves a leading
            ' blank before any age suffix.
            Dim group As String = " "
            ' Name must be at least two characters long, since the first and second characters are
            ' always read: for example, "NU" becomes "Non-members Under age".
            Select Case Name.Substring(0, 1)
                Case "A"
                    group = "General entrants"
                Case "M"
                    group = "Members"
                Case "N"
                    group = "Non-members"
            End Select
            Select Case Name.Substring(1, 1)
                Case "A"
                    group &= ""
                Case "O"
                    group &= " Over age"
                Case "U"
                    group &= " Under age"
            End Select
            If Name.Length > 2 Then
                ' Any characters after the first two are a country code, looked up with
                ' findCountryByCode and appended as " from <country>".
                Dim country As clsCountry = findCountryByCode(Name.Substring(2))
                group &= " from " & country.name
            End If
            Return group
        End Get
    End Property

    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    Function SortKey() As Object
        Return Name
    End Function
    Overrides Function toString() As String
        Return SortKey()
    End Function

    Function CompareTo(other As clsFeeGroup) As Integer Implements IComparable(Of clsFeeGroup).CompareTo
        Return If(SortKey() = other.SortKey(), 0, IIf(other.SortKey() > SortKey(), -1, 1))
    End Function

    Private Sub removeEmpty(grp As Microsoft.VisualBasic.Collection)
        ' The collection is cleared only when every item converts to zero; the first non-zero
        ' value stops the method and leaves the collection unchanged.
        For Each gbr In grp
            If CSng(gbr) <> 0 Then Return
        Next
        grp.Clear()
    End Sub
    Private Sub cloneCollection(toCol As Microsoft.VisualBasic.Collection, fromCol As Microsoft.VisualBasic.Collection)
        ' Items are appended, so whatever toCol already holds is kept ahead of the copied items.
        For Each item In fromCol
            toCol.Add(item)
        Next
    End Sub
End Class

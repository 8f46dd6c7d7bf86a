' Orders league objects by their LastUsed value so lists of them can be sorted, and uses that
' value as their text.
Option Compare Text

Public Class clsLeagues
    Inherits clsLeaguesBase
    Implements IComparable(Of clsLeagues)

    Public Sub New(Optional parent As Object = Nothing)

    MyBase.New(parent)


    End Sub

    Public Function SortKey() As Object

        Return LastUsed

    End Function

    Public Overrides Function ToString() As String

        Return SortKey()

    End Function

    Public Function CompareTo(other As clsLeagues) As Integer Implements IComparable(Of clsLeagues).CompareTo

        Dim result As Integer
        ' The keys are compared late-bound, giving ascending order: a larger key on other returns
        ' -1.
        If SortKey() = other.SortKey() Then
            result = 0
        Else
            result = IIf(other.SortKey() > SortKey(), -1, 1)
        End If
        Return result

    End Function
End Class

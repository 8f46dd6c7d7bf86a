' Export specification ordered and displayed by Name; under Option Compare Text, names differing
' only in case compare equal, so CompareTo returns 0.
Option Compare Text

Public Class clsUEspec
    Inherits clsUEspecBase
    Implements IComparable(Of clsUEspec)

    Public Property isNew As Boolean

    Public Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)

    End Sub

    Public Function SortKey()
        Return Name
    End Function
    Public Overrides Function ToString() As String
        Return SortKey()
    End Function

    Public Function CompareTo(other As clsUEspec) As Integer Implements IComparable(Of clsUEspec).CompareTo
        If SortKey() = other.SortKey() Then Return 0 Else Return IIf(other.SortKey() > SortKey(), -1, 1)
    End Function
End Class

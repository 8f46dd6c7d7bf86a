' Label specifications sort by name, case-insensitively.
Option Compare Text
Public Class clsLabelSpec : Inherits clsLabelSpecBase : Implements IComparable(Of clsLabelSpec)

    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
    Function SortKey() As Object
        Return Name
    End Function
    Overrides Function toString() As String
        Return SortKey()
    End Function

    Function CompareTo(other As clsLabelSpec) As Integer Implements IComparable(Of clsLabelSpec).CompareTo
        Return If(SortKey() = other.SortKey(), 0, IIf(other.SortKey() > SortKey(), -1, 1))
    End Function
End Class

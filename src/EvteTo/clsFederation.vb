' Federations sort and display by Name. Under Option Compare Text, CompareTo gives 0, -1 or +1
' from a case-insensitive name comparison.
Option Compare Text
Public Class clsFederation : Inherits clsFederationBase : Implements IComparable(Of clsFederation)
    '============================================================================
    ' Special Events. 
    Public Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
    Public Function SortKey()
        Return Name
    End Function
    Public Overloads Overrides Function ToString() As String
        Return SortKey()
    End Function
    Public Function CompareTo(other As clsFederation) As Integer Implements IComparable(Of clsFederation).CompareTo
        Return If(SortKey() = other.SortKey, 0, IIf(other.SortKey > SortKey, -1, +1))
    End Function
End Class

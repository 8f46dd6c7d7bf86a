' Orders and prints instances by their Symbol, and Option Compare Text makes those comparisons
' ignore case.
Option Compare Text
Option Explicit On

Public Class clsCCY
  Inherits clsCCYBase
  Implements IComparable(Of clsCCY)

  Public Sub New(Optional ByVal parent As Object = Nothing)
    MyBase.New(parent)
  End Sub
  Public Function SortKey()
    Return Symbol
  End Function
  Public Overrides Function ToString() As String
    Return SortKey()
  End Function
  Public Function CompareTo(ByVal other As clsCCY) As Integer Implements IComparable(Of clsCCY).CompareTo
    ' Returns -1 when this symbol sorts before the other's and 1 when after, so "abc" against
    ' "ABD" gives -1.
    Return If(SortKey() = other.SortKey, 0, IIf(other.SortKey > SortKey, -1, 1))
  End Function
End Class

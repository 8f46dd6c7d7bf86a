' Gives a cell spec ID and stacking-order allocation and ordering by Name, working from the
' element list held by its base class. nextID and nextZ each return one more than the largest
' value already in UPElementSpecList.
Option Compare Text
Partial Public Class clsUPCellSpec
  Inherits clsUPCellSpecBase
  Implements IComparable(Of clsUPCellSpec)

  Public Overridable Property IsNew As Boolean = True

  Friend Function nextID() As Integer
    Dim maxID As Integer = 0
    For Each e As clsUPElementSpec In UPElementSpecList
      ' Non-numeric IDs are skipped, so IDs "3", "7" and "x" give 8, and an empty list gives 1.
      If IsNumeric(e.ID) AndAlso CDbl(e.ID) > maxID Then maxID = CInt(e.ID)
    Next e
    Return maxID + 1
  End Function

  Friend Function nextZ() As Integer
    Dim maxZ As Integer = 0
    For Each e As clsUPElementSpec In UPElementSpecList
      ' The scan starts at 0, so with no elements, or only zero or negative Z orders, the result
      ' is 1.
      If e.ZOrder > maxZ Then maxZ = e.ZOrder
    Next e
    Return maxZ + 1
  End Function

  Public Sub New(Optional ByVal parent As Object = Nothing)
    MyBase.New(parent)
  End Sub

  Public Function SortKey() As Object
    Return Name
  End Function

  Public Overrides Function ToString() As String
    Return CStr(SortKey())
  End Function

  Public Function CompareTo(ByVal other As clsUPCellSpec) As Integer _
    Implements IComparable(Of clsUPCellSpec).CompareTo

    If SortKey() = other.SortKey() Then Return 0
    Return IIf(other.SortKey() > SortKey(), -1, 1)
  End Function
End Class

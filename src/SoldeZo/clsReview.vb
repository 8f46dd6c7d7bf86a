' Reviews sort by rating; the comparison is late-bound on the value Rating returns.
Option Compare Text
Public Class clsReview : Inherits clsReviewBase : Implements IComparable(Of clsReview)
    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    Function SortKey() As Object
        Return Rating
    End Function
    Overrides Function toString() As String
        Return SortKey()
    End Function

    Function CompareTo(other As clsReview) As Integer Implements IComparable(Of clsReview).CompareTo
        Return If(SortKey() = other.SortKey(), 0, IIf(other.SortKey() > SortKey(), -1, 1))
    End Function
End Class

Option Compare Text
''' <summary>
''' Payment requests sort and display by TXID, in ascending order.
''' </summary>
Public Class clsPayPalRequest : Inherits clsPayPalRequestBase : Implements IComparable(Of clsPayPalRequest)
    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    ''' <summary>
    ''' The key is returned as Object, so the comparisons in CompareTo are late-bound on whatever
    ''' value TXID holds.
    ''' </summary>
    Function SortKey() As Object
        Return TXID
    End Function
    Overrides Function toString() As String
        Return SortKey()
    End Function

    Function CompareTo(other As clsPayPalRequest) As Integer Implements IComparable(Of clsPayPalRequest).CompareTo
        ' Option Compare Text makes string keys compare case-insensitively, so TXIDs "ab12" and
        ' "AB12" return 0 and count as equal.
        Return If(SortKey() = other.SortKey(), 0, IIf(other.SortKey() > SortKey(), -1, 1))
    End Function
End Class

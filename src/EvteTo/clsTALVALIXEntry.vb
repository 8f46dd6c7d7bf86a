Option Compare Text

''' <summary>
''' Companion class is required for Generic List<> objects. This class is
'''  used for TALVALIX data.
''' 
Public Class clsTALVALIXEntry
    Inherits clsTALVALIXEntryBase
    Implements IComparable(Of clsTALVALIXEntry)

    Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    ''' <summary>
    ''' This is an IComparable function to provide a default sort order for the class.
    ''' 
    ''' </summary>
    Function SortKey()
        Return ID
    End Function

    ''' <summary>
    ''' Shows the ID, so displayed lists read in sort order.
    ''' </summary>
    Overrides Function ToString() As String
        Return CStr(SortKey())
    End Function

    ''' <summary>
    ''' This provides comparison based on the SortKey
    ''' 
    Public Function CompareTo(other As clsTALVALIXEntry) As Integer Implements IComparable(Of clsTALVALIXEntry).CompareTo
        ' Equal IDs compare as 0. Otherwise the smaller ID sorts first, so a sort gives ascending
        ' ID order.
        If SortKey() = other.SortKey Then
            CompareTo = 0
        Else
            CompareTo = IIf(other.SortKey > SortKey(), -1, 1)
        End If
    End Function

End Class

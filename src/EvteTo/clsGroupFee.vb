Option Compare Text

Imports System.Linq.Enumerable
Public Class clsGroupFee
    Inherits clsGroupFeeBase
    Implements IComparable(Of clsGroupFee)

    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    Public Function SortKey() As Object
        ' Level is an integer, so groups order numerically; equal levels compare as equal.
        Return Level
    End Function


    Public Overrides Function ToString() As String
        Return SortKey()
    End Function


    ''' <summary>
    ''' Places in ascending sequence
    ''' </summary>
    ''' <param name="other">clubsummary being compared</param>
    ''' <remarks>the order of sorting must be in reverse order to match the way that order by works 
    ''' main sort key must be the last added
    ''' Sign used to get direction of sort correct
    ''' </remarks>
    Public Function CompareTo(other As clsGroupFee) As Integer Implements IComparable(Of clsGroupFee).CompareTo
        If SortKey() = other.SortKey() Then Return 0
        Return IIf(other.SortKey() > SortKey(), -1, 1)
    End Function

End Class

Option Compare Text

Imports System.Linq.Enumerable
Public Class clsCommunity
    Inherits clsCommunityBase
    Implements IComparable(Of clsCommunity)
    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub




    Public Function SortKey() As Object
        Return Name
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
    Public Function CompareTo(other As clsCommunity) As Integer Implements IComparable(Of clsCommunity).CompareTo
        ' Option Compare Text makes names that differ only in case compare equal.
        If SortKey() = other.SortKey() Then Return 0
        Return IIf(other.SortKey() > SortKey(), -1, 1)
    End Function

End Class

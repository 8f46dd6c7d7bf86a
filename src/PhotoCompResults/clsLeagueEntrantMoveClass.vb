' Orders class-move rules by the class they move from, comparing FromClass case-insensitively, and
' uses that name as its text form.
Option Compare Text
Public Class clsLeagueEntrantMoveClass : Inherits clsLeagueEntrantMoveClassBase : Implements IComparable(Of clsLeagueEntrantMoveClass)
#Region "constructors"
    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
#End Region
#Region "IComparable"
    Public Function SortKey() As Object
        Return FromClass
    End Function

    Public Overrides Function ToString() As String
        Return SortKey()
    End Function

    Public Function CompareTo(other As clsLeagueEntrantMoveClass) As Integer Implements IComparable(Of clsLeagueEntrantMoveClass).CompareTo
        ' Equal FromClass values, ignoring case, return 0.
        If SortKey() = other.SortKey Then Return 0
        Return IIf(other.SortKey > SortKey, -1, 1)
    End Function
#End Region
End Class

' Element spec ordered by Name without regard to case; nextColumn gives the first column after it,
' so Column 3 with Columns 2 gives 5.
Option Compare Text

Public Class clsUEelement
    Inherits clsUEelementBase
    Implements IComparable(Of clsUEelement)

    Public ReadOnly Property nextColumn As Object
        Get
            Return Column + Columns
        End Get
    End Property

    Public Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)

    End Sub

    Public Function SortKey()
        Return Name
    End Function
    Public Overrides Function ToString() As String
        Return SortKey()
    End Function

    Public Function CompareTo(other As clsUEelement) As Integer Implements IComparable(Of clsUEelement).CompareTo
        If SortKey() = other.SortKey() Then Return 0 Else Return IIf(other.SortKey() > SortKey(), -1, 1)
    End Function

End Class

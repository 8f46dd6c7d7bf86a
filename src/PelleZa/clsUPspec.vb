' Specification object that displays and orders itself by Name, with isNew as a flag kept
' alongside it.
Option Compare Text
Imports PelleZa.modUniversalPrinting
Imports PelleZa.modSupportedFields

Public Class clsUPspec
    Inherits clsUPspecBase
    Implements IComparable(Of clsUPspec)

    Public Property isNew As Boolean

    Public Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    Public Function SortKey()
        Return Name
    End Function

    Public Overrides Function ToString() As String
        Return SortKey()
    End Function

    ''' <summary>
    ''' Under Option Compare Text, names that differ only in case compare as equal and return 0.
    ''' </summary>
    Public Function CompareTo(other As clsUPspec) As Integer Implements System.IComparable(Of clsUPspec).CompareTo
        Return If(SortKey() = other.SortKey, 0, If(other.SortKey > SortKey, -1, 1))
    End Function
End Class

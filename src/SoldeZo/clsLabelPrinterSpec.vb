' Printer specifications sort by printer name, case-insensitively.
Option Compare Text
Public Class clsLabelPrinterSpec : Inherits clsLabelPrinterSpecBase : Implements IComparable(Of clsLabelPrinterSpec)

    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    Function SortKey() As Object
        Return PrinterName
    End Function
    Overrides Function toString() As String
        Return SortKey()
    End Function

    Function CompareTo(other As clsLabelPrinterSpec) As Integer Implements IComparable(Of clsLabelPrinterSpec).CompareTo
        Return If(SortKey() = other.SortKey(), 0, IIf(other.SortKey() > SortKey(), -1, 1))
    End Function
End Class

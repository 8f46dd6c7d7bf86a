Option Compare Text
Public Class clsUPOutputSpec
    Inherits clsUPOutputSpecBase
    Implements IComparable(Of clsUPOutputSpec)

    ''' <summary>
    ''' Value i of PageMargins, which is stored as "top;bottom;left;right;row gap;column gap".
    ''' </summary>
    Private Function margin(i As Integer) As Single
        Return parseSng(PageMargins.Split(";"c)(i))
    End Function

    Public ReadOnly Property innerPageHeight As Single
        Get
            ' Margins 0 and 1 reduce the height, 2 and 3 the width. 4 and 5 are the gaps between
            ' cells.
            Return PageHeight - margin(0) - margin(1)
        End Get
    End Property

    Public ReadOnly Property innerPageWidth As Single
        Get
            Return PageWidth - margin(2) - margin(3)
        End Get
    End Property

    ''' <summary>
    ''' Default property, so spec(cellHeight) returns this value.
    ''' </summary>
    Default Public ReadOnly Property maxCellsV(cellHeight As Single) As Integer
        Get
            Dim maxRowsV = CInt(Math.Floor(innerPageHeight / cellHeight)) 'max. Anzahl Zeilen auf der Seite oben nach unten
            ' Gaps are counted for the first estimate's rows. With inner height 270 and cell 50: a
            ' gap of 5 gives (270 - 20) / 50 = 5 rows, and a gap of 10 gives 230 / 50 = 4.
            Return If(maxRowsV > 1, CInt(Math.Floor((innerPageHeight - margin(4) * (maxRowsV - 1)) / cellHeight)), maxRowsV)
        End Get
    End Property

    Public ReadOnly Property maxCellsH(cellWidth As Single) As Integer
        Get
            Dim maxRowsH = CInt(Math.Floor(innerPageWidth / cellWidth)) 'max. Anzahl Spalten auf der Seite links nach rechts
            ' Same rule as maxCellsV, using the horizontal gap, the sixth value of PageMargins.
            Return If(maxRowsH > 1, CInt(Math.Floor((innerPageWidth - margin(5) * (maxRowsH - 1)) / cellWidth)), maxRowsH)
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

    Public Function CompareTo(other As clsUPOutputSpec) As Integer Implements System.IComparable(Of clsUPOutputSpec).CompareTo
        Return If(SortKey() = other.SortKey, 0, If(other.SortKey > SortKey, -1, 1))
    End Function
End Class

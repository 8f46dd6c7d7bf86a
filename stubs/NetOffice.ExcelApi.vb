' Stand-in for NetOffice.ExcelApi (automation of Microsoft Excel, a host program that can't be had
' here). Only the members that clsExcelExport calls. Excel is not installed: creating the
' Application throws, and the callers then write .csv/.txt files, as they do when the registry has
' no excel.application key.
Namespace NetOffice.ExcelApi

    Public Delegate Sub Application_WorkbookBeforeCloseEventHandler(Wb As Workbook, ByRef Cancel As Boolean)

    Public Class Application
        Public Event WorkbookBeforeCloseEvent As Application_WorkbookBeforeCloseEventHandler
        Public Sub New()
            Throw New NotSupportedException("Excel is not installed")
        End Sub
        Public ReadOnly Property Version As String = ""
        Public Property Visible As Boolean
        Public Property DisplayAlerts As Boolean
        Public ReadOnly Property Workbooks As New Workbooks
        Public Sub Quit()
        End Sub
        Public Sub Dispose()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Return New Workbook
        End Function
        Public Function Open(Filename As String) As Workbook
            Return New Workbook With {.FullName = Filename}
        End Function
        Public Sub Dispose()
        End Sub
    End Class

    Public Class Workbook
        Public Property FullName As String = ""
        Public ReadOnly Property Sheets As New Sheets
        Public ReadOnly Property Worksheets As Sheets
            Get
                Return Sheets
            End Get
        End Property
        Public ReadOnly Property ActiveSheet As Object
            Get
                Return Sheets(1)
            End Get
        End Property
        Public Property EnableAutoRecover As Boolean
        Public Property CheckCompatibility As Boolean
        ''' <summary>
        ''' Nothing is written here: SaveAs and Close leave the disk untouched and Open reads no
        ''' file, where Excel saves and loads the workbook.
        ''' </summary>
        Public Sub SaveAs(Optional Filename As Object = Nothing, Optional FileFormat As Object = Nothing, Optional Password As Object = Nothing,
                          Optional WriteResPassword As Object = Nothing, Optional ReadOnlyRecommended As Object = Nothing, Optional CreateBackup As Object = Nothing,
                          Optional AccessMode As Object = Nothing, Optional ConflictResolution As Object = Nothing, Optional AddToMru As Object = Nothing)
        End Sub
        Public Sub Close(Optional SaveChanges As Object = Nothing)
        End Sub
        Public Sub Dispose()
        End Sub
    End Class

    Public Class Sheets
        Implements IEnumerable
        Private ReadOnly _sheets As New List(Of Worksheet) From {New Worksheet With {.Name = "Sheet1"}}
        Public ReadOnly Property Count As Integer
            Get
                Return _sheets.Count
            End Get
        End Property
        ''' <summary>1-based index or sheet name</summary>
        Default Public ReadOnly Property Item(index As Object) As Object
            Get
                ' An unknown sheet name gives Nothing here, where Excel raises an error; a number
                ' outside 1 to Count throws from the list.
                If TypeOf index Is String Then Return _sheets.Find(Function(s) s.Name = CStr(index))
                Return _sheets(CInt(index) - 1)
            End Get
        End Property
        ''' <summary>
        ''' Before and After are ignored and the new sheet always goes last, whereas Excel, given
        ''' neither, inserts it before the active sheet.
        ''' </summary>
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing) As Object
            Dim ws As New Worksheet With {.Name = "Sheet" & (_sheets.Count + 1)}
            _sheets.Add(ws)
            Return ws
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _sheets.GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Public Property Name As String = ""
        Public ReadOnly Property Cells As New Range
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Return New Range
            End Get
        End Property
        Public ReadOnly Property UsedRange As Range
            Get
                Return Cells
            End Get
        End Property
        Public Sub Delete()
        End Sub
        Public Sub ExportAsFixedFormat(Type As Object, Optional Filename As Object = Nothing, Optional Quality As Object = Nothing,
                                       Optional IncludeDocProperties As Object = Nothing, Optional IgnorePrintAreas As Object = Nothing)
        End Sub
        Public Sub Dispose()
        End Sub
    End Class

    Public Class Range
        Public Property Value As Object
        Public Property Locked As Boolean
        Public Property WrapText As Boolean
        Public ReadOnly Property Count As Integer = 1
        Public ReadOnly Property Rows As Range
            Get
                Return Me
            End Get
        End Property
        Public ReadOnly Property Columns As Range
            Get
                Return Me
            End Get
        End Property
        Public ReadOnly Property EntireColumn As Range
            Get
                Return Me
            End Get
        End Property
        ''' <summary>
        ''' Each call gives a fresh Range, so a Value set through it is not kept, unlike an Excel
        ''' cell.
        ''' </summary>
        Default Public ReadOnly Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Range
            Get
                Return New Range
            End Get
        End Property
        Public Sub AutoFit()
        End Sub
    End Class

End Namespace

' Writes tabular values either into an Excel workbook driven through NetOffice automation or, when
' Excel is missing, too old or not wanted, into in-memory sheets that close() writes out as
' delimited text files. Callers construct the exporter, optionally pick a sheet with
' selectWorksheet, place values with selectCell, setCell or setCellRC, then call close() and
' finally terminateExcel(). Both modes share one cursor, currRow and currCol: each stored value
' advances currCol, and every successful sheet selection resets the cursor to row 1, column 1.
' isCSV decides at each step which path a call takes. Option Compare Text makes the string
' equality tests here case-insensitive, including sheet-name matches and the .txt extension test.
Option Compare Text
Imports System.Globalization
Imports System.IO
Imports Microsoft.Win32

Imports NetOffice.ExcelApi

Public Class clsExcelExport
    ''' <summary>
    ''' Holds the rows for one CSV output file. The constructor creates an unnamed one, and
    ''' selectWorksheet adds named ones; each becomes a separate file in close().
    ''' </summary>
    Private Class csvWorkSheet
        Private _name As String
        ''' <summary>
        ''' getCSVRow keeps this list sorted by rowNo, and row numbers may have gaps.
        ''' </summary>
        Private _rows As New List(Of csvRow)
        Public Property name() As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = value
            End Set
        End Property
        Public Property rows() As List(Of csvRow)
            Get
                Return _rows
            End Get
            Set(ByVal value As List(Of csvRow))
                _rows = value
            End Set
        End Property
        Public Sub New(Optional ByVal name As String = "")
            _name = name
        End Sub
    End Class
    Private Class csvRow
        Private _rowNo As Integer
        Private _elems As New List(Of csvElem)
        ''' <summary>
        ''' Shared by every row and every exporter instance. The constructor sets it, and close()
        ''' overwrites it for each file from the extension, so the most recent assignment applies to
        ''' all output.
        ''' </summary>
        Friend Shared sep As Char = vbTab
        Public Sub New()
        End Sub
        Public Property rowNo() As Integer
            Get
                Return _rowNo
            End Get
            Set(ByVal value As Integer)
                _rowNo = value
            End Set
        End Property
        Public ReadOnly Property elems() As List(Of csvElem)
            Get
                Return _elems
            End Get
        End Property
        ''' <summary>
        ''' Columns are 1-based and missing cells are padded. For example, with 2 elements and col
        ''' 5, the loop runs ee = 2 to 4 and adds 3 elements, so the list has 5 and the new 5th is
        ''' returned.
        ''' </summary>
        Friend Function getElem(ByVal col As Integer) As csvElem
            If col <= _elems.Count Then
                Return _elems(col - 1)
            Else
                'extend elems
                For ee As Integer = _elems.Count To col - 1
                    _elems.Add(New csvElem())
                Next ee
                Return _elems(_elems.Count - 1)
            End If
        End Function
        ''' <summary>
        ''' lastLine holds the next row number the output expects. Gaps become blank lines. For
        ''' example, after row 1 lastLine is 2, so writing row 4 first emits two empty lines for
        ''' rows 2 and 3.
        ''' </summary>
        Friend Sub writeLine(ByVal ow As outputWriter, ByRef lastLine As Integer)
            For ee As Integer = lastLine To rowNo - 1
                ow.writeLine("")
            Next
            Dim first As Boolean = True
            For Each ce As csvElem In _elems
                ow.write(IIf(first, "", sep) & Me.enquote(ce.value))
                first = False
            Next ce
            lastLine = rowNo + 1
            ow.writeLine("")
        End Sub
        Private Function enquote(ByVal v As String) As String
            ' Values containing the separator, a double quote or a line break are quoted, with
            ' inner quotes doubled. sep is read when the file is
            ' written, so quoting matches the separator close() chooses from the extension.
            If v.Contains(sep) OrElse v.Contains("""") OrElse v.Contains(vbCr) OrElse v.Contains(vbLf) Then
                Return """" & v.Replace("""", """""") & """"
            Else
                Return v
            End If
        End Function
    End Class
    ''' <summary>
    ''' The value starts as "", so padding cells created by getElem are written as empty fields.
    ''' </summary>
    Private Class csvElem
        Private _value As String = ""
        Public Property value() As String
            Get
                Return _value
            End Get
            Set(ByVal value As String)
                _value = value
            End Set
        End Property
    End Class

#Region "Excel"
    ''' <summary>
    ''' selectCell and getCol map a column letter to its 1-based position in this string.
    ''' </summary>
    Private Const alphabet As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
    ''' <summary>
    ''' This is passed to SaveAs as the file format when the target is not .xls.
    ''' </summary>
    Private Const xlDefault As Integer = 51
    Private Const xlExcel8 As Integer = 56  'xls Excel 97-2003

    ''' <summary>
    ''' Chooses the mode, then prepares the first sheet. In CSV mode that is one unnamed
    ''' csvWorkSheet. Otherwise it is the first sheet of either a blank workbook or the opened
    ''' template.
    ''' </summary>
    Public Sub New(Optional ByVal templatePath As String = "", Optional ByVal fileName As String = "", Optional ByVal toCSV As Boolean = False,
                   Optional ByVal sep As Char = vbTab, Optional ByVal visible As Boolean = False)
        Me._FileName = fileName
        ' When optUseOffice is False, CSV is forced whatever toCSV was passed.
        Me._toCSV = IIf(optUseOffice, toCSV, True)
        csvRow.sep = sep
        excelApp = Nothing
        Try
            If Not Me._toCSV AndAlso Me.hasExcel Then
                Me.excelApp = New NetOffice.ExcelApi.Application()
                AddHandler Me.excelApp.WorkbookBeforeCloseEvent, AddressOf WorkbookBeforeClose
                ' A non-numeric Version or a version below 11 switches to CSV. The application
                ' object is kept, but isCSV still reports CSV because _toCSV is set.
                If Not IsNumeric(excelApp.Version) OrElse CDbl(excelApp.Version) < 11 Then
                    Me._toCSV = True
                Else
                    Me.excelApp.Visible = visible
                End If
            End If
        Catch ex As Exception
            ' If creating the application throws, excelApp stays Nothing, so isCSV sends the code
            ' below to the CSV branch.
            MsgBox("Unable to access Excel : will create .csv file(s)", MsgBoxStyle.OkOnly, appTitle)
        End Try
        If Me.isCSV Then
            ' close() removes this unnamed first sheet if nothing was written to it.
            currCSV = New csvWorkSheet()
            csvLists.Add(currCSV)
            Return
        ElseIf templatePath = "" Then
            currWB = excelApp.Workbooks.Add
            'remove all but 1 worksheet
            For ctr As Integer = 2 To currWB.Sheets.Count
                ' Deleting Sheets(1) Count-1 times leaves one sheet. With three sheets, the loop
                ' runs for 2 and 3 and deletes twice, because the bound is evaluated once.
                currWB.Sheets(1).delete
            Next ctr
        Else
            If Not FileIO.FileSystem.FileExists(templatePath) Then
                ' Excel is released before the exception so its process is not left running.
                Me.terminateExcel()
                Throw New FileNotFoundException(templatePath & " does not exist")
            End If
            currWB = excelApp.Workbooks.Open(templatePath)
            currWB.EnableAutoRecover = False            'to preserve the template 
        End If
        Me.currWS = CType(currWB.Sheets(1), Worksheet)
    End Sub

    Public Shared reformatDates As Boolean = False
    ''' <summary>
    ''' Only checks that the Excel ProgID is registered; Excel is not started here.
    ''' </summary>
    Public Shared ReadOnly Property hasExcel() As Boolean
        Get
            Return Registry.ClassesRoot.OpenSubKey("excel.application") IsNot Nothing
        End Get
    End Property
    Private excelCheckDone As Boolean = False
    ''' <summary>
    ''' While this is Nothing, isCSV is True and every call works on csvLists.
    ''' </summary>
    Friend excelApp As NetOffice.ExcelApi.Application = Nothing
    Private currWB As Workbook = Nothing
    Private currWS As Worksheet = Nothing
    Public ReadOnly Property workSheet() As Worksheet
        Get
            Return Me.currWS
        End Get
    End Property

    Private csvLists As New List(Of csvWorkSheet)
    Private currCSV As csvWorkSheet
    Private _savePath As String = ""
    Public ReadOnly Property savePath() As String
        Get
            Return _savePath
        End Get
    End Property
    Private _FileName As String = ""
    Public WriteOnly Property fileName() As String
        Set(ByVal value As String)
            Me._FileName = value
        End Set
    End Property
    Private _toCSV As Boolean = False
    Public ReadOnly Property toCSV() As Boolean
        Get
            Return Me._toCSV
        End Get
    End Property

    ''' <summary>
    ''' Makes a sheet current and returns False only when the user cancels the selection dialog. In
    ''' CSV mode, a cleaned name that matches an existing sheet reuses it; otherwise a new one is
    ''' created.
    ''' </summary>
    Public Function selectWorksheet(ByVal name As String, Optional isNew As Boolean = False) As Boolean
        If Me.isCSV Then
            name = makeLegalName(name)
            currCSV = csvLists.Find(Function(l) l.name = name)
            If currCSV Is Nothing Then
                currCSV = New csvWorkSheet(name)
                csvLists.Add(currCSV)
            End If
        ElseIf isNew Then
            name = makeLegalName(name)
            With currWB.Worksheets(1)
                ' The first sheet is reused only when its used range is a single blank cell, such
                ' as the blank workbook from the constructor. Otherwise a sheet is appended after
                ' the last one.
                If .UsedRange.Rows.Count = 1 AndAlso .UsedRange.Columns.Count = 1 AndAlso CStr(.Cells(1, 1).Value) = "" Then
                    currWS = currWB.Worksheets(1)
                Else
                    currWS = currWB.Worksheets.Add(, currWB.Sheets(currWB.Sheets.Count))
                End If
            End With
            If name <> "" Then
                Dim found As Boolean = False
                For Each ws As Worksheet In currWB.Worksheets
                    If ws.Name = name Then found = True : Exit For
                Next ws
                If found Then
                    ' Collisions get the current seconds and milliseconds appended, then only the
                    ' last 30 characters are kept by cutting from the front.
                    name = name & Format(Now, "ss.fff")
                    If name.Length > 30 Then name = name.Substring(name.Length - 30)
                End If
                currWS.Name = name
            End If
        Else
            currWS = Nothing
            ' An existing sheet is looked up by the raw name, without makeLegalName.
            For Each ws As Worksheet In currWB.Worksheets
                If ws.Name = name Then currWS = ws : Exit For
            Next ws
            If currWS Is Nothing Then
                Dim wsSelector As New frmSelectExcelWorksheet()
                For Each ws As Worksheet In currWB.Worksheets
                    wsSelector.lstWS.Items.Add(ws.Name)
                Next ws
                wsSelector.lstWS.Items.Add("New")
                ' On cancel, currWS stays Nothing and the cursor is not reset.
                If wsSelector.ShowDialog() = DialogResult.Cancel Then wsSelector.Dispose() : Return False
                If wsSelector.lstWS.SelectedItem = "New" Then
                    currWS = currWB.Worksheets.Add(, currWB.Sheets(currWB.Sheets.Count))
                    ' An empty answer leaves the new sheet with the name Excel gave it.
                    name = InputBox("Enter the name of the new worksheet", appTitle)
                    If name <> "" Then currWS.Name = makeLegalName(name)
                Else
                    'select worksheet
                    For Each ws As Worksheet In currWB.Worksheets
                        If ws.Name = wsSelector.lstWS.SelectedItem Then currWS = ws : Exit For
                    Next ws
                End If
                wsSelector.Dispose()
            End If
        End If
        ' Each successful selection restarts writing at A1.
        currRow = 1
        currCol = 1
        Return True
    End Function
    Public Sub autoFit(Optional ByVal all As Boolean = False)
        ' In CSV mode there is no workbook, so nothing is done.
        If currWB Is Nothing Then Return
        If all Then
            For Each ws As Worksheet In currWB.Worksheets
                ws.Cells.EntireColumn.AutoFit()
            Next
        Else
            currWS.Cells.EntireColumn.AutoFit()
        End If
    End Sub
    ''' <summary>
    ''' In CSV mode this writes one file per sheet unless abort is set. In Excel mode it saves as
    ''' .pdf, .xls or .xlsx, asking for a path when none is given, then closes the workbook. Excel
    ''' itself keeps running until terminateExcel.
    ''' </summary>
    Public Sub close(Optional ByVal pSavePath As String = "", Optional ByVal isXLS As Boolean = False,
                     Optional ByVal abort As Boolean = False, Optional ByVal autofit As Boolean = False)
        _savePath = pSavePath
        If currWB Is Nothing Then
            If Not abort Then
                ' csvLists(0) is the unnamed sheet from the constructor.
                If csvLists(0).rows.Count = 0 Then csvLists.RemoveAt(0)
                ' With several files, the caller's path is not reused for any of them.
                If csvLists.Count > 1 Then _savePath = ""
                Dim csvFilename As String = ""
                For Each csvWS As csvWorkSheet In csvLists
                    Dim csvName As String = _FileName
                    ' For example, _FileName "report" and sheet "Jan" give "report_for_Jan".
                    If csvWS.name <> "" Then csvName &= "_for_" & csvWS.name
                    ' From the second file on, the path is built from the first written file's
                    ' folder and extension plus this sheet's name.
                    If csvFilename <> "" Then _savePath = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(csvFilename), csvName & System.IO.Path.GetExtension(csvFilename))
                    Dim ow As New outputWriter(csvName, ".csv,.txt", "", _savePath, False, csvName, False)
                    ' An empty filePath means no file was chosen, so the sheet is skipped but the
                    ' writer is still closed.
                    If ow.filePath <> "" Then
                        ' The separator follows the extension actually used: .txt gets a tab and
                        ' anything else gets a comma. enquote reads sep while writing, so quoting
                        ' follows this choice.
                        csvRow.sep = CChar(IIf(System.IO.Path.GetExtension(ow.fileName) = ".txt", vbTab, ","))
                        ow.writeLine("sep=" & csvRow.sep)
                        ' Starting at 1 means row 1 is written without leading blank lines.
                        Dim lastLine As Integer = 1
                        For Each row As csvRow In csvWS.rows
                            row.writeLine(ow, lastLine)
                        Next
                        csvFilename = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(ow.filePath), csvName & System.IO.Path.GetExtension(ow.fileName))
                    End If
                    ow.close()
                Next csvWS
            End If
        Else
            If abort Then
                ' Not abort is False here, so the workbook closes without saving.
                If excelApp IsNot Nothing AndAlso Me.currWB IsNot Nothing Then Me.currWB.Close(Not abort)
            Else
                If autofit Then Me.autoFit(True)
                If _savePath = "" Then
                    Dim sfd As New SaveFileDialog()
                    ' Versions below 12, or a caller asking for .xls, are offered only .xls.
                    If (Not IsNumeric(Me.excelApp.Version) OrElse CDbl(Me.excelApp.Version) < 12) Or isXLS Then
                        sfd.Filter = "*.xls|*.xls"
                        sfd.DefaultExt = ".xls"
                    Else
                        sfd.Filter = "*.xls;*.xlsx|*.xls;*.xlsx"
                        sfd.DefaultExt = ".xlsx"
                    End If
                    sfd.AddExtension = True
                    sfd.FileName = _FileName
                    If sfd.ShowDialog = DialogResult.OK Then _savePath = sfd.FileName
                    sfd = Nothing
                End If
                If _savePath <> "" Then
                    If System.IO.Path.GetExtension(Me._savePath).ToLower = ".pdf" Then
                        ' Only the active sheet is exported.
                        Me.currWB.ActiveSheet.ExportAsFixedFormat([Type]:=0, fileName:=Me.savePath, Quality:=0, IncludeDocProperties:=True, IgnorePrintAreas:=False)
                    Else
                        If fileInUse(New FileInfo(_savePath), True, False) Then
                            'will be prompted about not saving
                        Else
                            Dim backupPath As String = ""
                            If FileIO.FileSystem.FileExists(_savePath) Then
                                ' The old file is moved aside and alerts are turned off, so SaveAs
                                ' does not stop on an overwrite prompt. It is put back if the save is cancelled.
                                backupPath = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(_savePath), System.IO.Path.GetRandomFileName())
                                FileIO.FileSystem.MoveFile(_savePath, backupPath)
                            End If
                            Me.excelApp.DisplayAlerts = False
                            ' Repeats SaveAs until it succeeds or the user picks Cancel in the
                            ' error box.
                            Do
                                Try
                                    If Not IsNumeric(Me.excelApp.Version) OrElse CDbl(Me.excelApp.Version) < 12 Then
                                        Me.currWB.SaveAs(_savePath)
                                    Else
                                        ' The compatibility check is turned off so saving in the
                                        ' older format does not stop on its dialog.
                                        Me.currWB.CheckCompatibility = False
                                        Me.currWB.SaveAs(_savePath, IIf(System.IO.Path.GetExtension(Me._savePath) = ".xls" Or isXLS, xlExcel8, xlDefault), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, True)
                                    End If
                                Catch ex As Exception
                                    If MsgBox("Excel reported - " & ex.Message, MsgBoxStyle.RetryCancel, appTitle) = MsgBoxResult.Cancel Then
                                        If backupPath <> "" Then FileIO.FileSystem.MoveFile(backupPath, _savePath, True)
                                        Exit Do
                                    End If
                                    Continue Do
                                End Try
                                Exit Do
                            Loop
                            ' After a successful save the backup still exists and is deleted.
                            ' After a cancel it was already moved back, so this check fails.
                            If backupPath <> "" AndAlso FileIO.FileSystem.FileExists(backupPath) Then FileIO.FileSystem.DeleteFile(backupPath)
                        End If
                    End If
                    ' ToLower makes the "desktop" match case-insensitive.
                    If _savePath.ToLower.Contains("desktop") Then
                        SHChangeNotify(&H8000000, &H1000, IntPtr.Zero, IntPtr.Zero)      'refresh desktop
                    End If
                End If
                If Me.currWB IsNot Nothing Then
                    ' The handler is removed first; otherwise WorkbookBeforeClose would set currWB
                    ' to Nothing during Close, before Dispose runs.
                    RemoveHandler Me.excelApp.WorkbookBeforeCloseEvent, AddressOf WorkbookBeforeClose
                    Me.currWB.Close(False)
                    If Me.currWS IsNot Nothing Then Me.currWS.Dispose()
                    Me.currWB.Dispose()
                End If
            End If
        End If
    End Sub
    <System.Runtime.InteropServices.DllImport("Shell32.dll")>
    Private Shared Function SHChangeNotify(ByVal eventId As Int32, ByVal flags As Int32, ByVal item1 As IntPtr, ByVal item2 As IntPtr) As Int32
    End Function
    ''' <summary>
    ''' Quits and releases Excel. With showExcel set and a save path known, it then opens the saved
    ''' file with its associated program.
    ''' </summary>
    Public Sub terminateExcel(Optional showExcel As Boolean = False)
        If excelApp IsNot Nothing Then
            Me.excelApp.Quit()
            Me.excelApp.Workbooks.Dispose()
            Me.excelApp.Dispose()
            excelApp = Nothing
            If showExcel And _savePath <> "" Then Process.Start(savePath)
        End If
    End Sub
    ''' <summary>
    ''' If the workbook is closed from Excel itself, currWB is cleared by matching FullName so this
    ''' class no longer refers to it.
    ''' </summary>
    Private Sub WorkbookBeforeClose(ByVal Wb As Workbook, ByRef c As Boolean)
        If Me.currWB IsNot Nothing AndAlso Wb.FullName = Me.currWB.FullName Then Me.currWB = Nothing
    End Sub
#Region "cells"
    ''' <summary>
    ''' These hold the 1-based cursor shared by both modes. processCell moves currCol right after
    ''' each value.
    ''' </summary>
    Private currRow As Integer = 1
    Private currCol As Integer = 1
    ''' <summary>
    ''' set the current cell
    ''' </summary>
    ''' <param name="row">(optional) row#; if -1 reuse the previous row#; if 0 increment the previous row#</param>
    ''' <param name="col">(optional) column number (or letter)</param>
    Public Sub selectCell(Optional ByVal row As Integer = -1, Optional ByVal col As String = "0")
        Dim rr, cc As Integer
        ' For example, row 0 with currRow 3 selects row 4.
        Select Case row
            Case -1
                rr = currRow
            Case 0
                rr = currRow + 1
            Case Else
                rr = row
        End Select
        ' Numeric columns use the same codes: -1 keeps currCol, 0 moves one right, and anything
        ' else is absolute.
        If IsNumeric(col) Then
            Select Case col
                Case -1
                    cc = currCol
                Case 0
                    cc = currCol + 1
                Case Else
                    cc = CInt(col)
            End Select
        Else
            cc = alphabet.IndexOf(col.Substring(0, 1)) + 1
            If cc < 1 Then Throw New ArgumentException("Alpha column specification must be A through ZZ")
            ' Two letters are read as first*26+second, so "AB" gives 1*26+2 = 28 and "ZZ" gives
            ' 702.
            If col.Length > 1 Then cc = cc * 26 + alphabet.IndexOf(col.Substring(1, 1)) + 1
        End If
        currRow = rr
        currCol = cc
    End Sub
    ''' <summary>
    ''' Set the specified cell (can be followed by more calls to setCell())
    ''' </summary>
    ''' <param name="row">row#</param>
    ''' <param name="col">column# (or letter)</param>
    ''' <param name="parms">values to put in consecutive cells starting at specified cell</param>
    Public Sub setCellRC(ByVal row As Integer, ByVal col As String, ByVal ParamArray parms() As Object)
        ' Positions the cursor, then writes the values left to right from that cell.
        selectCell(row, col)
        setCell(parms)
    End Sub
    ''' <summary>
    ''' Set the specified cell (can be followed by more calls to setCell())
    ''' </summary>
    ''' <param name="value">cell's value</param>
    ''' <param name="row">(optional) row#; if -1 reuse the previous row#</param>
    ''' <param name="col">(optional) column number (or letter); if -1 reuse the current column</param>
    Public Sub setCell(ByVal value As String, Optional ByVal row As Integer = -1, Optional col As String = "-1")
        ' With the defaults (-1, "-1"), the value goes into the current cursor cell. Because
        ' processCell already advanced currCol, repeated calls fill across the row.
        selectCell(row, col)
        processCell(value)
    End Sub
    ''' <summary>
    ''' Set the specified set of values in the appropriate cells (can be followed by more calls to setCell())
    ''' </summary>
    ''' <param name="parms">array of values</param>
    ''' <remarks>fills in the next cell(s) sequentially</remarks>
    Public Sub setCell(ByVal ParamArray parms() As Object)
        For Each v As Object In parms
            ' Nothing values are skipped without advancing the column, so they leave no gap.
            If v IsNot Nothing Then processCell((v))
        Next
    End Sub
    Public Function cellLocked(ByVal rr As Integer, ByVal col As String) As Boolean
        ' In CSV mode no cell is ever reported as locked.
        If Me.isCSV Then Return False
        Return currWS.Cells(rr, getCol(col)).Locked
    End Function
    Public Function firstRow() As Boolean
        ' True right after a sheet selection, or whenever the cursor is back on row 1.
        Return currRow = 1
    End Function
    Public Function getCell(ByVal rr As Integer, ByVal col As String) As String
        ' An empty cell returns "" rather than a null string.
        If currWS.Cells(rr, getCol(col)).Value Is Nothing Then
            Return ""
        Else
            Return currWS.Cells(rr, getCol(col)).Value.ToString
        End If
    End Function
    ''' <summary>
    ''' For Excel, strips the characters in the loop string and then makes the name unique among the
    ''' workbook's sheets.
    ''' </summary>
    Private Function makeLegalName(ByVal name As String) As String
        If isCSV() Then
            Return getLegalFileName(name, "")
        Else
            For Each c As Char In ":\/?*[]•"
                name = name.Replace(c, "")
            Next
            ' The count of sheets with the name is appended until no sheet matches. For example,
            ' if "Data" exists it becomes "Data1", and if "Data1" also exists it becomes "Data11".
            Do
                Dim ctr As Integer = 0
                For Each ws As Worksheet In currWB.Worksheets
                    If ws.Name = name Then ctr += 1
                Next ws
                If ctr = 0 Then
                    Exit Do
                Else
                    name &= ctr
                End If
            Loop
            ' The name is capped at 30 characters by keeping the end, then trimmed.
            If name.Length > 30 Then name = name.Substring(name.Length - 30)
            Return name.Trim
        End If
    End Function
    ''' <summary>
    ''' Uses the same letter mapping as selectCell, but has no relative codes: numbers are returned
    ''' as given.
    ''' </summary>
    Private Function getCol(ByVal col As String) As Integer
        If IsNumeric(col) Then Return CInt(col)
        Dim firstLetterCol As String = alphabet.IndexOf(col.Substring(0, 1)) + 1
        If firstLetterCol < 1 Then Throw New ArgumentException("Alpha column specification must be A through ZZ")
        If col.Length > 1 Then
            Return firstLetterCol * 26 + alphabet.IndexOf(col.Substring(1, 1)) + 1
        Else
            Return firstLetterCol
        End If
    End Function
    Private Sub processCell(ByVal p As Object)
        If Me.isCSV Then
            ' The CSV path stores the text as is, with no date or decimal handling.
            getCSVRow(currRow).getElem(currCol).value = p.ToString()
        Else
            Dim v As String = p.ToString
            ' When enabled, values that pass checkDate are rewritten as month/day/year.
            If reformatDates AndAlso checkDate(v) Then v = Format(parseDate(v, False), "MM/dd/yyyy")
            If IsNumeric(v) Then
                Dim cfi As System.Globalization.NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
                ' Numeric text uses the current culture's decimal separator, so "3.5" becomes
                ' "3,5" where the separator is a comma.
                v = v.Replace(".", cfi.NumberDecimalSeparator)
            End If
            currWS.Cells(currRow, currCol).Value = v
        End If
        ' Advancing here is what lets consecutive calls fill adjacent cells.
        currCol += 1
    End Sub
    ''' <summary>
    ''' Returns the row with this number, creating it if needed while keeping the list sorted. For
    ''' example, with rows 1 and 5, asking for 3 inserts the new row at index 1.
    ''' </summary>
    Private Function getCSVRow(ByVal row As Integer) As csvRow
        Dim r As New csvRow
        r.rowNo = row
        For rr As Integer = 0 To currCSV.rows.Count - 1
            With currCSV.rows(rr)
                If .rowNo = row Then Return currCSV.rows(rr)
                If .rowNo > row Then
                    currCSV.rows.Insert(rr, r)
                    Return r
                End If
            End With
        Next rr
        currCSV.rows.Add(r)
        Return r
    End Function
    Private Function isCSV() As Boolean
        ' This is True when Excel never started or CSV was chosen, even if an application object
        ' exists.
        Return Me.excelApp Is Nothing Or Me._toCSV
    End Function
    ''' <summary>
    ''' Accepts only text that IsDate accepts and that starts with one or two digits followed by /
    ''' or -. A year-first value with four leading digits fails because its third character is a
    ''' digit.
    ''' </summary>
    Private Function checkDate(ByVal txt As String) As Boolean
        If txt Is Nothing OrElse txt.Length < 3 Then Return False
        If Not IsDate(txt) Then Return False
        If Not IsNumeric(txt.Chars(0)) Then Return False
        Dim x As Integer = 1
        If IsNumeric(txt.Chars(1)) Then x += 1
        If txt.Chars(x) <> "/" And txt.Chars(x) <> "-" Then Return False
        Return True
    End Function
#End Region
#End Region
End Class

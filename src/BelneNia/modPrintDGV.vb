' Prints or exports the rows of either a DataGridView or a ListView, whichever was last passed to
' an initialise routine, which also sets the other to Nothing so every later branch tests dgv to
' pick its source. Printing runs dgvPrint, which hands printDGVLst to the printing routines as a
' per-page callback; on the first page it sizes columns in proportion to their widest text, and
' pRow carries the next row across pages. Exporting runs dgvExport, which writes title, header and
' cell text through a clsExcelExport kept in lastEE, so a continued export can add to the previous
' one.
Option Compare Text

Module modPrintDGV
    ' printing support
    Friend pColPC() As Single
    Private dgv As DataGridView
    Private lsv As ListView
    Private dgvTitle As String = ""
    Private dgvHeader As Boolean = False
    ''' <summary>
    ''' Index of the next row to print; reset by dgvPrint and advanced by printDGVLst so each page
    ''' continues where the last one stopped.
    ''' </summary>
    Private pRow As Integer = 0
    Private pColW() As Single
    Private rowCount As Integer = 0
    Private colCount As Integer = 0
    Private fontSize As Integer = 10
    ''' <summary>
    ''' Widest measured header or cell text per column, used only to derive pColPC.
    ''' </summary>
    Private maxTextW() As Single
    Private Const delim As Char = ","c
    ''' <summary>
    ''' Kept between exports so that a continued export writes into the same clsExcelExport instead
    ''' of starting a new one.
    ''' </summary>
    Private lastEE As clsExcelExport = Nothing

    Friend Sub initialiseLSVPrinting(ByVal lsvControl As ListView, Optional ByVal fs As Integer = 10, Optional ByVal continued As Boolean = False)
        lsv = lsvControl
        dgv = Nothing
        rowCount = lsv.Items.Count
        colCount = lsv.Columns.Count
        fontSize = fs
    End Sub

    ''' <summary>
    ''' rowCount is read here and not again by dgvPrint, so rows added afterwards are not printed;
    ''' fs is the pixel size of the default print font.
    ''' </summary>
    Friend Sub initialiseDGVPrinting(ByVal dgvControl As DataGridView, Optional ByVal fs As Integer = 10, Optional ByVal continued As Boolean = False)
        dgv = dgvControl
        lsv = Nothing
        colCount = dgv.ColumnCount
        rowCount = dgv.RowCount
        fontSize = fs
    End Sub

    ''' <summary>
    ''' Does nothing when the source had no rows at initialisation; pRow is reset to 0 before
    ''' printDocument so a second print starts again from the first row.
    ''' </summary>
    Friend Sub dgvPrint(ByVal title As String, Optional ByVal header As Boolean = False, Optional ByVal landscape As Boolean = False, Optional ByVal preview As Boolean = False)
        If rowCount > 0 Then
            setDefaultFonts(New Font("Times New Roman", fontSize, FontStyle.Regular, GraphicsUnit.Pixel))
            initialisePrinter(AddressOf printDGVLst, 1.5F, 1.5F, -1.0F, -1.0F, measurementUnits.cm, landscape, "")
            dgvTitle = title
            dgvHeader = header
            pRow = 0
            printDocument(preview)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the printing setup, fontSize is left unchanged, since export writes text only.
    ''' </summary>
    Friend Sub initialiseDGVExport(ByVal dgvControl As DataGridView)
        dgv = dgvControl
        lsv = Nothing
        colCount = dgv.ColumnCount
        rowCount = dgv.RowCount
    End Sub

    Friend Sub initialiseLSVExport(ByVal lsvControl As ListView)
        dgv = Nothing
        lsv = lsvControl
        colCount = lsv.Columns.Count
        rowCount = lsv.Items.Count
    End Sub

    Friend Sub dgvExport(ByVal title As String, Optional ByVal header As Boolean = False, Optional ByVal continued As Boolean = False)
        ' Derives the file name from the title through getLegalFileName.
        dgvExport(title, getLegalFileName(title, ""), header, continued)
    End Sub

    ''' <summary>
    ''' The row count is re-read here because rows may have changed since initialisation; with no
    ''' rows nothing is written and lastEE keeps its earlier object.
    ''' </summary>
    Friend Sub dgvExport(ByVal title As String, ByVal fName As String, Optional ByVal header As Boolean = False, Optional ByVal continued As Boolean = False)
        If dgv IsNot Nothing Then
            rowCount = dgv.RowCount
        Else
            rowCount = lsv.Items.Count
        End If
        If rowCount > 0 Then
            dgvTitle = title
            dgvHeader = header
            export(fName, continued)
        End If
    End Sub

    ''' <summary>
    ''' Called once per printed page; lineH is one and a half times the height of "A" in the default
    ''' font. The title and header are drawn again on every page, then rows from pRow on until yPos
    ''' reaches the footer line footerY(2).
    ''' </summary>
    Private Function printDGVLst() As Boolean
        Dim lineH As Single = CSng(measureString("A", Nothing).Height * 1.5)
        ' Column widths are worked out on the first page only and reused, so columns stay aligned
        ' across pages.
        If firstPage Then
            Dim totalW As Single = 0
            ReDim pColPC(colCount - 1)
            ReDim pColW(colCount - 1)
            ReDim maxTextW(colCount - 1)
            ' ReDim leaves zeros, so hidden grid columns keep zero width and are skipped when
            ' drawing.
            If dgv IsNot Nothing Then
                For c As Integer = 0 To dgv.Columns.Count - 1
                    If dgv.Columns(c).Visible Then
                        maxTextW(c) = measureString(dgv.Columns(c).HeaderText, headerFont).Width
                    End If
                Next
                For Each r As DataGridViewRow In dgv.Rows
                    For c As Integer = 0 To dgv.Columns.Count - 1
                        If dgv.Columns(c).Visible Then
                            ' Image columns take the grid column's on-screen width instead of a
                            ' text measurement.
                            If TypeOf dgv.Columns(c) Is DataGridViewImageColumn Then
                                maxTextW(c) = dgv.Columns(c).Width
                            ElseIf measureString(CStr(r.Cells(c).Value), Nothing).Width > maxTextW(c) Then
                                maxTextW(c) = measureString(CStr(r.Cells(c).Value), Nothing).Width
                            End If
                        End If
                    Next
                Next
            Else
                For c As Integer = 0 To lsv.Columns.Count - 1
                    maxTextW(c) = measureString(lsv.Columns(c).Text, headerFont).Width
                Next
                For r As Integer = 0 To rowCount - 1
                    For c As Integer = 0 To lsv.Columns.Count - 1
                        If measureString(lsv.Items(r).SubItems(c).Text, Nothing).Width > maxTextW(c) Then
                            maxTextW(c) = measureString(lsv.Items(r).SubItems(c).Text, Nothing).Width
                        End If
                    Next
                Next
            End If
            For c As Integer = 0 To colCount - 1
                totalW += maxTextW(c)
            Next
            ' Example: widest texts of 30, 60 and 10 give a total of 100 and shares 0.3, 0.6 and
            ' 0.1; with a print width of 500 the columns get 150, 300 and 50.
            For c As Integer = 0 To colCount - 1
                pColPC(c) = maxTextW(c) / totalW
            Next
            For c As Integer = 0 To UBound(pColW)
                pColW(c) = printAreaWidth * pColPC(c)
            Next
        End If
        If dgvTitle <> "" Then
            printLine(dgvTitle, -1.0F, headerFont, 0, StringAlignment.Center, Nothing, False, 1)
            yPos += lineHeight
        End If
        If dgvHeader Then
            Dim xPos As Single = 0
            For c As Integer = 0 To colCount - 1
                If dgv IsNot Nothing Then
                    If pColW(c) > 0 Then
                        ' Headers follow the column's cell alignment through getColAligment, while
                        ' cell text below is always near-aligned.
                        printFitElement(dgv.Columns(c).HeaderText, headerFont, CInt(xPos), pColW(c), getColAligment(dgv.Columns(c)))
                    End If
                ElseIf pColW(c) > 0 Then
                    printFitElement(lsv.Columns(c).Text, headerFont, CInt(xPos), pColW(c), StringAlignment.Near)
                End If
                xPos += pColW(c)
            Next
            yPos += lineH * 2
        End If
        Do
            Dim colX As Single = 0
            ' -5 cancels the +5 added at the end of the row, so a row without images advances yPos
            ' by exactly lineH.
            Dim imgOffset As Integer = -5
            If dgv IsNot Nothing Then
                For c As Integer = 0 To colCount - 1
                    ' If an image row would run past the footer, yPos is pushed far beyond it, so
                    ' nothing is drawn and the loop ends without advancing pRow; that row then
                    ' starts the next page.
                    If TypeOf dgv.Columns(c) Is DataGridViewImageColumn AndAlso yPos + dgv.Rows(pRow).Height + 5 > footerY(2) Then
                        yPos = 10000
                    End If
                Next
            End If
            If yPos < footerY(2) Then
                For c As Integer = 0 To colCount - 1
                    If dgv IsNot Nothing Then
                        If pColW(c) > 0 Then
                            If TypeOf dgv.Columns(c) Is DataGridViewImageColumn Then
                                Dim rect As New Rectangle(CInt(colX), CInt(yPos), dgv.Columns(c).Width, dgv.Rows(pRow).Height)
                                printImage(CType(dgv.Rows(pRow).Cells(c).Value, Image), rect, GraphicsUnit.Pixel)
                                ' Columns after the image are drawn lower by half the gap between
                                ' row height and line height. Example: row height 40 and lineH 15
                                ' give imgOffset 12 (CInt of 12.5 rounds to even), so the row
                                ' advances yPos by 12 + 15 + 12 + 5 = 44.
                                imgOffset = CInt((dgv.Rows(pRow).Height - lineH) / 2)
                                yPos += imgOffset
                            Else
                                ' The row's own font is used first, falling back to the grid's
                                ' default cell font.
                                Dim fn As Font = dgv.Rows(pRow).DefaultCellStyle.Font
                                If fn Is Nothing Then fn = dgv.DefaultCellStyle.Font
                                printFitElement(CStr(dgv.Rows(pRow).Cells(c).Value), fn, CInt(colX), pColW(c), StringAlignment.Near)
                            End If
                        End If
                    Else
                        ' ListView columns have no zero-width check and always use the control's
                        ' own font.
                        Dim fs As Font = lsv.Font
                        printFitElement(lsv.Items(pRow).SubItems(c).Text, fs, CInt(colX), pColW(c), StringAlignment.Near)
                    End If
                    colX += pColW(c)
                Next
                pRow += 1
                yPos += lineH + imgOffset + 5
            End If
        Loop While pRow < rowCount And yPos < footerY(2)
        printFooterDateLine()
        ' endPage is told whether unprinted rows remain.
        Return CBool(endPage(pRow < rowCount))
    End Function

    ''' <summary>
    ''' Boolean text is shown as "Y" or blank, then the string loses one character from its end at a
    ''' time until it fits maxLength in tFont, ending empty if no character fits; no ellipsis is
    ''' added.
    ''' </summary>
    Private Sub printFitElement(ByVal txt As String, ByVal tFont As Font, ByVal offset As Integer, ByVal maxLength As Single, Optional ByVal align As StringAlignment = StringAlignment.Near)
        If String.Compare(txt, "True") = 0 Then txt = "Y"
        If String.Compare(txt, "False") = 0 Then txt = ""
        Do While txt <> "" AndAlso measureString(txt, tFont).Width > maxLength
            txt = txt.Substring(0, txt.Length - 1)
        Loop
        printElement(offset, txt, -1.0F, tFont, align, Nothing, False)
    End Sub

    ''' <summary>
    ''' Left, NotSet and any other alignment fall through to Near.
    ''' </summary>
    Private Function getColAligment(ByVal col As DataGridViewColumn) As StringAlignment
        Dim align As StringAlignment
        Select Case col.DefaultCellStyle.Alignment
            Case DataGridViewContentAlignment.TopCenter, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.BottomCenter
                align = StringAlignment.Center
            Case DataGridViewContentAlignment.TopRight, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.BottomRight
                align = StringAlignment.Far
            Case Else
                align = StringAlignment.Near
        End Select
        Return align
    End Function

    ''' <summary>
    ''' A new exporter is made unless continued is set and an earlier one exists. Title, header and
    ''' each data row are each followed by selectCell(0, "A") before the next is written, and close
    ''' runs at the end of every call, continued ones included.
    ''' </summary>
    Private Sub export(ByVal fname As String, Optional ByVal continued As Boolean = False)
        If Not continued Or lastEE Is Nothing Then
            lastEE = New clsExcelExport("", fname, False, ControlChars.Tab, False)
        End If
        With lastEE
            If continued Then .selectCell(0, "A")
            If dgvTitle <> "" Then
                lastEE.setCell(dgvTitle, -1, "-1")
                .selectCell(0, "A")
            End If
            If dgvHeader Then
                For c As Integer = 0 To colCount - 1
                    If dgv IsNot Nothing Then
                        ' Hidden grid columns are skipped in header and data alike, keeping the
                        ' two aligned; ListView columns are all written.
                        If dgv.Columns(c).Visible Then
                            .setCell(dgv.Columns(c).HeaderText, -1, "-1")
                        End If
                    Else
                        .setCell(lsv.Columns(c).Text, -1, "-1")
                    End If
                Next
                .selectCell(0, "A")
            End If
            For r As Integer = 0 To rowCount - 1
                For c As Integer = 0 To colCount - 1
                    If dgv IsNot Nothing Then
                        If dgv.Columns(c).Visible Then
                            .setCell(exportElement(r, c), -1, "-1")
                        End If
                    Else
                        .setCell(exportElement(r, c), -1, "-1")
                    End If
                Next
                .selectCell(0, "A")
            Next
            .close("", False, False, True)
        End With
    End Sub

    Private Function exportElement(ByVal rr As Integer, ByVal cc As Integer) As String
        Dim txt As String = ""
        If dgv IsNot Nothing Then
            ' CStr of an empty cell value gives Nothing, which the check below turns into "".
            txt = CStr(dgv.Rows(rr).Cells(cc).Value)
        Else
            txt = lsv.Items(rr).SubItems(cc).Text
        End If
        ' Any text IsDate accepts is rewritten through parseDate as month/day/year, so dates leave
        ' in one fixed order whatever their displayed form.
        If IsDate(txt) Then txt = Format(parseDate(txt, False), "MM/dd/yyyy")
        If txt Is Nothing Then txt = ""
        If String.Compare(txt, "True") = 0 Then txt = "Y"
        If String.Compare(txt, "False") = 0 Then txt = ""
        Return txt
    End Function
End Module

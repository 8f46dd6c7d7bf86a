Option Explicit On
Option Infer Off

Imports System.Drawing
Imports System.Drawing.Printing

''' <summary>
''' State here persists between print events: elemNdx and cellNdx carry the position from one
''' PrintPage call to the next.
''' </summary>
Friend Module modPrintPage
    Friend startAtRecord As Integer = 1
    Friend endAtRecord As Integer = Integer.MaxValue
    Friend publishFirstCell As Integer = 1
    Friend outputToPrinter As Boolean = True
    Friend cellScale As New SizeF(1.0F, 1.0F)
    Friend cellSizePU As New SizeF(0.0F, 0.0F)
    Private elemNdx As Integer = 0
    Private cellNdx As Integer = 0
    Private gutterPU As New SizeF(0.0F, 0.0F)
    Private printAction As PrintAction = PrintAction.PrintToFile
    ''' <summary>
    ''' Occurs immediately before the PrintPage event.  
    ''' This is the ideal place to initialise variables that do not change over the course of the print operation.
    ''' </summary>
    Friend Sub docUP_BeginPrint(sender As System.Drawing.Printing.PrintDocument, e As System.Drawing.Printing.PrintEventArgs)
        ' Counts pages already passed by skipped records, so printEndPage limits the pages
        ' actually printed. With a 2x3 grid (6 cells) and startAtRecord 13, this gives 12 \ 6 = 2.
        pagesPrinted = CInt((startAtRecord - 1) \ (currOutputSpec.CellsDown * currOutputSpec.CellsAcross))
        ' Zero-based index into selectedData.
        elemNdx = startAtRecord - 1
        ' Applies to the first page only; PrintPage resets cellNdx to 0 after each page.
        cellNdx = publishFirstCell - 1
        sender.DefaultPageSettings.Landscape = currOutputSpec.IsLandscape
        printAction = e.PrintAction
        sender.OriginAtMargins = False
    End Sub
    Friend Sub docUP_QueryPageSettings(sender As System.Drawing.Printing.PrintDocument, e As System.Drawing.Printing.QueryPageSettingsEventArgs)
        Dim tempMgn As New List(Of Single)
        ' PageMargins holds semicolon-separated millimetre values: top, bottom, left, right, then
        ' two gutters. At least six values are required, or the indexing below fails.
        Dim marginAr() As String = currOutputSpec.PageMargins.Split(CType(";", Char))
        For Each tStr As String In marginAr
            Dim tSgl As Single = CType(tStr, Single)
            tempMgn.Add(CType(mmToPU(tSgl), Single))
        Next
        ' In landscape, HardMarginX bounds top and bottom and HardMarginY bounds left and right.
        If currOutputSpec.IsLandscape Then
            e.PageSettings.Margins.Top = CType(Math.Max(e.PageSettings.HardMarginX, tempMgn(0)), Integer)
            e.PageSettings.Margins.Bottom = CType(Math.Max(e.PageSettings.HardMarginX, tempMgn(1)), Integer)
            e.PageSettings.Margins.Left = CType(Math.Max(e.PageSettings.HardMarginY, tempMgn(2)), Integer)
            e.PageSettings.Margins.Right = CType(Math.Max(e.PageSettings.HardMarginY, tempMgn(3)), Integer)
        Else
            e.PageSettings.Margins.Top = CType(Math.Max(e.PageSettings.HardMarginY, tempMgn(0)), Integer)
            e.PageSettings.Margins.Bottom = CType(Math.Max(e.PageSettings.HardMarginY, tempMgn(1)), Integer)
            e.PageSettings.Margins.Left = CType(Math.Max(e.PageSettings.HardMarginX, tempMgn(2)), Integer)
            e.PageSettings.Margins.Right = CType(Math.Max(e.PageSettings.HardMarginX, tempMgn(3)), Integer)
        End If
        ' Element 5 is the horizontal gutter and element 4 the vertical one.
        gutterPU = New SizeF(tempMgn(5), tempMgn(4))
    End Sub
    Friend Sub docUP_PrintPage(sender As System.Drawing.Printing.PrintDocument, e As System.Drawing.Printing.PrintPageEventArgs)
        ppea = e
        Dim pageBoundsMM As RectangleF = e.MarginBounds
        Dim pagePrintableMM As RectangleF = e.PageSettings.PrintableArea
        ' Mono reports no printable area; the whole sheet (in portrait, like PrintableArea) is used.
        If pagePrintableMM.IsEmpty Then pagePrintableMM = New RectangleF(0, 0, e.PageSettings.PaperSize.Width, e.PageSettings.PaperSize.Height)
        ' Without OriginAtMargins the printable area is used, with its sides swapped when the page
        ' is landscape.
        Dim width As Integer = Math.Floor(If(sender.OriginAtMargins, pageBoundsMM.Width, If(e.PageSettings.Landscape, pagePrintableMM.Height, pagePrintableMM.Width)))
        Dim height As Integer = Math.Floor(If(sender.OriginAtMargins, pageBoundsMM.Height, If(e.PageSettings.Landscape, pagePrintableMM.Width, pagePrintableMM.Height)))
        Dim tCurrOutputSpec As clsUPOutputSpec = currOutputSpec
        ' Each cell size is (extent - gutter * (n - 1)) / n. For example, 800 units with 3 cells
        ' and a 10-unit gutter give (800 - 20) / 3 = 260. width and height already follow the
        ' orientation, so cells down divide the height and cells across the width.
        cellSizePU.Height = (height - (gutterPU.Height * (tCurrOutputSpec.CellsDown - 1))) / tCurrOutputSpec.CellsDown
        cellSizePU.Width = (width - (gutterPU.Width * (tCurrOutputSpec.CellsAcross - 1))) / tCurrOutputSpec.CellsAcross
        ' Fills cells until the page grid is full or elemNdx becomes -1, meaning no records
        ' remain.
        While (cellNdx < tCurrOutputSpec.CellsAcross * tCurrOutputSpec.CellsDown) AndAlso (elemNdx > -1)
            ' Cells run row by row. With 3 across, cell 4 sits at column 1, row 1.
            Dim xpos As Integer = cellNdx Mod tCurrOutputSpec.CellsAcross
            Dim ypos As Integer = cellNdx \ tCurrOutputSpec.CellsAcross
            Dim destRect As New Rectangle(((cellSizePU.Width + gutterPU.Width) * xpos), ((cellSizePU.Height + gutterPU.Height) * ypos), cellSizePU.Width, cellSizePU.Height)
            printSingleCell(destRect, selectedData(elemNdx))

            cellNdx += 1
            elemNdx += 1
            ' endAtRecord is 1-based, so the record just printed was the last one once elemNdx
            ' reaches it.
            If elemNdx >= endAtRecord Or elemNdx = selectedData.Count Then elemNdx = -1
        End While
        tCurrOutputSpec = Nothing
        ' Pages after the first always start at cell 0.
        cellNdx = 0
        pagesPrinted += 1
        ppea.HasMorePages = (If(elemNdx <= -1, False, If(pagesPrinted >= printEndPage, False, True)))
    End Sub

End Module

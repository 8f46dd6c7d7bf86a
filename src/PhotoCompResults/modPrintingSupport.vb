' Drives page-by-page printing and preview through one PrintDocument, with a caller-supplied
' layout function drawing each page. initialisePrinter must run first: it stores that function,
' converts the margins to printer units, builds the fonts, pen and brush, and creates the document
' and dialogs. printDocument then previews or prints and afterwards disposes the drawing objects,
' so each job needs a fresh initialisePrinter call. For every page the PrintPage handler sets up
' the printable area and calls the layout, which draws through the print helpers at the shared
' yPos/xOffset cursor and returns whether more pages follow, normally by returning endPage. Pages
' before the chosen start are laid out onto a discarded bitmap, and a layout can ask for a
' landscape rerun through setToLandscape.
Option Compare Text
Imports System.Drawing.Printing

Module modPrintingSupport
    Enum measurementUnits
        pu  'printer unit (typ 1/100 inch)
        mm
        cm
        ins
    End Enum

    Public Delegate Function pageLayoutDelegate(ByVal gfx As Graphics) As Boolean

    Private layoutPage As pageLayoutDelegate = Nothing
    ''' <summary>
    ''' Printer units per chosen measurement unit, set by initialisePrinter and used by the measured
    ''' and convert helpers.
    ''' </summary>
    Private cnvf As Single = 1
    Private dlgPrint As New PrintDialog
    Private dlgPreview As New PrintPreviewDialog
    Private changeToLandscape As Boolean = False
    ''' <summary>
    ''' Overwritten at the start of every job; setPrintableArea uses it to tell preview from printer
    ''' output.
    ''' </summary>
    Private printAction As PrintAction = PrintAction.PrintToFile
    Private suppressPrint As Boolean = False
    Private doc As PrintDocument
    Private userMargins As System.Drawing.Printing.Margins
    Private printArea As Rectangle
    ''' <summary>
    ''' Arguments of the page being laid out, kept so cancelPrint, setToLandscape and the measured
    ''' helpers can reach them; they are only valid during a page layout.
    ''' </summary>
    Private ppea As PrintPageEventArgs

    Friend printerName As String = ""
    Friend bypassPrintOptions As Boolean = False
    Friend firstPage As Boolean = True
    ''' <summary>
    ''' Counts finished pages, including those skipped before printStartPage; endPage advances it,
    ''' and printPage's skip loop relies on that.
    ''' </summary>
    Friend pagesPrinted As Integer = 0
    Friend printStartPage As Integer = 1
    Friend printEndPage As Integer = 9999
    Friend printCopies As Integer = 1

    Friend baseFont As Font
    Friend headerFont As Font
    Friend boldFont As Font
    Friend italicfont As Font
    Friend footerFont As Font

    Friend cellPen As Pen

    Friend Const cellIndent As Integer = 3

    Friend _documentName As String = ""

    ''' <summary>
    ''' Cursor that printLine moves down the page; printPage resets it and xOffset to zero before
    ''' each page layout.
    ''' </summary>
    Friend lineHeight As Single = 0
    Friend footerHeight As Single = 0
    Friend yPos As Single = 0
    Friend xOffset As Integer = 0

    Friend printAreaWidth As Integer = 0
    Friend printAreaHeight As Integer = 0

    Friend fillBrush As Brush

#Region "Initialisation Methods"
    Friend Sub initialisePrinter(ByVal pageLayout As pageLayoutDelegate,
                                 Optional ByVal left As Single = 1.5, Optional ByVal top As Single = 1.5,
                                 Optional ByVal right As Single = -1, Optional ByVal bottom As Single = -1,
                                 Optional ByVal units As measurementUnits = measurementUnits.cm,
                                 Optional ByVal landscape As Boolean = False, Optional ByVal documentName As String = "")

        If Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
            MsgBox("There are no printers installed on this machine", vbOKOnly, appTitle)
            Return
        End If
        _documentName = documentName

        layoutPage = pageLayout

        Select Case units
            ' Printer units are hundredths of an inch, so 1 mm is 1/0.254 ≈ 3.94 units; with the
            ' default 1.5 cm margins cnvf is about 39.37 and each margin becomes CInt(59.06) = 59.
            Case measurementUnits.mm : cnvf = 1 / 0.254
            Case measurementUnits.cm : cnvf = 1 / 0.0254
            Case measurementUnits.ins : cnvf = 1 / 0.01
            Case Else : cnvf = 1
        End Select

        ' A right or bottom of -1 mirrors the left or top value; Margins takes left, right, top,
        ' bottom in that order.
        userMargins = New Printing.Margins(CInt(left * cnvf), CInt(IIf(right = -1, left, right) * cnvf),
                                           CInt(top * cnvf), CInt(IIf(bottom = -1, top, bottom) * cnvf))

        setDefaultFonts()

        ' Example: a base font 16 pixels high gives 16 × 1.2 + 6 = 25.2 per line.
        lineHeight = CSng((baseFont.Height * 1.2) + 6)                  'include ascenders and descenders
        footerHeight = CSng((footerFont.Height * 1.2) + 6)              'include ascenders and descenders
        cellPen = New Pen(Color.Black, 1)
        cellPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        fillBrush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.LightDownwardDiagonal, Color.Black, Color.White)

        setDoc(landscape)
    End Sub

#End Region
#Region "Document printing"
    ''' <summary>
    ''' Either mode may run twice: if the layout called setToLandscape during a portrait pass, the
    ''' document is rebuilt in landscape and shown or printed again.
    ''' </summary>
    Friend Sub printDocument(Optional ByVal preview As Boolean = False)
        pagesPrinted = 0
        If Printing.PrinterSettings.InstalledPrinters.Count = 0 Then Return
        If preview Then
            dlgPreview.ShowDialog()
            If changeToLandscape And Not isLandscape() Then
                setDoc(True)
                dlgPreview.ShowDialog()
            End If

        Else
            If getPrintOptions() Then
                ' pagesPrinted is reset per copy because endPage compares it with printEndPage;
                ' pages 3 to 5 with two copies prints that range twice.
                For i As Integer = 1 To printCopies
                    pagesPrinted = 0
                    dlgPrint.Document.Print()
                    If changeToLandscape And Not isLandscape() Then
                        setDoc(True)
                        dlgPrint.Document.Print()
                    End If
                Next

            End If

        End If
        ' Fonts, pen and brush are disposed here, so nothing may draw with them until
        ' initialisePrinter runs again.
        releaseFonts()
    End Sub

    Friend Function isLandscape() As Boolean
        Return dlgPrint.Document.DefaultPageSettings.Landscape
    End Function

    Friend Function isPortrait() As Boolean
        Return Not dlgPrint.Document.DefaultPageSettings.Landscape
    End Function

    ''' <summary>
    ''' This is only callable from inside a layout, since it needs the current page arguments; the
    ''' layout returns the result as its more-pages value.
    ''' </summary>
    Friend Function cancelPrint(Optional ByVal more As Boolean = False)
        ppea.Cancel = True
        dlgPreview.Close()
        Return more
    End Function

    ''' <summary>
    ''' The flag makes printDocument rebuild the document in landscape and run again once this pass
    ''' ends; returning False stops the current pass.
    ''' </summary>
    Friend Function setToLandscape()
        changeToLandscape = True
        ppea.Cancel = True
        dlgPreview.Close()
        Return False
    End Function
#End Region
#Region "Support Methods"
    Friend Sub setDefaultFonts(Optional ByVal bf As Font = Nothing)
        If bf Is Nothing Then
            baseFont = New Font(optPrintFontFamily, optPrintFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
        Else
            baseFont = bf
        End If

        ' The derived fonts use the base font's size in points, so a pixel-sized base font carries
        ' over; the header font is bold and two points larger.
        headerFont = New Font(baseFont.Name, baseFont.SizeInPoints + 2, FontStyle.Bold)
        boldFont = New Font(baseFont.Name, baseFont.SizeInPoints, FontStyle.Bold)
        italicfont = New Font(baseFont.Name, baseFont.SizeInPoints, FontStyle.Italic)

        footerFont = New Font("Times New Roman", 10, FontStyle.Regular, GraphicsUnit.Pixel)

    End Sub
    Friend Sub releaseFonts()
        If baseFont IsNot Nothing Then baseFont.Dispose()
        If headerFont IsNot Nothing Then headerFont.Dispose()
        If footerFont IsNot Nothing Then footerFont.Dispose()
        If boldFont IsNot Nothing Then boldFont.Dispose()
        If italicfont IsNot Nothing Then italicfont.Dispose()
        If cellPen IsNot Nothing Then cellPen.Dispose()
        If fillBrush IsNot Nothing Then fillBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Both dialogs are disposed and rebuilt around the new document, keeping any printer chosen
    ''' before; clearing the cursor, page count and landscape request lets a landscape rerun start
    ''' from page one without requesting another rerun.
    ''' </summary>
    Private Sub setDoc(ByVal landscape As Boolean)
        doc = New PrintDocument

        If dlgPrint IsNot Nothing Then dlgPrint.Dispose()
        If dlgPreview IsNot Nothing Then dlgPreview.Dispose()
        dlgPrint = New PrintDialog
        dlgPrint.UseEXDialog = True
        dlgPrint.Document = doc

        If Not printerName = "" Then
            dlgPrint.PrinterSettings.PrinterName = printerName
        End If

        dlgPreview = New PrintPreviewDialog
        dlgPreview.Document = dlgPrint.Document
        dlgPreview.WindowState = FormWindowState.Maximized

        yPos = 0
        xOffset = 0
        changeToLandscape = False
        pagesPrinted = 0

        With doc
            .DocumentName = _documentName
            .OriginAtMargins = True
            .DefaultPageSettings.Landscape = landscape
            .DefaultPageSettings.Margins = userMargins

            AddHandler .BeginPrint, AddressOf beginPrint
            AddHandler .PrintPage, AddressOf printPage
        End With

    End Sub

    ''' <summary>
    ''' The dialog is reset to the full 1–9999 range each time. After OK, a page range and copy
    ''' count are read back only when the user picked some pages. The chosen printer is kept for
    ''' later documents. With bypassPrintOptions set, the range and copies left from before are
    ''' used.
    ''' </summary>
    Private Function getPrintOptions(Optional ByVal range As Boolean = True) As Boolean
        ' debug
        If bypassPrintOptions Then Return True

        With dlgPrint
            .UseEXDialog = True
            .AllowCurrentPage = False
            .AllowPrintToFile = False
            .AllowSelection = False
            .AllowSomePages = range

            With .PrinterSettings
                .MinimumPage = 1
                .MaximumPage = 9999
                .FromPage = 1
                .ToPage = 9999
            End With

            .ShowNetwork = True

            If .ShowDialog = DialogResult.Cancel Then Return False

            printStartPage = 1
            printEndPage = 9999
            ' The print system makes the copies of a whole document from PrinterSettings.Copies.
            printCopies = 1

            With .PrinterSettings
                If .PrintRange = PrintRange.SomePages Then
                    printStartPage = Math.Max(.FromPage, 1)
                    printEndPage = Math.Min(.ToPage, 9999)
                    printCopies = Math.Max(.Copies, 1)
                End If
            End With

            printerName = dlgPrint.PrinterSettings.PrinterName
        End With

        Return True

    End Function

    ''' <summary>
    ''' Runs once per job before any page, resetting firstPage and recording whether this is a
    ''' preview.
    ''' </summary>
    Private Sub beginPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
        printAction = e.PrintAction
        firstPage = True
    End Sub

    Private Sub printPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ppea = e
        gfx = ppea.Graphics

        setPrintableArea()

        ' Pages before printStartPage are laid out onto a throwaway bitmap so the layout's own
        ' state moves past them. With a start page of 3, pages 1 and 2 are drawn offscreen,
        ' pagesPrinted reaches 2, and page 3 goes to the printer. The layout must call endPage on
        ' each page for this loop to finish.
        Do While pagesPrinted < printStartPage - 1
            Using skipBmp As New Bitmap(printAreaWidth, printAreaHeight), skipGfx As Graphics = Graphics.FromImage(skipBmp)
                gfx = skipGfx
                yPos = 0
                xOffset = 0
                ' If the layout runs out of pages or cancels while skipping, the job ends with
                ' nothing printed.
                If Not layoutPage(gfx) OrElse ppea.Cancel Then
                    ppea.HasMorePages = False
                    Return
                End If
            End Using
        Loop
        gfx = ppea.Graphics

        yPos = 0
        xOffset = 0
        ppea.HasMorePages = layoutPage(gfx)
    End Sub

    ''' <summary>
    ''' Layouts return this as their more-pages result, and it stops at printEndPage: with an end
    ''' page of 5, the call after the fifth page returns False even if the layout has more.
    ''' </summary>
    Friend Function endPage(Optional ByVal more As Boolean = True)
        pagesPrinted += 1
        firstPage = False
        Return IIf(more, pagesPrinted < printEndPage, False)
    End Function

    Private Sub setPrintableArea()
        Dim destRect As RectangleF
        ' PrintableArea is given in portrait orientation, so landscape swaps X with Y and width
        ' with height; for example, (25, 20, 800, 1050) becomes (20, 25, 1050, 800).
        Dim rect As New RectangleF(If(ppea.PageSettings.Landscape, ppea.PageSettings.PrintableArea.Y, ppea.PageSettings.PrintableArea.X),
                                   If(ppea.PageSettings.Landscape, ppea.PageSettings.PrintableArea.X, ppea.PageSettings.PrintableArea.Y),
                                   If(ppea.PageSettings.Landscape, ppea.PageSettings.PrintableArea.Height, ppea.PageSettings.PrintableArea.Width),
                                   If(ppea.PageSettings.Landscape, ppea.PageSettings.PrintableArea.Width, ppea.PageSettings.PrintableArea.Height))
        ' A printer that reports no printable area (Mono gives an empty one) can print the whole page.
        If rect.IsEmpty Then rect = New RectangleF(0, 0, ppea.PageBounds.Width, ppea.PageBounds.Height)

        ' With OriginAtMargins the origin sits at the margin corner; this moves it back by the
        ' margin offset, and in preview also forward by the printable offset, because preview
        ' graphics start at the paper edge rather than the printer's printable corner.
        gfx.TranslateTransform(If(printAction = PrintAction.PrintToPreview, rect.X, 0) - ppea.MarginBounds.X,
             If(printAction = PrintAction.PrintToPreview, rect.Y, 0) - ppea.MarginBounds.Y)

        ' printArea is the part of the margin rectangle the printer can reach; printRect adds its
        ' origin to every drawing coordinate.
        destRect = CType(ppea.MarginBounds, RectangleF)
        destRect.Intersect(rect)
        printArea = Rectangle.Truncate(destRect)
        printAreaWidth = Rectangle.Truncate(destRect).Width
        printAreaHeight = Rectangle.Truncate(destRect).Height
    End Sub
#End Region
#Region "Printing Methods"
    ''' <summary>
    ''' Converts a position in the initialised units to printer units measured from the top margin.
    ''' </summary>
    Friend Function measuredY(ByVal ypos As Single) As Single
        Return ypos * cnvf - ppea.MarginBounds.Top
    End Function
    Friend Function measuredX(ByVal xpos As Single) As Single
        Return xpos * cnvf - ppea.MarginBounds.Left
    End Function
    Friend Function measuredR(ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single) As Rectangle
        Return New Rectangle(measuredX(x), measuredY(y), w * cnvf, h * cnvf)
    End Function
    ''' <summary>
    ''' measuredSize floors where convertToPu rounds: 0.5 cm is 19.685 units, giving 19 and 20.
    ''' </summary>
    Friend Function measuredSize(ByVal v As Single) As Integer
        Return CInt(Math.Floor(v * cnvf))
    End Function
    Friend Function convertToPu(ByVal v As Single) As Integer
        Return (CInt(v * cnvf))
    End Function

    ''' <summary>
    ''' With no arguments it measures a single "A" in the base font.
    ''' </summary>
    Friend Function measureString(Optional ByVal txt As String = "A", Optional ByVal pFont As Font = Nothing) As SizeF
        If pFont Is Nothing Then pFont = baseFont
        Return gfx.MeasureString(txt, pFont)
    End Function

    Friend Function measureString(ByVal txt As String, ByVal pFont As Font,
                                  ByVal layoutWidth As Integer, ByVal sfmt As StringFormat,
                                  ByRef CharactersFitted As Integer, ByRef LinesFilled As Integer) As SizeF
        If pFont Is Nothing Then pFont = baseFont
        Return gfx.MeasureString(txt, pFont, New SizeF(layoutWidth, 0), sfmt, CharactersFitted, LinesFilled)
    End Function

    Friend Sub printLine(Optional ByVal txt As String = "", Optional ByVal length As Single = -1, Optional ByVal pFont As Font = Nothing, Optional ByVal offs As Integer = 0, Optional ByVal alignment As StringAlignment = StringAlignment.Near, Optional ByVal sfmt As StringFormat = Nothing, Optional ByVal box As Boolean = False, Optional ByVal spacing As Integer = 1)
        If pFont Is Nothing Then pFont = baseFont
        Dim lines As Integer = 1
        ' Blank text still moves yPos down one line, so printLine("") leaves an empty line.
        If txt.Trim = "" Then GoTo done
        Dim x = xOffset + offs
        If sfmt Is Nothing Then
            ' NoClip here and below: Mono clips text to a layout rectangle at the wrong place on a
            ' printer page, and the rectangles are sized to hold the text anyway.
            sfmt = New StringFormat(StringFormatFlags.NoClip)
            sfmt.Alignment = alignment
        End If

        ' Centred text with no length spans the whole print width from its left edge, ignoring
        ' xOffset and offs.
        If alignment = StringAlignment.Center Then
            If length = -1 Then
                length = printAreaWidth
                x = 0
            End If
        Else
            If length = -1 Then length = printAreaWidth - x
        End If
        ' The drawing box is two lines high, so text that wraps once still shows.
        Dim rect = printRect(x, yPos + 3, CInt(length), CInt(lineHeight * 2))
        gfx.DrawString(txt, pFont, Brushes.Black, rect, sfmt)
        Dim charsFitted As Integer = 0
        ' Wrapped lines are counted against the drawn width.
        measureString(txt, pFont, CInt(length), StringFormat.GenericDefault, charsFitted, lines)
        ' Mono counts no lines filled for a layout of no height; a line was printed all the same.
        lines = Math.Max(lines, 1)

done:
        ' Two wrapped lines in a 25.2-high base font with spacing 1 move yPos by 50.4; other fonts
        ' use the same height formula as lineHeight.
        If pFont Is baseFont Then
            yPos += lineHeight * spacing * lines
        Else
            yPos += (CSng((pFont.Height * 1.2) + 6) * spacing * lines)
        End If
    End Sub

    ''' <summary>
    ''' Draws into a fixed rectangle without moving yPos; an empty rectangle falls back to
    ''' printArea.
    ''' </summary>
    Friend Sub printParagraph(ByVal txt As String, ByVal sfmt As StringFormat, Optional ByVal pFont As Font = Nothing, Optional ByVal rect As Rectangle = Nothing)
        If pFont Is Nothing Then pFont = baseFont
        If rect.IsEmpty Then rect = printArea
        gfx.DrawString(txt, pFont, Brushes.Black, printRect(rect), sfmt)
    End Sub

    ''' <summary>
    ''' Draws one cell at horizontal position pos on the current line without moving yPos. The text
    ''' sits cellIndent inside each side, the default width is the measured text plus 7.5, and box
    ''' outlines the full cell with the dotted pen.
    ''' </summary>
    Friend Sub printElement(ByVal pos As Single, ByVal txt As String, Optional ByVal length As Single = -1, Optional ByVal pFont As Font = Nothing, Optional ByVal alignment As StringAlignment = StringAlignment.Near, Optional ByVal sfmt As StringFormat = Nothing, Optional ByVal box As Boolean = False)
        If pFont Is Nothing Then pFont = baseFont
        If length = -1 Then length = CSng(gfx.MeasureString(txt, pFont).Width + 7.5)
        If sfmt Is Nothing Then
            sfmt = New StringFormat(StringFormatFlags.NoClip)
            sfmt.Alignment = alignment
        End If
        Dim rect = printRect(pos + cellIndent, yPos + cellIndent, CInt(length - cellIndent * 2), CInt(lineHeight - cellIndent * 2))
        gfx.DrawString(txt, pFont, Brushes.Black, rect, sfmt)
        If box Then gfx.DrawRectangle(cellPen, printRect(pos, yPos, length, lineHeight))
    End Sub

    Friend Sub printBox(ByVal rect As Rectangle, Optional ByVal pen As Pen = Nothing, Optional ByVal filled As Boolean = False)
        If pen Is Nothing Then pen = cellPen
        Dim prect As Rectangle = printRect(rect)
        gfx.DrawRectangle(pen, prect)
        If filled Then
            ' Shrinking by 2 on every side keeps the hatching off the border line.
            prect.Inflate(New Size(-2, -2))
            gfx.FillRectangle(fillBrush, prect)
        End If
    End Sub

    Friend Sub printImage(ByVal img As Image, ByVal destRect As Rectangle, Optional ByVal gUnit As GraphicsUnit = GraphicsUnit.Pixel)
        If img Is Nothing Then Exit Sub
        ' The offset is added by hand, like printRect, so destRect is relative to the print area's
        ' corner.
        Dim targetRect As New Rectangle(destRect.X + printArea.X, destRect.Y + printArea.Y, destRect.Width, destRect.Height)
        gfx.DrawImage(img, targetRect)
    End Sub

    Friend Sub printImageCentered(ByVal filePath As String, ByVal targetRect As Rectangle)
        ' A blank path or a missing file draws nothing; the loaded image is disposed once drawn.
        If filePath = "" Then Exit Sub

        If Not FileIO.FileSystem.FileExists(filePath) Then Exit Sub

        Using tImage = Image.FromFile(filePath)
            printImageCentered(tImage, targetRect)
        End Using
    End Sub

    Friend Sub printImageCentered(ByVal img As Image, ByVal targetRect As Rectangle)
        Dim tBmap As Bitmap
        tBmap = resizeBmap(img, New System.Drawing.SizeF(targetRect.Width, targetRect.Height))
        ' Centres the resized bitmap: a 300-wide bitmap in a 400-wide target starts 50 units in.
        Dim destRect As New Rectangle(CInt(targetRect.Left + ((targetRect.Width - tBmap.Width) / 2)),
                                      CInt(targetRect.Top + ((targetRect.Height - tBmap.Height) / 2)),
                                      tBmap.Width, tBmap.Height)
        gfx.DrawImage(tBmap, printRect(destRect))
    End Sub

    ''' <summary>
    ''' Draws a horizontal rule of the given length at the current yPos; only the rectangle's origin
    ''' is used.
    ''' </summary>
    Friend Sub printRule(ByVal xPos As Single, ByVal length As Single, Optional ByVal pen As Pen = Nothing)
        If pen Is Nothing Then pen = cellPen
        Dim rect As Rectangle = printRect(xPos, yPos, xPos + length, yPos)
        gfx.DrawLine(pen, rect.X, rect.Y, rect.X + length, rect.Y)
    End Sub

    ''' <summary>
    ''' Draws the same rule at an explicit yPos, which here shadows the module cursor.
    ''' </summary>
    Friend Sub printRule(ByVal yPos As Single, ByVal xPos As Single, ByVal length As Single, Optional ByVal pen As Pen = Nothing)
        If pen Is Nothing Then pen = cellPen
        Dim rect As Rectangle = printRect(xPos, yPos, xPos + length, yPos)
        gfx.DrawLine(pen, rect.X, rect.Y, rect.X + length, rect.Y)
    End Sub

    Friend Sub printFooterDateLine()       'need final y value
        Dim sfmt As StringFormat
        sfmt = New StringFormat(StringFormatFlags.NoClip)
        sfmt.LineAlignment = StringAlignment.Center
        sfmt.Alignment = StringAlignment.Center

        ' The page number adds one because endPage has not yet counted the page being drawn.
        Dim tStr As String = Format(Now(), "dddd d MMM yyyy 'at' H:mm") & " - Page " & (pagesPrinted + 1)

        Dim rect = printRect(3, footerY() + 3, printAreaWidth - 6, CInt(footerFont.GetHeight(gfx) + 6))
        gfx.DrawString(tStr, footerFont, Brushes.Black, rect, sfmt)
    End Sub

    ''' <summary>
    ''' Returns the top of the footer line that is the given number of lines up from the bottom:
    ''' with a 1000-high area and 17-unit spacing, 0 gives 983 and 1 gives 966.
    ''' </summary>
    Friend Function footerY(Optional ByVal lines As Integer = 0) As Integer
        Dim lineSpace As Single = footerFont.GetHeight(gfx) + 6
        Return printAreaHeight - (lineSpace * (lines + 1))
    End Function
    Private Function printRect(ByVal rect As Rectangle) As Rectangle
        Return printRect(rect.X, rect.Y, rect.Width, rect.Height)
    End Function

    ''' <summary>
    ''' Turns coordinates relative to the print area into graphics coordinates by adding printArea's
    ''' origin.
    ''' </summary>
    Private Function printRect(ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer) As Rectangle
        Return New Rectangle(x + printArea.X, y + printArea.Y, w, h)
    End Function
#End Region
End Module

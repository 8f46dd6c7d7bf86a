' Page printing shared by the program's reports: initialisePrinter stores a caller's page-layout
' function, margins converted to hundredths of an inch and the fonts, then builds a fresh
' PrintDocument wired to a print dialog and a preview dialog. printDocument previews or prints
' that document. For each page event, printPage prepares the shared Graphics, computes the
' printable area and calls the layout function, which draws through the measuring and printing
' helpers here and returns whether another page follows. Those helpers take positions relative to
' printArea and advance the shared yPos, which is reset per page, so initialisePrinter must run
' before printDocument.
Option Compare Text

Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text

Imports cmImage.ImageProcessing

Module modPrintingSupport
    ''' <summary>
    ''' pu values are used unconverted (factor 1); the other members are converted to hundredths of
    ''' an inch, the unit of the document's margins and page bounds.
    ''' </summary>
    Public Enum measurementUnits
        pu
        mm
        cm
        ins
    End Enum
    Friend printerName As String = ""
    Friend _documentName As String = ""
    Friend baseFont, headerFont, boldFont, italicfont, footerFont As Font
    Friend bypassPrintOptions As Boolean = False
    ''' <summary>
    ''' Set by initialisePrinter and applied by measuredX, measuredY, measuredR, measuredSize and
    ''' convertToPu.
    ''' </summary>
    Private cnvf As Single = 1    '   Conversion factor
    Friend cellPen As Pen
    Friend fillBrush As Brush
    Friend Const cellIndent As Integer = 3
    Private dlgPrint As PrintDialog = New PrintDialog()
    Private dlgPreview As PrintPreviewDialog = New PrintPreviewDialog()
    Private doc As PrintDocument
    Private userMargins As Margins
    Private printArea As Rectangle
    Private changeToLandscape As Boolean = False
    ''' <summary>
    ''' Recorded by beginPrint so that setPrintableArea can tell preview pages from printed ones.
    ''' </summary>
    Private currentPrintAction As PrintAction = PrintAction.PrintToFile
    Private suppressPrint As Boolean = False
    Public Delegate Function pageLayoutDelegate(ByVal gfx As Graphics) As Boolean

    ''' <summary>
    ''' Called once per page by printPage; a True result asks for another page.
    ''' </summary>
    Private layoutPage As pageLayoutDelegate = Nothing
    Friend firstPage As Boolean = True
    Friend pagesPrinted As Integer = 0
    Friend printStartPage As Integer = 1
    ''' <summary>
    ''' The defaults of 1 and 9999 mean every page; getPrintOptions narrows them when a range is
    ''' chosen.
    ''' </summary>
    Friend printEndPage As Integer = 9999
    Friend printCopies As Integer = 1
    ''' <summary>
    ''' yPos is the vertical position inside the print area; printPage resets it to 0 for each page
    ''' and printLine moves it down.
    ''' </summary>
    Friend lineHeight, footerHeight As Single, yPos As Single = 0
    Friend xOffset As Integer = 0
    Friend printAreaWidth, printAreaHeight As Integer
    Friend Sub initialisePrinter(ByVal pageLayout As pageLayoutDelegate,
                        Optional ByVal left As Single = 1.5,
                        Optional ByVal top As Single = 1.5,
                        Optional ByVal right As Single = -1,
                        Optional ByVal bottom As Single = -1,
                        Optional ByVal units As measurementUnits = measurementUnits.cm,
                        Optional ByVal landscape As Boolean = False,
                        Optional ByVal documentName As String = "")
        ' With no printers, this returns before anything is stored, so the previous layout
        ' function and document stay in place.
        If PrinterSettings.InstalledPrinters.Count = 0 Then
            MsgBox("There are no printers installed on this machine", vbOKOnly, appTitle)
            Exit Sub
        End If
        _documentName = documentName
        layoutPage = pageLayout
        Select Case units
            Case measurementUnits.mm
                cnvf = 3.937008
            Case measurementUnits.cm
                cnvf = 39.37008
            Case measurementUnits.ins
                cnvf = 100
            Case Else
                cnvf = 1
        End Select
        ' Values of -1 for right or bottom copy left or top. Passing left 1.5 cm gives 1.5 ×
        ' 39.37008 ≈ 59 hundredths of an inch on both the left and the right.
        userMargins = New Margins(left * cnvf, IIf(right = -1, left, right) * cnvf, top * cnvf, IIf(bottom = -1, top, bottom) * cnvf)
        ' The fonts must exist before the line heights below are taken from them.
        setDefaultFonts()
        ' A base font 16 units high gives 16 × 1.2 + 6 = 25.2 per line.
        lineHeight = (baseFont.Height * 1.2) + 6
        footerHeight = (footerFont.Height * 1.2) + 6
        cellPen = New Pen(Color.Black, 1)
        cellPen.DashStyle = DashStyle.Dot
        fillBrush = New HatchBrush(HatchStyle.LightDownwardDiagonal, Color.Black, Color.White)
        ' A new document is built on each call, so the page handlers are attached to a fresh
        ' object and are not added twice.
        setDoc(landscape)
    End Sub
    '   Handles all the print options, preview, and so on
    Friend Sub printDocument(Optional ByVal preview As Boolean = False)

        pagesPrinted = 0
        If PrinterSettings.InstalledPrinters.Count = 0 Then
        Else
            If preview Then
                ' If the layout calls setToLandscape during preview, the preview closes with
                ' changeToLandscape set; the document is then rebuilt in landscape and shown
                ' again. setDoc clears the flag, so this happens only once per call.
                dlgPreview.ShowDialog()
                If changeToLandscape = True And isLandscape() = False Then
                    setDoc(True) '   Set initial print orientation to landscape
                    dlgPreview.ShowDialog()
                End If
            Else
                If getPrintOptions() Then
                    ' Each copy is a separate Print call, so the whole job is laid out again for
                    ' each copy.
                    For c As Integer = 1 To printCopies
                        dlgPrint.Document.Print()
                        If changeToLandscape = True And isLandscape() = False Then
                            setDoc(True) '   Set initial print orientation to landscape
                            dlgPrint.Document.Print()
                        End If
                    Next c
                End If
            End If
            ' The fonts, pen and brush are disposed but stay referenced, so initialisePrinter has
            ' to run again before the next job draws with them.
            releaseFonts()
        End If
    End Sub
    Friend Function isLandscape() As Boolean
        Return dlgPrint.Document.DefaultPageSettings.Landscape
    End Function
    Friend Function isPortrait() As Boolean
        Return Not dlgPrint.Document.DefaultPageSettings.Landscape
    End Function
    ''' <summary>
    ''' Cancels the current page event and closes the preview. It returns more, so a layout function
    ''' can return this call's result directly. ppea must already be set by printPage.
    ''' </summary>
    Friend Function cancelPrint(Optional more As Boolean = False)

        ppea.Cancel = True
        dlgPreview.Close()
        Return more
    End Function
    ''' <summary>
    ''' Marks the job for printDocument to rebuild in landscape, cancels the current page and
    ''' returns False so no further page is requested.
    ''' </summary>
    Friend Function setToLandscape()

        changeToLandscape = True
        ppea.Cancel = True
        dlgPreview.Close()
        Return False
    End Function
    ''' <summary>
    ''' With no font given, the base font is built in pixels from the print options. The bold,
    ''' italic and header fonts take its size in points, with the header 2 points larger. The footer
    ''' font is always 10-pixel Times New Roman.
    ''' </summary>
    Friend Sub setDefaultFonts(Optional bf As Font = Nothing)

        If bf Is Nothing Then
            baseFont = New Font(optPrintFontFamily, CSng(optPrintFontSize), FontStyle.Regular, GraphicsUnit.Pixel)
        Else
            baseFont = bf
        End If
        headerFont = New Font(baseFont.Name, baseFont.SizeInPoints + 2, FontStyle.Bold)
        boldFont = New Font(baseFont.Name, baseFont.SizeInPoints, FontStyle.Bold)
        italicfont = New Font(baseFont.Name, baseFont.SizeInPoints, FontStyle.Italic)
        footerFont = New Font("Times New Roman", 10, FontStyle.Regular, GraphicsUnit.Pixel)
    End Sub
    Friend Sub releaseFonts()

        If Not baseFont Is Nothing Then baseFont.Dispose()
        If Not headerFont Is Nothing Then headerFont.Dispose()
        If Not footerFont Is Nothing Then footerFont.Dispose()
        If Not boldFont Is Nothing Then boldFont.Dispose()
        If Not italicfont Is Nothing Then italicfont.Dispose()
        If Not cellPen Is Nothing Then cellPen.Dispose()
        If Not fillBrush Is Nothing Then fillBrush.Dispose()
    End Sub
    ''' <summary>
    ''' Replaces the document and both dialogs, and resets positions and counters. The margins come
    ''' from userMargins, so initialisePrinter has to set them first.
    ''' </summary>
    Private Sub setDoc(landscape As Boolean)

        doc = New PrintDocument()
        dlgPrint = New PrintDialog()
        dlgPrint.UseEXDialog = True
        dlgPrint.Document = doc
        ' Reuses the printer chosen in the last print dialog; an empty name leaves the system
        ' default.
        If printerName <> "" Then dlgPrint.PrinterSettings.PrinterName = printerName
        dlgPreview = New PrintPreviewDialog()
        dlgPreview.Document = dlgPrint.Document
        dlgPreview.WindowState = FormWindowState.Maximized
        yPos = 0
        xOffset = 0
        changeToLandscape = False
        pagesPrinted = 0
        With doc
            .DocumentName = _documentName       '   Document name as displayed on print spooler
            ' On Windows this puts the drawing origin at the top-left margin corner; printPage
            ' repeats the shift itself under Mono.
            .OriginAtMargins = True
            .DefaultPageSettings.Landscape = landscape
            .DefaultPageSettings.Margins = userMargins
            AddHandler doc.BeginPrint, AddressOf beginPrint
            AddHandler doc.PrintPage, AddressOf printPage
        End With
    End Sub
    ''' <summary>
    ''' Returns False only when the dialog is cancelled. With bypassPrintOptions, no dialog is shown
    ''' and the range and copies set earlier stay in force.
    ''' </summary>
    Private Function getPrintOptions(Optional range As Boolean = True) As Boolean

        If bypassPrintOptions Then
        Else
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
                If .ShowDialog() = DialogResult.Cancel Then Return False
                ' The range and copies are reset before the choice is read, so an earlier range
                ' does not carry over.
                printStartPage = 1
                printEndPage = 9999
                printCopies = 1
                With .PrinterSettings
                    ' Out-of-range choices are clamped, so a From page of 0 gives a start page of
                    ' 1.
                    If .PrintRange = PrintRange.SomePages Then
                        printStartPage = Math.Max(.FromPage, 1)
                        printEndPage = Math.Min(.ToPage, 9999)
                        printCopies = Math.Max(.Copies, 1)
                    End If
                End With
                printerName = dlgPrint.PrinterSettings.PrinterName
            End With
        End If
        Return True
    End Function
    ''' <summary>
    ''' Raised once for each Print call, including each copy and each preview.
    ''' </summary>
    Private Sub beginPrint(sender As Object, e As PrintEventArgs)

        currentPrintAction = e.PrintAction
        firstPage = True
    End Sub
    Private Sub printPage(sender As Object, e As PrintPageEventArgs)

        ' The event arguments and Graphics are kept in shared fields, so the helpers draw on the
        ' current page without taking them as parameters.
        ppea = e
        gfx = ppea.Graphics
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            ' Mono's printer graphics (not its preview pages) place and size text in points, while
            ' lines, boxes and images follow the page unit (hundredths of an inch): drawn in points
            ' scaled to hundredths of an inch, both agree. Mono also ignores OriginAtMargins.
            If Not doc.PrintController.IsPreview Then
                gfx.PageUnit = GraphicsUnit.Point
                gfx.ScaleTransform(0.72F, 0.72F)
            End If
            gfx.TranslateTransform(ppea.MarginBounds.X, ppea.MarginBounds.Y)
        End If
        ' This must follow the Mono transforms and come before any layout, because it sets
        ' printArea, printAreaWidth and printAreaHeight, which the layout and the skip bitmap use.
        setPrintableArea()
        ' Pages before the start page are laid out on an offscreen bitmap within this one page event,
        ' so the text and counters still advance but no sheet is printed for them. With a start page
        ' of 3, the pages where pagesPrinted is 0 and 1 are discarded. pagesPrinted only advances
        ' through endPage.
        Do While pagesPrinted < printStartPage - 1
            ' Drawing is sent to an offscreen bitmap the size of the print area. If the layout
            ' runs out of pages before the start page, this page event ends with nothing drawn on
            ' it.
            Using skipBmp As New Bitmap(printAreaWidth, printAreaHeight), skipGfx As Graphics = Graphics.FromImage(skipBmp)
                gfx = skipGfx
                yPos = 0
                xOffset = 0
                If Not layoutPage(gfx) Then
                    ppea.HasMorePages = False
                    Return
                End If
            End Using
        Loop
        ' Drawing is switched back to the real page once the skipped pages are laid out.
        gfx = ppea.Graphics
        '   Reset the print position for each page
        yPos = 0
        xOffset = 0
        ppea.HasMorePages = layoutPage(gfx)
    End Sub
    ''' <summary>
    ''' Counts a finished page and decides whether another follows. With printEndPage 3, the third
    ''' call leaves pagesPrinted at 3, and 3 &lt; 3 is False, so printing stops. more = False always
    ''' stops.
    ''' </summary>
    Friend Function endPage(Optional ByVal more As Boolean = True)

        pagesPrinted = pagesPrinted + 1
        firstPage = False
        Return IIf(more, pagesPrinted < printEndPage, False)
    End Function
    '   Define the printable area when we are in the page events
    Private Sub setPrintableArea()

        ' For landscape, the X/Y offsets and width/height of the printable area are swapped so
        ' that they match the turned page.
        Dim paBnd As RectangleF = ppea.PageSettings.PrintableArea
        Dim pa As RectangleF = New RectangleF(If(ppea.PageSettings.Landscape, paBnd.Y, paBnd.X),
                                If(ppea.PageSettings.Landscape, paBnd.X, paBnd.Y),
                                If(ppea.PageSettings.Landscape, paBnd.Height, paBnd.Width),
                                If(ppea.PageSettings.Landscape, paBnd.Width, paBnd.Height))
        ' Where the printer reports no printable area (Mono), the whole page, already turned for
        ' landscape, is taken instead; an empty area would leave no room for a single line.
        If paBnd.IsEmpty Then pa = ppea.PageBounds
        ' This undoes the margin origin so that printArea, which is in page coordinates, can be
        ' added back by printRect. In preview, the printable area's offset is added as well.
        gfx.TranslateTransform(If(currentPrintAction = PrintAction.PrintToPreview, pa.X, 0) - ppea.MarginBounds.X,
                               If(currentPrintAction = PrintAction.PrintToPreview, pa.Y, 0) - ppea.MarginBounds.Y)
        Dim paringArea As RectangleF = ppea.MarginBounds
        ' The drawable area is the margin box cut down to the printable area. A 59-unit left
        ' margin inside an area that starts at 17 gives printArea.X = 59.
        paringArea.Intersect(pa)
        printArea = Rectangle.Truncate(paringArea)
        printAreaWidth = Rectangle.Truncate(paringArea).Width
        printAreaHeight = Rectangle.Truncate(paringArea).Height
    End Sub
    ''' <summary>
    ''' Turns a distance from the page top, in the chosen units, into a position relative to the
    ''' margin. For example, 3 cm gives 118.1 − 59 = 59.1 when the top margin is 59.
    ''' </summary>
    Friend Function measuredY(yValue As Single) As Single

        Return (yValue * cnvf) - ppea.MarginBounds.Top
    End Function
    Friend Function measuredX(xpos As Single) As Single

        Return (xpos * cnvf) - ppea.MarginBounds.Left
    End Function
    ''' <summary>
    ''' The Single results are narrowed to the Integer fields of the Rectangle.
    ''' </summary>
    Friend Function measuredR(x As Single, y As Single, w As Single, h As Single) As Rectangle

        Return New Rectangle(measuredX(x), measuredY(y), w * cnvf, h * cnvf)
    End Function
    ''' <summary>
    ''' Truncates with Floor, while convertToPu rounds: 0.5 cm (19.685) gives 19 here and 20 there.
    ''' </summary>
    Friend Function measuredSize(v As Single) As Integer

        Return Math.Floor(v * cnvf)
    End Function
    Friend Function convertToPu(v As Single) As Integer

        Return v * cnvf
    End Function
    ''' <summary>
    ''' With the defaults, this returns the size of one "A" in the base font, which serves as a
    ''' single-line height.
    ''' </summary>
    Friend Function measureString(Optional txt As String = "A", Optional pFont As Font = Nothing) As SizeF

        If pFont Is Nothing Then pFont = baseFont
        Return gfx.MeasureString(txt, pFont)
    End Function
    Friend Function measureString(txt As String,
                                  pFont As Font,
                                  layoutWidth As Integer,
                                  sfmt As StringFormat,
                                  ByRef CharactersFitted As Integer,
                                  ByRef LinesFilled As Integer) As SizeF

        If pFont Is Nothing Then pFont = baseFont
        ' The page's height bounds the layout: Mono fits no characters into a height of 0, which
        ' Windows reads as no limit.
        Return gfx.MeasureString(txt, pFont, New SizeF(layoutWidth, printAreaHeight), sfmt, CharactersFitted, LinesFilled)
    End Function
    ''' <summary>
    ''' Blank text draws nothing but still moves yPos down one line times the spacing. A centred
    ''' line with no length spans the whole width from x = 0, ignoring xOffset and offs.
    ''' </summary>
    Friend Sub printLine(Optional ByVal txt As String = "",
                         Optional length As Single = -1,
                         Optional pFont As Font = Nothing,
                         Optional ByVal offs As Integer = 0,
                         Optional ByVal alignment As StringAlignment = 0,
                         Optional sfmt As StringFormat = Nothing,
                         Optional box As Boolean = False,
                         Optional spacing As Integer = 1)
        Dim x As Integer
        Dim linesFilled As Integer = 1
        '   Defaults
        If pFont Is Nothing Then pFont = baseFont
        If Not txt.Trim = "" Then
            x = xOffset + offs
            If sfmt Is Nothing Then
                sfmt = New StringFormat
                sfmt.Alignment = alignment
            End If
            '   Set the length when printing a centred line to the full print area width
            If alignment = StringAlignment.Center Then
                If length = -1 Then
                    length = printAreaWidth
                    x = 0
                End If
            Else
                If length = -1 Then
                    length = printAreaWidth - x
                End If
            End If
            ' The drawing rectangle is two lines high, and NoClip lets any further wrapped lines
            ' show below it.
            Dim rect As Rectangle = printRect(x, yPos + 3, length, lineHeight * 2)
            gfx.DrawString(txt, pFont, Brushes.Black, rect, unclipped(sfmt))
            '   Find out how many lines the text required
            Dim chf As Integer = 0
            measureString(txt, pFont, printAreaWidth, StringFormat.GenericDefault, chf, linesFilled)
        End If
        If pFont Is baseFont Then
            ' The advance is the line height times the spacing times the lines used. For example,
            ' 25.2 × 1 × 2 = 50.4 for text that wraps once.
            yPos = yPos + (lineHeight * spacing * linesFilled)
        Else
            ' Other fonts use the same height formula, taken from their own height.
            yPos = yPos + (((pFont.Height * 1.2) + 6) * spacing * linesFilled)
        End If

    End Sub
    '   Prints a block of text wrapped within the print area
    Friend Sub printParagraph(ByVal txt As String, sfmt As StringFormat,
                              Optional ByVal pFont As Font = Nothing,
                              Optional ByVal rect As Rectangle = Nothing)

        ' The PrintString layout passes only the characters that measureString reported as
        ' fitting, so each page holds exactly what was measured.
        If pFont Is Nothing Then pFont = baseFont
        If rect.IsEmpty Then rect = printArea
        gfx.DrawString(txt, pFont, Brushes.Black, printRect(printArea), unclipped(sfmt))
    End Sub
    Friend Sub printElement(pos As Single,
                        txt As String,
                        Optional length As Single = -1,
                        Optional pFont As Font = Nothing,
                        Optional alignment As StringAlignment = 0,
                        Optional sfmt As StringFormat = Nothing,
                        Optional ByVal box As Boolean = False)
        If pFont Is Nothing Then pFont = baseFont
        ' With no length given, the cell is the text width plus 7.5, so it still holds the text
        ' after the 3-unit insets on each side. A 40-wide text gives a 47.5 cell.
        If length = -1 Then length = gfx.MeasureString(txt, pFont).Width + 7.5
        If sfmt Is Nothing Then
            sfmt = New StringFormat
            sfmt.Alignment = alignment
        End If
        ' The text sits 3 units inside the cell on each side, while the box is drawn on the full
        ' cell edges.
        Dim rect As Rectangle = printRect(pos + 3, yPos + 3, length - 6, lineHeight - 6)
        gfx.DrawString(txt, pFont, Brushes.Black, rect, unclipped(sfmt))
        If box Then gfx.DrawRectangle(cellPen, printRect(pos, yPos, length, lineHeight))
    End Sub
    Friend Sub printBox(rect As Rectangle,
                        Optional pen As Pen = Nothing,
                        Optional filled As Boolean = False)

        If pen Is Nothing Then pen = cellPen
        Dim rectInflated As Rectangle = printRect(rect)
        gfx.DrawRectangle(pen, rectInflated)
        If filled Then
            ' Shrinking by 2 on each side keeps the hatch fill inside the border line.
            rectInflated.Inflate(-2, -2)
            gfx.FillRectangle(fillBrush, rectInflated)
        End If
    End Sub
    Friend Sub printImage(ByVal img As Image, destRect As Rectangle, Optional gUnit As GraphicsUnit = GraphicsUnit.Pixel)

        If img IsNot Nothing Then
            ' Positions are shifted by printArea in the same way printRect shifts them.
            Dim targetRect As New Rectangle(destRect.X + printArea.X, destRect.Y + printArea.Y, destRect.Width, destRect.Height)
            gfx.DrawImage(img, targetRect)
        End If
    End Sub
    Friend Sub printImageCentered(ByVal filePath As String, targetRect As Rectangle)

        ' An empty path or a missing file draws nothing; the loaded image is disposed once it has
        ' been drawn.
        If filePath <> "" AndAlso FileIO.FileSystem.FileExists(filePath) Then
            Using img As Image = Image.FromFile(filePath)
                printImageCentered(img, targetRect)
            End Using
        End If
    End Sub
    Friend Sub printImageCentered(img As Image, targetRect As Rectangle)

        ' The space resizeBmap leaves over is split evenly. A 200×100 target holding a 200×50
        ' bitmap puts the image 25 units down.
        Dim bmap As Bitmap = resizeBmap(img, New SizeF(targetRect.Width, targetRect.Height))
        Dim fittingRect As New Rectangle(targetRect.Left + (targetRect.Width - bmap.Width) / 2,
                                         targetRect.Top + (targetRect.Height - bmap.Height) / 2,
                                         bmap.Width, bmap.Height)
        gfx.DrawImage(bmap, printRect(fittingRect))
    End Sub
    Friend Sub printRule(xPos As Single, length As Single, Optional ByVal pen As Pen = Nothing)
        Dim pt As Rectangle

        If pen Is Nothing Then pen = cellPen
        pt = printRect(xPos, yPos, xPos + length, yPos)
        gfx.DrawLine(pen, pt.X, pt.Y, pt.X + length, pt.Y)
    End Sub
    ''' <summary>
    ''' This overload takes an explicit y; its parameter hides the shared yPos.
    ''' </summary>
    Friend Sub printRule(yPos As Single, xPos As Single, length As Single, Optional pen As Pen = Nothing)
        Dim pt As Rectangle

        If pen Is Nothing Then pen = cellPen
        pt = printRect(xPos, yPos, xPos + length, yPos)
        gfx.DrawLine(pen, pt.X, pt.Y, pt.X + length, pt.Y)
    End Sub
    Friend Sub printFooterDateLine()
        Dim sfmt As New StringFormat
        sfmt.LineAlignment = StringAlignment.Center
        sfmt.Alignment = StringAlignment.Center
        ' The page number is pagesPrinted + 1 because endPage has not yet counted the current
        ' page.
        Dim footer As String = Format(Now, "dddd d MMM yyyy 'at' H:mm") & " - Page " & (pagesPrinted + 1)
        ' The footer goes on the bottom footer line, inset 3 units on every side.
        Dim rect As Rectangle = printRect(3, footerY() + 3, printAreaWidth - 6, footerFont.GetHeight(gfx) + 6)
        gfx.DrawString(footer, footerFont, Brushes.Black, rect, unclipped(sfmt))
    End Sub
    '   Returns y coord of a footer line counted up from the bottom. 0 = last
    Friend Function footerY(Optional ByVal lines As Integer = 0) As Integer

        ' This local line height hides the module's one and is based on the footer font. With
        ' printAreaHeight 900 and a 16-unit line, lines = 0 gives 884 and lines = 1 gives 868.
        Dim lineHeight As Single = footerFont.GetHeight(gfx) + 6
        Return printAreaHeight - (lineHeight * (lines + 1))
    End Function
    ''' <summary>
    ''' Text is drawn unclipped: Mono's printer graphics drop every line of text drawn into a
    ''' layout rectangle that is clipped.
    ''' </summary>
    Private Function unclipped(sfmt As StringFormat) As StringFormat
        ' The given format is changed in place, so a caller's StringFormat keeps NoClip
        ' afterwards.
        If sfmt Is Nothing Then sfmt = New StringFormat
        sfmt.FormatFlags = sfmt.FormatFlags Or StringFormatFlags.NoClip
        Return sfmt
    End Function
    Private Function printRect(rect As Rectangle) As Rectangle
        Return printRect(rect.X, rect.Y, rect.Width, rect.Height)
    End Function
    Private Function printRect(x As Integer, y As Integer, w As Integer, h As Integer) As Rectangle
        ' Converts coordinates relative to the print area into the coordinates of the page being
        ' drawn.
        Return New Rectangle(x + printArea.X, y + printArea.Y, w, h)
    End Function
End Module

Option Compare Text
Imports System.Drawing.Printing
''' <summary>
''' Printing entry labels with the label classes: the printer and label specifications, the test
''' label, and the bar code that identifies an entry (read back by clsBarCodeData).
''' </summary>
Module modPrintLabels
    ''' <summary>Labels are printed with sample text in place of entry data.</summary>
    Friend LabelIsTest As Boolean = False
    ''' <summary>The label printer in use.</summary>
    Friend LabelPrinterSpec As clsLabelPrinterSpec
    ''' <summary>The printer settings are taken afresh from LabelPrinterSpec before the next label.</summary>
    Friend resetLabelPrinter As Boolean = True

    Private currLabel As clsLabelSpec

    ''' <summary>
    ''' Prints one label of the named type, with each element's name as its text and the logo, score
    ''' box, rule and bar code where the layout puts them, to a preview of the label printer's page.
    ''' </summary>
    Friend Sub testLabel(type As String)
        currLabel = LabelPrinterSpec.LabelSpecList.Find(Function(l) l.Name = type)
        If currLabel Is Nothing Then Exit Sub
        printerName = LabelPrinterSpec.PrinterName
        ' The printing defaults replace the base font, which the label printer's screen shows and saves.
        Dim labelFont As Font = baseFont
        initialisePrinter(AddressOf printLabel, 0, 0, 0, 0, measurementUnits.mm, Not LabelPrinterSpec.Portrait, "Test label")
        resetLabelPrinter = False
        printDocument(True)
        baseFont = labelFont
    End Sub

    Private Function printLabel(gfx As Graphics) As Boolean
        For Each elem As clsLabelElement In currLabel.LabelElementList
            Dim y As Single = elem.Top
            Dim box As New Rectangle(elem.Left, elem.Top, Math.Max(elem.Width, 10), Math.Max(elem.Height, 10))
            If elem.Name = "BarCode" Then
                printImage(makeBarcode(getBarcodeString(Nothing)), New Rectangle(elem.Left, elem.Top, Math.Max(elem.Width, 119), Math.Max(elem.Height, 10)))
            ElseIf elem.Name = "Logo" Then
                If FileIO.FileSystem.FileExists(LabelPrinterSpec.Logo) Then printImageCentered(LabelPrinterSpec.Logo, box)
            ElseIf elem.Name = "ScoreBox" Then
                gfx.DrawRectangle(Pens.Black, box)
            ElseIf elem.Name = "Line" Then
                gfx.DrawLine(Pens.Black, elem.Left, elem.Top, printAreaWidth - elem.Left, elem.Top)
            ElseIf elem.IsText Then
                If LabelIsTest OrElse elem.Text = "" Then elem.Text = If(elem.UserText <> "", elem.UserText, elem.Name)
                elem.printText(y, LabelPrinterSpec)
            End If
        Next
        Return endPage(False)
    End Function

    ''' <summary>
    ''' The decimal digits flag (1 = entry ID), days from 1/1/2021 to the competition date (4),
    ''' medium index (1), class index (2) and entry ID (3), written in base 36. With no entry, a
    ''' sample for entry 1 of the first class.
    ''' </summary>
    Friend Function getBarcodeString(entry As clsEntry) As String
        Dim days As Integer = CInt((currComp.CompDate - #1/1/2021#).TotalDays)
        Dim medNdx As Integer = 0, clsNdx As Integer = 0, id As Integer = 1
        If entry IsNot Nothing Then
            clsNdx = entry.compClass.index
            medNdx = entry.compClass.medium.index
            id = entry.ID
        End If
        Return decToBase36(CLng("1" & Format(days Mod 10000, "0000") & medNdx Mod 10 & Format(clsNdx Mod 100, "00") & Format(id Mod 1000, "000")))
    End Function

    Private Const base36 As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ"

    Friend Function decToBase36(n As Long) As String
        Dim s As String = ""
        Do
            s = base36(CInt(n Mod 36)) & s
            n \= 36
        Loop While n > 0
        Return s
    End Function

    Friend Function base36ToDec(s As String) As Long
        Dim n As Long = 0
        For Each c As Char In s.Trim.ToUpper
            n = n * 36 + base36.IndexOf(c)
        Next
        Return n
    End Function

    ''' <summary>
    ''' Code 39 patterns of bar, space, bar ... (9 elements, 3 of them wide) for the base 36 digits,
    ''' then the start and stop character *.
    ''' </summary>
    Private ReadOnly code39 As String() = {"nnnwwnwnn", "wnnwnnnnw", "nnwwnnnnw", "wnwwnnnnn", "nnnwwnnnw", "wnnwwnnnn", "nnwwwnnnn",
        "nnnwnnwnw", "wnnwnnwnn", "nnwwnnwnn", "wnnnnwnnw", "nnwnnwnnw", "wnwnnwnnn", "nnnnwwnnw", "wnnnwwnnn", "nnwnwwnnn",
        "nnnnnwwnw", "wnnnnwwnn", "nnwnnwwnn", "nnnnwwwnn", "wnnnnnnww", "nnwnnnnww", "wnwnnnnwn", "nnnnwnnww", "wnnnwnnwn",
        "nnwnwnnwn", "nnnnnnwww", "wnnnnnwwn", "nnwnnnwwn", "nnnnwnwwn", "wwnnnnnnw", "nwwnnnnnw", "wwwnnnnnn", "nwnnwnnnw",
        "wwnnwnnnn", "nwwnwnnnn", "nwnnwnwnn"}

    ''' <summary>
    ''' Draws s, base 36 digits, as a Code 39 bar code between start and stop characters.
    ''' </summary>
    Friend Function makeBarcode(s As String) As Image
        Dim patterns As New List(Of String) From {code39(36)}
        For Each c As Char In s.ToUpper
            patterns.Add(code39(base36.IndexOf(c)))
        Next
        patterns.Add(code39(36))
        ' A narrow element is 1 pixel and a wide one 3, with a narrow gap between characters.
        Dim width As Integer = patterns.Count * 16 - 1
        Dim bmp As New Bitmap(width, 40)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            Dim x As Integer = 0
            For Each p As String In patterns
                For i As Integer = 0 To 8
                    Dim w As Integer = If(p(i) = "w"c, 3, 1)
                    If i Mod 2 = 0 Then g.FillRectangle(Brushes.Black, x, 0, w, bmp.Height)
                    x += w
                Next
                x += 1
            Next
        End Using
        Return bmp
    End Function
End Module

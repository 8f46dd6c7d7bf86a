Option Compare Text

Imports System.Drawing.Printing

''' <summary>
''' Prints the competition's entries class by class: score sheets (sequence order, an empty score
''' box on each row; PhotoCompEntries' Print score sheets) or, with resultsOnly, the results (rank order, award
''' or rank, and score; the Presenter's Print results). One document per chosen medium and class.
''' </summary>
Public Class frmPrintEntries

    ''' <summary>Prints the results instead of the score sheets; set before the form is shown.</summary>
    Public Property resultsOnly As Boolean = False

    ''' <summary>
    ''' Set for each class in cmdPrint_Click before printing starts, and printed at the top of every
    ''' page by formatHeaderLine.
    ''' </summary>
    Dim pageTitle As String
    ''' <summary>
    ''' The current class's entries in print order, replaced for each class; printPage walks it
    ''' across pages and printLineLength measures every entry in it.
    ''' </summary>
    Dim toPrint As New List(Of clsEntry)
    ''' <summary>
    ''' Gives the thumbnail column width (100) and the row height when thumbnails are on (75, before
    ''' setLineheight adds 6).
    ''' </summary>
    Dim imagesize = New Drawing.SizeF(100, 75)

    Private Sub frmPrintEntries_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call setDefaultFonts(Nothing)
        If resultsOnly Then Me.Text = "Print results" Else Me.Text = "Print score sheets"

        ' "All" is offered only when more than one medium has entries, so a single medium is
        ' selected directly.
        Dim c As Integer = 0
        For Each m As clsMedium In currComp.MediumList
            If m.hasEntry Then c += 1
        Next
        If c > 1 Then cboMedium.Items.Add("All")
        For Each m As clsMedium In currComp.MediumList
            If m.hasEntry Then cboMedium.Items.Add(m.Name)
        Next
        ' Setting the index fills the class list.
        If cboMedium.Items.Count > 0 Then cboMedium.SelectedIndex = 0
    End Sub

    Private Sub cboMedium_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMedium.SelectedIndexChanged
        ' When the medium is "All", only "All" is offered for class, since class names are listed
        ' per medium.
        cboClass.Items.Clear()
        cboClass.Items.Add("All")
        If cboMedium.Text <> "All" Then
            For Each m As clsClass In currComp.findMedium(cboMedium.Text).ClassList
                If m.hasEntry Then cboClass.Items.Add(m.Name)
            Next
        End If
        cboClass.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The chosen classes that have entries, in the competition's order.
    ''' </summary>
    Friend Function classesToPrint() As List(Of clsClass)
        Dim list As New List(Of clsClass)
        For Each med As clsMedium In currComp.MediumList
            ' Option Compare Text makes these name matches case-insensitive, and a chosen class
            ' with no entries is skipped.
            If cboMedium.Text = "All" OrElse med.Name = cboMedium.Text Then
                For Each cls As clsClass In med.ClassList
                    If (cboClass.Text = "All" OrElse cls.Name = cboClass.Text) AndAlso cls.compEntries.Count > 0 Then list.Add(cls)
                Next
            End If
        Next
        Return list
    End Function

    ''' <summary>
    ''' A class's entries in print order: by rank for results (ranked first), else by sequence.
    ''' </summary>
    Friend Function entriesToPrint(cls As clsClass) As List(Of clsEntry)
        ' Sorting a copy leaves the order of cls.compEntries unchanged.
        Dim list As New List(Of clsEntry)(cls.compEntries)
        If resultsOnly Then
            ' The ranks must be set before sorting by them; the sort key is shared on clsEntry, so
            ' it is set just before every Sort, with ID breaking ties in rank.
            cls.rankEntries(True)
            clsEntry.setSortKey(cskRank, cskID)
        Else
            clsEntry.setSortKey(cskSeqNo)
        End If
        list.Sort()
        Return list
    End Function

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        ' Each class is a separate print job, so toPrint and pageTitle must be set before
        ' printDocument because printPage reads both.
        For Each cls In classesToPrint()
            toPrint = entriesToPrint(cls)
            Call initialisePrinter(AddressOf printPage, 1.5, 1.5, -1, -1, measurementUnits.cm, False, "")
            pageTitle = currComp.Name & " : " & cls.medium.Name & " " & cls.Name & " class" & IIf(resultsOnly, " - results", "")
            Call printDocument(chkPreview.Checked)
        Next
    End Sub

    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        Me.Close()
    End Sub

    '=============================================================================================================================================================
#Region "page layout"
    ''' <summary>
    ''' Once a row ends below this y, no further row starts on the page; it is one line height short
    ''' of the print area.
    ''' </summary>
    Private printSpaceHeight As Single

    ''' <summary>
    ''' x is the column's left edge and l its width. Columns with v set share out any spare width.
    ''' </summary>
    Private Structure printElem
        Dim type As printElementTypes
        Dim title As String
        Dim x As Single
        Dim l As Single
        Dim a As Drawing.StringAlignment
        Dim v As Boolean
    End Structure

    ''' <summary>
    ''' Rebuilt by setPageElements on the first page; x and l are then set by printLineLength and
    ''' fitToPage.
    ''' </summary>
    Private printElements() As printElem
    ''' <summary>
    ''' The next entry to print, carried from page to page and reset on the first page.
    ''' </summary>
    Private indextoPrint As Integer

    Private Enum printElementTypes
        Rank
        SeqNo
        TitleDesc
        ID
        Entrant
        Image
        Score
        Scorebox
    End Enum

    Private Function printPage() As Boolean
        If firstPage Then
            indextoPrint = 0
            ' A row too wide for a portrait page returns setToLandscape's result in place of
            ' printing this page.
            If checkPageSize() Then Return setToLandscape()
        End If
        Call fitToPage()

        Call formatHeaderLine()
        While indextoPrint < toPrint.Count
            Call formatEntryLine(toPrint(indextoPrint))
            indextoPrint += 1
            ' The test comes after the row is printed, so every page holds at least one row and
            ' the row that crosses printSpaceHeight is its last.
            If yPos > printSpaceHeight Then Exit While
        End While

        ' Passes whether entries remain, so endPage can ask for another page.
        Return endPage(indextoPrint < toPrint.Count)
    End Function

    ''' <summary>True when the row is wider than a portrait page.</summary>
    Private Function checkPageSize() As Boolean
        Call setLineheight()
        printSpaceHeight = printAreaHeight - lineHeight
        Call setPageElements()
        ' And evaluates both sides, so the column widths and positions are always measured here,
        ' even on a landscape page.
        Return (printLineLength() > printAreaWidth) And isPortrait()
    End Function

    Private Sub setPageElements()
        ' Starts empty so the columns are not appended twice; the order is Rank (results), ID, Seq
        ' (score sheets), Title, Author, Image, then Score or score box.
        printElements = New printElem() {}
        If resultsOnly Then addPrintElement(printElementTypes.Rank, "Rank", StringAlignment.Near, False)
        addPrintElement(printElementTypes.ID, " ID ", StringAlignment.Far, False)
        If Not resultsOnly Then addPrintElement(printElementTypes.SeqNo, "Seq", StringAlignment.Far, False)
        addPrintElement(printElementTypes.TitleDesc, "Title", StringAlignment.Near, True)
        addPrintElement(printElementTypes.Entrant, "Author", StringAlignment.Near, False)
        If chkIncludeThumbnail.Checked Then addPrintElement(printElementTypes.Image, "Image", StringAlignment.Near, False, imagesize.width)
        If resultsOnly Then
            addPrintElement(printElementTypes.Score, "Score", StringAlignment.Far, False)
        Else
            addPrintElement(printElementTypes.Scorebox, "Score", StringAlignment.Near, False, 50)
        End If
    End Sub

    ''' <summary>
    ''' w is a fixed width for the image and score box columns; text columns start at 0 and are
    ''' widened by printLineLength.
    ''' </summary>
    Private Sub addPrintElement(ByVal type As printElementTypes, ByVal title As String, ByVal a As StringAlignment, v As Boolean, Optional ByVal w As Integer = 0)
        Dim n As Integer = printElements.Length
        ReDim Preserve printElements(n)
        With printElements(n)
            .type = type
            .title = title
            .l = w
            .a = a
            .v = v
        End With
    End Sub

    Private Sub fitToPage()
        If printLineLength() > printAreaWidth Then
            ' The base font shrinks 2 at a time until the row fits; the test is made before each
            ' step, so 12 goes 10, 8, 6 and then stops.
            Do While baseFont.Size >= 8
                Call setDefaultFonts(New Font(baseFont.Name, baseFont.Size - 2, FontStyle.Regular, GraphicsUnit.Pixel))
                If printLineLength() <= printAreaWidth Then Exit Do
            Loop
        End If
        ' The spare width goes to the columns that have v set (Title).
        Dim growBy = printAreaWidth - printLineLength()
        ' Only Title has v set, so ct is 1; for example, an area 1800 wide and a row 1500 wide
        ' gives Title 300 more. If the row still does not fit, growBy is negative and Title is
        ' narrowed by the excess.
        Dim ct As Integer = printElements.Count(Function(p) p.v)
        Dim xp As Single = 0
        For i = 0 To printElements.Length - 1
            printElements(i).x = xp
            If printElements(i).v Then printElements(i).l += (growBy / ct)
            xp += printElements(i).l
        Next
    End Sub

    ''' <summary>
    ''' Each text column becomes as wide as its widest text, bold header included, plus padding; the
    ''' x positions are set as running totals and the full row width is returned.
    ''' </summary>
    Private Function printLineLength() As Single
        For i As Integer = 0 To printElements.Length - 1
            ' Text columns are measured again from zero; image and score box keep their widths.
            If printElements(i).type <> printElementTypes.Scorebox And printElements(i).type <> printElementTypes.Image Then printElements(i).l = 0
            setMaxLength(printElements(i), printElements(i).title, boldFont)
        Next
        For Each er In toPrint
            For i = 0 To printElements.Length - 1
                setMaxLength(printElements(i), cellText(printElements(i).type, er), IIf(printElements(i).type = printElementTypes.TitleDesc AndAlso er.TextIsTitle, boldFont, baseFont))
            Next
        Next
        Dim xp As Single = 0
        For i = 0 To printElements.Length - 1
            printElements(i).x = xp
            xp += printElements(i).l
        Next
        Return xp
    End Function

    Private Sub setLineheight()
        ' Results rows are one text line high; score sheet rows are 50 high, giving room to write
        ' in the score box, and a thumbnail sets the height to 75. The 6 is padding, so a score
        ' sheet with thumbnails has rows 81 high.
        lineHeight = baseFont.Height
        If Not resultsOnly Then lineHeight = 50
        If chkIncludeThumbnail.Checked Then lineHeight = imagesize.height
        lineHeight += 6
    End Sub

    Private Sub setMaxLength(ByRef pElem As printElem, ByVal txt As String, Optional ByVal font As Font = Nothing)
        If font Is Nothing Then font = baseFont
        ' ByRef updates the array element itself, since printElem is a structure; the 6 adds
        ' padding to each measured width.
        Dim l As Single = measureString(txt, font).Width + 6
        If l > pElem.l Then pElem.l = l
    End Sub

    ''' <summary>
    ''' A cell's text: an award winner shows the award in the rank column; a 0 prints blank.
    ''' </summary>
    Friend Function cellText(type As Integer, er As clsEntry) As String
        Select Case CType(type, printElementTypes)
            Case printElementTypes.Rank : Return IIf(er.hasAward(False), er.awardName, er.formattedRank)
            Case printElementTypes.ID : Return fno(er.ID)
            Case printElementTypes.SeqNo : Return fno(er.SeqNo)
            Case printElementTypes.TitleDesc : Return er.Text
            Case printElementTypes.Entrant : Return er.entrant.ShortName
            ' Entries with a star get an asterisk after the score.
            Case printElementTypes.Score : Return er.formattedScore(True) & IIf(er.hasStar(-1), "*", "")
            Case Else : Return ""
        End Select
    End Function

    Private Sub formatHeaderLine()
        printLine(pageTitle, -1, headerFont, 0, StringAlignment.Near, Nothing, False, 1)
        ' The header row is 1.2 times the bold font's height plus 6; setLineheight restores the
        ' entry row height afterwards.
        lineHeight = boldFont.Height * 1.2 + 6
        For i = 0 To printElements.Length - 1
            formatCell(printElements(i), printElements(i).title, boldFont, True)
        Next
        printLine("", -1, boldFont, 0, StringAlignment.Near, Nothing, False, 1)
        Call setLineheight()
    End Sub

    Private Sub formatEntryLine(ByVal er As clsEntry)
        For i = 0 To printElements.Length - 1
            With printElements(i)
                Select Case .type
                    Case printElementTypes.Scorebox
                        ' An empty box is drawn for the judge to write the score in.
                        Call printBox(New Rectangle(.x + cellIndent, yPos, .l, lineHeight), Nothing, False)
                    Case printElementTypes.Image
                        Call printBox(New Rectangle(.x + cellIndent, yPos, .l, lineHeight), Nothing, False)
                        ' The image sits inside its box, inset by cellIndent on every side.
                        Call printImageCentered(er.imageFilePath, New Rectangle(.x + cellIndent * 2, yPos + cellIndent, .l - cellIndent * 2, lineHeight - cellIndent * 2))
                    Case printElementTypes.TitleDesc
                        ' A title is printed bold and any other text italic.
                        Call formatCell(printElements(i), er.Text, IIf(er.TextIsTitle, boldFont, italicfont))
                    Case Else
                        Call formatCell(printElements(i), cellText(.type, er))
                End Select
            End With
        Next
        printLine("", -1, Nothing, 0, StringAlignment.Near, Nothing, False, 1)
    End Sub

    Private Sub formatCell(ByVal spec As printElem, ByVal txt As String, Optional ByVal font As Font = Nothing, Optional alignCentre As Boolean = False)
        If font Is Nothing Then font = baseFont
        Dim sf As New StringFormat
        sf.LineAlignment = StringAlignment.Center
        ' Header cells are centred; other cells use the column's alignment (right for ID, Seq and
        ' Score, left for the rest), and all are centred vertically.
        sf.Alignment = IIf(alignCentre, StringAlignment.Center, spec.a)
        Call printElement(spec.x + cellIndent, txt, spec.l, font, StringAlignment.Near, sf, True)
    End Sub

    Private Function fno(v As Integer) As String
        ' A 0 prints blank, for example an entry with no sequence number.
        Return If(v = 0, "", CStr(v))
    End Function
#End Region

End Class

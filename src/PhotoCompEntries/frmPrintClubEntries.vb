' Prints per-club entry sheets: the user picks a medium, a class and a set of ticked clubs, and
' printDocument runs once for each club, medium and class combination that has entries. The medium
' combo fills the class combo, and both set the shared currMedium and currClass. On print,
' buildLists makes an empty club, medium and class tree from the ticked clubs and chosen filters.
' Each entrant's entries are then added to that tree by name, and each non-empty bucket is sorted
' into toPrint and printed through the printPage callback. Option Compare Text makes every =
' comparison here case-insensitive, including the "All" checks and the name lookups.
Option Compare Text

Imports System.Drawing.Printing

Public Class frmPrintClubEntries

    ''' <summary>
    ''' Heading drawn at the top of every page of the current job; printClub sets it before printing
    ''' starts.
    ''' </summary>
    Dim pageTitle As String
    ''' <summary>
    ''' After cmdPrint_Click this refers to a bucket's own entryList, not a copy, and
    ''' printLineLength and printPage read it page by page.
    ''' </summary>
    Dim toPrint As New List(Of clsEntry)
    ''' <summary>
    ''' Nothing in this class assigns it, so setLineheight always starts from the 50-unit scorebox
    ''' height.
    ''' </summary>
    Dim _scorebox As Boolean = True
    ''' <summary>
    ''' A class-level field declared without a type is Object, so Width and Height are reached by
    ''' late binding: Width sizes the thumbnail column and Height sets the row height when
    ''' thumbnails are on.
    ''' </summary>
    Dim imagesize = New Drawing.SizeF(100, 75)

    Private Sub frmPrintClubEntries_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call setDefaultFonts(Nothing)

        ' Media with entries are counted first so that "All" is offered only when there is more
        ' than one to choose from.
        Dim c As Integer = 0
        For Each m As clsMedium In currComp.MediumList
            If m.hasEntry Then c += 1
        Next
        If c > 0 Then
            If c > 1 Then cboMedium.Items.Add("All")
            For Each m As clsMedium In currComp.MediumList
                If m.hasEntry Then cboMedium.Items.Add(m.Name)
            Next
            ' With "All" at index 0, the first real medium is preselected. A lone medium sits at
            ' index 0. Setting the index raises SelectedIndexChanged, which fills cboClass; with
            ' no media, both combos stay empty.
            cboMedium.SelectedIndex = IIf(cboMedium.Items.Count > 1, 1, 0)
        End If

        ' Clubs come from the entrants, so only clubs with a named entrant appear. Contains drops
        ' repeats and Sort uses clsClub's own ordering.
        Dim clubList As New List(Of clsClub)
        For Each er As clsEntrant In currEntrantList
            If er.ClubName <> "" Then
                If Not clubList.Contains(er.club) Then clubList.Add(er.club)
            End If
        Next
        clubList.Sort()

        clbClubs.Items.Clear()
        For Each club As clsClub In clubList
            ' Every club starts ticked.
            clbClubs.Items.Add(club.Name, True)
        Next

    End Sub

    Private Sub frmPrintClubEntries_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call resizeToList(Me, 0)
    End Sub

    Private Sub cboMedium_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMedium.SelectedIndexChanged
        cboClass.Items.Clear()
        If cboMedium.Text = "All" Then
            currMedium = Nothing
            cboClass.Items.Add("All")
            cboClass.SelectedIndex = 0
        Else
            ' Any other text is a medium name, so its classes that have entries are listed.
            currMedium = currComp.findMedium(cboMedium.Text)
            Dim c As Integer = 0
            For Each m As clsClass In currMedium.ClassList
                If m.hasEntry Then c += 1
            Next
            If c > 1 Then cboClass.Items.Add("All")
            For Each m As clsClass In currMedium.ClassList
                If m.hasEntry Then cboClass.Items.Add(m.Name)
            Next

            ' Index 0 is "All" when several classes have entries, otherwise the only class;
            ' selecting it raises cboClass_SelectedIndexChanged.
            cboClass.SelectedIndex = 0
        End If

    End Sub

    Private Sub cboClass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboClass.SelectedIndexChanged
        If cboClass.Text = "All" Then
            currClass = Nothing
        Else
            ' Depends on currMedium having just been set by cboMedium_SelectedIndexChanged.
            currClass = currMedium.findClass(cboClass.Text)
        End If
    End Sub

    Private Sub cmdAllNone_Click(sender As Object, e As EventArgs) Handles cmdAllNone.Click

        For i As Integer = 0 To clbClubs.Items.Count - 1
            ' The caption holds the state: "Tick all" checks every club, any other caption
            ' unchecks them, and then the caption flips.
            clbClubs.SetItemChecked(i, cmdAllNone.Text = "Tick all")
        Next
        cmdAllNone.Text = IIf(cmdAllNone.Text = "Tick all", "Untick all", "Tick all")

    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        ' The key used by toPrint.Sort() below is set once, before any bucket is sorted.
        clsEntry.setSortKey(cskSeqNo)
        ' Must run first: the loop below only fills buckets that already exist, so unticked clubs
        ' and filtered-out media or classes are dropped when Find returns Nothing.
        Call buildLists()

        For Each er As clsEntrant In currEntrantList
            Dim ntr As clsEntrant = er

            Dim club As cClub = clbList.Find(Function(c As cClub) c.name = ntr.ClubName.ToString)
            If Not club Is Nothing Then
                For Each medium As clsMedium In er.MediumList
                    Dim mdm As clsMedium = medium
                    Dim med As cMed = club.medList.Find(Function(m As cMed) m.name = mdm.Name)
                    If Not med Is Nothing Then
                        For Each h As clsClass In mdm.ClassList
                            Dim cls = h
                            Dim target As cCls = med.clsList.Find(Function(c As cCls) c.name = cls.Name)
                            If Not target Is Nothing Then
                                ' Several entrants from one club append to the same class bucket.
                                target.entryList.AddRange(cls.EntryList)
                            End If
                        Next
                    End If
                Next
            End If
        Next
        For Each club As cClub In clbList
            For Each med As cMed In club.medList
                For Each cls As cCls In med.clsList
                    ' Sort therefore reorders the bucket in place. A class that no one from that
                    ' club entered has Count 0 and prints nothing.
                    toPrint = cls.entryList
                    If toPrint.Count > 0 Then
                        toPrint.Sort()
                        ' For example, club "Riverside", medium "Print" and class "Open" give the
                        ' title "Riverside : Print Open class".
                        Call printClub(club.name & " : " & med.name & " " & cls.name & " class")
                    End If
                Next
            Next
        Next
    End Sub

    Private Sub buildLists()
        ' The tree is rebuilt from scratch on every print, so earlier entries never carry over.
        clbList.Clear()
        For Each clubitem As Object In clbClubs.CheckedItems
            Dim ci = clubitem
            ' Stops a repeated club name from creating a second bucket.
            Dim cl As cClub = clbList.Find(Function(c As cClub) c.name = ci.ToString)
            If cl Is Nothing Then
                cl = New cClub
                cl.name = ci.ToString
                clbList.Add(cl)
            End If

            For Each med As clsMedium In currComp.MediumList
                If cboMedium.Text = "All" OrElse med.Name = cboMedium.Text Then

                    Dim clubMed As New cMed
                    clubMed.name = med.Name
                    ' The medium bucket is added before its classes are filtered, so it may hold
                    ' no class buckets, and the print loop then prints nothing for it.
                    cl.medList.Add(clubMed)
                    For Each cls As clsClass In med.ClassList
                        If cboClass.Text = "All" OrElse cls.Name = cboClass.Text Then
                            Dim clubCls As New cCls
                            clubCls.name = cls.Name
                            clubMed.clsList.Add(clubCls)
                        End If
                    Next
                End If
            Next
        Next
    End Sub

    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        Me.Close()
    End Sub

    Private Sub printClub(clubName As String)
        ' Registers printPage as the per-page callback. The 1.5 values are given in centimetres.
        Call initialisePrinter(AddressOf printPage, 1.5, 1.5, -1, -1, measurementUnits.cm, False, "")
        pageTitle = clubName
        ' pageTitle is already set, so the first printPage call sees it. chkPreview chooses
        ' preview or direct printing.
        Call printDocument(chkPreview.Checked)
    End Sub

    '=============================================================================================================================================================
#Region "page layout stuff"
    ''' <summary>
    ''' Lowest yPos at which another row may start; checkPageSize keeps one line height in reserve
    ''' below it.
    ''' </summary>
    Private printSpaceHeight As Single
    ''' <summary>
    ''' Gap between a cell edge and its content, doubled on each side of a thumbnail.
    ''' </summary>
    Private Const cellIndent = 3
    ''' <summary>
    ''' One column: x is its left offset, l its width, a its horizontal alignment, and v marks a
    ''' column that absorbs spare page width.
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
    ''' Grows one slot per addPrintElement call, so its Length equals printElementsCount after
    ''' setPageElements.
    ''' </summary>
    Private printElements() As printElem
    Private printElementsCount As Integer

    ''' <summary>
    ''' Next entry to print. It is a field, so each new page resumes where the last one stopped;
    ''' startPrint resets it.
    ''' </summary>
    Private indextoPrint As Integer
    Private prevPrintIndex As Integer

    Private Enum printElementTypes
        Rank
        SeqNo
        SlideNo
        TitleDesc
        ID
        Entrant
        ClubName
        ClubCode
        Scorebox
        Tickbox
        Image
    End Enum

#End Region


    '=============================================================================================================================================================
#Region "print routines "

    ''' <summary>
    ''' Called once per page. It writes the header and as many rows as fit, then passes endPage
    ''' whether any entries remain.
    ''' </summary>
    Private Function printPage() As Boolean
        If firstPage Then
            Call startPrint()
            ' On the first page only: when the columns are too wide for a portrait page,
            ' setToLandscape's result is returned and no rows are written on this call.
            If checkPageSize() Then Return setToLandscape()
        End If

        ' Runs on every page and remeasures from scratch, so spare width is shared out again, not
        ' added on top of the last page's share.
        Call fitToPage()

        Call formatHeaderLine()
        While indextoPrint < toPrint.Count
            Call formatEntryLine(toPrint(indextoPrint))
            indextoPrint += 1
            ' The test comes after the row is written, so a row may start at printSpaceHeight and
            ' end one lineHeight lower, which the reserved line allows for.
            If yPos > printSpaceHeight Then Exit While
        End While

        Return endPage(indextoPrint < toPrint.Count)

    End Function

    ''' <summary>
    ''' Buckets of the print tree: cCls holds one class's entries, cMed one medium's classes and
    ''' cClub one club's media.
    ''' </summary>
    Private Class cCls
        Friend name As String
        Friend entryList As List(Of clsEntry)
        Public Sub New()
            name = ""
            entryList = New List(Of clsEntry)
        End Sub
    End Class

    Private Class cMed
        Friend name As String
        Friend clsList As List(Of cCls)
        Public Sub New()
            name = ""
            clsList = New List(Of cCls)
        End Sub
    End Class

    Private Class cClub
        Friend name As String
        Friend medList As List(Of cMed)
        Public Sub New()
            name = ""
            medList = New List(Of cMed)
        End Sub
    End Class

    Private clbList As New List(Of cClub)

    Private Sub startPrint()
        pagesPrinted = 0
        indextoPrint = 0
        prevPrintIndex = 1
    End Sub


#End Region


#Region "page fitting"
    ''' <summary>
    ''' Also sets printSpaceHeight. For example, a print area 2700 high with a 56-unit line gives
    ''' 2644.
    ''' </summary>
    Function checkPageSize() As Boolean
        Call setLineheight()
        printSpaceHeight = printAreaHeight - lineHeight

        Call setPageElements()

        If printElementsCount = 0 Then
            MsgBox("Please tick one or more print elements", vbExclamation, My.Application.Info.Title)
            Return False
        End If

        ' And evaluates both sides, so printLineLength always runs and fills in column widths and
        ' offsets.
        Return (printLineLength() > printAreaWidth) And isPortrait()

    End Function

    Private Sub setPageElements()

        ' Resetting the count makes the first ReDim shrink the array to one slot, so a column from
        ' an earlier run, such as the thumbnail, is dropped.
        printElementsCount = 0
        Call addPrintElement(printElementTypes.ID, " ID ", StringAlignment.Far, False)
        Call addPrintElement(printElementTypes.SeqNo, "Seq", StringAlignment.Far, False)
        ' Title is the only column marked variable, so fitToPage gives it all the spare width.
        Call addPrintElement(printElementTypes.TitleDesc, "Title", StringAlignment.Near, True)
        Call addPrintElement(printElementTypes.Entrant, "Author", StringAlignment.Near, False)
        If chkIncludeThumbnail.Checked Then Call addPrintElement(printElementTypes.Image, "Image", StringAlignment.Near, False, imagesize.width)
        Call addPrintElement(printElementTypes.Scorebox, "Score", StringAlignment.Near, False, 50)

    End Sub

    ''' <summary>
    ''' w defaults to Nothing, which is 0 for an Integer, so measured columns start with no width.
    ''' </summary>
    Private Sub addPrintElement(ByVal type As printElementTypes, ByVal title As String, ByVal a As StringAlignment, v As Boolean, Optional ByVal w As Integer = Nothing)
        ReDim Preserve printElements(printElementsCount)

        With printElements(printElementsCount)
            .type = type
            .title = title
            .l = w
            .x = 0
            .a = a
            .v = v

        End With
        printElementsCount += 1
    End Sub

    Private Sub fitToPage()
        'is page too long?
        If (printLineLength() > printAreaWidth) Then
            If MsgBox("The selected elements will not fit on the page at the selected font size - reduce the font size to fit?",
                           MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then

                ' Each pass shrinks the font by 2 pixels and remeasures. Starting at 12 it tries
                ' 10, 8 and then 6, and stops once the size drops below 8.
                Do While baseFont.Size >= 8
                    Call setDefaultFonts(New Font(baseFont.Name, baseFont.Size - 2, FontStyle.Regular, GraphicsUnit.Pixel))
                    If printLineLength() <= printAreaWidth Then Exit Do
                Loop
                If baseFont.Size < 8 Then MsgBox("The selected elements will not fit on the page", MsgBoxStyle.OkOnly, My.Application.Info.Title)
            End If
        End If

        ' growBy is negative when the line is still too wide, and then the variable column
        ' shrinks. For example, a 700-wide area and a 520-wide line give Title 180 more.
        Dim growBy = printAreaWidth - printLineLength()
        Dim xp As Single = 0
        Dim ct As Integer = 0
        For i = 0 To printElements.Length - 1
            If printElements(i).v Then ct += 1
        Next
        For i = 0 To printElements.Length - 1
            printElements(i).x = xp
            ' The division only happens for variable columns, so ct is at least 1 whenever it is
            ' used.
            If printElements(i).v Then printElements(i).l += (growBy / ct)
            xp += printElements(i).l
        Next
    End Sub

    Function printLineLength() As Single 'set max length to print by checking all entries
        For i As Integer = 0 To printElements.Length - 1
            ' Scorebox and Image keep their fixed widths from addPrintElement. Every other column
            ' is reset to 0 and remeasured, starting from its bold title.
            If Not (printElements(i).type = printElementTypes.Scorebox) And Not (printElements(i).type = printElementTypes.Image) Then printElements(i).l = 0
            setMaxLength(printElements(i), printElements(i).title, boldFont)
        Next

        For Each item In toPrint
            If TypeOf item Is clsEntry Then
                With CType(item, clsEntry)
                    For i = 0 To printElements.Length - 1
                        Select Case printElements(i).type
                            Case printElementTypes.ID
                                ' Only the last two digits of the ID are printed, so 1207 is
                                ' measured as "7", as in formatEntryLine.
                                setMaxLength(printElements(i), (.ID Mod 100).ToString)
                            Case printElementTypes.SeqNo
                                setMaxLength(printElements(i), .SeqNo.ToString)
                            Case printElementTypes.Rank
                                setMaxLength(printElements(i), .rank(-1).ToString)
                            Case printElementTypes.Image
                                'nothing to do
                            Case printElementTypes.TitleDesc
                                setMaxLength(printElements(i), .Text, IIf(.TextIsTitle, boldFont, italicfont))
                            Case printElementTypes.Entrant
                                setMaxLength(printElements(i), .entrant.ShortName)
                            Case printElementTypes.ClubName
                                setMaxLength(printElements(i), .entrant.ClubName)
                            Case printElementTypes.ClubCode
                                setMaxLength(printElements(i), .entrant.club.Code)
                            Case printElementTypes.Tickbox
                                setMaxLength(printElements(i), "Select")
                            Case printElementTypes.Scorebox

                            Case Else
                                'nothing to do
                        End Select

                    Next
                End With
            End If

        Next

        ' Offsets are running totals. For example, widths 30, 35, 200, 120 and 50 give x of 0, 30,
        ' 65, 265 and 385 and a total of 435.
        Dim xp As Single = 0
        For i = 0 To printElements.Length - 1
            printElements(i).x = xp
            xp += printElements(i).l
        Next

        printLineLength = xp

    End Function


    Private Sub setLineheight()
        lineHeight = baseFont.Height
        ' The height becomes 50, or 75 with thumbnails, and then 6 is added, giving 56 or 81.
        If _scorebox Then lineHeight = 50
        If chkIncludeThumbnail.Checked Then lineHeight = imagesize.height
        lineHeight += 6
    End Sub

    ''' <summary>
    ''' ByRef writes straight into the printElements slot, and a width only ever grows.
    ''' </summary>
    Private Sub setMaxLength(ByRef pElem As printElem, ByVal txt As String, Optional ByVal font As Font = Nothing)
        If font Is Nothing Then font = baseFont
        Dim l As Single = measureString(txt, font).Width + 6

        If l > pElem.l Then pElem.l = l

    End Sub

#End Region


    Private Sub formatHeaderLine()
        printLine(pageTitle, -1, headerFont, 0, StringAlignment.Near, Nothing, False, 1)

        ' The header row uses 1.2 times the bold font height plus 6, not the taller entry-row
        ' height, until setLineheight restores it below.
        lineHeight = boldFont.Height * 1.2 + 6

        For i = 0 To printElements.Length - 1
            ' Column titles are always centred, whatever the column's own alignment.
            formatCell(printElements(i), printElements(i).title, boldFont, True)
        Next

        ' An empty printLine ends the header row and moves yPos down.
        printLine("", -1, boldFont, 0, StringAlignment.Near, Nothing, False, 1)

        'reset lineheight in case of scorebox
        Call setLineheight()

    End Sub

    Private Sub formatEntryLine(ByVal er As clsEntry)

        For i = 0 To printElements.Length - 1
            With printElements(i)
                Select Case printElements(i).type
                    Case printElementTypes.Rank
                        Call formatCell(printElements(i), er.formattedRank)
                    Case printElementTypes.SeqNo
                        Call formatCell(printElements(i), fno(er.SeqNo))

                    Case printElementTypes.ClubCode
                        Call formatCell(printElements(i), er.entrant.club.Code)

                    Case printElementTypes.ClubName
                        Call formatCell(printElements(i), er.entrant.ClubName)

                    Case printElementTypes.Entrant
                        Call formatCell(printElements(i), er.entrant.ShortName)

                    Case printElementTypes.ID
                        Call formatCell(printElements(i), fno(er.ID Mod 100))

                    Case printElementTypes.Tickbox
                        Call formatCell(printElements(i), "")

                    Case printElementTypes.Scorebox
                        ' The scorebox is an empty outlined box spanning the cell's width and the
                        ' full row height.
                        Call printBox(New Rectangle(printElements(i).x + cellIndent, yPos, printElements(i).l, lineHeight), Nothing, False)

                    Case printElementTypes.Image
                        Call printBox(New Rectangle(printElements(i).x + cellIndent, yPos, printElements(i).l, lineHeight), Nothing, False)
                        ' The image is inset inside its box. With l at 100 and lineHeight at 81,
                        ' it gets x plus 6, yPos plus 3, width 94 and height 75. Rectangle takes
                        ' Integers, so the Single values are converted.
                        Call printImageCentered(er.imageFilePath, New Rectangle(printElements(i).x + cellIndent * 2, yPos + cellIndent, printElements(i).l - cellIndent * 2, lineHeight - cellIndent * 2))
                    Case printElementTypes.TitleDesc
                        Call formatCell(printElements(i), er.Text, IIf(er.TextIsTitle, boldFont, italicfont))

                    Case Else
                End Select
            End With
        Next
        ' Ends the row and moves yPos down one lineHeight.
        printLine("", -1, Nothing, 0, StringAlignment.Near, Nothing, False, 1)

    End Sub

    Private Sub formatCell(ByVal spec As printElem, ByVal txt As String, Optional ByVal font As Font = Nothing, Optional alignCentre As Boolean = False)
        If font Is Nothing Then font = baseFont
        Dim sf As New StringFormat
        sf.LineAlignment = StringAlignment.Center
        ' Text is centred vertically. Headers are centred horizontally, while entry cells use the
        ' column's alignment.
        sf.Alignment = IIf(alignCentre, StringAlignment.Center, spec.a)
        Call printElement(spec.x + cellIndent, txt, spec.l, font, StringAlignment.Near, sf, True)

    End Sub

    ''' <summary>
    ''' Zero prints as blank, so an ID of 1200 (1200 Mod 100 = 0) shows an empty ID cell.
    ''' </summary>
    Private Function fno(v As Integer) As String
        Return If(v = 0, "", CStr(v))
    End Function
End Class

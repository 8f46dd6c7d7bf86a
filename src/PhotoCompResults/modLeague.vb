' Holds the current league and its competition, reads and writes the leagues file, picks the
' qualifying scores or entries, and publishes league results as an HTML page or as printed pages.
' For the page, publishLeague opens the shared writer txf together with a Graphics and font for
' measuring text. It then calls writeHeader, and for each class calcColWidths, writeClass,
' processEntry for each row and writeEndClass, then writeFooter. Those writers use txf, so they
' work only while publishLeague holds it open. Printing calls leaguePrintPage once per page, and
' the module fields keep its place in leagueToPrint between calls.
Option Compare Text

Module modLeague
    ''' <summary>
    ''' publishLeague, checkResultsPath, writeHeader and leaguePrintPage all dereference currLeague,
    ''' so it must be set before any of them runs.
    ''' </summary>
    Friend currLeague As clsLeague = Nothing
    Friend leagueComp As clsCompetition

    ''' <summary>
    ''' The leagues file in the family folder: one Leagues section holding every league and the
    ''' name of the one used last.
    ''' </summary>
    Friend Function leaguesFilePath() As String
        Return appFamilyFolder("Leagues.xml")
    End Function

    ''' <summary>
    ''' Reads the leagues file into LeaguesList, which always ends with one clsLeagues to add to.
    ''' </summary>
    Friend Sub importLeagues()
        LeaguesList.Clear()
        If FileIO.FileSystem.FileExists(leaguesFilePath()) Then importProperties(leaguesFilePath(), False)
        If LeaguesList.Count = 0 Then LeaguesList.Add(New clsLeagues(Nothing))
    End Sub

    Friend Sub exportLeagues()
        exportProperties(LeaguesList, leaguesFilePath(), False, False, False)
    End Sub

    ''' <summary>
    ''' txf, cellFont and gfx are set only inside publishLeague and are released in its Finally
    ''' block, so the HTML writers below depend on that call.
    ''' </summary>
    Private txf As IO.TextWriter
    Private cellFont As Font
    Private gfx As Graphics
    Private wRank, wScore, wEntries, wEntrant As Integer

    ''' <summary>
    ''' Under Option Compare Text the FromClass match ignores case. Without create, a class that has
    ''' no move spec returns Nothing.
    ''' </summary>
    Friend Function getEntrantClassMoveSpec(lEnt As clsLeagueEntrant, className As String, Optional create As Boolean = False) As clsLeagueEntrantMoveClass
        Dim lms = lEnt.LeagueEntrantMoveClassList.Find(Function(mt) mt.FromClass = className)
        If lms Is Nothing And create = True Then
            lms = New clsLeagueEntrantMoveClass(lEnt)
            lms.FromClass = className
            lEnt.LeagueEntrantMoveClassList.Add(lms)
        End If
        Return lms
    End Function

    ''' <summary>
    ''' A successful competition import must set currComp, because the next line dereferences it.
    ''' currEntrantList is a new list, so a later EntrantList.Clear does not empty it.
    ''' </summary>
    Friend Function importLeagueCompetition(ByVal compPath As String) As Boolean
        currComp = Nothing
        CompetitionList.Clear()
        EntrantList.Clear()
        If importProperties(compPath, False) Then
            currComp.CompFilePath = compPath
            importProperties(currComp.entrantsFilePath, False)
            currEntrantList = New List(Of clsEntrant)(EntrantList)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Zeroes all but the best cnt values in place, or with exclude the worst cnt, and keeps
    ''' positions. Example: {5,8,3,9} with cnt 2 sorts to 3,5,8,9 and zeroes 3 and 5, giving
    ''' {0,8,0,9}; with exclude and cnt 1 it gives {5,8,0,9}. A cnt above the length zeroes nothing.
    ''' Among equal values, which one is zeroed is not fixed.
    ''' </summary>
    Friend Sub qualComps(ByRef arr As Array, ByVal cnt As Integer, Optional exclude As Boolean = False)
        Dim sList As New List(Of qc)
        For i As Integer = 0 To arr.Length - 1
            sList.Add(New qc(arr(i), i))
        Next
        sList.Sort(Function(x, y) x.val.CompareTo(y.val))
        For i As Integer = 0 To IIf(exclude, Math.Min(arr.Length, cnt), arr.Length - cnt) - 1
            sList(i).val = 0
        Next
        For Each q As qc In sList
            arr(q.ndx) = q.val
        Next
    End Sub

    ''' <summary>
    ''' Pairs a value with its original index so the sorted values can be written back to their
    ''' places.
    ''' </summary>
    Public Class qc
        Friend val As Single
        Friend ndx As Integer
        Public Sub New(ByVal pval As Single, ByVal pndx As Integer)
            val = pval
            ndx = pndx
        End Sub
    End Class

    ''' <summary>
    ''' Sorts the caller's list in place and returns the last cnt entries in sort order. Example: 5
    ''' entries and cnt 3 give items 2, 3 and 4. With exclude, cnt 2 becomes 3, dropping the first
    ''' two. A single entry comes back as the same list, and a cnt of 0 or less gives an empty list.
    ''' </summary>
    Friend Function qualifyingList(ByVal bList As List(Of clsLeagueEntry), ByVal cnt As Integer, Optional exclude As Boolean = False) As List(Of clsLeagueEntry)
        bList.Sort()
        If exclude Then
            If bList.Count = 1 Then Return bList
            cnt = bList.Count - cnt
        End If

        Dim fList As New List(Of clsLeagueEntry)
        If cnt >= 1 Then
            For i = bList.Count To Math.Max(bList.Count - cnt + 1, 1) Step -1
                fList.Add(bList(i - 1))
            Next
        End If
        fList.Reverse()
        Return fList

    End Function
    Friend Sub publishLeague(ByVal LeagueReportClassList As List(Of clsLeagueReport))
        Dim publish As New frmPublishDestination
        With publish
            .info = "results"
            ' A stored path to a missing file or a non-.htm file is cleared, so the dialog falls
            ' back to the Documents folder.
            checkResultsPath(".htm")
            If currLeague.ResultsPath = "" Then
                .selectedFilePath = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), getLegalFileName(currLeague.Name & "_Results.htm", ""))
            Else
                .selectedFilePath = currLeague.ResultsPath
            End If
            .selectedFTPPath = optClubFTPAddress & "\" & getLegalFileName(currLeague.Name & "_Results", "")

            showForm(publish, True)
            ' Equal paths, such as both empty, leave nowhere to write, so nothing is published.
            If .DialogResult = DialogResult.Cancel Or .selectedFilePath = .selectedFTPPath Then Return
            Dim resFilePath As String = ""
            ' An empty file path means upload only, so the page is written to a temporary file.
            If .selectedFilePath = "" Then
                resFilePath = IO.Path.GetTempFileName()
            Else
                resFilePath = .selectedFilePath
                currLeague.ResultsPath = .selectedFilePath
            End If

            ' The writer opens before Try, so a failed open leaves nothing for the Finally block
            ' to close.
            txf = FileIO.FileSystem.OpenTextFileWriter(resFilePath, False)
            Try
            txf.WriteLine((currLeague.Name & " at " & Format(Now(), "long date")))
            gfx = mainForm.CreateGraphics()
            ' Pixel units let calcColWidths measure names in the same units as the HTML width
            ' attributes.
            cellFont = New Font(New FontFamily(optHTMLFontFamily), optHTMLFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
            writeHeader(LeagueReportClassList)
            For Each cls As clsLeagueReport In LeagueReportClassList
                calcColWidths(cls.leagueReportEntrantList)
                writeClass(cls.spec)
                For Each res As clsLeagueReportEntrant In cls.leagueReportEntrantList
                    ' Entrants with no entries get no row but still count toward the column width.
                    If res.Entries > 0 Then processEntry(res, cls.spec)
                Next
                writeEndClass()
            Next
            writeFooter()

            Finally
            txf.Close()
            txf.Dispose()
            If cellFont IsNot Nothing Then cellFont.Dispose()
            If gfx IsNot Nothing Then gfx.Dispose()
            cellFont = Nothing
            gfx = Nothing
            End Try
            ' The upload runs after the writer is closed, so the complete file is sent.
            If .selectedFTPPath <> "" Then uploadFile(resFilePath, .selectedFTPPath, "")
            ' Only the temporary file goes; a page saved where the user chose stays.
            If .selectedFilePath = "" Then
                FileIO.FileSystem.DeleteFile(resFilePath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            End If
        End With
    End Sub
    Private Sub processEntry(ByVal res As clsLeagueReportEntrant, ByVal lClcSpec As clsLeagueClassSpec)
        txf.WriteLine("<tr>")
        txf.WriteLine("<td align=right>" & res.Rank & "&nbsp;&nbsp;&nbsp;&nbsp;</td>")
        txf.WriteLine("<td align=right>" & formatScore(res.Result, lClcSpec) & "&nbsp;&nbsp;&nbsp;</td>")
        txf.WriteLine("<td align=right>" & res.Entries & "&nbsp;&nbsp;&nbsp;</td>")
        txf.WriteLine("<td>" & System.Net.WebUtility.HtmlEncode(res.fullname) & "</td>")
        txf.WriteLine("</tr>")
    End Sub

    ''' <summary>
    ''' The contents links point at each report's name, and writeClass anchors on spec.Name, so the
    ''' links land only where the two are the same.
    ''' </summary>
    Public Sub writeHeader(ByVal LeagueReportClassList As List(Of clsLeagueReport))
        txf.WriteLine("<!DOCTYPE HTML PUBLIC '-//W3C//DTD HTML 4.01 Transitional//EN'>")
        txf.WriteLine("<HTML><HEAD><TITLE>" & optHomeClubName & " - league results</TITLE>")
        txf.WriteLine("<Style>" & vbCrLf &
        "BODY {font : " & optHTMLFontSize & "pt, " & optHTMLFontFamily & "; color: black; link:gray; vlink:gray; alink:gray};" & vbCrLf &
        "TABLE {font : " & optHTMLFontSize & "pt, " & optHTMLFontFamily & " color: black; link:gray; vlink:gray; alink:gray};" & vbCrLf &
            "</style>")
        If optHTMLcssFile <> "" Then txf.WriteLine("<link rel='stylesheet' class='text/css' href='" & optHTMLcssFile & "'>")
        txf.WriteLine("</HEAD><BODY>")
        txf.WriteLine("<A name='Top'></A><H1>" & currLeague.Name & "</H1>")
        txf.WriteLine("<UL>")
        For Each lcl As clsLeagueReport In LeagueReportClassList
            txf.WriteLine("<LI><A href='#" & lcl.name & "'>" & lcl.name & "</A></LI>")
        Next
        txf.WriteLine("</UL><P>")
    End Sub

    Public Sub writeClass(ByVal lClsSpec As clsLeagueClassSpec)
        txf.WriteLine("<p><a name='" & lClsSpec.Name & "'></a>")
        txf.WriteLine("<h2>" & lClsSpec.extName & "</h2>")
        txf.WriteLine("<p><table border=0 cellspacing=2 cellpadding=0>")
        txf.WriteLine("<tr align=center>")
        txf.WriteLine("<td width=" & wRank & ">Rank</td>")
        txf.WriteLine("<td width=" & wScore & ">Score</td>")
        txf.WriteLine("<td width=" & wEntries & ">Entries</td>")
        txf.WriteLine("<td width=" & wEntrant & ">Entrant</td>")
        txf.WriteLine("</tr>")
    End Sub

    Public Sub writeEndClass()
        txf.WriteLine("</TABLE><A href='#Top'>Top</A>")
    End Sub

    Public Sub writeFooter()
        txf.WriteLine("</BODY></HTML>")
    End Sub

    Dim prevClassSpec As clsLeagueClassSpec = Nothing

    ''' <summary>
    ''' Rank, Score and Entries stay at 40 pixels. wEntrant only widens to the widest name measured
    ''' and is not reset between classes.
    ''' </summary>
    Private Sub calcColWidths(ByVal lList As List(Of clsLeagueReportEntrant))
        wRank = 40
        wScore = 40
        wEntries = 40
        For Each lEnt As clsLeagueReportEntrant In lList
            With lEnt
                If gfx.MeasureString(.fullname, cellFont).Width > wEntrant Then wEntrant = gfx.MeasureString(.fullname, cellFont).Width
            End With
        Next
    End Sub
    ''' <summary>
    ''' Option Compare Text makes the extension test ignore case. ".html" passes because its first
    ''' four characters are ".htm", while ".txt" or an extension shorter than four characters clears
    ''' the path.
    ''' </summary>
    Friend Sub checkResultsPath(ByVal ext As String)
        If currLeague.ResultsPath = "" OrElse FileIO.FileSystem.FileExists(currLeague.ResultsPath) = False Then
            currLeague.ResultsPath = ""
            Exit Sub
        End If
        Dim resultsExt As String = IO.Path.GetExtension(currLeague.ResultsPath)
        If resultsExt.Length < 4 OrElse resultsExt.Substring(0, 4) <> ext Then currLeague.ResultsPath = ""
    End Sub

    ''' <summary>
    ''' With half marks, 7.5 gives "7½" and 7 gives "7 ", the space keeping the width. Otherwise
    ''' Math.Round rounds halves to even, so 6.5 gives "6" and 7.5 gives "8". Scores that are not by
    ''' points come back unrounded.
    ''' </summary>
    Public Function formatScore(ByVal score As Single, ByVal spec As clsLeagueClassSpec, Optional ByVal suppressZero As Boolean = True) As String
        If spec.ByBoth Or spec.ByPoints Then
            If spec.UseHalfMarks Then
                Dim i As Integer = CInt(Fix(score))
                Return i.ToString() & IIf(score - i > 0, "½", " ")
            Else
                Return Math.Round(score, 0).ToString()
            End If
        Else
            Return score
        End If

    End Function

    ''' <summary>
    ''' The report rows that frmPublishLeague sends to the printer, class by class.
    ''' </summary>
    Friend leagueToPrint As New List(Of clsLeagueReportEntrant)
    ''' <summary>
    ''' These keep the print position between pages, and the first page resets them.
    ''' </summary>
    Private leaguePrintIndex As Integer = 0
    Private printedReport As clsLeagueReport = Nothing

    ''' <summary>
    ''' Lays out one page of leagueToPrint: a heading for each class (report), then rank, result,
    ''' entries and name for each entrant with entries.
    ''' </summary>
    Friend Function leaguePrintPage(ByVal gfx As Graphics) As Boolean
        If firstPage Then
            leaguePrintIndex = 0
            printedReport = Nothing
            printLine(currLeague.Name, -1, headerFont, 0, StringAlignment.Center)
        End If
        ' The page stops when a line passes two lines above the footer, so a heading and a row can
        ' run slightly past that mark.
        Dim lastLine As Single = footerY() - lineHeight * 2
        While leaguePrintIndex < leagueToPrint.Count
            Dim res As clsLeagueReportEntrant = leagueToPrint(leaguePrintIndex)
            Dim rep As clsLeagueReport = res.parent
            ' A heading prints whenever the row's report changes, so each report's rows must be
            ' adjacent in leagueToPrint or its heading repeats.
            If printedReport IsNot rep Then
                printedReport = rep
                printLine()
                printLine(rep.spec.extName, -1, boldFont)
                printElement(0, "Rank", 60, boldFont)
                printElement(60, "Result", 80, boldFont)
                printElement(140, "Entries", 80, boldFont)
                printLine("Entrant", -1, boldFont, 220)
            End If
            If res.Entries > 0 Then
                printElement(0, CStr(res.Rank), 60)
                printElement(60, formatScore(res.Result, rep.spec), 80)
                printElement(140, CStr(res.Entries), 80)
                printLine(res.fullname, -1, Nothing, 220)
            End If
            ' The index advances past rows with no entries as well, so they do not stall paging.
            leaguePrintIndex += 1
            If yPos > lastLine Then Exit While
        End While
        printFooterDateLine()
        ' endPage is told whether rows remain and so whether another page follows.
        Return endPage(leaguePrintIndex < leagueToPrint.Count)
    End Function

End Module

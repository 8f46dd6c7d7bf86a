' Builds league standings from the current league's competitions and publishes them as an Excel or
' .csv workbook, HTML pages or a printout. Each output button first calls prepOutput, which
' rebuilds LeagueReportClassList from scratch and then fills LeagueReportList with the chosen
' per-class, per-medium and league-total reports. The output routine then reads only
' LeagueReportList. Medium and total reports come from aggregate, which sums the class figures
' entrant by entrant. Option Compare Text makes every name comparison here case-insensitive, so
' class names that differ only in case share one report.
Option Compare Text

Imports System.IO
Imports ExcelApi


Public Class frmPublishLeague
    ''' <summary>
    ''' Holds one report per class name; it is rebuilt by buildReportStructure and is the source for
    ''' medium and total aggregation.
    ''' </summary>
    Private LeagueReportClassList As New List(Of clsLeagueReport)       'result for classes
    ''' <summary>
    ''' Holds the reports that are actually output, in the order class, medium, total; each
    ''' prepOutput call refills it.
    ''' </summary>
    Private LeagueReportList As New List(Of clsLeagueReport)            'all results pages
    ''' <summary>
    ''' Holds the per-round column flags for the worksheet being written; setUsage refills it for
    ''' each report, so each sheet can show a different set of round columns.
    ''' </summary>
    Friend useRound() As Boolean

    Private Sub frmPublishLeague_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Cursor = Cursors.WaitCursor

        ' If the league results cannot be built, the form closes before any output button can be
        ' used.
        If Not currLeague.buildResults() Then   'something's wrong
            Me.Close()
        End If

        Me.Cursor = Cursors.Default
        lblExcel.Text = IIf(clsExcelExport.hasExcel, "Excel", ".csv files")
    End Sub

    Private Sub cmdExcel_Click(sender As Object, e As EventArgs) Handles cmdExcel.Click
        If prepOutput() Then
            exportLeague()
            Me.Close()
        End If
    End Sub

    Private Sub cmdHTML_Click(sender As Object, e As EventArgs) Handles cmdHTML.Click
        If prepOutput() Then
            publishLeague(LeagueReportList)
            Me.Close()
        End If
    End Sub

    Private Sub cmdPrinter_Click(sender As Object, e As EventArgs) Handles cmdPrinter.Click
        If prepOutput() Then
            ' Clearing first stops entrants from an earlier print in the session from being added
            ' again; the list becomes every entrant of every chosen report, in report order.
            leagueToPrint.Clear()
            For Each lCls In LeagueReportList
                leagueToPrint.AddRange(lCls.leagueReportEntrantList)
            Next

            initialisePrinter(AddressOf leaguePrintPage, 1.5,
                1.5, -1, -1, measurementUnits.cm, False, currLeague.Name)

            printDocument(chkPreview.Checked)
            Me.Close()
        End If
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Function prepOutput() As Boolean

        Me.Cursor = Cursors.WaitCursor

        ' At least one report type must be ticked, otherwise LeagueReportList would stay empty.
        If Not (chkShowClasses.Checked Or chkShowMedia.Checked Or chkShowAll.Checked) Then
            MsgBox("Select one or more types of results ", vbOKOnly + vbDefaultButton1, appTitle)
            Me.Cursor = Cursors.Default
            prepOutput = False
            Exit Function
        End If

        ' Both report lists are cleared here, so clicking another output button rebuilds the
        ' reports instead of duplicating them.
        buildReportStructure()

        If chkShowClasses.Checked Then
            LeagueReportList.AddRange(LeagueReportClassList)
        End If

        If chkShowMedia.Checked Then mediumReport()

        If chkShowAll.Checked Then leagueReport()
        prepOutput = True
    End Function

    Friend Sub buildReportStructure()
        'fills the LeagueReportList from .currLeague.LeagueCompList
        're-constructs every time
        'excludes ignored classes, and disqualified entrants

        'set report structure
        LeagueReportClassList.Clear()
        LeagueReportList.Clear()
        ' A competition's position in LeagueCompList is its slot in every per-round array, so
        ' compIndex must advance once per competition even when a class is absent from it.
        Dim compIndex As Integer = 0

        For Each c In currLeague.LeagueCompList         'c = current comp
            For Each lCls In c.lClsList                 'lCls = class for current comp
                Dim lClsRep As clsLeagueReport =
                    getLeagueReportClass(lCls)          'lClsRep = class in report

                For Each entrant In lCls.leList
                    With lClsRep.getLrEnt(entrant.ID)
                        .scoreForRound(compIndex) = entrant.Score
                        .pointsForRound(compIndex) = entrant.Points

                        ' Score and points are stored per round, while Entries keeps a running
                        ' total across all competitions.
                        .Entries += entrant.Entries
                    End With
                Next
            Next
            compIndex += 1
        Next

        For Each clsRep In LeagueReportClassList
            For Each lEnt In clsRep.leagueReportEntrantList
                With lEnt
                    ' A positive IncludeHighComps takes precedence, and ExcludeLowComps is used
                    ' only when it is zero or less; qualComps works on the round arrays before
                    ' they are summed.
                    If clsRep.spec.IncludeHighComps > 0 Then
                        qualComps(.scoreForRound, clsRep.spec.IncludeHighComps, False)
                        qualComps(.pointsForRound, clsRep.spec.IncludeHighComps, False)
                    Else
                        qualComps(.scoreForRound, clsRep.spec.ExcludeLowComps, True)
                        qualComps(.pointsForRound, clsRep.spec.ExcludeLowComps, True)
                    End If
                    ' The result is reset and then rebuilt from the entrant's indexed value for
                    ' every round index.
                    .Result = 0

                    For c = 0 To currLeague.LeagueCompList.Count - 1
                        .Result += lEnt(c)
                    Next
                End With
            Next
            ' Ranking runs only after every entrant's Result in the class is final.
            clsRep.setEntrantRank()
        Next
    End Sub

    Private Sub mediumReport()
        'report on each medium 
        'aggregates results from clsLeagueReportEntrant in LeagueReportClassList into
        'clsLeagueReportEntrant in LeagueReportMedList 

        Dim LeagueReportMedList As New List(Of clsLeagueReport) 'medium results

        For Each lCls In LeagueReportClassList
            If Not lCls.spec.Ignore Then
                ' The medium is the text before the first colon, so "Prints:Colour" gives
                ' "Prints"; a class name with no colon is its own medium.
                Dim medName As String = lCls.name.Split(":")(0)  'note medium is at start of class name
                Dim medRes As clsLeagueReport = LeagueReportMedList.Find(Function(l) l.name = medName)
                If medRes Is Nothing Then
                    medRes = New clsLeagueReport()
                    medRes.name = medName
                    ' The first class met for a medium supplies its spec, and later classes of
                    ' that medium leave it unchanged.
                    medRes.spec = lCls.spec.clone(Nothing, True)     'clone spec from 1st class
                    medRes.spec.Name = medName
                    LeagueReportMedList.Add(medRes)
                End If

                aggregate(lCls, medRes)
            End If
        Next
        'end: for each class

        For Each lRep In LeagueReportMedList
            lRep.setEntrantRank()
        Next
        'end: for each medium

        LeagueReportList.AddRange(LeagueReportMedList)
    End Sub

    Private Sub leagueReport()
        Dim lRep As New clsLeagueReport
        lRep.name = "League total"

        For Each lCls In LeagueReportClassList
            If Not lCls.spec.Ignore Then
                ' The total report borrows its spec from the first class that is not ignored.
                If lRep.spec Is Nothing Then        'first time
                    lRep.spec = lCls.spec.clone(Nothing, True)
                    lRep.spec.Name = lRep.name
                End If
                aggregate(lCls, lRep)
            End If
        Next
        lRep.setEntrantRank()
        LeagueReportList.Add(lRep)
    End Sub

    Private Sub aggregate(cls As clsLeagueReport, agg As clsLeagueReport)

        For Each lEnt In cls.leagueReportEntrantList
            ' Entrants are matched by EntrantID, so an entrant in several classes becomes one
            ' aggregated row.
            Dim repEnt As clsLeagueReportEntrant = agg.leagueReportEntrantList.Find(
                    Function(lre) lre.EntrantID = lEnt.EntrantID)
            If repEnt Is Nothing Then
                repEnt = New clsLeagueReportEntrant(Nothing)
                repEnt.EntrantID = lEnt.EntrantID
                repEnt.parent = agg
                agg.leagueReportEntrantList.Add(repEnt)
            End If
            'add in values
            For r = 0 To currLeague.LeagueCompList.Count - 1
                repEnt.scoreForRound(r) += lEnt.scoreForRound(r)
                repEnt.pointsForRound(r) += lEnt.pointsForRound(r)
            Next
            ' Result adds up the class Results, which were already qualified, rather than
            ' qualifying the summed rounds again; for example, class results of 40 and 35 give 75.
            repEnt.Result += lEnt.Result
            repEnt.Entries += lEnt.Entries
        Next
    End Sub

    Private Function getLeagueReportClass(lCls As clsLeagueClass) As clsLeagueReport
        'look for lcls in LeagueReportClassList

        getLeagueReportClass = LeagueReportClassList.Find(
            Function(l) l.name = lCls.Name)

        If getLeagueReportClass Is Nothing Then
            getLeagueReportClass = New clsLeagueReport
            For Each c In currLeague.LeagueCompList
                ' compCount is the number of competitions that contain this class, counted once
                ' when the class report is first created.
                If c.hasClass(lCls.Name) Then getLeagueReportClass.compCount += 1
            Next
            getLeagueReportClass.name = lCls.Name
            getLeagueReportClass.spec = lCls.Spec
            LeagueReportClassList.Add(getLeagueReportClass)
        End If

    End Function

    Friend Sub exportLeague()
        'export league summary to excel and/or csv
        'based on ExcelExport in clsBatchRun

        checkResultsPath(IIf(clsExcelExport.hasExcel, ".xls", ".csv"))
        'does .currLeague.ResultsPath exist?
        'get from ini, validate, last resort user dialog
        'sets currentDir to resultsPath; ini file or last resort dialog

        'by here .currLeague.ResultsPath should be something like
        '"TestResults.xls(x)"
        Dim WbFilename As String = getLegalFileName(currLeague.Name, "")

        ' The workbook is named from the league name after getLegalFileName processes it.
        Dim xl As New clsExcelExport("", WbFilename, False, ControlChars.Tab, False)

        For Each lRes In LeagueReportList
            setUsage(lRes)
            ' Colons are replaced because Excel does not allow them in worksheet names.
            xl.selectWorksheet(lRes.name.Replace(":", " "), True)
            xl.setCellRC(1, "A", currLeague.Name & " at " &
                             Format(Now, "h:mm on d-MMM-yyyy"))

            xl.setCellRC(3, "A", lRes.spec.extName & " - qualifying " &
                IIf(lRes.byBoth, "points + scores",
                    IIf(lRes.byPoints, "points", "scores")))

            xl.setCellRC(4, "C", "Entries")
            Dim r As Integer

            For r = 0 To currLeague.LeagueCompList.Count - 1
                With currLeague.LeagueCompList(r)
                    ' Date headers are written only for used rounds; the entrant rows below use
                    ' the same useRound flags, so the values stay under the right dates.
                    If useRound(r) Then
                        xl.setCell(Format(.CompDate, "d-MMM"), -1, "-1")
                    End If
                End With
            Next

            xl.setCell("Total", -1, "-1")

            For Each lEnt In lRes.leagueReportEntrantList
                ' Entrants with no entries in this report are left off the sheet.
                If lEnt.Entries > 0 Then
                    xl.setCellRC(0, "A", lEnt.Rank, lEnt.entrant.shortName, lEnt.Entries)
                    For r = 0 To currLeague.LeagueCompList.Count - 1
                        If useRound(r) Then xl.setCell(lEnt(r))
                    Next
                    xl.setCell(formatScore(lEnt.Result, lRes.spec, True), -1, "-1")
                End If
            Next
        Next

        xl.autoFit(False)     'fit text in all columns
        xl.close(currLeague.ResultsPath, False, False, False)
        ' The first export keeps the path that close saved to, so later exports update the same
        ' file.
        If currLeague.ResultsPath = "" Then
            currLeague.ResultsPath = xl.savePath
        Else
            MsgBox("Results updated in " & currLeague.ResultsPath,
                   vbOKOnly, appTitle)
        End If

        ' The saved file is opened only when close produced a save path.
        If xl.savePath <> "" Then Process.Start(currLeague.ResultsPath)
        xl.terminateExcel(True)
    End Sub

    Friend Sub setUsage(lRepCls As clsLeagueReport)
        'based on actual scores
        ReDim useRound(currLeague.LeagueCompList.Count - 1)
        For r = 0 To currLeague.LeagueCompList.Count - 1
            Dim total As Single = 0
            For Each lEnt In lRepCls.leagueReportEntrantList
                total += lEnt(r)
            Next
            ' A round counts as used only when the total across entrants is positive; for example,
            ' if nobody has a value in round 2, its total is 0 and the column is dropped.
            useRound(r) = (total > 0)
        Next
    End Sub
End Class

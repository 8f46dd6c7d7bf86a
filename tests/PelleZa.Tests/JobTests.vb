Imports System.Drawing.Printing
Imports System.IO
Imports PelleZa
Imports Xunit

' The program keeps its state in modules, so the jobs run one after the other.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>One test a job of universal printing, each through the program's own forms and modules.</summary>
Public Class JobTests
    ''' <summary>
    ''' xUnit builds a new instance per test, so each test gets its own folder; only tests that
    ''' write into it create it.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "pz-" & Guid.NewGuid.ToString("N"))

    ''' <summary>
    ''' Runs before every test and resets the shared module specs, so no test sees what another
    ''' left.
    ''' </summary>
    Public Sub New()
        ' The launcher's window, which the screens size themselves against.
        If mainForm Is Nothing Then mainForm = New Form
        SetFieldDictionary(True)
        currSpec = New clsUPspec(Nothing) With {.Name = "Certificates", .DataType = "E"}
        currCellSpec = New clsUPCellSpec(Nothing) With {.Name = "A5", .CanvasWidth = 210, .CanvasHeight = 148}
        ' Two 148 mm cells fit down the 297 mm page: 2 × 148 = 296.
        currOutputSpec = New clsUPOutputSpec(Nothing) With {.Name = "Two up", .PageWidth = 210, .PageHeight = 297, .CellsDown = 2}
        currUPEselType = Nothing
    End Sub

    ''' <summary>Loads the competition as frmUpdateSpec does when the layout names one.</summary>
    Private Sub loadCompetition()
        ' makeCompetition clears currComp before returning, so the check below passes only if
        ' showing frmUpdateSpec read the file back.
        currSpec.CompetitionPath = makeCompetition(dir)
        Dim f As New frmUpdateSpec
        f.Show()
        f.Close()
        Assert.Equal("Spring Salon", currComp.Name)
    End Sub

    <Fact>
    Public Sub NewLayoutDataLevelIsSavedAndListedAgain()
        Dim dt As New frmDataType
        dt.Show()
        dt.btnAwards.Checked = True
        ' Returning with awards chosen replaces the constructor's "E" with "A".
        dt.cmdReturn.PerformClick()
        Assert.Equal("A", currSpec.DataType)

        currSpec.CellSpecName = currCellSpec.Name
        currCellSpec.UPElementSpecList.Add(New clsUPElementSpec(currCellSpec) With {.Type = "T", .ID = "1", .Content = "FullName"})
        ' Emptied first so the file holds only this test's three specs.
        UPSpecList.Clear() : UPCellSpecList.Clear() : UPOutputSpecList.Clear()
        UPSpecList.Add(currSpec) : UPCellSpecList.Add(currCellSpec) : UPOutputSpecList.Add(currOutputSpec)
        Directory.CreateDirectory(dir)
        Dim specFile As String = Path.Combine(dir, "UP_Specifications.xml")
        ' As frmAction saves them on Next.
        exportProperties(UPSpecList, specFile, False, False, False)
        ' These differ from the first call only in the fourth argument, and the import below finds
        ' all three lists in the one file.
        exportProperties(UPCellSpecList, specFile, False, True, False)
        exportProperties(UPOutputSpecList, specFile, False, True, False)

        UPSpecList.Clear() : UPCellSpecList.Clear() : UPOutputSpecList.Clear()
        Assert.True(importProperties(specFile))
        Assert.Equal("A", UPSpecList.Single.DataType)
        Assert.Equal("A5", UPSpecList.Single.CellSpecName)
        Assert.Equal("FullName", UPCellSpecList.Single.UPElementSpecList.Single.Content)
        Assert.Equal(2, UPOutputSpecList.Single.CellsDown)
    End Sub

    <Fact>
    Public Sub BoxesFromTheMenuAreDistributedOnTheCanvas()
        createCanvas()
        canvasForm.Size = New Size(800, 600)
        canvasForm.Show()
        ' The third box made lies between the other two, so the middle one by position is last in
        ' the list.
        For Each y In {50, 300, 100}
            showMenuForm(New Point(100, y))
            menuForm.cmdNewBox.PerformClick()
        Next
        Assert.Equal({"B", "B", "B"}, currCellSpec.UPElementSpecList.Select(Function(e) e.Type))
        showMenuForm(New Point(400, 400))
        menuForm.cmdSelectAll.PerformClick()
        canvasForm.DistributeElements()
        Dim middle = currCellSpec.UPElementSpecList(2).formElem
        ' 175 is halfway between 50 and 300, where the outer boxes were made, taken at the box's
        ' vertical centre.
        Assert.Equal(175, middle.Top + middle.Height \ 2)
        canvasForm.Close()
    End Sub

    <Fact>
    Public Sub LabelSheetTurnedToLandscape()
        ' frmOutputSpec reads CanvasSizes.txt beside the running exe, so it runs in this assembly's own exe.
        Directory.CreateDirectory(dir)
        ' CodeBase is a file URI; LocalPath turns it into a path.
        Dim exe As String = New Uri(GetType(JobTests).Assembly.CodeBase).LocalPath
        ' Quotes keep spaces in the paths; redirecting stderr needs UseShellExecute off. The child
        ' runs StationeryRun.Main with the folder as args(0).
        Using p = Process.Start(New ProcessStartInfo("mono", """" & exe & """ """ & dir & """") With {.UseShellExecute = False, .RedirectStandardError = True})
            ' Reading stderr to its end before waiting keeps a child that fills the pipe from
            ' blocking.
            Dim err As String = p.StandardError.ReadToEnd()
            p.WaitForExit()
            Assert.True(p.ExitCode = 0, err)
        End Using
        UPOutputSpecList.Clear()
        ' Written by StationeryRun.Main in the child.
        Assert.True(importProperties(Path.Combine(dir, "output.xml")))
        With UPOutputSpecList.Single
            Assert.Equal("A4L14", .Paper)
            Assert.True(.IsLandscape)
            ' Landscape puts the 297 mm side across, with 7 across and 2 down, 14 cells.
            Assert.Equal({297, 210, 7, 2}, {.PageWidth, .PageHeight, .CellsAcross, .CellsDown})
            ' The list gives top;left;bottom;right;gaps 15;5;15;5;0;3, turned and stored top;bottom;left;right;gaps.
            Assert.Equal("5;5;15;15;3;0", .PageMargins)
        End With
    End Sub

    <Fact>
    Public Sub ClubSelectionKeepsOnlyTheChosenClub()
        ' With data type "S", showing frmSelection leaves a "Club/School" entry in
        ' currSpec.UPESelTypeList, looked up next.
        currSpec.DataType = "S"
        Dim f As New frmSelection
        f.Show()
        f.Close()
        Dim clubs As clsUPESelType = currSpec.UPESelTypeList.Find(Function(u) u.Type = "Club/School")
        ' In the test data Ann Adams and Cath Clark are in Lakeside CC and Bob Brown in Hill PS.
        clubs.UPESelectionList.Add(New clsUPESelection(clubs) With {.Name = "ClubName", .Value = "Lakeside CC"})
        loadCompetition()

        selectData()
        Dim club As clsUEClub = selectedData.Cast(Of clsUEClub).Single
        Assert.Equal("Lakeside CC", club.Name)
        Assert.Equal({"Adams", "Clark"}, club.Elist.Select(Function(e) e.LastName))
    End Sub

    <Fact>
    Public Sub AwardedEntrantsArePublishedTwoToASheet()
        Dim name As New clsUPElementSpec(currCellSpec) With {.Type = "T", .ID = "1", .Content = "FullName", .CentreH = True}
        currCellSpec.UPElementSpecList.Add(name)
        ' SelAward "Y" picks Ann (Gold Medal, entry 1) and Cath (Commended, entry 6).
        currUPEselType = New clsUPESelType(currSpec) With {.Name = "Awarded", .SelAward = "Y"}
        loadCompetition()

        Dim f As New frmPublish
        f.Show()
        ' Lets queued messages run so the labels are filled before they are read.
        Application.DoEvents()
        Assert.Equal("2 Entrants", f.lblToPrint.Text)
        ' Two entrants, two cells down a page: one sheet.
        Assert.Equal("1 sheet of paper needed", f.lblPagesNeeded.Text)
        f.Close()

        ' One cell as the print page draws it (Mono needs an installed printer for the page itself).
        Using bmp As New Bitmap(827, 584), g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            ' printSingleCell draws through module state, so ppea and cellSizePU are set to the
            ' bitmap first.
            ppea = New PrintPageEventArgs(g, New Rectangle(0, 0, 827, 584), New Rectangle(0, 0, 827, 584), Nothing)
            cellSizePU = New SizeF(827, 584)
            printSingleCell(New Rectangle(0, 0, 827, 584), selectedData(0))
            Assert.Equal("Ann Adams", getEntryValue(name, selectedData(0)))
            ' Red below 128 is dark on white; any such pixel along row 10 means text near the
            ' cell's top.
            Assert.True(Enumerable.Range(0, 827).Any(Function(x) bmp.GetPixel(x, 10).R < 128), "the name is drawn at the top of the cell")
        End Using
    End Sub

    <Fact>
    Public Sub CentredElementsArePrintedInPlace()
        ' A 40 mm box centred down the cell, and two centred lines of text around x = 100 mm.
        ' Made as a loaded layout makes them: the element's own setters only move its panel.
        currCellSpec.UPElementSpecList.Add((New clsUPElementSpecBase With {.Type = "B", .ID = "1", .SizeMM = New Size(40, 40), .LineWidth = 3, .CentreV = True}).clone(currCellSpec))
        currCellSpec.UPElementSpecList.Add((New clsUPElementSpecBase With {.Type = "T", .ID = "2", .Text = "WWWW||WWWW", .PosMM = New Point(100, 0)}).clone(currCellSpec))
        Using bmp As New Bitmap(827, 584), g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            ppea = New PrintPageEventArgs(g, New Rectangle(0, 0, 827, 584), New Rectangle(0, 0, 827, 584), Nothing)
            cellSizePU = New SizeF(827, 584)
            printSingleCell(New Rectangle(0, 0, 827, 584), Nothing)
            ' The box's top edge: (584 - 157) / 2 in hundredths of an inch.
            Assert.True(Enumerable.Range(210, 7).Any(Function(y) bmp.GetPixel(50, y).R < 128), "the box is centred down the cell")
            ' First column with a dark pixel in any given row; First throws if there is none.
            Dim leftmost = Function(rows As IEnumerable(Of Integer)) Enumerable.Range(0, 827).First(Function(x) rows.Any(Function(y) bmp.GetPixel(x, y).R < 128))
            ' The first and third lines, each a line step (the font's height x 1.2) apart.
            Dim lineH As Integer = CInt(New Font("Helvetica", 12).GetHeight(g) * 1.2)
            ' Each band stops two rows short of a line step so it stays in its own line; equal
            ' leftmost columns mean the equal lines share a centre.
            Assert.Equal(leftmost(Enumerable.Range(0, lineH - 2)), leftmost(Enumerable.Range(2 * lineH, lineH - 2)))
        End Using
    End Sub

    <Fact>
    Public Sub AwardedEntrantsSelectedWithAnOutputSequence()
        currUPEselType = New clsUPESelType(currSpec) With {.Name = "Awarded"}
        loadCompetition()

        Dim f As New frmSelectEntrants
        f.Show()
        ' Awarded plus commendeds takes Ann's Gold Medal and Cath's Commended, not Bob.
        f.btnHasAwardTrue.Checked = True
        f.chkIncludeCommendeds.Checked = True
        f.cboSeq1.SelectedItem = "Entrant name"
        f.cmdSelect.PerformClick()
        Assert.Equal(DialogResult.OK, f.DialogResult)
        ' Sorted before comparing, so only who is selected is checked, not the order.
        Assert.Equal({"Adams", "Clark"}, selectedData.Cast(Of clsEntrant).Select(Function(e) e.LastName).OrderBy(Function(n) n))
    End Sub

    <Fact>
    Public Sub EntriesSelectedAfterScoreLimitsMeetAClassWithoutScores()
        currSpec.DataType = "Y"
        currUPEselType = New clsUPESelType(currSpec) With {.Name = "Nature entries"}
        loadCompetition()
        ' Set after loading, since loadCompetition replaces currComp.
        currComp.findMedium("Print").findClass("Nature").MaxScore = 0

        Dim f As New frmSelectEntries
        f.Show()
        f.btnHasScoreLimits.Checked = True
        f.cboClass.SelectedItem = "Nature"
        f.cmdSelect.PerformClick()
        Assert.Equal(DialogResult.OK, f.DialogResult)
        ' All three Nature entries, one per entrant, pass: limits drop nothing from a class
        ' without scores.
        Assert.Equal(3, selectedData.Count)
    End Sub

    <Fact>
    Public Sub SavedScoreLimitsMeetAClassWithoutScores()
        currSpec.DataType = "Y"
        ' The 18 to 20 limits come saved on the selection type instead of ticked on the form.
        currUPEselType = New clsUPESelType(currSpec) With {.Name = "Nature entries", .SelScore = "L"c, .SelScoreMin = 18, .SelScoreMax = 20}
        loadCompetition()
        currComp.findMedium("Print").findClass("Nature").MaxScore = 0

        Dim f As New frmSelectEntries
        f.Show()
        f.cboClass.SelectedItem = "Nature"
        f.cmdSelect.PerformClick()
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Assert.Equal(3, selectedData.Count)
    End Sub

    <Fact>
    Public Sub LayoutScreenDropsDeletedSpecsCancelsANewSelectionAndReloadsABrowsedCompetition()
        ' One cell spec, three output specs and three selection types, the A ones current when the
        ' form opens.
        UPCellSpecList.Clear() : UPCellSpecList.Add(currCellSpec)
        UPOutputSpecList.Clear()
        For Each n In {"Sheet A", "Sheet B", "Sheet C"}
            UPOutputSpecList.Add(New clsUPOutputSpec(Nothing) With {.Name = n})
            currSpec.UPESelTypeList.Add(New clsUPESelType(currSpec) With {.Name = n.Replace("Sheet", "Selection")})
        Next
        currSpec.CellSpecName = "A5" : currSpec.OutputSpecName = "Sheet A" : currSpec.SelectionTypeName = "Selection A"
        Dim f As New frmUpdateSpec
        f.Show()
        ' Deletes the current Sheet A.
        f.cmdDeleteOutput.PerformClick()
        f.cboOutputSpec.SelectedItem = "Sheet C"
        Assert.Equal("Sheet C", currOutputSpec.Name)
        Assert.Equal({"Sheet B", "Sheet C"}, UPOutputSpecList.Select(Function(o) o.Name))
        f.cmdDeleteSelection.PerformClick()
        f.cboSelectionSpec.SelectedItem = "Selection C"
        Assert.Equal("Selection C", currUPEselType.Name)
        Assert.Equal({"Selection B", "Selection C"}, currSpec.UPESelTypeList.Select(Function(u) u.Name))
        ' "[New]" chosen and its name box cancelled: no selection is made.
        Using New DialogAnswers("Cancel")
            ' Index 0 is "[New]"; its name box is answered Cancel.
            f.cboSelectionSpec.SelectedIndex = 0
        End Using
        Assert.Null(currUPEselType)
        Assert.False(f.cmdUpdateSelection.Enabled)
        ' A competition browsed for is listed by its path, so choosing it again loads it; a
        ' cancelled browse lists nothing.
        Dim pcss = makeCompetition(dir)
        Using New DialogAnswers(pcss & "|Open")
            ' Index 0 browses; the open dialog gets the competition path and Open.
            f.cboDataSource.SelectedIndex = 0
        End Using
        ' The browsed path is listed last; choosing it loads the competition.
        f.cboDataSource.SelectedIndex = f.cboDataSource.Items.Count - 1
        Assert.Equal(pcss, currSpec.CompetitionPath)
        Assert.Equal("Spring Salon", currComp.Name)
        Using New DialogAnswers("Cancel")
            f.cboDataSource.SelectedIndex = 0
        End Using
        Assert.DoesNotContain("", f.cboDataSource.Items.Cast(Of String))
        f.Close()
    End Sub

    <Fact>
    Public Sub PublishingFromARecordWithinTheFirstSheetCountsNoSheetPassed()
        ' Three across by two down is 6 cells a sheet, so record 5 is still on the first.
        currOutputSpec.CellsAcross = 3
        startAtRecord = 5
        Using doc As New PrintDocument
            ' Called directly with the document as sender, outside any print job.
            docUP_BeginPrint(doc, New PrintEventArgs)
        End Using
        ' Reset before asserting so a failure cannot leave it for later tests.
        startAtRecord = 1
        Assert.Equal(0, pagesPrinted)
    End Sub
End Class

''' <summary>LabelSheetTurnedToLandscape's run in this exe: the label sheet picked from the list and turned in frmOutputSpec.</summary>
Friend Module StationeryRun
    ''' <summary>
    ''' Entry point when the test assembly runs as an exe: fills a fresh output spec on
    ''' frmOutputSpec and writes it to output.xml in args(0).
    ''' </summary>
    Sub Main(args() As String)
        currSpec = New clsUPspec(Nothing)
        currOutputSpec = New clsUPOutputSpec(Nothing) With {.Name = "Labels"}
        Dim f As New frmOutputSpec
        f.Show()
        f.cboPaper.SelectedIndex = paperSizeList.FindIndex(Function(p) p.shortName = "A4L14")
        f.chkLandscape.Checked = True
        f.cmdOK.PerformClick()
        ' A one-item list, read back by the parent test with importProperties.
        exportProperties(New List(Of clsUPOutputSpec) From {currOutputSpec}, Path.Combine(args(0), "output.xml"), False, False, False)
    End Sub
End Module

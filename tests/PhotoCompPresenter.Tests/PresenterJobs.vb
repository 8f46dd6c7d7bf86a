Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' One test for each job of the Presenter, run through its own screens on the competition that
''' TestData makes (PDI: Open, Nature; Prints: Mono), with two awards in Open.
''' </summary>
Public Class PresenterJobs

    Private compPath As String

    ''' <summary>
    ''' Makes the competition in a new sandbox, lists it as the most recent one and reads it back
    ''' through the program's own open, with keypad scoring off (no pads here).
    ''' </summary>
    Private Function openCompetition() As String
        Dim root = newSandbox()
        Dim comp = makeCompetition(Path.Combine(root, "comp"))
        Dim open = comp.MediumList(0).ClassList(0)
        For Each a In {New Object() {"First", 1, 1, 5}, New Object() {"Commended", 99, 2, 1}}
            open.AwardList.Add(New clsAward(open) With {.Name = a(0), .MaxAwards = a(1), .Available = a(1), .ReportSeq = a(2), .ScoreValue = a(3)})
        Next
        comp.ProjectorResolutionX = 1280
        comp.ProjectorResolutionY = 1024
        comp.save()
        compPath = comp.CompFilePath
        RecentCompList.Clear()
        RecentCompList.Add(New clsRecentComp(Nothing) With {.Path = compPath, .Name = comp.Name, .CompDate = comp.CompDate, .LastUsedDate = Now})
        exportProperties(RecentCompList, recentCompsFile, False, False, False)
        currRecoveryLog = Nothing
        currRecoveryScored = False
        ' The program's screens size themselves against its main window.
        showFirstForm(New Form, Nothing)
        reopen()
        optKeypadKeyPadScoring = False
        Return root
    End Function

    ''' <summary>Reads the competition and its entrants from disk again.</summary>
    Private Sub reopen()
        currComp = Nothing
        bypassSaveCurrent = True
        Assert.True(importCompetition(compPath))
    End Sub

    Private Function entry(id As Integer, medium As String, cls As String) As clsEntry
        Return currComp.findMedium(medium).findClass(cls).compEntries.Find(Function(e) e.ID = id)
    End Function

    Private Shared Sub pump()
        For i = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    Private Shared Sub raise(target As Object, method As String, args As EventArgs)
        target.GetType.GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {args})
    End Sub

    <Fact>
    Public Sub StartOpensTheCompetitionAndSetsItsDisplaySequence()
        openCompetition()
        currComp = Nothing
        Dim launcher As New frmPhotoCompPresenter
        ' The licence screen (evaluation: Continue), then the display-sequence warning (Apply).
        Using answers As New DialogAnswers("Continue", "Apply")
            launcher.Show()
            Assert.Equal(2, answers.Seen.Count)
        End Using
        Assert.Equal(compPath, currComp.CompFilePath)
        reopen()
        Assert.True(currComp.MediumList.All(Function(m) m.ClassList.All(Function(c) c.DisplaySequenceSet)))
        ' The menu stays subscribed to every later open in this process; the other tests open
        ' competitions without it.
        forgetCompetitionReadListeners()
        launcher.Dispose()
    End Sub

    ''' <summary>
    ''' Runs the show of the show screen's first class, with the held-back entries only if asked,
    ''' typing keys on its first image, and reads the competition back; returns the IDs of the
    ''' images first shown and of those left in the show before its last key.
    ''' </summary>
    Private Function showWithKeys(heldBack As Boolean, ParamArray keys() As Keys) As Integer()()
        Dim shown As Integer() = Nothing, left As Integer() = Nothing
        Dim show As New frmShowControl
        show.Show()
        show.btnHeldBack.Checked = heldBack
        Using d = New Driver().whenOpen(Of frmDisplayImage)(
                Sub(f)
                    shown = imageSet.Select(Function(er) er.ID).ToArray
                    For Each k In keys
                        If k = keys.Last Then left = imageSet.Select(Function(er) er.ID).ToArray
                        f.keyboard_KeyUp(f, New KeyEventArgs(k))
                    Next
                End Sub, settleMs:=1500)
            show.cmdShow.PerformClick()
            Assert.True(d.Done)
        End Using
        show.Dispose()
        reopen()
        Return {shown, left}
    End Function

    <Fact>
    Public Sub ShowScoresAndHoldsFromTheKeyboardAndSaves()
        openCompetition()
        Dim ids = showWithKeys(False, Keys.D1, Keys.D5, Keys.Return, Keys.Up, Keys.F1, Keys.Escape)(0)
        Assert.Equal(15.0!, entry(ids(0), "PDI", "Open")(-1))
        Assert.True(entry(ids(1), "PDI", "Open").held(-1))
    End Sub

    <Fact>
    Public Sub ARefusedScoreHoldsTheShowUntilAScoreInRange()
        openCompetition()
        ' 25 is over the class's 20: refused, so Return stays on the image, which the maximum (/) then scores.
        Dim ids = showWithKeys(False, Keys.D2, Keys.D5, Keys.Return, Keys.Divide, Keys.Escape)(0)
        Assert.Equal(20.0!, entry(ids(0), "PDI", "Open")(-1))
    End Sub

    ''' <summary>
    ''' A show of the held-back (unscored) entries keeps an entry passed without a score for the
    ''' next round and drops the one just scored.
    ''' </summary>
    <Fact>
    Public Sub HeldBackShowDropsOnlyTheScoredEntries()
        openCompetition()
        For Each er In currComp.findMedium("PDI").findClass("Open").compEntries
            er(-1) = 0
        Next
        Dim ids = showWithKeys(True, Keys.Return, Keys.D1, Keys.D5, Keys.Return, Keys.Escape)
        Assert.Equal({ids(0)(0), ids(0)(2)}, ids(1))
    End Sub

    ''' <summary>Plus and a digit add the digit to the entry's score: 5 + 2 gives 7.</summary>
    <Fact>
    Public Sub PlusAndADigitAddToTheScore()
        openCompetition()
        currComp.findMedium("PDI").findClass("Open").MaxScore = 10
        For Each er In currComp.findMedium("PDI").findClass("Open").compEntries
            er(-1) = 5
        Next
        Dim ids = showWithKeys(False, Keys.Add, Keys.D2, Keys.Return, Keys.Escape)
        Assert.Equal(7.0!, entry(ids(0)(0), "PDI", "Open")(-1))
    End Sub

    <Fact>
    Public Sub TheControlScreensPadScoresUpToTheMaximumAndStarsWithHalfMarks()
        openCompetition()
        currMedium = currComp.findMedium("PDI")
        currClass = currMedium.findClass("Open")
        currEntry = currClass.compEntries(0)
        currPDIShowOptions = New clsPDIShowOptions
        showControl = New strucShowData With {.score = True, .maxScore = 12, .useHalfMarks = True, .delay = -1}
        ' The pad hands focus back to the show's image screen after each click.
        displayImageForm = New frmDisplayImage
        Dim pad As New frmDisplayControl
        Dim scores As New List(Of Single), ranks As New List(Of String)
        AddHandler pad.setScore, Sub(s) scores.Add(s)
        AddHandler pad.setRank, Sub(r) ranks.Add(r)
        pad.Show()
        pump()
        For Each caption In {"12", "*"}
            raise(pad.pnlNumberPad.Controls.OfType(Of Label).First(Function(b) b.Text = caption), "OnClick", EventArgs.Empty)
        Next
        pad.Dispose()
        displayImageForm.Dispose()
        displayImageForm = Nothing
        Assert.Equal({12.0!}, scores)
        Assert.Equal({"*"}, ranks)
    End Sub

    <Fact>
    Public Sub PrintJudgingAddsALatePrintAndScoresIt()
        openCompetition()
        currMedium = currComp.findMedium("Prints")
        currClass = currMedium.findClass("Mono")
        showControl = New strucShowData With {.score = True, .maxScore = 20}
        imageSet = New List(Of clsEntry)(currClass.compEntries)
        initialiseRecovery()
        Dim scoring As New frmPrintScoring
        scoring.Show()
        pump()
        Using d = New Driver().whenOpen(Of frmNewPrintEntry)(
                Sub(f)
                    f.cboEntrant.SelectedIndex = f.cboEntrant.Items.IndexOf("Cole Cy")
                    f.txtTitle.Text = "Late print"
                    f.cmdOK.PerformClick()
                End Sub).whenOpen(Of frmPrintEntry)(
                Sub(f)
                    f.txtScore.Text = "14"
                    f.cmdApply.PerformClick()
                End Sub)
            ' The grid's last row (ID -1) is the one for a new print.
            raise(scoring.dgvPrints, "OnCellContentClick", New DataGridViewCellEventArgs(0, scoring.dgvPrints.Rows.Count - 1))
            Assert.True(d.Done)
        End Using
        ' The late print is listed after the other prints, just above the row for a new one.
        Assert.Equal("Late print", CType(scoring.dgvPrints.Rows(scoring.dgvPrints.Rows.Count - 2).Tag, clsEntry).Text)
        scoring.Dispose()
        saveEntrantData(Nothing, Nothing)
        reopen()
        Dim late = currComp.findMedium("Prints").findClass("Mono").compEntries.Single(Function(e) e.Text = "Late print")
        Assert.Equal("Cy", late.entrant.FirstName)
        Assert.Equal(14.0!, late(-1))
    End Sub

    ''' <summary>
    ''' A print's score screen: Cancel puts back a score with a half mark; smart scoring holds
    ''' Apply on a digit that comes to more than a maximum of 15, and takes a digit as it is under a
    ''' maximum of 10.
    ''' </summary>
    <Fact>
    Public Sub APrintsScoreScreenCancelsAndSmartScoresWithinTheMaximum()
        openCompetition()
        currMedium = currComp.findMedium("Prints")
        currClass = currMedium.findClass("Mono")
        currClass.UseHalfMarks = True
        Dim er = currClass.compEntries(0)
        er(-1) = 7.5
        optPrintUseSmartScoring = True
        For Each c In {New Object() {20, "", 7.5!}, New Object() {15, "7", 7.5!}, New Object() {10, "7", 7.0!}}
            currClass.MaxScore = c(0)
            showControl = New strucShowData With {.score = True, .maxScore = c(0)}
            Dim f As New frmPrintEntry With {.entryRecord = er}
            Using answers As New DialogAnswers("OK")
                f.Show()
                pump()
                If c(1) = "" Then
                    f.cmdCancel.PerformClick()
                Else
                    f.txtScore.Text = c(1)
                    f.cmdApply.PerformClick()
                End If
                pump()
                Assert.Empty(answers.Seen)
            End Using
            f.Dispose()
            Assert.Equal(c(2), er(-1))
        Next
        optPrintUseSmartScoring = False
    End Sub

    <Fact>
    Public Sub LightboxAssignsTheAwardDroppedOnTheSelectedImage()
        openCompetition()
        currMedium = currComp.findMedium("PDI")
        currClass = currMedium.findClass("Open")
        imageSet = New List(Of clsEntry)(currClass.compEntries)
        currPDIShowOptions = New clsPDIShowOptions
        optLBNoControl = True
        optLBAssign = LBASSIGNMENT.AWARD
        Dim lightbox As New frmLightbox
        lightbox.Show()
        pump()
        Dim target = lbElements(1)
        lbElementMouseDown(target, False, False)
        Dim first = lightbox.pnlButtons.Controls.OfType(Of Button).First(Function(b) TypeOf b.Tag Is clsAward AndAlso b.Tag.Name = "First")
        ' The award is clicked, not dragged: the pointer stays put, away from the thumbnails.
        Cursor.Position = New Point(0, Screen.PrimaryScreen.Bounds.Height - 1)
        raise(first, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        raise(first, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        lightbox.endup()
        saveEntrantData(Nothing, Nothing)
        reopen()
        Dim awarded = currComp.findMedium("PDI").findClass("Open").compEntries.Where(Function(e) e.hasAward).ToList
        Assert.Equal({target.entry.ID}, awarded.Select(Function(e) e.ID))
        Assert.Equal("First", awarded(0).award.Name)
        ' Every image of a class removed (R), then Move to top (T) and to bottom (B) move nothing;
        ' the last one removed comes back (L).
        currMedium = currComp.findMedium("PDI")
        currClass = currMedium.findClass("Nature")
        imageSet = New List(Of clsEntry)(currClass.compEntries)
        lightbox = New frmLightbox
        lightbox.Show()
        pump()
        lbElementMouseDown(lbElements(0), False, False)
        lbElementMouseDown(lbElements(2), True, False)
        For Each k In {Keys.R, Keys.T, Keys.B, Keys.L}
            raise(lightbox, "OnKeyUp", New KeyEventArgs(k))
        Next
        Assert.Single(lbElements)
        lightbox.endup()
    End Sub

    <Fact>
    Public Sub RecoveryReplaysTheChangesMadeAfterTheLastSave()
        openCompetition()
        initialiseRecovery()
        Dim saved = currComp.MediumList(0).ClassList(0).compEntries(0)
        Dim lost = currComp.MediumList(0).ClassList(0).compEntries(1)
        saved(-1) = 12
        saveEntrantData(Nothing, Nothing)
        ' The log and the last save are stamped to the second.
        Threading.Thread.Sleep(1100)
        lost(-1) = 17
        lost.hasStar(-1) = True
        ' A crash: nothing more is saved; the program starts again on the same competition.
        currRecoveryLog = Nothing
        reopen()
        Assert.Equal(0.0!, entry(lost.ID, "PDI", "Open")(-1))
        Using answers As New DialogAnswers("Recover", "OK")
            initialiseRecovery()
            Assert.Equal(2, answers.Seen.Count)
        End Using
        reopen()
        Assert.Equal(12.0!, entry(saved.ID, "PDI", "Open")(-1))
        Assert.Equal(17.0!, entry(lost.ID, "PDI", "Open")(-1))
        Assert.True(entry(lost.ID, "PDI", "Open").hasStar(-1))
        ' A second crash in the same class after that recovery is recovered too.
        saveEntrantData(Nothing, Nothing)
        Threading.Thread.Sleep(1100)
        entry(lost.ID, "PDI", "Open")(-1) = 18
        currRecoveryLog = Nothing
        reopen()
        Using answers As New DialogAnswers("Recover", "OK")
            initialiseRecovery()
            Assert.Equal(2, answers.Seen.Count)
        End Using
        reopen()
        Assert.Equal(18.0!, entry(lost.ID, "PDI", "Open")(-1))
    End Sub

    <Fact>
    Public Sub ExcludeTakesTheTickedRoundOutOfTheShow()
        openCompetition()
        For Each er In currComp.findMedium("PDI").findClass("Open").compEntries
            er.Round = 2
        Next
        Dim exclude As New frmExcludeEntries
        Using showInProgram(exclude)
            exclude.cboMedium.SelectedItem = "PDI"
            exclude.cboClass.SelectedItem = "Open"
            exclude.dgvExclude.Rows(1).Cells(1).Value = True
            exclude.cmdApply.PerformClick()
        End Using
        saveEntrantData(Nothing, Nothing)
        reopen()
        Assert.True(currComp.findMedium("PDI").findClass("Open").compEntries.All(Function(e) Not e.PreSelected))
        Assert.True(currComp.findMedium("PDI").findClass("Nature").compEntries.All(Function(e) e.PreSelected))
    End Sub

    <Fact>
    Public Sub ExcludeOverAllMediaOffersEveryRoundOfTheLargestClass()
        openCompetition()
        ' A third medium offers All; Mono allows five entries, more than the PDI classes' three.
        currComp.getMedium("Slides").ClassList.Add(New clsClass(currComp.findMedium("Slides")) With {.Name = "Colour"})
        currComp.findMedium("Prints").findClass("Mono").MaxEntries = 5
        Dim fifth = currComp.findMedium("Prints").findClass("Mono").compEntries(0)
        fifth.Round = 5
        ' A medium chosen on an earlier screen stays current.
        currMedium = currComp.findMedium("PDI")
        Dim exclude As New frmExcludeEntries
        Using showInProgram(exclude)
            Assert.Equal("All", exclude.cboMedium.SelectedItem)
            exclude.dgvExclude.Rows(4).Cells(1).Value = True
            exclude.cmdApply.PerformClick()
        End Using
        saveEntrantData(Nothing, Nothing)
        reopen()
        Assert.False(entry(fifth.ID, "Prints", "Mono").PreSelected)
        Assert.True(currComp.MediumList.SelectMany(Function(m) m.ClassList).SelectMany(Function(c) c.compEntries).Where(Function(e) e.ID <> fifth.ID).All(Function(e) e.PreSelected))
    End Sub

    <Fact>
    Public Sub SplitWithRemoveUntickedCopiesTheQualifiersAndKeepsTheOriginal()
        Dim root = openCompetition()
        Dim folder = Directory.CreateDirectory(Path.Combine(root, "Open only")).FullName
        Dim split As New frmSplitCompetition
        Using program = showInProgram(split), answers As New DialogAnswers(folder & "|OK", "Open only|OK")
            split.cboMedium.SelectedIndex = 1
            split.cboClass.SelectedItem = "Open"
            ' Every entry in Open qualifies (a score of anything); the hidden score box lets the form close.
            split.cmdSplit.PerformClick()
            Assert.False(split.Visible)
        End Using
        saveEntrantData(Nothing, Nothing)
        reopen()
        Assert.Equal(3, currComp.findMedium("PDI").findClass("Open").compEntries.Count)
        compPath = Path.Combine(folder, "Open only.pcss")
        reopen()
        Assert.Equal(3, currComp.findMedium("PDI").findClass("Open").compEntries.Count)
        Assert.Empty(currComp.findMedium("PDI").findClass("Nature").compEntries)
    End Sub

End Class

Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' The tests of this project share the program's module state: they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The jobs of the Presenter (presentation options, keypad setup, results, options and
''' Finish) through its own screens, on TestData's competition with each entry scored 9 + its ID
''' (PDI Open: 1 → 10, 4 → 13, 7 → 16; photographers: Bob 42, Ann 33, Cy 33).
''' </summary>
Public Class OptionsKeypadsResultsTests

    Private compPath As String

    Private Function openCompetition() As String
        Dim root = newSandbox()
        Dim comp = makeCompetition(Path.Combine(root, "comp"))
        For Each er In currEntrantList.SelectMany(Function(en) en.MediumList).SelectMany(Function(m) m.ClassList).SelectMany(Function(c) c.EntryList)
            er(-1) = 9 + er.ID
        Next
        exportProperties(currEntrantList, comp.entrantsFilePath, False, False, False)
        compPath = comp.CompFilePath
        currRecoveryLog = Nothing
        ' The program's screens size themselves against its (here hidden) main window.
        showFirstForm(New Form, Nothing)
        reopen()
        Return root
    End Function

    Private Sub reopen()
        currComp = Nothing
        bypassSaveCurrent = True
        Assert.True(importCompetition(compPath))
    End Sub

    Private Function cls(medium As String, name As String) As clsClass
        Return currComp.findMedium(medium).findClass(name)
    End Function

    <Fact>
    Public Sub OptionsApplyEveryTabCopyTheLogoAndAreSaved()
        Dim root = openCompetition()
        Dim logo = Path.Combine(root, "clublogo.png")
        Using bmp As New Bitmap(40, 30)
            bmp.Save(logo, Imaging.ImageFormat.Png)
        End Using
        Dim opts As New frmUpdatePresentationOptions
        Dim chosen As Color
        Using showInProgram(opts)
            opts.btnKeyboardScoring.Checked = True
            opts.txtJudgeCount.Text = "4"
            opts.txtJudgeMaxScore.Text = "10"
            opts.txtUnselectedScore.Text = "5"
            opts.chkAllowPDICrop.Checked = True
            opts.chkPDIAllRank.Checked = False
            opts.chkPrintClock.Checked = True
            ' A button works on the tab that shows it.
            opts.TabControl2.SelectedTab = opts.TabGenStartup
            Using New DialogAnswers(logo & "|Open")
                opts.cmdBrowseLogo.PerformClick()
            End Using
            opts.TabControl2.SelectedTab = opts.tabGenAdvanced
            ' The colour dialog: a base colour is clicked, then OK.
            Using d = New Driver().whenOpen(Of Form)(
                    Sub(f)
                        Dim cell = f.Controls.Cast(Of Control).Single(Function(c) c.GetType.Name = "BaseColorControl").Controls(20)
                        chosen = cell.GetType.GetProperty("InternalColor").GetValue(cell)
                        cell.GetType.GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(cell, {EventArgs.Empty})
                        f.Controls.OfType(Of Button).Single(Function(b) b.Text = "OK").PerformClick()
                    End Sub, title:="Color")
                opts.cmdMarqueeColour.PerformClick()
                Assert.True(d.Done)
            End Using
            opts.cmdTestVoice.PerformClick()
            ' Empty fade times are taken as none.
            opts.txtPDIAllFadeTime.Text = ""
            opts.txtPDITopFadeTime.Text = ""
            opts.cmdApply.PerformClick()
        End Using
        Assert.Equal(chosen.ToArgb, cropMarqueeColour.ToArgb)
        ' Finish saves the options: read back from Presentation_options.xml.
        saveEntrantData(Nothing, Nothing)
        modPresentation_Options.setDefaults()
        importPresentation_Options(appFamilyFolder("Presentation_options.xml"))
        Assert.Equal({4, 10, 5}, {optJudgeCount, optJudgeMaxScore, optUnselectedScore})
        Assert.True(optPDIAllowCrop AndAlso optPrintClock AndAlso Not optPDIAllShowRank)
        Assert.Equal({0, 0}, {optPDIAllFadeTime, optPDITopFadeTime})
        reopen()
        Assert.Equal("clublogo.png", currComp.ShowLogo)
        Assert.True(File.Exists(Path.Combine(currComp.ImageFolder, "clublogo.png")))
    End Sub

    ''' <summary>
    ''' The buttons of the options: Identify, Recover and Reset scores from the menu's options, Set
    ''' sequence from the show control's (a dialog over the hidden main window).
    ''' </summary>
    <Fact>
    Public Sub OptionsButtonsIdentifyRecoverResetAndSequence()
        openCompetition()
        initialiseRecovery()
        Dim lost = cls("PDI", "Open").compEntries(0)
        lost(-1) = 19
        reopen()
        Dim opts As New frmUpdatePresentationOptions
        Dim blackForms As Integer
        Using showInProgram(opts)
            ' One numbered black form a screen, until Identify (now "Hide") is clicked again.
            Using d = New Driver().whenOpen(Of frmBlack)(
                    Sub(b)
                        blackForms = Application.OpenForms.OfType(Of frmBlack).Count(Function(x) x.Visible)
                        opts.cmdIdentify.PerformClick()
                    End Sub)
                opts.cmdIdentify.PerformClick()
                Assert.True(d.Done)
            End Using
            opts.TabControl2.SelectedTab = opts.tabGenAdvanced
            Using New DialogAnswers("OK", "OK")
                opts.cmdRecover.PerformClick()
            End Using
            Using d = New Driver().whenOpen(Of frmResetScores)(
                    Sub(f)
                        f.cboMedium.SelectedItem = "Prints"
                        f.cmdApply.PerformClick()
                    End Sub)
                opts.cmdReset.PerformClick()
                Assert.True(d.Done)
            End Using
            ' Cancel while the screens are identified ends the identifying too (else its wait is
            ' ended here, so that the test goes on).
            Dim identifyEnded As Boolean
            opts.TabControl2.SelectedTab = opts.tabGenGeneral
            Using d = New Driver().whenOpen(Of frmBlack)(
                    Sub(b)
                        opts.cmdCancel.PerformClick()
                        identifyEnded = identifyComplete
                        identifyComplete = True
                    End Sub)
                opts.cmdIdentify.PerformClick()
                Assert.True(d.Done)
            End Using
            Assert.True(identifyEnded)
        End Using
        Assert.Equal(Screen.AllScreens.Length, blackForms)
        Assert.Empty(Application.OpenForms.OfType(Of frmBlack).Where(Function(x) x.Visible))
        Dim show As New frmShowControl
        show.Show()
        ' Two drivers: the first one's timer waits in the sequence dialog that its step opens.
        Using d = New Driver().whenOpen(Of frmUpdatePresentationOptions)(
                Sub(f)
                    f.TabControl2.SelectedTab = f.tabGenAdvanced
                    f.cmdSetSequence.PerformClick()
                    Assert.True(cls("PDI", "Open").ExhibitionSeqRandom)
                End Sub), d2 = New Driver().whenOpen(Of frmSequence)(
                Sub(f)
                    f.dgvSeq.Rows(0).Cells("colEntry").Value = False
                    f.dgvSeq.Rows(0).Cells("colRandom").Value = True
                    f.cmdApply.PerformClick()
                End Sub).whenOpen(Of frmUpdatePresentationOptions)(
                Sub(f) f.cmdCancel.PerformClick(), 300)
            show.cmdOptions.PerformClick()
            Assert.True(d2.Done)
        End Using
        show.Dispose()
        reopen()
        Assert.Equal(19.0!, cls("PDI", "Open").compEntries.Single(Function(er) er.ID = lost.ID)(-1))
        Assert.True(cls("Prints", "Mono").compEntries.All(Function(er) er(-1) = 0))
        Assert.Equal(17.0!, cls("PDI", "Nature").compEntries.Max(Function(er) er(-1)))
        Assert.True(cls("PDI", "Open").ExhibitionSeqRandom AndAlso cls("PDI", "Open").DisplaySequenceSet)
    End Sub

    <Fact>
    Public Sub KeypadSetupTestsFindsNoPadsAndWritesTheAssignments()
        openCompetition()
        optKeyPadAnnounce = ""
        Dim opts As New frmUpdatePresentationOptions
        Dim answers As DialogAnswers = Nothing
        Using showInProgram(opts)
            opts.btnKeypadScoring.Checked = True
            ' The keypad test (Finish), then its count of the keypads found (Yes: go on).
            Using d = New Driver().whenOpen(Of frmKeypadSetup)(
                    Sub(f) f.BeginInvoke(Sub() f.cmdKPtest.PerformClick())).whenOpen(Of frmKeypadScore)(
                    Sub(f)
                        answers = New DialogAnswers("Yes")
                        f.cmdApply.PerformClick()
                    End Sub).whenOpen(Of frmKeypadSetup)(
                    Sub(f)
                        Assert.True(f.Enabled)
                        f.cmdKeytopsB.PerformClick()
                        f.cmd1To5.PerformClick()
                        f.cmdOutIn.PerformClick()
                        f.btnAnnounceM.Checked = True
                        f.cmdVoiceTest.PerformClick()
                        f.cmdApply.PerformClick()
                    End Sub, 300)
                opts.cmdKeypadSet.PerformClick()
                Assert.True(d.Done)
            End Using
            answers.Dispose()
            Assert.Single(answers.Seen)
        End Using
        modPresentation_Options.setDefaults()
        importPresentation_Options(appFamilyFolder("Presentation_options.xml"))
        Assert.Equal("17,13,14,16,7,8,9,12,4,5,6,11,1,2,3,10,0,15", String.Join(",", optKeypadKeyAssignments))
        Assert.Equal("-1,-1,5,-1,-1,-1,4,-1,-1,-1,3,-1,-1,-1,2,-1,-1,1", String.Join(",", optKeypadScoreAssignments))
        Assert.Equal("1,0", String.Join(",", optKeypadInOutAssignments.Where(Function(v) v <> "-1")))
        Assert.Equal("M", optKeyPadAnnounce)
    End Sub

    <Fact>
    Public Sub ResultsOnScreenViewAndPrint()
        Dim root = openCompetition()
        cls("PDI", "Open").compEntries.Single(Function(er) er.ID = 7).Text = "Dawn, Sea"
        Dim pick As New frmShowOnScreenResults
        ' The control panel leaves the projected results open to keys and clicks: it is not modal.
        Using program = showInProgram(pick), guard = New Driver().whenOpen(Of frmResultsControl)(Sub(c) If c.Modal Then c.cmdFinish.PerformClick())
            pick.cboMedium.SelectedItem = "PDI"
            pick.cmdAdd.PerformClick()
            pick.btnEntrants.Checked = True
            pick.cboMedium.SelectedItem = "All"
            pick.cmdAdd.PerformClick()
            pick.btnClubs.Checked = True
            pick.cmdAdd.PerformClick()
            pick.cmdShow.PerformClick()
            Application.DoEvents()
            Dim results = Application.OpenForms.OfType(Of frmResults).Single
            Dim control = Application.OpenForms.OfType(Of frmResultsControl).Single
            Dim lines = Function() results.lsvResults.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(1).Text & " " & i.SubItems(2).Text.Trim).ToList
            Assert.Equal({"1 Dawn, Sea by Cy Cole 16", "2 Picture 4 by Bob Baker 13", "3 Picture 1 by Ann Able 10"}, lines())
            ' Export writes the lines shown to a .csv file; a title with a comma stays one field.
            Dim csv = Path.Combine(root, "results.csv")
            Using New DialogAnswers(csv & "|Save")
                results.cmdExport.GetType.GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(results.cmdExport, {EventArgs.Empty})
            End Using
            Assert.StartsWith("1,""Dawn, Sea by Cy Cole"",16", File.ReadAllLines(csv)(2))
            control.cmdNext.PerformClick()
            Assert.Equal({"1 Bob Baker 42", "2 Cy Cole 33", "2 Ann Able 33"}, lines())
            ' A line shows the photographer's PDIs on the image screen.
            results.lsvResults.Items(0).Selected = True
            Application.DoEvents()
            Dim preview = Application.OpenForms.OfType(Of frmResultImage).Single(Function(f) f.Visible)
            Assert.Equal(2, preview.Controls.OfType(Of cmImage.CMimage).Count)
            Assert.Equal("First : Bob Baker scored 42", preview.Controls("lblTitle").Text.Trim)
            control.cmdNext.PerformClick()
            Assert.Equal({"1 Alpha CC 66", "2 Beta PS 42"}, lines())
            control.cmdFinish.PerformClick()
            Application.DoEvents()
            Assert.Empty(Application.OpenForms.OfType(Of frmResults))
            Assert.True(pick.IsDisposed)
        End Using
        ' In an interclub competition a club without a code shows its name's first letters, or
        ' all of a short name.
        currComp.IsInterclub = True
        currEntrantList.Single(Function(en) en.FirstName = "Ann").ClubName = "Ace"
        Dim view As New frmViewEntries
        Using showInProgram(view)
            view.cmdShowReturn.PerformClick()
            Assert.Equal({"16", "13", "10"}, view.dgvEntries.Rows.Cast(Of DataGridViewRow).OrderBy(Function(r) r.Cells("Rank").Value).Select(Function(r) CStr(r.Cells("Score").Value).Trim))
            Assert.Equal({"Alph", "Beta", "Ace"}, view.dgvEntries.Rows.Cast(Of DataGridViewRow).OrderBy(Function(r) r.Cells("Rank").Value).Select(Function(r) CStr(r.Cells("Club").Value)))
        End Using
        Dim print As New frmPrintEntries With {.resultsOnly = True}
        Using showInProgram(print)
            print.cboMedium.SelectedItem = "PDI"
            print.cboClass.SelectedItem = "Open"
            Dim open = print.classesToPrint.Single
            Assert.Equal({7, 4, 1}, print.entriesToPrint(open).Select(Function(er) er.ID))
            ' Rank and score columns of the first line
            Assert.Equal({"1", "16"}, {0, 6}.Select(Function(t) print.cellText(t, print.entriesToPrint(open)(0)).Trim))
        End Using
    End Sub

    ''' <summary>
    ''' A keypad's caption is In or Out under in/out scoring, else its score as shown.
    ''' </summary>
    <Fact>
    Public Sub AKeypadsCaptionIsInOrOutOrItsScore()
        openCompetition()
        currClass = cls("Prints", "Mono")
        currClass.UseHalfMarks = True
        optKeypadInOut = False
        Dim kp As New clsKeypad With {.Score = 7.5}
        Assert.Equal("7½", kp.keyCaption)
        optKeypadInOut = True
        Assert.Equal("Out", kp.keyCaption)
        kp.Score = 0
        Assert.Equal("In", kp.keyCaption)
    End Sub

    ''' <summary>
    ''' Two classes of a medium shown in two parts: each part can be picked from the list.
    ''' </summary>
    <Fact>
    Public Sub EachSplitPartOfTheMediumCanBePicked()
        openCompetition()
        cls("PDI", "Open").SplitShowAfter = 1
        cls("PDI", "Nature").SplitShowAfter = 1
        Dim show As New frmShowControl
        show.Show()
        show.cboClass.SelectedItem = "#2 of Open"
        Assert.Equal("#2 of Open", currClass.Name)
        Assert.Equal(2, currClass.compEntries.Count)
        show.Dispose()
    End Sub

    <Fact>
    Public Sub OptionsSaveAndFinishSavesEntrantsAndOptions()
        openCompetition()
        optOrgID = "TESTCLUB"
        Dim opts As New frmUpdateOptionsBase
        Using showInProgram(opts)
            opts.txtQueryEmail.Text = "club@example.org"
            opts.cmdApply.PerformClick()
        End Using
        Assert.Contains("<optClubQueryEmail>club@example.org<", File.ReadAllText(appFamilyFolder("Application-Specific_options.xml")))
        File.Delete(appFamilyFolder("Presentation_options.xml"))
        ' The menu opens the most recent competition, then asks for its display sequence (Apply).
        RecentCompList.Clear()
        RecentCompList.Add(New clsRecentComp(Nothing) With {.Path = compPath, .Name = currComp.Name, .CompDate = currComp.CompDate, .LastUsedDate = Now})
        Dim action As New frmAction
        Using answers As New DialogAnswers("Apply"), program = showInProgram(action)
            cls("PDI", "Open").compEntries(0)(-1) = 19
            action.cmdFinish.PerformClick()
        End Using
        forgetCompetitionReadListeners()
        Assert.True(File.Exists(appFamilyFolder("Presentation_options.xml")))
        reopen()
        Assert.Equal(19.0!, cls("PDI", "Open").compEntries.Max(Function(er) er(-1)))
    End Sub

    ''' <summary>
    ''' Apply's checks: 1 to 10 judges, a maximum of 1 to 100 per judge, and an unaccepted score
    ''' below the best total (3 judges × 5 allow up to 14). A refused value leaves the options open
    ''' and the stored values as they were.
    ''' </summary>
    <Theory>
    <InlineData("0", "5", "0", False)>
    <InlineData("3", "101", "0", False)>
    <InlineData("3", "5", "15", False)>
    <InlineData("3", "5", "14", True)>
    Public Sub ApplyChecksJudgesMaximumAndUnacceptedScore(judges As String, maxScore As String, unaccepted As String, valid As Boolean)
        openCompetition()
        optJudgeCount = 2 : optJudgeMaxScore = 20 : optUnselectedScore = 1
        Dim opts As New frmUpdatePresentationOptions
        Using program = showInProgram(opts), answers As New DialogAnswers("OK")
            opts.btnKeyboardScoring.Checked = True
            opts.txtJudgeCount.Text = judges
            opts.txtJudgeMaxScore.Text = maxScore
            opts.txtUnselectedScore.Text = unaccepted
            opts.cmdApply.PerformClick()
            If valid Then
                Assert.Empty(answers.Seen)
                Assert.Equal({3, 5, 14}, {optJudgeCount, optJudgeMaxScore, optUnselectedScore})
                Assert.False(opts.Visible)
            Else
                Assert.Single(answers.Seen)
                Assert.Equal({2, 20, 1}, {optJudgeCount, optJudgeMaxScore, optUnselectedScore})
                Assert.True(opts.Visible)
            End If
        End Using
    End Sub

End Class

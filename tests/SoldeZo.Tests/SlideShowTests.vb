Imports System.IO
Imports Xunit

''' <summary>
''' One test a job of the slide show, each run from the program's own menu screen (frmAction, in a
''' main window as frmSoldeZo shows it) on a judged competition made in a temporary folder. Modal
''' screens are answered by a timer on the test's thread.
''' </summary>
Public Class SlideShowTests

    ''' <summary>
    ''' Set by openShow or newSandbox in each test, and used afterwards to find the files the
    ''' program writes under the sandbox.
    ''' </summary>
    Private root As String

    ''' <summary>
    ''' "Test Salon" with a Gold, a Highly commended and a Commended entry in each PDI class, listed
    ''' as the most recent competition, with the named shows in its SlideShowSpecifications.xml, then
    ''' the menu screen opened on it.
    ''' </summary>
    Private Function openShow(ParamArray shows() As clsSlideShow) As frmAction
        root = newSandbox()
        Dim comp = makeCompetition(Path.Combine(root, "comp"))
        ' Set before save so that the saved competition carries a 640 by 480 projector size.
        comp.ProjectorResolutionX = 640 : comp.ProjectorResolutionY = 480
        Dim names = {"Gold", "Highly commended", "Commended"}
        ' MediumList(0) is the PDI medium, which makeCompetition creates first. Each of its
        ' classes holds exactly three entries, so names(i) never runs past "Commended". Scores go
        ' 12, 13, 14 and ReportSeq goes 1, 2, 3 in compEntries order.
        For Each cls In comp.MediumList(0).ClassList
            For i = 0 To cls.compEntries.Count - 1
                cls.compEntries(i).score = 12 + i
                Dim aw As New clsAward(cls.compEntries(i))
                aw.Name = names(i) : aw.ReportSeq = i + 1
                cls.compEntries(i).AwardList.Add(aw)
            Next
        Next
        ' The awards hang off entries, which are written with the entrants. Both files are
        ' therefore saved again after the changes.
        comp.save()
        exportProperties(currEntrantList, comp.entrantsFilePath, False, False, False)
        Dim specs As New clsSlideShows(Nothing)
        specs.SlideShowList.AddRange(shows)
        ' With no shows passed, an empty specification list is written. The menu screen reads this
        ' file when it opens the competition.
        specs.writeData(Path.Combine(root, "comp", "SlideShowSpecifications.xml"), False)
        RecentCompList.Clear()
        RecentCompList.Add(New clsRecentComp(Nothing) With {.Name = comp.Name, .Path = comp.CompFilePath})
        ' The recent list is filled only to be written to disk, then cleared, so the menu screen
        ' must read it back as a fresh start would.
        exportProperties(RecentCompList, recentCompsFile, False, False, False)
        RecentCompList.Clear()
        ' Puts the machine-specific options back to their defaults, so options that an earlier
        ' test in this process changed do not carry over.
        modMachineSpecific_Options.setDefaults()
        ' As in a new run of the program, no menu screen of an earlier test (closed by its Finish)
        ' still listens for the competition being read.
        forgetCompetitionReadListeners()
        ' An earlier test's main window can leave this flag set. It is cleared here, as
        ' showInProgram in TestData does.
        inProcess = False
        ' Started before any form shows, so a message box raised while the competition opens fails
        ' the test instead of blocking it.
        failOnMessageBox()
        Dim main As New Form
        main.Show()
        Dim frm As New frmAction
        ' A plain form stands in for the main window, with frmAction placed in it as the first
        ' form.
        showFirstForm(main, frm)
        Return frm
    End Function

    ''' <summary>Calls answer on the UI thread every 100 ms until it returns True.</summary>
    Private Sub whileModal(answer As Func(Of Boolean))
        ' A Windows Forms timer ticks on the UI thread. It keeps firing while a PerformClick call
        ' is blocked inside a modal screen's message loop, and only a True from answer stops it.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub() If answer() Then t.Stop()
        t.Start()
    End Sub

    ''' <summary>A message box would wait for ever: it fails the test instead.</summary>
    Private Sub failOnMessageBox()
        whileModal(Function()
                       ' The form is found by its type name because the class is not public.
                       Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "MessageBoxForm")
                       If box Is Nothing Then Return False
                       ' The box is closed first so the blocked call can return, and the thrown
                       ' exception then fails the test.
                       box.Close()
                       Throw New Xunit.Sdk.XunitException("message box shown")
                   End Function)
    End Sub

    ''' <summary>Answers the next file dialog with fPath.</summary>
    Private Sub saveAs(fPath As String)
        whileModal(Function()
                       Dim dlg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "DialogForm")
                       If dlg Is Nothing Then Return False
                       ' The file-name field is the DropDown-style combo box. Only the dialog's
                       ' top-level controls are searched.
                       dlg.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fPath
                       dlg.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                       Return True
                   End Function)
    End Sub

    ''' <summary>Answers the next input box with text.</summary>
    Private Sub answer(text As String)
        whileModal(Function()
                       ' The first open form with a top-level TextBox and an OK button is taken as
                       ' the input box.
                       Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Controls.OfType(Of TextBox).Any AndAlso f.Controls.OfType(Of Button).Any(Function(b) b.Text = "OK"))
                       If box Is Nothing Then Return False
                       box.Controls.OfType(Of TextBox).First.Text = text
                       box.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                       Return True
                   End Function)
    End Sub

    Private Function ticks(frm As frmAction, col As DataGridViewColumn) As Boolean()
        ' Reads one column's tick per row, in row order. CBool of an unset cell (Nothing) gives
        ' False.
        Return frm.dgvSlideShowClass.Rows.Cast(Of DataGridViewRow).Select(Function(r) CBool(r.Cells(col.Index).Value)).ToArray
    End Function

    <Fact>
    Public Sub StartOpensRecentCompetitionAndItsShowSpecifications()
        ' Pdi Night is left at the class defaults, and the check further on shows that PDI only
        ' comes through ticked for it.
        Dim frm = openShow(New clsSlideShow With {.Name = "Club Night", .Sequence = 1, .PDIonly = False},
                           New clsSlideShow With {.Name = "Pdi Night"})

        Assert.Equal("Test Salon", currComp.Name)
        Assert.Equal({"Club Night", "Pdi Night"}, frm.cboSlideShow.Items.Cast(Of String).ToArray)
        ' The first listed show is selected on open, so its Sequence of 1 shows as index 1.
        Assert.Equal(1, frm.cboSeq.SelectedIndex)
        frm.cboSlideShow.SelectedIndex = 1
        Assert.True(frm.chkPDIonly.Checked)
        ' Ticking PDI only rebuilds the classes with the print class left out
        frm.chkPDIonly.Checked = False
        frm.chkPDIonly.Checked = True
        Assert.Equal({True, True, False}, ticks(frm, frm.colShowOthers))
        ' Queued before the click, because the input box blocks PerformClick until it is answered.
        ' The typed "second show" is listed as "Second Show" at the top.
        answer("second show")
        frm.cmdNew.PerformClick()
        Assert.Equal({"Second Show", "Club Night", "Pdi Night"}, frm.cboSlideShow.Items.Cast(Of String).ToArray)
        ' The button alternates between states. The first click clears the award-winner ticks in
        ' every row, and the second click ticks every row's HC column.
        frm.cmdSetClear.PerformClick()
        Assert.Equal({False, False, False}, ticks(frm, frm.colShowAwardWinners))
        frm.cmdSetClear.PerformClick()
        Assert.Equal({True, True, True}, ticks(frm, frm.colShowHC))
    End Sub

    <Fact>
    Public Sub ShowMakesHeadersAndStepsHoldsLoopsAndEnds()
        Dim frm = openShow()
        ' Only the award winners of the Open class, looping every minute and stepped by hand
        frm.cmdSetClear.PerformClick()
        frm.dgvSlideShowClass.Rows(0).Cells(frm.colShowAwardWinners.Index).Value = True
        frm.chkShowContinuous.Checked = True
        ' A one-minute delay keeps the continuous show from moving on by itself while the test
        ' steps it.
        frm.txtDelay.Text = "60"
        frm.chkShowLoop.Checked = True
        frm.cboSeq.SelectedIndex = 1
        Dim seen As New List(Of String)
        Dim held As Boolean = False
        Dim img As frmImage = Nothing
        whileModal(Function()
                       Dim spec = Application.OpenForms.OfType(Of frmHeaderSpec).FirstOrDefault
                       If spec IsNot Nothing AndAlso spec.Visible Then spec.cmdApply.PerformClick() : Return False
                       If img Is Nothing Then
                           img = Application.OpenForms.OfType(Of frmImage).FirstOrDefault
                           ' Each slide records the header text, or the current entry's title when
                           ' an entry is showing.
                           If img IsNot Nothing Then AddHandler img.newSlide, Sub(h) seen.Add(If(currEntry Is Nothing, h, currEntry.Text))
                           Return False
                       End If
                       ' img.Tag holds the number of slides already handled, so each slide is
                       ' acted on once however many ticks pass.
                       If seen.Count = 0 OrElse img.Tag = seen.Count Then Return False
                       img.Tag = seen.Count
                       ' Trace of the cases. At 1 and 2 the show steps forward to the header and
                       ' then to Picture 1. At 3 the hold is toggled on and off, with the pause
                       ' marker read in between. At 4 (End of Show) a forward step loops back to
                       ' Start of Show. At 5 a backward step wraps to End of Show. At 6 the image
                       ' form is closed.
                       Select Case seen.Count
                           Case 1, 2, 4 : img.showNext(True)
                           Case 3
                               img.toggleHold()
                               held = img.picPause.Visible
                               img.toggleHold()
                           Case 5 : img.showNext(False)
                           Case Else
                               img.Close()
                               Return True
                       End Select
                       Return False
                   End Function)
        frm.cmdShow.PerformClick()

        Assert.Equal({"Start of Show", "PDI Open Awards", "Picture 1", "End of Show", "Start of Show", "End of Show"}, seen)
        Assert.True(held)
        For Each hdr In {"Start of Show", "PDI Open Awards", "End of Show"}
            ' Each header slide is also saved as a PNG named after its text.
            Assert.True(File.Exists(Path.Combine(root, "comp", "SlideShowHeaders", hdr & ".png")), hdr)
        Next
    End Sub

    <Fact>
    Public Sub ManualLoopingShowWaitsForTheUser()
        Dim frm = openShow()
        frm.chkShowContinuous.Checked = False
        frm.chkShowLoop.Checked = True
        Dim seen As New List(Of String)
        Dim waited As Integer = 0
        ' Without continuous play nothing advances by itself. After 20 ticks (about two seconds)
        ' only the first header has been shown.
        whileModal(Function()
                       Dim spec = Application.OpenForms.OfType(Of frmHeaderSpec).FirstOrDefault
                       If spec IsNot Nothing AndAlso spec.Visible Then spec.cmdApply.PerformClick() : Return False
                       Dim img = Application.OpenForms.OfType(Of frmImage).FirstOrDefault
                       If img Is Nothing Then Return False
                       ' Tag marks the form as already seen, so the handler is attached only once.
                       If img.Tag Is Nothing Then img.Tag = True : AddHandler img.newSlide, Sub(h) seen.Add(h)
                       waited += 1
                       If waited < 20 Then Return False
                       img.Close()
                       Return True
                   End Function)
        frm.cmdShow.PerformClick()

        Assert.Equal({"Start of Show"}, seen)
    End Sub

    <Fact>
    Public Sub HeadersUseACustomFillColour()
        Dim fill = Color.FromArgb(10, 120, 200)
        ' For a colour made with FromArgb, Name is its ARGB hex string, which is what the show
        ' specification stores.
        Dim frm = openShow(New clsSlideShow With {.Name = "Club Night", .FillColour = fill.Name})
        whileModal(Function()
                       Dim spec = Application.OpenForms.OfType(Of frmHeaderSpec).FirstOrDefault
                       If spec IsNot Nothing AndAlso spec.Visible Then spec.cmdApply.PerformClick() : Return False
                       Dim img = Application.OpenForms.OfType(Of frmImage).FirstOrDefault
                       If img Is Nothing Then Return False
                       img.Close()
                       Return True
                   End Function)
        frm.cmdShow.PerformClick()

        Using bmp As New Bitmap(Path.Combine(root, "comp", "SlideShowHeaders", "Start of Show.png"))
            ' A point near the corner of the header image is expected to be the plain fill.
            Assert.Equal(fill.ToArgb, bmp.GetPixel(25, 25).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub ListsSlidesAndMakesCombinedCompetition()
        Dim frm = openShow()
        frm.chkPDIonly.Checked = True
        Dim list = Path.Combine(root, "slides.txt")
        saveAs(list)
        frm.cmdList.PerformClick()
        ' Lines are tab-separated as class, award, entrant and title. Open's awards come in
        ' reverse order. Picture 7 is Cy's Open entry, because Ann holds IDs 1 to 3 and Bob holds
        ' 4 to 6.
        Assert.Equal({"Open" & vbTab & "Commended" & vbTab & "Cy Cole" & vbTab & "Picture 7",
                      "Open" & vbTab & "Highly commended" & vbTab & "Bob Baker" & vbTab & "Picture 4",
                      "Open" & vbTab & "Gold" & vbTab & "Ann Able" & vbTab & "Picture 1"}, File.ReadAllLines(list).Take(3))
        ' Three awards in each of the two PDI classes give six lines.
        Assert.Equal(6, File.ReadAllLines(list).Length)

        ' The combined competition's folder must exist before the Save box is answered.
        Directory.CreateDirectory(Path.Combine(root, "combined"))
        saveAs(Path.Combine(root, "combined", "All.pcss"))
        frm.cmdSelect.PerformClick()
        Assert.Equal("Combined PDI classes", currComp.Name)
        Assert.Equal(Path.Combine(root, "combined", "All.pcss"), currComp.CompFilePath)
        Dim all = currComp.MediumList(0).ClassList(0)
        Assert.Equal("All entries", all.Name)
        Assert.Equal(6, all.compEntries.Count)
        ' Each entrant's two PDI entries are placed in rounds 1 and 2 within the single combined
        ' class.
        Assert.Equal({1, 2, 1, 2, 1, 2}, currEntrantList.SelectMany(Function(en) en.MediumList(0).ClassList(0).EntryList).Select(Function(er) er.Round))
    End Sub

    <Fact>
    Public Sub OptionsAndFinishSaveShowAndSettings()
        Dim frm = openShow()
        frm.cmdOptions.PerformClick()
        ' The options screen is not modal, so it can be found as soon as the click returns.
        Dim opts = Application.OpenForms.OfType(Of frmUpdateOptions).Single
        ' The recent-competitions screen opened by Button1 is modal. The wait lasts until its list
        ' has been filled, and then the only entry is removed.
        whileModal(Function()
                       Dim mrc = Application.OpenForms.OfType(Of frmManageRecentComps).FirstOrDefault
                       If mrc Is Nothing OrElse mrc.lstRcomps.Items.Count = 0 Then Return False
                       mrc.lstRcomps.SelectedIndex = 0
                       mrc.cmdRemove.PerformClick()
                       mrc.cmdFinish.PerformClick()
                       Return True
                   End Function)
        opts.Button1.PerformClick()
        Assert.Empty(RecentCompList)
        opts.chkHidePasswords.Checked = True
        opts.cmdApply.PerformClick()
        Assert.Contains("<optHidePasswords>True</optHidePasswords>", File.ReadAllText(appFamilyFolder("Application-Specific_options.xml")))
        Assert.True(frm.Visible)

        ' Finish names the new show and keeps it with the music and auto-run settings
        answer("club night")
        ' Points the music at a file that exists in the sandbox.
        frm.txtMusic.Text = Path.Combine(root, "comp", "Test Salon.pcss")
        frm.chkMusicLoop.Checked = True
        frm.chkAutoRun.Checked = True
        frm.cmdFinish.PerformClick()

        Dim specs = File.ReadAllText(Path.Combine(root, "comp", "SlideShowSpecifications.xml"))
        Assert.Contains("<SlideShow Name=""Club Night"">", specs)
        Assert.Contains("<PDIonly>False</PDIonly>", specs)
        Dim machine = File.ReadAllText(appFamilyFolder("Machine-Specific_options.xml"))
        Assert.Contains("<optSlideShowAutoRun>Club Night</optSlideShowAutoRun>", machine)
        Assert.Contains("<optSlideShowLoopMusic>True</optSlideShowLoopMusic>", machine)
    End Sub

    <Fact>
    Public Sub ReaderKeepsReviewersPaymentsAndReviews()
        root = newSandbox()
        Dim comp = makeCompetition(Path.Combine(root, "comp"))
        comp.ReviewerList.Add(New clsReviewer(comp) With {.FirstName = "Rita", .LastName = "Reed", .Email = "rita@example.org"})
        comp.save()
        Dim ent = currEntrantList(0)
        ent.PayPalRequestList.Add(New clsPayPalRequest(ent) With {.TXID = "TX1", .Amount = 12})
        Dim er = ent.MediumList(0).ClassList(0).EntryList(0)
        er.ReviewList.Add(New clsReview(er) With {.Rating = 4})
        exportProperties(currEntrantList, comp.entrantsFilePath, False, False, False)

        ' Any message box the reader raises now fails the test.
        failOnMessageBox()
        ' Cleared so that only the imports can fill these lists. Reviewers come back from the
        ' competition file, while payments and reviews come back from the entrants file.
        CompetitionList.Clear() : EntrantList.Clear()
        Assert.True(importProperties(comp.CompFilePath))
        Assert.True(importProperties(comp.entrantsFilePath))
        Assert.Equal("Rita Reed", CompetitionList.Single.ReviewerList.Single.fullName)
        Assert.Equal("TX1", EntrantList(0).PayPalRequestList.Single.TXID)
        Assert.Equal(4, EntrantList(0).MediumList(0).ClassList(0).EntryList(0).ReviewList.Single.Rating)
    End Sub

End Class

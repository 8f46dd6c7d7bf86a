Imports System.IO
Imports Xunit
Imports PhotoCompEntries

''' <summary>
''' The jobs of PhotoCompEntries' judging screens and options (display sequence, combined classes,
''' class awards, web review, options), each run from the program's menu on a competition made in a
''' temporary folder, then the rules they rest on. They share the program's module state, so they
''' run one at a time with the other PhotoCompEntries tests.
''' </summary>
<Collection("PhotoCompEntries")>
Public Class JudgingScreensOptionsTests

    ''' <summary>The loopback address of this project's FTP server (the programs name no port).</summary>
    Private Const ftpHost As String = "127.0.0.26"

    ' ---------------- 1. display sequence ----------------

    <Fact>
    Public Sub DisplaySequenceIsSetInAListOfTitles()
        ' Each test starts from a new temporary folder and competition. This class's
        ' openCompetition, unlike the one in EntriesJobs, does not import past entrants.
        openCompetition(newSandbox())
        Dim open As clsClass = currComp.MediumList(0).ClassList(0)
        ' Sets the spec that the first class's sequencing starts from. The assertions below expect
        ' the list screen to show its entries in ID order.
        open.DefaultSequence = "000020"
        Dim menu As frmAction = startMenu(Of frmAction)()
        ' Index 0 of the class box is "All classes" (see the combine test's assertion), so index 1
        ' is the first class, PDI : Open.
        menu.cboClass.SelectedIndex = 1
        ' The handler is registered before the click because cmdSequence opens frmSeqMethod
        ' modally and PerformClick does not return until that screen closes. The handler picks the
        ' list method.
        whenShown(Of frmSeqMethod)(Sub(f) f.cmdList.PerformClick())
        ' The list screen takes these answers in order: move the selected first title down one
        ' place, then apply. They stay in force until the Using ends after the click.
        Using New DialogAnswers("Down", "Apply")
            menu.cmdSequence.PerformClick()
        End Using

        ' Entries 1, 4 and 7 are listed in ID order and the first is moved down one place.
        Assert.Equal({4, 1, 7}, open.compEntries.OrderBy(Function(e) e.SeqNo).Select(Function(e) e.ID))
        ' Empties the in-memory entrants and reads them back from the entrants file, so the check
        ' below proves the new order was saved and not only held in memory.
        EntrantList.Clear()
        importProperties(currComp.entrantsFilePath)
        ' Bob's entry, ID 4, was second in ID order and becomes first once entry 1 is moved below
        ' it.
        Assert.Equal(1, EntrantList.Find(Function(e) e.FirstName = "Bob").findMedium("PDI").findClass("Open").EntryList(0).SeqNo)
    End Sub

    ''' <summary>
    ''' The six-digit spec: club order (by name or the user's) and pattern (interleaved or grouped),
    ''' entrant order and pattern, entry order, and the break after half the entries.
    ''' </summary>
    <Fact>
    Public Sub SequenceSpecOrdersClubsEntrantsAndEntries()
        ' Every spec below runs through sequenceOf, which resets the club order and sequences PDI
        ' Open in place. The cases therefore build on one another only through the entries added
        ' further down.
        openCompetition(newSandbox())
        ' Clubs by name, taking one entry from each club in turn, or all of a club's together.
        Assert.Equal("Ann Bob Cy", sequenceOf("202110"))
        ' Only the second digit differs from the spec above, and the expected order changes from
        ' Ann Bob Cy to Ann Cy Bob.
        Assert.Equal("Ann Cy Bob", sequenceOf("212110"))
        ' Clubs in the user's order: the first club moved down one place in the list.
        Using New DialogAnswers("Down", "Apply")
            ' sequenceOf runs inside the Using so that the club-order screen opened by a first
            ' digit of 3 receives Down and Apply.
            Assert.Equal("Bob Ann Cy", sequenceOf("312110"))
        End Using
        ' Entrants by ID with a second entry each for Ann and Bob: round by round, or grouped.
        Dim open As clsClass = currComp.MediumList(0).ClassList(0)
        ' Adds a second Open entry to each of the first two entrants, with ID 20 plus the
        ' entrant's ID (for example 21 for entrant 1), so that round-by-round and grouped orders
        ' differ.
        For Each ent In currEntrantList.Take(2)
            addEntryToEntrant(ent, open, New clsEntry(Nothing) With {.ID = 20 + ent.ID, .Text = ent.FirstName & " 2"})
        Next
        ' compEntries is cached on the class, and entries added straight to entrants are not in it
        ' until the cache is dropped. Without this step the next specs would still see three
        ' entries.
        open.invalidateCompEntriesCache()
        ' With five entries, the fourth digit chooses between two rounds (Ann Bob Cy, then Ann
        ' Bob) and each entrant's entries kept together.
        Assert.Equal("Ann Bob Cy Ann Bob", sequenceOf("002010"))
        Assert.Equal("Ann Ann Bob Bob Cy", sequenceOf("002110"))
        ' Random entries are numbered 1 to n; the break comes after half of them (CInt of 2.5).
        sequenceOf("000001")
        ' The order is random, so the numbers are sorted before comparing. Only the set 1 to 5,
        ' with no gaps or repeats, is checked.
        Assert.Equal({1, 2, 3, 4, 5}, open.compEntries.Select(Function(e) e.SeqNo).OrderBy(Function(n) n))
        ' Visual Basic's CInt rounds a half to the even integer, so half of 5 entries, 2.5, gives
        ' 2 rather than 3.
        Assert.Equal(2, open.SplitShowAfter)
        ' An interclub's break comes after the first half of each club's entries in the class (two
        ' of Alpha's three), and each half is ordered on its own: Ann's second entry alone follows.
        currComp.IsInterclub = True
        ' Only the in-memory flag is changed, and sequenceOf reads it directly. The expected order
        ' has Ann Bob Cy Bob in the first half and Ann's remaining entry alone in the second.
        Assert.Equal("Ann Bob Cy Bob Ann", sequenceOf("102011"))
        ' The break falls after the fourth position, the end of the first half (Ann Bob Cy Bob).
        Assert.Equal(4, open.SplitShowAfter)
    End Sub

    <Fact>
    Public Sub KeyboardSequenceKeepsTypedNumbersAndFillsTheGaps()
        ' The keyboard screen is opened directly, with the class made the program's current class
        ' and a list of its entries to number.
        openCompetition(newSandbox())
        Dim open As clsClass = currComp.MediumList(0).ClassList(0)
        currClass = open
        ' A separate list is passed in, because the screen reorders this list in place and the
        ' assertions read it back.
        Dim entries As New List(Of clsEntry)(open.compEntries)
        Dim frm As New frmSetEntrySequence With {.entries = entries}
        Using showInProgram(frm)
            ' Row 0 is entry 1 and is typed as 3. Row 2, entry 7, is typed as 1. Row 1, entry 4,
            ' is left blank and takes the free number 2, which gives the order 7, 4, 1.
            frm.dgvEntries.Rows(0).Cells("colSeq").Value = "3"
            frm.dgvEntries.Rows(2).Cells("colSeq").Value = "1"
            frm.cmdApply.PerformClick()
        End Using
        Assert.Equal({7, 4, 1}, entries.Select(Function(e) e.ID))
        Assert.Equal({1, 2, 3}, entries.Select(Function(e) e.SeqNo))
    End Sub

    ''' <summary>
    ''' Lightbox: a deleted image leaves the panel at once; Apply numbers the images left and deletes
    ''' the removed entries, while a cancelled lightbox deletes nothing, then or later.
    ''' </summary>
    <Fact>
    Public Sub LightboxDeletesOnlyOnApply()
        openCompetition(newSandbox())
        Dim open As clsClass = currComp.MediumList(0).ClassList(0)
        ' The lightbox is run with this class and its medium as the program's current ones, the
        ' values the menu would leave set.
        currClass = open
        currMedium = open.medium
        Dim bob As clsEntry = open.compEntries.Find(Function(e) e.ID = 4)
        ' In the first run, Bob's image is deleted and then the lightbox is cancelled. The last
        ' assertion checks that this cancelled deletion never takes effect.
        lightbox(open.compEntries, Sub(f)
                                       ' A plain click selects only this element. The ctrl-click
                                       ' test passes True as the third argument instead.
                                       lbElementMouseDown(lbElements.Find(Function(l) l.entry Is bob), False, False)
                                       f.cmdDelete.PerformClick()
                                       f.cmdCancel.PerformClick()
                                   End Sub)
        ' After the cancelled run, compEntries still starts with Ann's entry, ID 1.
        Dim ann As clsEntry = open.compEntries(0)
        Dim onPanel As Integer = 0
        lightbox(open.compEntries, Sub(f)
                              lbElementMouseDown(lbElements.Find(Function(l) l.entry Is ann), False, False)
                              f.cmdDelete.PerformClick()
                              ' The panel is counted after Delete but before Apply, so 2 of the 3
                              ' images shows that removal from the panel happens at once.
                              onPanel = f.pnlBase.Controls.Count
                              f.cmdApply.PerformClick()
                          End Sub)

        Assert.Equal(2, onPanel)
        Assert.Equal({4, 7}, open.compEntries.Select(Function(e) e.ID))
        ' Apply renumbers the two images left from 1, with no gap where the deleted entry was.
        Assert.Equal({1, 2}, open.compEntries.Select(Function(e) e.SeqNo))
        Assert.DoesNotContain(ann, currEntrantList(0).findMedium("PDI").findClass("Open").EntryList)
        ' Apply deletes the removed entry's image file as well as removing the entry from its
        ' entrant.
        Assert.False(File.Exists(ann.imageFilePath))
        Assert.Contains(bob, currEntrantList(1).findMedium("PDI").findClass("Open").EntryList)
    End Sub

    ''' <summary>
    ''' Lightbox: ctrl-clicking an image twice deselects it, so dragging another image past the end
    ''' moves only that one.
    ''' </summary>
    <Fact>
    Public Sub LightboxCtrlClickTwiceDeselects()
        openCompetition(newSandbox())
        Dim open As clsClass = currComp.MediumList(0).ClassList(0)
        currClass = open
        currMedium = open.medium
        Dim ann As clsEntry = open.compEntries(0)
        Dim bob As clsEntry = open.compEntries(1)
        lightbox(open.compEntries, Sub(f)
                                       Dim annElem = lbElements.Find(Function(l) l.entry Is ann)
                                       ' The same element is ctrl-clicked twice, which selects it
                                       ' and then deselects it.
                                       lbElementMouseDown(annElem, False, True)
                                       lbElementMouseDown(annElem, False, True)
                                       ' Bob's element is ctrl-clicked, making it the only
                                       ' selected element.
                                       lbElementMouseDown(lbElements.Find(Function(l) l.entry Is bob), False, True)
                                       ' The mouse is released far below the panel, at y = 10000,
                                       ' which drops the selection after the last image.
                                       lbElementMouseUp(New Point(0, 10000))
                                       f.cmdApply.PerformClick()
                                   End Sub)

        ' Only entry 4 moved to the end. Had Ann's entry stayed selected, both would have moved.
        Assert.Equal({1, 7, 4}, open.compEntries.Select(Function(e) e.ID))
    End Sub

    ''' <summary>
    ''' A new thumbnail size redraws the images left in the lightbox at that size, without the deleted one.
    ''' </summary>
    <Fact>
    Public Sub LightboxThumbnailSizeKeepsTheDeletion()
        openCompetition(newSandbox())
        Dim open As clsClass = currComp.MediumList(0).ClassList(0)
        currClass = open
        currMedium = open.medium
        Dim ann As clsEntry = open.compEntries(0)
        Dim onPanel As Integer = 0
        Dim widths As Integer() = Nothing
        lightbox(open.compEntries, Sub(f)
                                       lbElementMouseDown(lbElements.Find(Function(l) l.entry Is ann), False, False)
                                       f.cmdDelete.PerformClick()
                                       ' Checking the large-size button redraws the lightbox. The
                                       ' redraw must rebuild only from the images left, not from
                                       ' the original set.
                                       f.btnThumbLarge.Checked = True
                                       onPanel = f.pnlBase.Controls.Count
                                       ' Collects the distinct frame widths, so every element
                                       ' drawn at one size gives a single value.
                                       widths = lbElements.Select(Function(l) l.frame.Width).Distinct().ToArray()
                                       ' Cancel leaves the class unchanged, so this test checks
                                       ' only what was drawn.
                                       f.cmdCancel.PerformClick()
                                   End Sub)

        Assert.Equal(2, onPanel)
        Assert.Equal({180}, widths)
    End Sub

    ' ---------------- 2. combined classes ----------------

    <Fact>
    Public Sub CombiningClassesMovesEntriesAndAwardsAndRemovesTheOldClasses()
        openCompetition(newSandbox())
        Dim pdi As clsMedium = currComp.MediumList(0)
        ' Both classes get an award named Gold, with limits 1 and 2. The combined class is
        ' expected to hold one Gold with a limit of 3.
        pdi.ClassList(0).AwardList.Add(New clsAward(pdi.ClassList(0)) With {.Name = "Gold", .MaxAwards = 1, .Available = 1})
        pdi.ClassList(1).AwardList.Add(New clsAward(pdi.ClassList(1)) With {.Name = "Gold", .MaxAwards = 2, .Available = 2})
        Dim menu As frmAction = startMenu(Of frmAction)()
        Dim selectWidth As Integer = 0
        ' The screens open one inside another, each modally, so each handler registers the next
        ' screen's handler before pressing the button that opens it.
        whenShown(Of frmSelectCombinedClasses)(
            Sub(f)
                selectWidth = f.Width
                ' The first tab page holds a CheckedListBox of the first medium's classes. Both
                ' PDI classes are ticked.
                Dim clb As CheckedListBox = f.tbcMedia.TabPages(0).Controls(0)
                clb.SetItemChecked(0, True)
                clb.SetItemChecked(1, True)
                whenShown(Of frmCombineClasses)(
                    Sub(c)
                        c.cboMedTo.SelectedIndex = 0
                        ' The last item of the target list is the new-class placeholder, named
                        ' "[New]" (see the placeholder test), which leads to the new-class screen.
                        c.cboClsTo.SelectedIndex = c.cboClsTo.Items.Count - 1
                        c.btnRemoveYes.Checked = True
                        ' Registered before Combine is clicked, because Combine opens
                        ' frmNewCombinedClass.
                        whenShown(Of frmNewCombinedClass)(Sub(n) n.cmdApply.PerformClick())
                        c.cmdCombine.PerformClick()
                    End Sub)
                f.cmdApply.PerformClick()
            End Sub)
        ' The answer "Combined|OK" types Combined into the name prompt, then presses OK.
        Using New DialogAnswers("Combined|OK")
            menu.cmdCombine.PerformClick()
        End Using

        ' A minimum width is asserted instead of an exact one, so the check does not depend on how
        ' the screen scales.
        Assert.True(selectWidth >= 365, "the class selection shows at its designed width")
        Assert.Equal({"All classes", "PDI : Combined", "Prints : Mono"}, menu.cboClass.Items.Cast(Of String))
        ' The competition is reloaded from its file, so the assertions check what was saved.
        Dim saved As clsCompetition = currComp
        currComp = Nothing
        Assert.True(importCompetition(saved.CompFilePath))
        Dim combined As clsClass = currComp.findMedium("PDI").ClassList.Single()
        Assert.Equal("Combined", combined.Name)
        Assert.Equal(3, combined.AwardList.Single(Function(a) a.Name = "Gold").MaxAwards)
        ' The 3 Open entries and the 3 entries of the other PDI class, about 6 in all, are now in
        ' one class.
        Assert.Equal(6, combined.compEntries.Count)
        ' Ann's entries from both old classes end up in the one Combined class.
        Assert.Equal(2, currEntrantList.Find(Function(e) e.FirstName = "Ann").findMedium("PDI").findClass("Combined").EntryList.Count)
    End Sub

    <Fact>
    Public Sub CancellingTheCombinedClassLeavesTheCombineScreenUsable()
        openCompetition(newSandbox())
        Dim frm As New frmCombineClasses With {.selectedItems = New List(Of clsClass)(currComp.MediumList(0).ClassList)}
        Using showInProgram(frm)
            frm.cboMedTo.SelectedIndex = 0
            frm.cboClsTo.SelectedIndex = 0
            ' The new-class screen is cancelled. Combine must leave its own screen enabled and the
            ' two classes in place.
            whenShown(Of frmNewCombinedClass)(Sub(n) n.cmdCancel.PerformClick())
            frm.cmdCombine.PerformClick()
            Assert.True(frm.Enabled)
            Assert.Equal(2, currComp.MediumList(0).ClassList.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CancellingTheNewClassNameKeepsThePlaceholder()
        openCompetition(newSandbox())
        Dim frm As New frmCombineClasses With {.selectedItems = New List(Of clsClass)(currComp.MediumList(0).ClassList)}
        Using showInProgram(frm)
            frm.cboMedTo.SelectedIndex = 0
            Using New DialogAnswers("Cancel")
                ' Selecting the placeholder raises a name prompt, which is answered Cancel here.
                frm.cboClsTo.SelectedIndex = frm.cboClsTo.Items.Count - 1
            End Using
            ' After the cancel the placeholder keeps its "[New]" name instead of taking an empty
            ' or partial one.
            Assert.Equal("[New]", CType(frm.cboClsTo.SelectedItem, clsClass).Name)
        End Using
    End Sub

    ' ---------------- 3. class awards ----------------

    <Fact>
    Public Sub ClassAwardsAreDefinedAddedToTheLibraryAndTakenFromIt()
        openCompetition(newSandbox())
        Dim menu As frmAction = startMenu(Of frmAction)()
        ' Index 1 is PDI : Open, and the awards screen opens for that class.
        menu.cboClass.SelectedIndex = 1
        whenShown(Of frmUpdateAwards)(
            Sub(f)
                ' Ticked before New, so the award defined next is also written to the awards
                ' library.
                f.chkAddToMaster.Checked = True
                whenShown(Of frmDefineAward)(Sub(d)
                                                 d.txtName.Text = "Gold"
                                                 d.txtReportSequence.Text = "1"
                                                 d.txtScoreValue.Text = "5"
                                                 d.cmdApply.PerformClick()
                                             End Sub)
                ' New opens frmDefineAward, and its handler is already registered.
                f.cmdNew.PerformClick()
                f.txtAcceptancePoints.Text = "2"
                f.cmdApply.PerformClick()
            End Sub)
        menu.cmdAwards.PerformClick()
        ' Index 2 is the second PDI class. Its awards are taken from the library instead of being
        ' defined.
        menu.cboClass.SelectedIndex = 2
        whenShown(Of frmUpdateAwards)(Sub(f)
                                          ' Takes the first award of the library, which the
                                          ' assertions expect to be the Gold just added.
                                          f.lstAllAwards.SelectedIndex = 0
                                          f.cmdAdd.PerformClick()
                                          f.cmdApply.PerformClick()
                                      End Sub)
        menu.cmdAwards.PerformClick()

        Dim open As clsClass = currComp.MediumList(0).ClassList(0)
        Assert.Equal(5, open.AwardList.Single(Function(a) a.Name = "Gold").scoreValue)
        Assert.Equal(2, open.acceptancePoints)
        Assert.Equal("Gold", currComp.MediumList(0).ClassList(1).AwardList.Single().Name)
        ' The library is kept in a file under the program-family folder, separate from the
        ' competition.
        Assert.Contains("Gold", File.ReadAllText(appFamilyFolder("Awards_Library.xml")))
        ' Acceptance points are saved with the class in the competition file.
        Assert.Contains("<AcceptancePoints>2</AcceptancePoints>", File.ReadAllText(currComp.CompFilePath))
    End Sub

    ' ---------------- 4. web review ----------------

    ''' <summary>
    ''' Create review uploads the competition, entrants and images to the web-entry stand-in; the
    ''' reviewers' ratings come back through getEntrants and become the entries' scores.
    ''' </summary>
    <Fact>
    Public Sub WebReviewIsCreatedUploadedAndApplied()
        Dim root As String = newSandbox()
        openCompetition(root)
        ' WebSite starts the web-entry server and the FTP server and points the program at them.
        ' The Using stops both at the end.
        Using site As New WebSite(root)
            Dim menu As frmAction = startMenu(Of frmAction)()
            createReview(menu)
            ' All 8 PDI images were uploaded, across both PDI classes.
            Assert.Equal(8, Directory.GetFiles(Path.Combine(site.Comp, "Images")).Length)
            ' The maximum is 10 because two reviewers each score out of 5.
            Assert.Equal(10, currComp.MediumList(0).ClassList(0).MaxScore)
            ' Each call gives the reviews of one entry, one string per reviewer in the order they
            ' were added. Entry 1 gets 4 and 5, entry 4 gets 3 from the first reviewer only, and
            ' entry 7 gets none.
            site.review(1, "<Rating>4</Rating>", "<Rating>5</Rating>")
            site.review(4, "<Rating>3</Rating>", "")
            site.review(7, "", "")
            Dim stats As String = ""
            whenShown(Of frmApplyReview)(Sub(f)
                                             ' Index 1 in both boxes is taken here to be PDI and
                                             ' Open. The score assertions read the Open class.
                                             f.cboMedium.SelectedIndex = 1
                                             f.cboClass.SelectedIndex = 1
                                             stats = f.lblJudgeStatus.Text
                                             ' Ticking the total option sums the ratings instead
                                             ' of averaging them.
                                             f.chkTotScore.Checked = True
                                             f.cmdApply.PerformClick()
                                             f.cmdFinish.PerformClick()
                                         End Sub)
            menu.cmdApplyReview.PerformClick()

            Assert.Contains("Rita Reviewer has scored 2 entries", stats)
            Assert.Contains("Sam Second has scored 1 entry", stats)
            Dim open As clsClass = currComp.MediumList(0).ClassList(0)
            ' Reading an entry at index -1 gives the applied score, as these assertions read it.
            ' Summing gives 4 + 5 = 9 for entry 1, 3 for entry 4 and 0 for entry 7.
            Assert.Equal({9.0!, 3.0!, 0.0!}, {1, 4, 7}.Select(Function(id) open.compEntries.Find(Function(e) e.ID = id)(-1)))
            End Using
    End Sub

    <Fact>
    Public Sub ReviewCommentsAreExportedAndTheReviewIsResetAndReloaded()
        Dim root As String = newSandbox()
        openCompetition(root)
        Dim open As clsClass = currComp.MediumList(0).ClassList(0)
        Using site As New WebSite(root)
            Dim menu As frmAction = startMenu(Of frmAction)()
            createReview(menu)
            ' Only entry 1 gets a written comment, from the first reviewer. It is what the
            ' comments export must show.
            site.review(1, "<Rating>4</Rating><Comment>Strong colour</Comment>", "<Rating>5</Rating>")
            site.review(4, "", "")
            site.review(7, "", "")
            Dim comments As String = Path.Combine(root, "comments.txt")
            Dim scores As String = Path.Combine(root, "scores.csv")
            ' The score sheet's file box opens from the sheet's own progress box, once that shows.
            whenShown(Of frmJudgeScores)(Sub(j) saveAs(scores))
            ' These answers are taken in the order the export's prompts arrive. The second types
            ' the comments path into the file box and presses Save.
            Using New DialogAnswers("No", comments & "|Save", "Yes")
                menu.cmdExportComments.PerformClick()
            End Using
            Assert.Matches("1: Picture 1\s+Rita Reviewer : Strong colour", File.ReadAllText(comments))
            Dim sheet As String = File.ReadAllText(scores)
            Assert.Contains("Rita Reviewer", sheet)
            ' In multiline mode, this matches the row for entry 1: some rating cells (commas or a
            ' 4), then 5, an empty cell, and the total 9.
            Assert.Matches("(?m)^1,[,4]*5,,9", sheet)

            ' The score is set by hand so that the reset below can be seen to clear it.
            open.compEntries(0)(-1) = 9
            whenShown(Of frmResetReload)(Sub(f)
                                             ' With images ticked, the reset removes the uploaded
                                             ' images as well as the reviews.
                                             f.chkImages.Checked = True
                                             f.cmdReset.PerformClick()
                                         End Sub)
            Using New DialogAnswers("Yes", "OK")
                menu.cmdResetReview.PerformClick()
            End Using
            ' The site's entrants file no longer holds any review element after the reset.
            Assert.DoesNotContain("<Review", File.ReadAllText(Path.Combine(site.Comp, "Site", "Entrants.xml")))
            Assert.Empty(Directory.GetFiles(Path.Combine(site.Comp, "Images")))
            Assert.Equal(0.0!, open.compEntries(0)(-1))

            whenShown(Of frmResetReload)(Sub(f)
                                             ' This time only Upload is ticked, so the review is
                                             ' sent again and the images come back.
                                             f.chkUpload.Checked = True
                                             f.cmdReset.PerformClick()
                                         End Sub)
            Using New DialogAnswers("OK")
                menu.cmdResetReview.PerformClick()
            End Using
            ' The re-upload restores all 8 PDI images on the site.
            Assert.Equal(8, Directory.GetFiles(Path.Combine(site.Comp, "Images")).Length)
            End Using
    End Sub

    ''' <summary>
    ''' Applying scores: the average of the ratings given (rounded), or their sum, optionally with
    ''' the average standing in for a reviewer who gave none.
    ''' </summary>
    <Fact>
    Public Sub ReviewRatingsAreAveragedOrSummed()
        openCompetition(newSandbox())
        ' Entry 1 is rated 4 and 6, entry 4 is rated 3 by the first reviewer only, and entry 7 is
        ' not rated.
        Dim open As clsClass = reviewedOpenClass("S", {"<Rating>4</Rating>", "<Rating>6</Rating>"}, {"<Rating>3</Rating>"}, {})
        Dim frm As New frmApplyReview
        Using showInProgram(frm)
            frm.cboMedium.SelectedIndex = 1
            frm.cboClass.SelectedIndex = 1
            ' Rebuilt on each call, so each Apply is checked against freshly read scores.
            Dim scores = Function() {1, 4, 7}.Select(Function(id) open.compEntries.Find(Function(e) e.ID = id)(-1)).ToArray()
            frm.cmdApply.PerformClick()
            ' The average of the ratings given: (4 + 6) / 2 = 5, entry 4 keeps its lone 3, and the
            ' unrated entry gets 0.
            Assert.Equal({5.0!, 3.0!, 0.0!}, scores())
            frm.chkTotScore.Checked = True
            frm.cmdApply.PerformClick()
            ' Summed, entry 1 gets 10, while entry 4 still has a single rating of 3.
            Assert.Equal({10.0!, 3.0!, 0.0!}, scores())
            frm.chkNoScoreAverage.Checked = True
            frm.cmdApply.PerformClick()
            ' With the missing rating filled by the entry's own average, entry 4 gets 3 + 3 = 6.
            ' Entry 1 is unchanged because both reviewers rated it.
            Assert.Equal({10.0!, 6.0!, 0.0!}, scores())
        End Using
    End Sub

    ''' <summary>
    ''' Gaps filled by the competition's setting count in the average: a lone rating of 3 averages 3.
    ''' </summary>
    <Fact>
    Public Sub GapFilledRatingsAreAveragedOverEveryReviewer()
        openCompetition(newSandbox())
        Dim open As clsClass = reviewedOpenClass("S", {"<Rating>4</Rating>", "<Rating>6</Rating>"}, {"<Rating>3</Rating>"}, {})
        ' The competition setting that fills missing ratings is switched on, and the apply
        ' screen's options stay at their defaults.
        currComp.ReviewOwnImage = True
        Dim frm As New frmApplyReview
        Using showInProgram(frm)
            frm.cboMedium.SelectedIndex = 1
            frm.cboClass.SelectedIndex = 1
            frm.cmdApply.PerformClick()
        End Using
        ' The expected score for entry 4 equals its lone rating, 3.
        Assert.Equal(3.0!, open.compEntries.Find(Function(e) e.ID = 4)(-1))
    End Sub

    <Fact>
    Public Sub AnEntryHeldBackByAnyReviewerIsHeld()
        openCompetition(newSandbox())
        ' Entry 1 is held by one of two reviewers, entry 4 by neither, and entry 7 by both.
        Dim open As clsClass = reviewedOpenClass("H", {"", "<isHeld>True</isHeld>"}, {"", ""}, {"<isHeld>True</isHeld>", "<isHeld>True</isHeld>"})
        Dim frm As New frmApplyReview
        Using showInProgram(frm)
            frm.cboMedium.SelectedIndex = 1
            frm.cboClass.SelectedIndex = 1
            frm.cmdApply.PerformClick()
        End Using
        ' One reviewer's hold is enough, so entries 1 and 7 are held and entry 4 is not.
        Assert.Equal({True, False, True}, {1, 4, 7}.Select(Function(id) open.compEntries.Find(Function(e) e.ID = id).held))
    End Sub

    ' ---------------- 5. options ----------------

    ''' <summary>
    ''' Options: the test mail reaches the mail sink, the club FTP test logs in, Open shows the
    ''' competition folder, the backup folder can be changed and Apply keeps the general settings.
    ''' </summary>
    <Fact>
    Public Sub OptionsMailTheTestFtpTheClubOpenFoldersAndKeepTheSettings()
        ' The mail sink stores received mail in its own temporary folder. The Using stops it at
        ' the end.
        Using sink As TestServer = TestServer.smtpSink(Path.Combine(Path.GetTempPath(), "pcs-mail-" & Guid.NewGuid.ToString("N")))
            ' The sandbox is given the sink's port as its mail port, so the test mail goes to the
            ' sink.
            Dim root As String = newSandbox(sink.Port)
            openCompetition(root)
            ' The mail log is emptied before the test mail is sent.
            File.WriteAllText(EmailLogFile, "")
            optOrgID = "club"
            ' The test mail is addressed to this club query address, as the To: assertion expects.
            optClubQueryEmail = "secretary@club.example"
            Directory.CreateDirectory(Path.Combine(root, "web", "club", "Results"))
            optFTPServer = ftpHost
            ' Puts a logging explorer first on PATH, so the assertions can check which folder Open
            ' showed.
            Dim explorerLog As String = fakeExplorer(root)
            Dim newBackup As String = Directory.CreateDirectory(Path.Combine(root, "backup2")).FullName
            ' The FTP server serves web/club as user club with password secret, and the club FTP
            ' test logs in there.
            Using ftp As TestServer = TestServer.ftp(Path.Combine(root, "web", "club"), "club", "secret", ftpHost)
                Dim menu As frmAction = startMenu(Of frmAction)()
                Dim ftpStatus As String = ""
                whenShown(Of frmUpdateOptionsBase)(
                    Sub(f)
                        f.tabOptions.SelectedTab = f.tpEmail
                        f.cmdTestEmail.PerformClick()
                        f.tabOptions.SelectedTab = f.tpClubFTP
                        f.txtClubFTPaddress.Text = "ftp://Results"
                        f.txtClubFTPuser.Text = "club"
                        f.txtClubFTPpassword.Text = "secret"
                        f.cmdClubFTPTest.PerformClick()
                        ftpStatus = f.lblStatus.Text
                        f.tabOptions.SelectedTab = f.tpAdvanced
                        f.cmdOpenComp.PerformClick()
                        ' Change opens a folder prompt, which the answer newBackup & "|OK" fills
                        ' in.
                        f.cmdChangeDB.PerformClick()
                        f.txtTimeout.Text = "120"
                        f.cmdApply.PerformClick()
                    End Sub)
                ' Answers are taken in order: OK for the first message, then the new backup folder
                ' with OK.
                Using New DialogAnswers("OK", newBackup & "|OK")
                    menu.cmdOptions.PerformClick()
                End Using

                Assert.Contains("Subject: Test message from PhotoCompEntries.net", sink.mails().Single())
                Assert.Contains("To: secretary@club.example", sink.mails().Single())
                Assert.Equal("Club FTP OK", ftpStatus)
                Assert.Contains(currComp.directory, File.ReadAllText(explorerLog))
                Assert.Equal(newBackup, optDownloadBackupFolder)
                ' Changing the backup folder also makes a subfolder named from the competition's
                ' backup name, made legal as a file name.
                Assert.True(Directory.Exists(Path.Combine(newBackup, getLegalFileName(currComp.BUname))))
                ' The timeout is a machine-specific option, saved in that file and not in the
                ' competition file.
                Assert.Contains("<optWebTimeout>120</optWebTimeout>", File.ReadAllText(appFamilyFolder("Machine-Specific_options.xml")))
                Assert.Contains("<ClubFTPAddress>Results</ClubFTPAddress>", File.ReadAllText(currComp.CompFilePath))
                    End Using
        End Using
    End Sub

    <Fact>
    Public Sub ClubFtpTestReportsAWrongPassword()
        Dim root As String = newSandbox()
        openCompetition(root)
        optFTPServer = ftpHost
        ' The server accepts only the password secret, so the test below fails its login.
        Using ftp As TestServer = TestServer.ftp(Directory.CreateDirectory(Path.Combine(root, "web", "club")).FullName, "club", "secret", ftpHost)
            Dim frm As New frmUpdateOptionsBase
            Using program = showInProgram(frm), answers As New DialogAnswers("OK")
                frm.tabOptions.SelectedTab = frm.tpClubFTP
                frm.txtClubFTPaddress.Text = "ftp://Results"
                frm.txtClubFTPuser.Text = "club"
                frm.txtClubFTPpassword.Text = "wrong"
                frm.cmdClubFTPTest.PerformClick()
                ' The failed login shows exactly one message, and the status line stays empty.
                Assert.Single(answers.Seen)
                Assert.Equal("", frm.lblStatus.Text)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Reset clears the competition's entrants, images and download backup here, and on the web its
    ''' entries (clearEntrants) and the testing message (setTestMode).
    ''' </summary>
    <Fact>
    Public Sub ResetCompetitionClearsItHereAndOnTheWeb()
        Dim root As String = newSandbox()
        openCompetition(root)
        Using site As New WebSite(root)
            Directory.CreateDirectory(Path.Combine(site.Comp, "Entries"))
            ' One entry is placed on the site, so the web reset has entries to clear.
            currEntrantList(0).writeData(Path.Combine(site.Comp, "Entries", "ann.xml"))
            currComp.WebTestMode = True
            ' The download backup folder is created so that the reset can be seen to delete it.
            Dim backup As DirectoryInfo = downloadBackupDirectory("", True)
            Dim frm As New frmUpdateOptionsBase
            ' Each of the reset's three confirmations is answered Yes.
            Using program = showInProgram(frm), answers As New DialogAnswers("Yes", "Yes", "Yes")
                frm.tabOptions.SelectedTab = frm.tpAdvanced
                frm.cmdReset.PerformClick()
            End Using

            Assert.False(File.Exists(currComp.entrantsFilePath))
            Assert.False(Directory.Exists(currComp.ImageFolder))
            Assert.False(Directory.Exists(backup.FullName))
            Assert.False(Directory.Exists(Path.Combine(site.Comp, "Entries")))
            ' The site's test-mode file is rewritten as False.
            Assert.Equal("False", File.ReadAllText(Path.Combine(site.Comp, "Site", "TestMode.txt")))
            ' With test mode cleared, the setting no longer appears in the saved competition file.
            Assert.DoesNotContain("WebTestMode", File.ReadAllText(currComp.CompFilePath))
        End Using
    End Sub

    <Fact>
    Public Sub BackupKeepsTheEmailSettingsAndRestoreReadsThemBack()
        ' The sandbox's mail port is 2600, and this is the value the restore must bring back.
        Dim root As String = newSandbox(2600)
        openCompetition(root)
        Dim bu As String = Directory.CreateDirectory(Path.Combine(root, "bu")).FullName
        Dim frm As New frmBackupRestore
        Using showInProgram(frm)
            ' The backup action is chosen first, then the target folder is entered.
            frm.cmdActionBackup.PerformClick()
            frm.txtBUFolder.Text = bu
            frm.cmdBackup.PerformClick()
        End Using
        Assert.True(File.Exists(Path.Combine(bu, "EmailSettings.xml")))

        ' The saved mail settings are changed to port 2700, so only a restore can bring back 2600.
        File.WriteAllText(appCommonFolder("EmailSettings.xml"), File.ReadAllText(appCommonFolder("EmailSettings.xml")).Replace("2600", "2700"))
        Dim opts As New frmUpdateOptionsBase
        Using showInProgram(opts)
            opts.tabOptions.SelectedTab = opts.tpGeneral
            whenShown(Of frmBackupRestore)(Sub(b)
                                               b.cmdActionRestore.PerformClick()
                                               b.txtBUFolder.Text = bu
                                               b.cmdRestore.PerformClick()
                                           End Sub)
            ' The restore screen is opened from the options screen's General tab, and its handler
            ' restores from the backup folder.
            opts.cmdBURestore.PerformClick()
        End Using
        ' The restore read the backed-up file, so the port is 2600 again.
        Assert.Equal(2600, EmailPort)
    End Sub

    ''' <summary>
    ''' A calling program's own options tab: added when the screen loads, and its gatherTab can stop
    ''' Apply before anything is saved.
    ''' </summary>
    <Fact>
    Public Sub TheCallingProgramsTabIsShownAndCanStopApply()
        openCompetition(newSandbox())
        optOrgID = "club"
        optClubQueryEmail = "secretary@club.example"
        Dim tab As New CallerTab
        ' The options screen is given the caller's object, which adds its tab at load and is asked
        ' on each Apply.
        Dim frm As New frmUpdateOptionsBase With {.optionsForm = tab}
        Dim options As String = appFamilyFolder("Machine-Specific_options.xml")
        Using showInProgram(frm)
            Assert.Contains(frm.tabOptions.TabPages.Cast(Of TabPage), Function(t) t.Text = "Caller")
            frm.tabOptions.SelectedTab = frm.tpGeneral
            frm.chkDebug.Checked = True
            ' gatherTab returns False the first time, and Apply stops before the options file is
            ' written.
            frm.cmdApply.PerformClick()
            Assert.DoesNotContain("<optDebug>", File.ReadAllText(options))
            tab.accept = True
            frm.cmdApply.PerformClick()
        End Using
        ' One call for each Apply, the refused one and the accepted one.
        Assert.Equal(2, tab.gathered)
        Assert.Contains("<optDebug>True</optDebug>", File.ReadAllText(options))
    End Sub

    Public Class CallerTab
        Public accept As Boolean = False
        Public gathered As Integer = 0
        ''' <summary>
        ''' Adds a tab named Caller to the options screen passed in, which is what the first
        ''' assertion looks for.
        ''' </summary>
        Public Sub setTab(frm As Object)
            CType(frm, frmUpdateOptionsBase).tabOptions.TabPages.Add(New TabPage("Caller"))
        End Sub
        ''' <summary>
        ''' Counts each call and returns the current accept flag, so the test decides whether Apply
        ''' goes on.
        ''' </summary>
        Public Function gatherTab() As Boolean
            gathered += 1
            Return accept
        End Function
    End Class

    ' ---------------- helpers ----------------

    Private Sub openCompetition(root As String)
        ' Unlike EntriesJobs' helper, this one does not import past entrants.
        Dim compPath As String = makeCompetition(Path.Combine(root, "comp")).CompFilePath
        currComp = Nothing
        Assert.True(importCompetition(compPath))
    End Sub

    ''' <summary>The order of the first class's entrants after sequencing by spec.</summary>
    Private Function sequenceOf(spec As String) As String
        Dim open As clsClass = currComp.MediumList(0).ClassList(0)
        open.DefaultSequence = spec
        ' Clears the module's club list, so a club order from an earlier spec, including a user's
        ' order, is not reused.
        clubList = Nothing
        ' Sequences PDI Open through the program's own routine, using the class's DefaultSequence
        ' set just above.
        setSequence("PDI", "Open")
        ' Joins the entrants' first names in SeqNo order, so an entrant with two entries appears
        ' twice.
        Return String.Join(" ", open.compEntries.OrderBy(Function(e) e.SeqNo).Select(Function(e) e.entrant.FirstName))
    End Function

    Private Sub lightbox(images As List(Of clsEntry), act As Action(Of frmLightboxSorter))
        Dim frm As New frmLightboxSorter With {.imageSet = images}
        ' The timer ticks on the UI thread during ShowDialog's modal loop, and it is the only way
        ' the test acts inside the dialog.
        Dim watch As New Timer With {.Interval = 100}
        ' Apply is enabled once the images are loaded.
        AddHandler watch.Tick, Sub()
                                   ' Waits until the form shows and Apply is enabled, which means
                                   ' the images are loaded.
                                   If Not frm.Visible OrElse Not frm.cmdApply.Enabled Then Return
                                   ' Stopped before act runs, so act runs exactly once.
                                   watch.Stop()
                                   act(frm)
                               End Sub
        watch.Start()
        ' Blocks until act closes the form. act must press Apply or Cancel, or the test hangs.
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The class Open reviewed on the web by Rita and Sam with the given intent: each array holds the
    ''' inner XML of the reviews of entry 1, 4 and 7. The site's entrants are read as Download reads
    ''' them.
    ''' </summary>
    Private Function reviewedOpenClass(intent As String, ParamArray reviews()() As String) As clsClass
        Dim open As clsClass = currComp.MediumList(0).ClassList(0)
        open.ReviewIntent = intent
        ' The two reviewers are added in the order that each array's reviews follow.
        currComp.ReviewerList.Add(New clsReviewer(currComp) With {.FirstName = "Rita", .LastName = "Reviewer", .Email = "rita@club.example"})
        currComp.ReviewerList.Add(New clsReviewer(currComp) With {.FirstName = "Sam", .LastName = "Second", .Email = "sam@club.example"})
        Dim xml As String = File.ReadAllText(currComp.entrantsFilePath)
        For i As Integer = 0 To 2
            ' Inserts each array's reviews into the entrants XML at entry 1, 4 or 7.
            xml = withReviews(xml, {1, 4, 7}(i), reviews(i))
        Next
        EntrantList.Clear()
        ' The edited XML is imported in place of the entrants file, so the original file keeps no
        ' reviews.
        Assert.True(importFromXMLstring(xml, False))
        ' The apply screen works from webEntrantList, which is set here to the imported entrants.
        webEntrantList = New List(Of clsEntrant)(EntrantList)
        Return open
    End Function

    ''' <summary>
    ''' Sets up and uploads the review from the menu: two reviewers who score every entry out of 5.
    ''' </summary>
    Private Sub createReview(menu As frmAction)
        whenShown(Of frmCreateReview)(
            Sub(f)
                For Each r In {"Rita|Reviewer|rita@club.example", "Sam|Second|sam@club.example"}
                    Dim n = r.Split("|"c)
                    ' Registered before Add is clicked, because Add opens the reviewer screen
                    ' modally.
                    whenShown(Of frmReviewerUpdate)(Sub(u)
                                                        u.txtFirstName.Text = n(0)
                                                        u.txtLastName.Text = n(1)
                                                        u.txtEmail.Text = n(2)
                                                        u.cmdApply.PerformClick()
                                                    End Sub)
                    f.cmdAdd.PerformClick()
                Next
                ' Every entry is scored, out of 5.
                f.btnScoreAll.Checked = True
                f.txtMaxScore.Text = "5"
                f.cmdApply.PerformClick()
            End Sub)
        ' Both PDI classes' maximum becomes 2 x 5, upload now, and all 8 images are missing on the web.
        Using New DialogAnswers("Yes", "Yes", "Yes", "OK")
            menu.cmdCreateReview.PerformClick()
        End Using
    End Sub

    ''' <summary>A program that stands in for Windows' explorer, noting the folders it is asked to show.</summary>
    Private Function fakeExplorer(root As String) As String
        Dim bin As String = Directory.CreateDirectory(Path.Combine(root, "bin")).FullName
        Dim log As String = Path.Combine(root, "explorer.log")
        ' Writes a shell script named explorer.exe that appends its arguments to the log.
        File.WriteAllText(Path.Combine(bin, "explorer.exe"), "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & log & "'" & vbLf)
        ' Makes the script executable and waits, so it exists before anything launches it.
        Process.Start("chmod", "+x """ & Path.Combine(bin, "explorer.exe") & """").WaitForExit()
        ' Prepends the script's folder to PATH, so a call to explorer finds the script first.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return log
    End Function

    ''' <summary>
    ''' The web-entry stand-in and the FTP server that serves its data, for the open competition as
    ''' the organisation "club" (password "secret") in the site folder TestSalon.
    ''' </summary>
    Private Class WebSite
        Implements IDisposable
        Friend ReadOnly Comp As String
        Private ReadOnly web As TestServer
        Private ReadOnly ftp As TestServer

        Friend Sub New(root As String)
            Dim data As String = Path.Combine(root, "web")
            ' The competition's folder on the site is web/club/TestSalon, matching the org, user
            ' and directory set below.
            Comp = Path.Combine(data, "club", "TestSalon")
            Directory.CreateDirectory(Path.Combine(data, "club"))
            optOrgID = "club"
            With currComp
                .PCSEntryFTPUserID = "club"
                ' The password is stored encrypted with the key "club", as the competition keeps
                ' it.
                .PCSEntryFTPPassword = Encrypt("secret", "club")
                .PCSEntryDirectory = "TestSalon"
                ' The entry close date is set to yesterday.
                .EntriesClose = Today.AddDays(-1)
            End With
            ' The web-entry server serves the web data folder, and its port goes into the
            ' program's server option just below.
            web = TestServer.webEntry(data)
            optPCSServer = "localhost:" & web.Port
            optUseHTTPS = False
            optFTPServer = ftpHost
            ' The FTP root is web/club, so TestSalon is reachable as the site folder.
            ftp = TestServer.ftp(Path.Combine(data, "club"), "club", "secret", ftpHost)
        End Sub

        ''' <summary>The reviewers' work on the site: reviews added to an entry of the site's entrants.</summary>
        Friend Sub review(entryID As Integer, ParamArray reviews() As String)
            ' Reviews are written into the site's Site/Entrants.xml, which the apply step reads
            ' back.
            Dim file As String = Path.Combine(Comp, "Site", "Entrants.xml")
            IO.File.WriteAllText(file, withReviews(IO.File.ReadAllText(file), entryID, reviews))
        End Sub

        ''' <summary>
        ''' Stops the web server first and the FTP server second.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            web.Dispose()
            ftp.Dispose()
        End Sub
    End Class
End Class

Imports System.IO
Imports Xunit

''' <summary>
''' One test a job of the competition data screen, through the menu and the screens it
''' opens, on an exhibition "Test Salon" (PDI: Open, Nature; Prints: Mono) made in a sandbox; then
''' the fee rules that the fees job rests on, through the program's fee check.
''' </summary>
<Collection("BelneNia")>
Public Class CompetitionDataTests

    ''' <summary>This project's loopback address: FTP servers of these tests listen on it.</summary>
    Private Const Host As String = "127.0.0.28"
    ''' <summary>
    ''' Sandbox folder of the current test. Each test sets it anew through openExhibition or
    ''' checkFees, and files such as the logo, the web site folder and the old competition are
    ''' placed under it.
    ''' </summary>
    Private root As String

    ''' <summary>
    ''' A sandbox with the organisation "club" (web password "secret") and the exhibition, open in
    ''' the menu.
    ''' </summary>
    Private Function openExhibition(Optional exhibition As Boolean = True) As frmAction
        ' Every test calls this first, so each one starts from a fresh sandbox and from
        ' program-wide options that are set again here, not carried over from an earlier test.
        root = newSandbox()
        appIsExhibition = exhibition
        optHomeClubName = "Testville CC"
        optOrgID = "club"
        optPCSentryFTPUserID = "club"
        ' The password is kept only in its Encrypt form, with the organisation ID "club" as the
        ' second argument. The FTP test servers below are started with the plain user "club" and
        ' password "secret".
        optPCSentryFTPPassword = Encrypt("secret", "club")
        optFTPServer = Host
        ' Emptied before the new competition is added, so the list holds only this one. A later
        ' test adds the old competition to it as well.
        RecentCompList.Clear()
        Dim comp As clsCompetition = makeCompetition(Path.Combine(root, "Salon"))
        comp.IsExhibition = exhibition
        comp.PCSEntryFTPUserID = "club"
        ' Entries close twenty days from today. The fee tests measure early-bird dates against
        ' today too, so they stay inside the entry period.
        comp.EntriesClose = Today.AddDays(20)
        ' Saved before it is listed as recent, so CompFilePath names a file that exists when the
        ' menu opens.
        comp.save()
        RecentCompList.Add(New clsRecentComp(Nothing) With {.Name = comp.Name, .Path = comp.CompFilePath, .CompDate = comp.CompDate, .LastUsedDate = Now})
        exportPCSoptions(Nothing)
        ' A main window that an earlier test closed leaves the closing flag set (see showInProgram).
        modFormControl.inProcess = False
        ' A plain Form serves as the program's main window, and the menu is shown as the first
        ' form over it, in that order, before the main window itself is shown.
        Dim main As New Form
        Dim menu As New frmAction
        showFirstForm(main, menu)
        main.Show()
        ' Lets the new windows finish showing before the test clicks anything on the menu.
        pump()
        Return menu
    End Function

    ''' <summary>A click on a control that has no PerformClick, such as the arrows.</summary>
    Private Shared Sub click(ctl As Control)
        ' Control.OnClick is protected, so it is reached through reflection on the instance. It
        ' raises the Click event as a user click would, for picture boxes such as pbDown.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
    End Sub

    ''' <summary>The competition data screen, opened from the menu; Apply saves the competition.</summary>
    Private Sub updateCompetition(menu As frmAction, act As Action(Of frmUpdateCompetition))
        ' The action is registered before the click because every caller expects it to run on the
        ' screen that the click opens. The action ends with Apply or Cancel, which closes the
        ' screen.
        whenShown(Of frmUpdateCompetition)(act)
        menu.cmdCompData.PerformClick()
        pump()
    End Sub

    ''' <summary>
    ''' Reads the competition back from its saved file rather than using the object in memory, so
    ''' the assertions that follow check what Apply actually wrote.
    ''' </summary>
    Private Function reload() As clsCompetition
        Dim path As String = currComp.CompFilePath
        ' Cleared first so the import reads the file again and cannot reuse an object already
        ' loaded.
        CompetitionList.Clear()
        ' A failed import fails the test here. On success the method returns currComp, which the
        ' import has just replaced.
        Assert.True(importComp(path))
        Return currComp
    End Function

    <Fact>
    Public Sub TheCompetitionsDataOnEveryTabIsWrittenOnApply()
        Dim menu As frmAction = openExhibition()
        Dim tabs As New List(Of String)
        Dim logo As String = Path.Combine(root, "logo.png")
        Using bmp As New Bitmap(40, 20)
            ' A real 40×20 PNG in the sandbox, so the browse-logo step has a file to copy.
            bmp.Save(logo, Imaging.ImageFormat.Png)
        End Using
        ' Answers the one file dialog with the logo path and then Open, so cmdBrowseLogo picks the
        ' file just written.
        Using d As New DialogAnswers(logo & "|Open")
            updateCompetition(menu, Sub(frm)
                                        ' Tab captions are collected before any change, for the
                                        ' exhibition layout asserted below.
                                        tabs.AddRange(frm.tcSettings.TabPages.Cast(Of TabPage).Select(Function(t) t.Text.Trim))
                                        frm.cmdBrowseLogo.PerformClick()
                                        frm.txtTitle.Text = "Salon %year"
                                        frm.txtOrganiser.Text = "Ann Able"
                                        frm.chkIsFIAP.Checked = True
                                        ' The medium-sequence button is saved as IDSequence 1, as
                                        ' reload checks.
                                        frm.btnSeqMedium.Checked = True
                                        frm.txtQueryEmail.Text = "salon@example.org"
                                        frm.chkAskAddress.Checked = True
                                        frm.btnPwdYes.Checked = True
                                        frm.chkRetain.Checked = True
                                        frm.cboTheme.Text = "Base"
                                        frm.chkStatusPage.Checked = True
                                        frm.cmdApply.PerformClick()
                                    End Sub)
        End Using
        ' These are the tabs an exhibition shows. A non-exhibition competition shows a different
        ' set, which the rename test checks.
        Assert.Equal({"PhotEx", "Fees", "Web", "Web options", "Status page"}, tabs)
        ' The logo is copied into the competition's image folder, and only its file name is stored
        ' in ShowLogo.
        Assert.True(File.Exists(Path.Combine(currComp.ImageFolder, "logo.png")))
        With reload()
            Assert.Equal("logo.png", .ShowLogo)
            Assert.Equal("Salon %year", .Title)
            Assert.Equal("Ann Able", .Organiser)
            Assert.True(.IsFIAP)
            Assert.Equal(1, .IDSequence)
            Assert.Equal("salon@example.org", .QueryEmail)
            Assert.True(.AskAddress)
            ' The "Yes" password button is kept as the letter "Y", not as a Boolean.
            Assert.Equal("Y", .RequirePwd)
            Assert.True(.RetainPwd)
            Assert.True(.StatusPage)
        End With
    End Sub

    <Fact>
    Public Sub MediaAreAddedWithClassesAwardsAndJudgesReorderedAndDeleted()
        Dim menu As frmAction = openExhibition()
        Dim summary As String = ""
        ' Queued before the data screen opens. cmdMediumAdd shows the new-medium screen, which
        ' names the medium "Slides" and then leads to the medium's update screen below.
        whenShown(Of frmNewMedium)(Sub(frm)
                                       frm.txtName.Text = "Slides"
                                       frm.cmdApply.PerformClick()
                                   End Sub)
        ' On the medium screen, a class is added (its name comes from the "Landscape|OK" answer),
        ' awards are generated automatically, and a judge is added. The medium's entry limit is
        ' then set to 4 before Apply.
        whenShown(Of frmUpdateMedium)(Sub(frm)
                                          frm.cmdAddClass.PerformClick()
                                          ' Registered before cmdAwards, which opens the awards
                                          ' screen this action answers. The judge screen below is
                                          ' registered the same way, before cmdAddJudge.
                                          whenShown(Of frmUpdateCompAwards)(Sub(awd)
                                                                                awd.cmdAuto.PerformClick()
                                                                                awd.cmdApply.PerformClick()
                                                                            End Sub)
                                          frm.cmdAwards.PerformClick()
                                          whenShown(Of frmUpdateJudge)(Sub(jdg)
                                                                           jdg.txtJudgeFirst.Text = "Jo"
                                                                           jdg.txtJudgeLast.Text = "Judge"
                                                                           jdg.txtJudgeEmail.Text = "jo@example.org"
                                                                           jdg.cmdApply.PerformClick()
                                                                       End Sub)
                                          frm.cmdAddJudge.PerformClick()
                                          frm.txtMaxEntries.Text = "4"
                                          frm.cmdApply.PerformClick()
                                      End Sub)
        ' Text typed before French is chosen stays the default description. The text typed after
        ' the switch becomes the French one, and reload shows this as "Rules" and "Règles".
        whenShown(Of frmUpdateDescription)(Sub(frm)
                                               frm.txtDescription.Text = "Rules"
                                               frm.cboLanguage.SelectedItem = "French"
                                               frm.txtDescription.Text = "Règles"
                                               frm.cmdApply.PerformClick()
                                           End Sub)
        ' Three answers: the class name for the new medium, then two Yes confirmations in the
        ' steps that follow. All three must be used, as checked below.
        Using d As New DialogAnswers("Landscape|OK", "Yes", "Yes")
            updateCompetition(menu, Sub(frm)
                                        frm.cmdMediumAdd.PerformClick()
                                        ' A trace of the grid order: it starts as PDI, Prints,
                                        ' Slides. Selecting PDI and moving it down twice gives
                                        ' Prints, Slides, PDI. Deleting Prints then leaves Slides,
                                        ' PDI, the order asserted after reload.
                                        frm.dgvMedia.CurrentCell = frm.dgvMedia.Rows(0).Cells(0)
                                        click(frm.pbDown)
                                        click(frm.pbDown)
                                        ' Rows are found by name rather than position, because the
                                        ' moves above have changed the positions.
                                        frm.dgvMedia.CurrentCell = frm.dgvMedia.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(0).Value = "Prints").Cells(0)
                                        frm.cmdMediumDelete.PerformClick()
                                        frm.tcSettings.SelectedTab = frm.tpWeb
                                        frm.cmdChangeDescription.PerformClick()
                                        frm.cmdSummary.PerformClick()
                                        ' The summary screen is read while it is open and closed
                                        ' again before Apply, so that only the data screen is left
                                        ' for Apply to close.
                                        summary = Application.OpenForms.OfType(Of frmSummary).Single().txtSummary.Text
                                        Application.OpenForms.OfType(Of frmSummary).Single().cmdClose.PerformClick()
                                        frm.cmdApply.PerformClick()
                                    End Sub)
            Assert.Equal(3, d.Seen.Count)
        End Using
        Assert.Contains("Landscape", summary)
        ' "Highly Commended" comes from the awards generated by cmdAuto for Landscape. There are
        ' five awards in all, as asserted below.
        Assert.Contains("Highly Commended", summary)
        ' Deleting the Prints medium also removes it from every entrant in the current entrant
        ' list.
        Assert.Empty(currEntrantList.Where(Function(e) e.findMedium("Prints") IsNot Nothing))
        With reload()
            Assert.Equal({"Open", "Nature"}, .findMedium("PDI").ClassList.Select(Function(c) c.Name))
            Assert.Equal({"Slides", "PDI"}, .MediumList.Select(Function(m) m.Name))
            Dim slides As clsMedium = .findMedium("Slides")
            Assert.Equal(4, slides.MaxEntries)
            Dim landscape As clsClass = slides.ClassList.Single()
            Assert.Equal("Landscape", landscape.Name)
            Assert.Equal(5, landscape.AwardList.Count)
            Assert.Equal("Jo", .JudgeList.Single().FirstName)
            ' A class stores its judges as IDs between bars. One judge gives "|id|".
            Assert.Equal("|" & .JudgeList.Single().ID & "|", landscape.Judges)
            Assert.Equal("Rules", .Description)
            Assert.Equal("Règles", .Description_fr)
        End With
    End Sub

    <Fact>
    Public Sub AMediumAddedToACompetitionOfOneMediumCanBeMovedWithTheArrows()
        Dim menu As frmAction = openExhibition()
        ' Removing Prints leaves PDI as the only medium before the data screen opens.
        currComp.MediumList.Remove(currComp.findMedium("Prints"))
        Dim arrows As New List(Of Boolean)
        whenShown(Of frmNewMedium)(Sub(frm)
                                       frm.txtName.Text = "Slides"
                                       frm.cmdApply.PerformClick()
                                   End Sub)
        ' The new medium is applied with no classes. Only its effect on the arrow panel matters
        ' here.
        whenShown(Of frmUpdateMedium)(Sub(frm) frm.cmdApply.PerformClick())
        updateCompetition(menu, Sub(frm)
                                    arrows.Add(frm.pnlArrows.Visible)
                                    frm.cmdMediumAdd.PerformClick()
                                    arrows.Add(frm.pnlArrows.Visible)
                                    frm.cmdCancel.PerformClick()
                                End Sub)
        ' With one medium there is nothing to move, so the arrows are hidden. Adding a second
        ' medium shows them. Cancel then discards the change.
        Assert.Equal({False, True}, arrows)
    End Sub

    <Fact>
    Public Sub AWebThemeOtherThanTheOrganisationsOrBaseIsShownAndKeptOnApply()
        Dim menu As frmAction = openExhibition()
        ' Set in memory only. The data screen must show this value even though it is neither the
        ' organisation's theme nor "Base".
        currComp.Theme = "Autumn"
        Dim shown As String = ""
        updateCompetition(menu, Sub(frm)
                                    shown = frm.cboTheme.Text
                                    frm.cmdApply.PerformClick()
                                End Sub)
        Assert.Equal("Autumn", shown)
        ' Apply did not reset the theme: the saved file still holds it.
        Assert.Equal("Autumn", reload().Theme)
    End Sub

    <Fact>
    Public Sub TheWebSiteIsTestedAndTheStatusPageIsUploadedResetAndItsAddressCopied()
        Dim menu As frmAction = openExhibition()
        Dim site As String = Path.Combine(root, "site")
        ' The status page for organisation "club" is written to the Status folder at the root of
        ' the FTP site.
        Dim statusPage As String = Path.Combine(site, "Status", "club.html")
        Dim webStatus As String = "", testPage As String = "", copied As String = ""
        ' The FTP server serves the sandbox site folder with the same user and password that
        ' openExhibition stored. The single "Yes" answers the confirmation given when the status
        ' page is reset.
        Using ftp As TestServer = TestServer.ftp(site, "club", "secret", Host), d As New DialogAnswers("Yes")
            updateCompetition(menu, Sub(frm)
                                        frm.tcSettings.SelectedTab = frm.tpWeb
                                        frm.cmdWebFTPTest.PerformClick()
                                        ' The label is read straight after the connection test,
                                        ' before the status tab's own test changes the screen.
                                        webStatus = frm.lblStatus.Text
                                        frm.tcSettings.SelectedTab = frm.tpStatus
                                        frm.chkStatusPage.Checked = True
                                        frm.cmdStatusFTPTest.PerformClick()
                                        Assert.StartsWith("Test web page created ", frm.lblTest.Text)
                                        ' The file is read inside the screen action, because the
                                        ' reset below overwrites it.
                                        testPage = File.ReadAllText(statusPage)
                                        frm.cmdStatusURLCopy.PerformClick()
                                        ' The copy button puts the page's address on the
                                        ' clipboard. The asserted address is the one it produced.
                                        copied = Clipboard.GetText()
                                        frm.cmdStatusReset.PerformClick()
                                        Assert.StartsWith("Status page reset ", frm.lblTest.Text)
                                        frm.cmdApply.PerformClick()
                                    End Sub)
        End Using
        Assert.Equal("The connection to the web site works", webStatus)
        Assert.Contains("Test web page created", testPage)
        ' After the reset, the page holds an entrant table heading instead of the test text.
        Assert.Contains("<th>Entrant</th>", File.ReadAllText(statusPage))
        Assert.DoesNotContain("Ann Able", File.ReadAllText(statusPage))
        Assert.Equal("http://status-server.example/Status/club.html", copied)
        ' The status-page choice is still set once the screen has been applied and the competition
        ' reloaded.
        Assert.True(reload().StatusPage)
    End Sub

    <Fact>
    Public Sub LastYearsCompetitionIsPublishedWithNextYearsDatesAndAnOldOneRemovedFromTheWeb()
        Dim menu As frmAction = openExhibition()
        Dim site As String = Path.Combine(root, "site")
        ' An old competition on the web, with an image of its own.
        Dim old As clsCompetition = currComp.clone(Nothing, True)
        old.Name = "Old Salon"
        old.CompFilePath = Path.Combine(root, "Old", "Old Salon.pcss")
        old.ImageFolder = Path.Combine(root, "Old", "Images")
        old.PCSEntryDirectory = "Old Salon-250101"
        Directory.CreateDirectory(old.ImageFolder)
        ' The old competition gets its own copy of img1.jpg. The removal below must empty the old
        ' image folder, while the current competition's image stays where it is.
        File.Copy(Path.Combine(currComp.ImageFolder, "img1.jpg"), Path.Combine(old.ImageFolder, "img1.jpg"))
        old.save()
        RecentCompList.Add(New clsRecentComp(Nothing) With {.Name = old.Name, .Path = old.CompFilePath})
        Directory.CreateDirectory(Path.Combine(site, "club", old.PCSEntryDirectory))
        ' The old competition's file is put under the organisation's web folder, so the publish
        ' screen finds it there as a competition to remove.
        File.Copy(old.CompFilePath, Path.Combine(site, "club", old.PCSEntryDirectory, "Old Salon.pcss"))
        ' This one was last year's.
        currComp.CompDate = Today.AddDays(-330)
        currComp.EntriesClose = Today.AddDays(-340)

        ' WebEntryStandIn serves the site over HTTP on its own port, and the FTP server serves the
        ' organisation's folder under it. The two Yes answers are both used up by the removal, as
        ' the count below shows.
        Using web As New WebEntryStandIn(site), ftp As TestServer = TestServer.ftp(Path.Combine(site, "club"), "club", "secret", Host),
              d As New DialogAnswers("Yes", "Yes")
            optPCSServer = "http://localhost:" & web.Port
            menu.cmdCompPublish.PerformClick()
            pump()
            Dim frm As frmPublishWebData = Application.OpenForms.OfType(Of frmPublishWebData).Single()
            ' The old one goes first, before this one has a web login of its own.
            Assert.Equal("Old Salon", frm.cboOldComps.Text)
            frm.cmdRemoveOld.PerformClick()
            Assert.Equal("Old Salon is removed from the web", frm.lblStatus.Text)
            ' Both confirmations were used by the removal alone, so publishing itself asks no more
            ' questions of the dialog answers.
            Assert.Equal(2, d.Seen.Count)
            ' Removal deletes the old competition's web directory and every file in its image
            ' folder. The empty folder itself is left in place.
            Assert.False(Directory.Exists(Path.Combine(site, "club", old.PCSEntryDirectory)))
            Assert.Empty(Directory.GetFiles(old.ImageFolder))
            ' The dates screen and the upload screen are registered before cmdPublish, which opens
            ' them in turn. Each is accepted unchanged.
            whenShown(Of frmUpdateDates)(Sub(dates) dates.cmdNext.PerformClick())
            whenShown(Of frmOrgUpload)(Sub(org) org.cmdOK.PerformClick())
            frm.cmdPublish.PerformClick()
            Assert.EndsWith("published on the web", frm.lblStatus.Text)
            Assert.Equal(Today.AddDays(35), currComp.CompDate)
            Dim published As String = Path.Combine(site, "club", currComp.PCSEntryDirectory)
            ' The competition file and the copy under Site are both published into the current
            ' competition's web directory.
            Assert.True(File.Exists(Path.Combine(published, "Test Salon.pcss")))
            Assert.True(File.Exists(Path.Combine(published, "Site", "Competition.pcss")))

            ' Publishing moved the dates forward but kept the name.
            Assert.Equal("Test Salon", currComp.Name)
        End Using
    End Sub

    <Fact>
    Public Sub ACompetitionIsRenamedMadeInterGroupAndLeftAloneWhenItsDateIsLongPast()
        ' False builds an ordinary competition, not an exhibition, so the data screen shows the
        ' tabs asserted below.
        Dim menu As frmAction = openExhibition(False)
        Dim tabs As New List(Of String)
        ' Registered before the data screen opens. It sets a total of 20 entries and at most 5 per
        ' photographer, the interclub values checked after reload.
        whenShown(Of frmUpdateMore)(Sub(frm)
                                        frm.txtTotalEntries.Text = "20"
                                        frm.txtMaxPgrs.Text = "5"
                                        frm.cmdApply.PerformClick()
                                    End Sub)
        ' The one answer gives the new name asked for by cmdRename.
        Using d As New DialogAnswers("Spring Cup|OK")
            updateCompetition(menu, Sub(frm)
                                        tabs.AddRange(frm.tcSettings.TabPages.Cast(Of TabPage).Select(Function(t) t.Text.Trim))
                                        frm.cmdRename.PerformClick()
                                        ' The interclub panel stays hidden until the interclub
                                        ' button is checked.
                                        Assert.False(frm.pnlInterclub.Visible)
                                        frm.btnInterClub.Checked = True
                                        Assert.True(frm.pnlInterclub.Visible)
                                        ' The options screen is shown without waiting for it.
                                        frm.cmdMore.PerformClick()
                                        ' Because the options screen is not waited for, the loop
                                        ' pumps in steps of 1 until that screen has applied and
                                        ' closed. Only then is Apply clicked, so the options it
                                        ' set are saved.
                                        Do While Application.OpenForms.OfType(Of frmUpdateMore).Any()
                                            pump(1)
                                        Loop
                                        frm.cmdApply.PerformClick()
                                    End Sub)
        End Using
        Assert.Equal({"PhotoComp", "Web", "Web options"}, tabs)
        With reload()
            Assert.Equal("Spring Cup", .Name)
            Assert.True(.IsInterclub)
            Assert.Equal(20, .InterclubEntries)
            Assert.Equal(5, .InterclubMaxPgrs)
            ' Moves the reloaded competition's date two months into the past in memory. This is
            ' what makes the menu warn before opening the data screen.
            .CompDate = Today.AddMonths(-2)
        End With

        ' Cancel on the warning leaves the competition's data unopened.
        Using d As New DialogAnswers("Cancel")
            menu.cmdCompData.PerformClick()
            pump()
            ' Exactly one dialog, the warning, was shown and answered Cancel.
            Assert.Single(d.Seen)
        End Using
        Assert.True(menu.Visible)
        ' Cancelling the warning opens no data screen and leaves the menu visible.
        Assert.Empty(Application.OpenForms.OfType(Of frmUpdateCompetition))
    End Sub

    ' ---------------- the fee rules, through the fee check ----------------

    ''' <summary>
    ''' The fee check screen, as the program shows it, on the exhibition with the fees £10/€12 for
    ''' the first class and £5/€6 for each other one, and whatever setup adds. The test entrant
    ''' enters each of the three classes (two PDI, one print) once and is from the home country.
    ''' </summary>
    Private Sub checkFees(setup As Action(Of clsCompetition), check As Action(Of frmCheckFees))
        ' Builds its own sandbox and competition without the menu or FTP options. The fee screen
        ' is shown on its own through showInProgram, which the Using block ends after the checks.
        root = newSandbox()
        appIsExhibition = True
        Dim comp As clsCompetition = makeCompetition(Path.Combine(root, "Salon"))
        comp.IsExhibition = True
        comp.EntriesClose = Today.AddDays(20)
        ' Two currencies: position 1 of each fee list is pounds and position 2 is euros, as set by
        ' the fee calls below.
        comp.CCYList.Add(New clsCCY(Nothing) With {.Symbol = "£", .Code = "GBP"})
        comp.CCYList.Add(New clsCCY(Nothing) With {.Symbol = "€", .Code = "EUR"})
        ' The first class costs £10/€12 and each other class £5/€6. With three classes the base
        ' fee is 10 + 5 + 5 = £20, the figure several tests start from.
        fees(comp.FeeFirst, "10", "12")
        fees(comp.FeeClass, "5", "6")
        ' Runs after the base fees, so a test can add rules or override any of them before the
        ' screen opens.
        setup(comp)
        Dim frm As New frmCheckFees
        Using showInProgram(frm)
            check(frm)
        End Using
    End Sub

    ''' <summary>
    ''' Replaces the contents of a fee list with one value per currency, in currency order. An empty
    ''' string leaves that currency without this fee, as the maximum and home-print tests show.
    ''' </summary>
    Private Shared Sub fees(list As Collection, ParamArray values() As String)
        list.Clear()
        For Each v In values
            list.Add(v)
        Next
    End Sub

    ''' <summary>The fee after the rules changed under the screen.</summary>
    Private Shared Function recalculated(frm As frmCheckFees) As String
        ' Toggling the box twice leaves it as it was. Each change of Checked gives the screen a
        ' chance to work the fee out again after a rule was changed directly on currComp.
        frm.chkMailPrints.Checked = Not frm.chkMailPrints.Checked
        frm.chkMailPrints.Checked = Not frm.chkMailPrints.Checked
        Return frm.lblResult.Text
    End Function

    <Fact>
    Public Sub TheFirstClassAndEachOtherOneArePricedInTheEntrantsCurrencyUpToTheMaximum()
        ' The maximum is £18 and there is none for euros: the pound fee of 10 + 5 + 5 = 20 is
        ' capped at 18, while the euro fee stays at 12 + 6 + 6 = 24.
        checkFees(Sub(comp) fees(comp.FeeMax, "18", ""),
                  Sub(frm)
                      Assert.Equal("Fee = £18.00", frm.lblResult.Text)
                      frm.cboCCY.SelectedItem = "€"
                      Assert.Equal("Fee = €24.00", frm.lblResult.Text)
                      ' Priced by class, more entries in a class cost nothing more.
                      frm.txtEntries.Text = "3"
                      Assert.Equal("Fee = €24.00", frm.lblResult.Text)
                      ' Priced by image: the first fee once and the other fee for each image.
                      currComp.FeePerEntry = True
                      Assert.Equal("Fee = €66.00", recalculated(frm))
                  End Sub)
    End Sub

    <Fact>
    Public Sub TheEarlyBirdFeeHoldsUntilItsDate()
        checkFees(Sub(comp)
                      ' Early-bird fees of £3/€4 apply while the date is tomorrow. The pounds
                      ' total is 10 − 5 + 3 × 3 = £14.
                      fees(comp.FeeEB, "3", "4")
                      comp.EBDate = Today.AddDays(1)
                  End Sub,
                  Sub(frm)
                      Assert.Equal("Fee = £14.00", frm.lblResult.Text)
                      ' Once the date is yesterday the early-bird fee no longer applies, and the
                      ' normal £20 returns.
                      currComp.EBDate = Today.AddDays(-1)
                      Assert.Equal("Fee = £20.00", recalculated(frm))
                  End Sub)
    End Sub

    <Fact>
    Public Sub DiscountsGoOnlyToMembersAndToEntrantsUnderTheAgeLimit()
        checkFees(Sub(comp)
                      ' A 50% member discount applies only when the member box is ticked: £20
                      ' becomes £10.
                      comp.AskMembership = True
                      comp.MemberDiscount = 50
                  End Sub,
                  Sub(frm)
                      Assert.Equal("Fee = £20.00", frm.lblResult.Text)
                      frm.chkMember.Checked = True
                      Assert.Equal("Fee = £10.00", frm.lblResult.Text)
                  End Sub)
        checkFees(Sub(comp)
                      ' Age limit 18 with a 20% discount: the young-entrant box turns £20 into
                      ' £16.
                      comp.AskAge = 18
                      comp.AgeDiscount = 20
                  End Sub,
                  Sub(frm)
                      Assert.Equal("Fee = £20.00", frm.lblResult.Text)
                      frm.chkYoung.Checked = True
                      Assert.Equal("Fee = £16.00", frm.lblResult.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub OtherCountriesPayTheSupplementAndPrintsAreReturnedAtTheEntrantsRate()
        checkFees(Sub(comp)
                      ' The supplement (£2), the fee to return all prints (£4) and the per-print
                      ' fee (£1) apply abroad. At home, £3 covers returning all prints, and the
                      ' home per-print fee is left empty.
                      fees(comp.FeeSupplement, "2")
                      fees(comp.FeePrintAny, "4")
                      fees(comp.FeePrintOne, "1")
                      fees(comp.FeePrintAnyHome, "3")
                      fees(comp.FeePrintOneHome, "")
                  End Sub,
                  Sub(frm)
                      Assert.Equal("Fee = £20.00", frm.lblResult.Text)
                      ' Home: the home fee for returning prints and, with no home fee, the general one a print.
                      frm.chkMailPrints.Checked = True
                      ' At home: 20 + 3 home return fee + 1 × £1 general per-print fee for the one
                      ' print class = £24.
                      Assert.Equal("Fee = £24.00", frm.lblResult.Text)
                      frm.btnOtherCountry.Checked = True
                      ' Another country: 20 + 2 supplement + 4 return fee + 1 per print = £27.
                      Assert.Equal("Fee = £27.00", frm.lblResult.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub GroupsGetTheDiscountOfTheLargestSizeTheyReachWhateverOrderTheyAreTypedIn()
        Dim menu As frmAction = openExhibition()
        Dim results As New List(Of String)
        whenShown(Of frmCheckFees)(Sub(frm)
                                       ' Nested so the group screen's action is queued before
                                       ' cmdGroup opens it. Each size typed is recorded as the
                                       ' result label, or as the fee label when no result is
                                       ' shown.
                                       whenShown(Of frmCheckGroupFees)(Sub(grp)
                                                                           For Each size In {"5", "12", "2"}
                                                                               grp.txtEcount.Text = size
                                                                               results.Add(IIf(grp.lblResult.Visible, grp.lblResult.Text, grp.lblFeeLit.Text))
                                                                           Next
                                                                           grp.cmdFinish.PerformClick()
                                                                       End Sub)
                                       frm.cmdGroup.PerformClick()
                                       frm.cmdClose.PerformClick()
                                   End Sub)
        ' The discounts are typed largest size first, "10=20% 3=10%", and the order they are typed
        ' in must not change the outcome.
        Using d As New DialogAnswers("10=20% 3=10%|OK")
            updateCompetition(menu, Sub(frm)
                                        frm.tcSettings.SelectedTab = frm.tpFees
                                        frm.txtCCYs1.Text = "£"
                                        frm.txtCCYc1.Text = "GBP"
                                        ' Three classes at £10 + £5 + £5 make £20 for each group
                                        ' member.
                                        frm.txtFirstCCY1.Text = "10"
                                        frm.txtAddCCY1.Text = "5"
                                        frm.cmdGroupDiscount.PerformClick()
                                        frm.cmdCheckFees.PerformClick()
                                        frm.cmdCancel.PerformClick()
                                    End Sub)
        End Using
        ' Each member enters three classes for 10 + 5 + 5; a group smaller than the least size pays in full.
        Assert.Equal({"£90.00", "£192.00", "£40.00"}, results)
    End Sub

    <Fact>
    Public Sub AFeeThatIsNotANumberIsRefusedAndNoFeeIsKept()
        Dim menu As frmAction = openExhibition()
        Dim stillOpen As Boolean
        Using d As New DialogAnswers("OK")
            updateCompetition(menu, Sub(frm)
                                        frm.tcSettings.SelectedTab = frm.tpFees
                                        frm.txtCCYs1.Text = "£"
                                        frm.txtCCYc1.Text = "GBP"
                                        frm.txtFirstCCY1.Text = "ten"
                                        ' Apply is refused with one message, answered OK, and the
                                        ' screen stays open. Cancel then closes it.
                                        frm.cmdApply.PerformClick()
                                        stillOpen = Not frm.IsDisposed
                                        frm.cmdCancel.PerformClick()
                                    End Sub)
            Assert.Single(d.Seen)
        End Using
        Assert.True(stillOpen)
        ' The refused Apply kept nothing: the competition still has no currency and no first-class
        ' fee.
        Assert.Empty(currComp.CCYList)
        Assert.Empty(currComp.FeeFirst)
    End Sub

    Private Shared Sub clickLink(lnk As LinkLabel)
        ' LinkLabel.OnLinkClicked is protected, so it is called through reflection with the
        ' label's first link, as a click on that link would be.
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lnk, {New LinkLabelLinkClickedEventArgs(lnk.Links(0))})
    End Sub

    <Fact>
    Public Sub FeesInTwoCurrenciesWithOffersEarlyBirdGroupDiscountsAndPaymentAreCheckedKeptAndCleared()
        Dim menu As frmAction = openExhibition()
        Dim checkedFee As String = ""
        ' The offer, early-bird and fee-check screens are queued in the order their buttons are
        ' clicked below. The early-bird fees are £4/€5, valid for five more days.
        whenShown(Of frmOfferText)(Sub(frm)
                                       frm.txtOfferText.Text = "Catalogue"
                                       frm.cmdApply.PerformClick()
                                   End Sub)
        whenShown(Of frmEB)(Sub(frm)
                                frm.chkAllowEB.Checked = True
                                frm.dtpEB.Value = Today.AddDays(5)
                                frm.txtEBCCY1.Text = "4"
                                frm.txtEBCCY2.Text = "5"
                                frm.cmdApply.PerformClick()
                            End Sub)
        whenShown(Of frmCheckFees)(Sub(frm)
                                       checkedFee = frm.lblResult.Text
                                       frm.cmdClose.PerformClick()
                                   End Sub)
        ' The answers are used in order: group discounts, then the offer's fee in the currency it
        ' asks for, then the payment account. All three must be used.
        Using d As New DialogAnswers("10=15% 5=10%|OK", "8|OK", "pay@example.org|OK")
            updateCompetition(menu, Sub(frm)
                                        frm.tcSettings.SelectedTab = frm.tpFees
                                        frm.txtCCYs1.Text = "£"
                                        ' Typed in lower case. Reload shows "GBP", so the code is
                                        ' kept in upper case.
                                        frm.txtCCYc1.Text = "gbp"
                                        ' Filling one currency enables only the next currency's
                                        ' column, here the second but not the third.
                                        Assert.True(frm.txtCCYs2.Enabled)
                                        Assert.False(frm.txtCCYs3.Enabled)
                                        frm.txtCCYs2.Text = "€"
                                        frm.txtCCYc2.Text = "EUR"
                                        Assert.Equal("€", frm.lblFeeAllCCY2.Text)
                                        Assert.True(frm.txtFirstCCY2.Enabled)
                                        Assert.False(frm.txtFirstCCY3.Enabled)
                                        frm.txtFirstCCY1.Text = "10"
                                        frm.txtAddCCY1.Text = "5"
                                        frm.txtFirstCCY2.Text = "12"
                                        frm.txtAddCCY2.Text = "6"
                                        Assert.False(frm.txtOff1AllCCY1.Enabled)
                                        frm.cmdChangeOffer1.PerformClick()
                                        Assert.Equal("Catalogue", frm.lblOffer1Text.Text)
                                        frm.txtOff1AllCCY1.Text = "8"
                                        frm.cmdEBFees.PerformClick()
                                        frm.cmdGroupDiscount.PerformClick()
                                        ' The group discounts are shown sorted by size, even
                                        ' though they were typed largest first.
                                        Assert.Equal("5=10% 10=15%", frm.lblGroup.Text)
                                        clickLink(frm.lnkCalcMemberDiscount)
                                        ' The link works the member discount out from the fees
                                        ' entered so far. The test checks only its result.
                                        Assert.Equal("20", frm.txtMemberDiscount.Text)
                                        frm.chkPayByPayPal.Checked = True
                                        frm.cmdUpdatePay.PerformClick()
                                        ' Three classes at the early-bird fee after the first class's: 10 - 5 + 3 x 4.
                                        frm.cmdCheckFees.PerformClick()
                                        frm.cmdApply.PerformClick()
                                    End Sub)
            Assert.Equal(3, d.Seen.Count)
        End Using
        Assert.Equal("Fee = £17.00", checkedFee)
        With reload()
            Assert.Equal({"£/GBP", "€/EUR"}, .CCYList.Select(Function(c) c.Symbol & "/" & c.Code))
            Assert.Equal({"10", "12"}, .FeeFirst.Cast(Of String))
            Assert.Equal("Catalogue", .OfferList(0).Text)
            ' The offer keeps its fee per currency, here the "8" entered for pounds.
            Assert.Equal("8", .OfferList(0).Fee(1))
            Assert.Equal({"4", "5"}, .FeeEB.Cast(Of String))
            Assert.Equal(Today.AddDays(5), .EBDate.Date)
            ' The discount thresholds are saved in ascending order, 5 then 10.
            Assert.Equal({5, 10}, .GroupFeeList.Select(Function(g) g.Threshold))
            Assert.Equal(20, .MemberDiscount)
            Assert.True(.PayByPayPal)
            Assert.Equal("pay@example.org", .PPAccount)
        End With

        ' An early-bird fee that is not a number is refused, and the fees kept stay as they were.
        whenShown(Of frmEB)(Sub(frm)
                                ' "five" is refused with one message, answered OK. Close then
                                ' leaves the early-bird screen without applying.
                                frm.txtEBCCY2.Text = "five"
                                frm.cmdApply.PerformClick()
                                frm.Close()
                            End Sub)
        Using d As New DialogAnswers("OK")
            updateCompetition(menu, Sub(frm)
                                        frm.tcSettings.SelectedTab = frm.tpFees
                                        frm.cmdEBFees.PerformClick()
                                        frm.cmdCancel.PerformClick()
                                    End Sub)
            Assert.Single(d.Seen)
        End Using
        ' The refused entry changed neither the early-bird fees nor their date.
        Assert.Equal({"4", "5"}, currComp.FeeEB.Cast(Of String))
        Assert.Equal(Today.AddDays(5), currComp.EBDate.Date)

        Using d As New DialogAnswers("Yes")
            updateCompetition(menu, Sub(frm)
                                        frm.tcSettings.SelectedTab = frm.tpFees
                                        ' Clearing asks once for confirmation (Yes), and the
                                        ' cleared fees are then applied and saved.
                                        frm.cmdClearFees.PerformClick()
                                        frm.cmdApply.PerformClick()
                                    End Sub)
        End Using
        With reload()
            ' Clearing blanks the fees but keeps one empty first-class fee per currency. The two
            ' currencies themselves stay, while the early-bird fees, group discounts and member
            ' discount are removed.
            Assert.Equal({"", ""}, .FeeFirst.Cast(Of String))
            Assert.Empty(.FeeEB)
            Assert.Empty(.GroupFeeList)
            Assert.Equal(0, .MemberDiscount)
            Assert.Equal(2, .CCYList.Count)
        End With
    End Sub

End Class

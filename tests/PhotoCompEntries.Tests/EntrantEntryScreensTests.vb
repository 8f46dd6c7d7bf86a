Imports System.IO
Imports Xunit
Imports PhotoCompEntries

''' <summary>
''' The jobs of PhotoCompEntries' entrant and entry screens (entry editor, structured file names,
''' entrants, lists, e-mail, score sheets and labels), each run through the program's own screens on
''' a competition made in a temporary folder, then the rules they rest on. They share the program's
''' module state, so they run one at a time with the other PhotoCompEntries tests.
''' </summary>
<Collection("PhotoCompEntries")>
Public Class EntrantEntryScreensTests

    ' ---------------- 1. entries by hand ----------------

    ''' <summary>
    ''' A new entrant gets an oversized image dropped into the first Open frame (copied into the image
    ''' folder and resized there, titled from its name) and is saved; the entry is then deleted with
    ''' the e-mail that tells the entrant, which reaches the SMTP sink.
    ''' </summary>
    <Fact>
    Public Sub EntryEditorAddsAnEntrantAndDeletesAnEntryWithItsMail()
        Using sink As TestServer = TestServer.smtpSink(tempFolder("mail"))
            Dim root As String = newSandbox(sink.Port)
            openCompetition(root)
            optOrgID = "testclub"
            File.WriteAllText(EmailLogFile, "")
            ' The user's photo is over the projector's 1920 x 1080.
            Dim photo As String = Path.Combine(root, "misty morning.jpg")
            Using big As New Bitmap(2400, 1200)
                big.Save(photo, Imaging.ImageFormat.Jpeg)
            End Using
            Dim frm As New frmEntry
            Using program = showInProgram(frm), answers As New DialogAnswers("OK", "OK")
                frm.txtFirstName.Text = "Dee"
                frm.txtLastName.Text = "Dunn"
                frm.txtEmail.Text = "dee@example.org"
                imageBox(frm, 0, 0).Text = photo
                frm.cmdSave.PerformClick()
                Dim er As clsEntry = currEntrantList.Single(Function(e) e.LastName = "Dunn").entries.Single
                Assert.Equal("Misty Morning", er.Text)
                Assert.Equal(1, er.Round)
                ' The resize that the user accepted is made on the competition's copy alone.
                Using copy As Image = Image.FromFile(Path.Combine(currComp.ImageFolder, "misty morning.jpg")), own As Image = Image.FromFile(photo)
                    Assert.Equal({1920, 2400}, {copy.Width, own.Width})
                End Using
                Assert.Equal(photo, er.ImageHomePath)

                imageBox(frm, 0, 0).Focus()
                Application.DoEvents()
                whenShown(Of frmDeleteEntry)(Sub(f) f.cmdDelSend.PerformClick())
                frm.cmdDeleteEntry.PerformClick()
            End Using
            Assert.Empty(currEntrantList.Single(Function(e) e.LastName = "Dunn").entries)
            Assert.Contains(sink.mails(), Function(m) m.Contains("To: dee@example.org") AndAlso m.Contains("has been disqualified from Open"))
        End Using
    End Sub

    ''' <summary>
    ''' An entry's Status button opens its status, where an award of the class is given through
    ''' frmAssignAward and a score is entered.
    ''' </summary>
    <Fact>
    Public Sub EntryStatusGivesAnAwardAndAScore()
        openCompetition(newSandbox())
        Dim open As clsClass = currComp.MediumList(0).ClassList(0)
        open.AwardList.Add(New clsAward(open) With {.Name = "Gold", .Available = 1})
        Dim ann As clsEntrant = currEntrantList.Find(Function(e) e.FirstName = "Ann")
        Dim frm As New frmEntry With {.entrant = ann}
        Using program = showInProgram(frm)
            whenShown(Of frmEntryStatus)(Sub(s)
                                             whenShown(Of frmAssignAward)(Sub(a)
                                                                              a.cboToAward.SelectedIndex = 0
                                                                              a.cmdApply.PerformClick()
                                                                          End Sub)
                                             s.cmdChangeAward.PerformClick()
                                             s.txtScore.Text = "15"
                                             s.cmdApply.PerformClick()
                                         End Sub)
            CType(frameOf(frm, 0, 0).Controls("pnlData").Controls("pnlCommands").Controls("cmdEntryStatus"), Button).PerformClick()
        End Using
        Dim er As clsEntry = ann.findMedium("PDI").findClass("Open").EntryList(0)
        Assert.Equal("Gold", er.AwardList.Single.Name)
        Assert.Equal(15.0F, er.ScorePassList(0).Score)
    End Sub

    ''' <summary>
    ''' A score put right after the status refused it (over the class's maximum) is the one the
    ''' status shows when it opens again.
    ''' </summary>
    <Fact>
    Public Sub EntryStatusReopensWithTheScorePutRight()
        openCompetition(newSandbox())
        Dim frm As New frmEntry With {.entrant = currEntrantList.Find(Function(e) e.FirstName = "Bob")}
        Dim shown As String = Nothing
        Using program = showInProgram(frm)
            Dim status As Button = CType(frameOf(frm, 0, 0).Controls("pnlData").Controls("pnlCommands").Controls("cmdEntryStatus"), Button)
            whenShown(Of frmEntryStatus)(Sub(s)
                                             s.txtScore.Text = "25"
                                             Using answers As New DialogAnswers("OK")
                                                 s.cmdApply.PerformClick()
                                             End Using
                                             s.txtScore.Text = "12"
                                             s.cmdApply.PerformClick()
                                         End Sub)
            status.PerformClick()
            whenShown(Of frmEntryStatus)(Sub(s)
                                             shown = s.txtScore.Text
                                             s.cmdCancel.PerformClick()
                                         End Sub)
            status.PerformClick()
        End Using
        Assert.Equal("12", shown)
    End Sub

    ''' <summary>
    ''' Change class moves Ann's Open entry into Nature, where the save numbers it.
    ''' </summary>
    <Fact>
    Public Sub ChangeClassMovesAnEntryThatTheSaveNumbers()
        openCompetition(newSandbox())
        Dim ann As clsEntrant = currEntrantList.Find(Function(e) e.FirstName = "Ann")
        Dim frm As New frmEntry With {.entrant = ann}
        Using program = showInProgram(frm)
            whenShown(Of frmChangeClass)(Sub(c)
                                             c.cboClass.SelectedIndex = 1
                                             c.cmdChange.PerformClick()
                                         End Sub)
            CType(frameOf(frm, 0, 0).Controls("pnlData").Controls("pnlCommands").Controls("cmdChangeClass"), Button).PerformClick()
            frm.cmdSave.PerformClick()
        End Using
        Dim moved As clsEntry = ann.findMedium("PDI").findClass("Nature").EntryList.Single(Function(e) e.Text = "Picture 1")
        Assert.InRange(moved.ID, 1, 99)
    End Sub

    <Fact>
    Public Sub ChangeClassOffersTheEmptySlotAfterTheEntryInItsOwnClass()
        openCompetition(newSandbox())
        currComp.MediumList(0).ClassList(0).MaxEntries = 2
        currEntrant = currEntrantList.Find(Function(e) e.FirstName = "Ann")
        Dim own As clsClass = currEntrant.findMedium("PDI").findClass("Open")
        own.EntryList.Add(New clsEntry(own))
        Dim frm As New frmChangeClass With {.entry = own.EntryList(0)}
        Using program = showInProgram(frm)
            Assert.Equal(2, frm.cboRoundSeq.SelectedItem)
        End Using
    End Sub

    ' ---------------- 2. structured file names ----------------

    ''' <summary>
    ''' Import images from the menu: a file named "Eve Evans_Open_'Red Sky'.jpg" brings in a new
    ''' entrant with a titled Open entry, and in an interclub competition the club is chosen in
    ''' frmSelectClub before the import saves; the class's entries then count the new one.
    ''' </summary>
    <Fact>
    Public Sub ImportImagesAddsEntrantsFromStructuredNames()
        Dim root As String = newSandbox()
        openCompetition(root)
        currComp.MediumList(0).SFNspec = "N'N_C_T"
        currComp.IsInterclub = True
        Dim photo As String = Path.Combine(root, "Eve Evans_Open_'Red Sky'.jpg")
        File.Copy(Path.Combine(currComp.ImageFolder, "img1.jpg"), photo)
        Dim menu As frmAction = startMenu(Of frmAction)()
        Dim open As clsClass = currComp.MediumList(0).ClassList(0)
        Assert.Equal(3, open.compEntries.Count)
        answerFileBox(photo, "Open")
        whenShown(Of frmSelectClub)(Sub(club)
                                        club.cboClub.Text = "Gamma CC"
                                        club.cmdApply.PerformClick()
                                    End Sub)
        menu.cmdImportImages.PerformClick()
        Assert.Contains("<ClubName>Gamma CC</ClubName>", File.ReadAllText(currComp.entrantsFilePath))
        Assert.Equal(4, open.compEntries.Count)
        CloseMainForm(True)

        Dim eve As clsEntrant = currEntrantList.Single(Function(e) e.LastName = "Evans")
        Dim er As clsEntry = eve.findMedium("PDI").findClass("Open").EntryList.Single
        Assert.Equal("Red Sky", er.Text)
        Assert.True(er.TextIsTitle)
        Assert.InRange(er.ID, 1, 99)
        Assert.True(File.Exists(er.imageFilePath))
    End Sub

    ''' <summary>
    ''' The three kinds of file name specification (keywords, delimited, positional), a name that
    ''' lacks a delimiter, and a name whose class the medium lacks (frmDecodeSFN, ignored).
    ''' </summary>
    <Fact>
    Public Sub FileNamesDecodeByTheMediumsSpecification()
        openCompetition(newSandbox())
        startMenu(Of frmAction)()
        currMedium = currComp.MediumList(0)
        currMedium.SFNspec = "Y'"
        Assert.True(decodeFileName("'Misty Morning' by Ann Able of Alpha CC in PDI-Nature.jpg"))
        Dim er As clsEntry = sfnEntrant.entries.Single
        Assert.Equal({"Ann Able", "Alpha CC", "Nature", "Misty Morning"}, {sfnEntrant.ShortName, sfnEntrant.ClubName, er.entryClass.Name, er.Text})
        Assert.True(er.TextIsTitle)

        currMedium.SFNspec = "N'N_C_T"
        Assert.True(decodeFileName("Bob Baker_Open_Dawn.jpg"))
        er = sfnEntrant.entries.Single
        Assert.Equal({"Bob Baker", "Open", "Dawn"}, {sfnEntrant.ShortName, er.entryClass.Name, er.Text})
        Assert.False(er.TextIsTitle)

        Using answers As New DialogAnswers("OK", "Ignore")
            Assert.False(decodeFileName("badname.jpg"))
            currMedium.SFNspec = "P"
            Assert.False(decodeFileName("Cy Cole Evening Light.jpg"))
            Assert.Equal(2, answers.Seen.Count)
            Assert.Contains("is not a class in this competition", answers.Seen(1))
        End Using
        CloseMainForm(True)
    End Sub

    ''' <summary>
    ''' An image dropped on Ann's entry whose structured name gives Bob: "Go to that entrant" adds
    ''' the entry to Bob and shows him.
    ''' </summary>
    <Fact>
    Public Sub ImageNamedForAnotherEntrantGoesToThatEntrant()
        Dim root As String = newSandbox()
        openCompetition(root)
        currComp.MediumList(0).SFNspec = "N'N_C_T"
        Dim photo As String = Path.Combine(root, "Bob Baker_Open_Dawn.jpg")
        File.Copy(Path.Combine(currComp.ImageFolder, "img1.jpg"), photo)
        Dim frm As New frmEntry With {.entrant = currEntrantList.Find(Function(e) e.FirstName = "Ann")}
        Using program = showInProgram(frm), answers As New DialogAnswers("Go to that entrant", "No")
            imageBox(frm, 0, 1).Text = photo
            Assert.Equal("Bob Baker", frm.cboEntrant.Text)
        End Using
        Dim bob As clsEntrant = currEntrantList.Find(Function(e) e.FirstName = "Bob")
        Assert.Equal({"Picture 4", "Dawn"}, bob.findMedium("PDI").findClass("Open").EntryList.Select(Function(e) e.Text))
        Assert.Equal({"Picture 1"}, currEntrantList.Find(Function(e) e.FirstName = "Ann").findMedium("PDI").findClass("Open").EntryList.Select(Function(e) e.Text))
    End Sub

    ' ---------------- 3. entrants ----------------

    ''' <summary>
    ''' Edit entrants from the menu: Bob becomes a paid-up home club member with his honours, a last
    ''' name typed in part is completed from the members, and Cy is removed; the entrants and the
    ''' members list are saved.
    ''' </summary>
    <Fact>
    Public Sub EditEntrantsSetsMembershipCompletesNamesAndRemoves()
        openCompetition(newSandbox())
        optHomeClubName = "Alpha CC"
        Dim menu As frmAction = startMenu(Of frmAction)()
        clsClub.setSortKey(cskName)
        getClub("Alpha CC")
        membersList.Add(New clsEntrant(Nothing) With {.FirstName = "Mo", .LastName = "Member", .Email = "mo@example.org"})
        Dim completed As String = ""
        whenShown(Of frmUpdateEntrant)(Sub(f)
                                           f.lstEntrants.SelectedIndex = f.lstEntrants.Items.IndexOf("Bob Baker")
                                           f.txtHonours.Text = "lrps, efiap/b"
                                           f.chkClubMember.Checked = True
                                           f.chkPaidUp.Checked = True
                                           f.cmdUpdate.PerformClick()
                                           f.lstEntrants.SelectedIndex = f.lstEntrants.Items.IndexOf("Cy Cole")
                                           f.txtLastName.Text = "Me"
                                           completed = f.txtFirstName.Text & " " & f.txtLastName.Text
                                           Using New DialogAnswers("Yes")
                                               f.cmdRemove.PerformClick()
                                           End Using
                                           f.cmdAcceptReturn.PerformClick()
                                       End Sub)
        menu.cmdEntrants.PerformClick()
        CloseMainForm(True)

        Assert.Equal("Mo Member", completed)
        EntrantList.Clear()
        importProperties(currComp.entrantsFilePath)
        Assert.Equal({"Ann", "Bob"}, EntrantList.Select(Function(e) e.FirstName))
        Dim bob As clsEntrant = EntrantList(1)
        Assert.Equal({"Alpha CC", "LRPS EFIAP/b"}, {bob.ClubName, bob.Honours})
        Assert.True(bob.IsLocalMember AndAlso bob.IsPaidUp)
        importMembers()
        Assert.Contains(membersList, Function(m) m.ShortName = "Bob Baker" AndAlso m.IsPaidUp)
    End Sub

    ''' <summary>
    ''' A name typed into Edit entrants with no entrant selected is added as a new entrant, even when
    ''' another screen left an entrant in currEntrant; that entrant keeps its name.
    ''' </summary>
    <Fact>
    Public Sub ANewEntrantTypedInEditEntrantsLeavesTheOthersAsTheyWere()
        openCompetition(newSandbox())
        Dim menu As frmAction = startMenu(Of frmAction)()
        currEntrant = currEntrantList.Find(Function(e) e.FirstName = "Ann")
        whenShown(Of frmUpdateEntrant)(Sub(f)
                                           f.txtLastName.Text = "Ford"
                                           f.txtFirstName.Text = "Fay"
                                           f.txtEmail.Text = "fay@example.org"
                                           f.cmdUpdate.PerformClick()
                                           f.cmdAcceptReturn.PerformClick()
                                       End Sub)
        menu.cmdEntrants.PerformClick()
        CloseMainForm(True)

        EntrantList.Clear()
        importProperties(currComp.entrantsFilePath)
        Assert.Equal({"Ann Able", "Bob Baker", "Cy Cole", "Fay Ford"}, EntrantList.Select(Function(e) e.ShortName).OrderBy(Function(n) n))
    End Sub

    ' ---------------- 4. lists ----------------

    ''' <summary>
    ''' The entrant list exports one line per entrant with the count in each class (to CSV where
    ''' there is no Excel), and the orphan images are moved beside the image folder.
    ''' </summary>
    <Fact>
    Public Sub EntrantListExportsAndOrphansAreMoved()
        Dim root As String = newSandbox()
        openCompetition(root)
        Dim csv As String = Path.Combine(root, "entrants.csv")
        Dim list As New frmEntrantList
        Using program = showInProgram(list)
            answerFileBox(csv, "Save")
            list.cmdExport.PerformClick()
        End Using
        Dim lines As String() = File.ReadAllLines(csv)
        Assert.Contains(",,,Open PDI,Nature PDI,Mono Prints,Total", lines)
        Assert.Contains("Cole,Cy,cy@example.org,1,1,,2", lines)
        Assert.DoesNotContain(lines, Function(l) l.Contains("False"))

        File.Copy(Path.Combine(currComp.ImageFolder, "img1.jpg"), Path.Combine(currComp.ImageFolder, "stray.jpg"))
        Dim menu As frmAction = startMenu(Of frmAction)()
        whenShown(Of frmOrphans)(Sub(f) f.cmdApply.PerformClick())
        menu.cmdOrphans.PerformClick()
        CloseMainForm(True)
        Assert.True(File.Exists(Path.Combine(root, "comp", "Orphan Images", "stray.jpg")))
        Assert.False(File.Exists(Path.Combine(currComp.ImageFolder, "stray.jpg")))
    End Sub

    ' ---------------- 5. e-mail ----------------

    ''' <summary>
    ''' A message with an attachment to a chosen entrant is queued for the mailer (its batch file
    ''' holds the text, the attachment and the address), and a mail written to an entrant from the
    ''' entry editor reaches the SMTP sink.
    ''' </summary>
    <Fact>
    Public Sub MessagesAreQueuedForTheMailerOrSentFromTheEditor()
        Using sink As TestServer = TestServer.smtpSink(tempFolder("mail"))
            Dim root As String = newSandbox(sink.Port)
            openCompetition(root)
            optOrgID = "testclub"
            File.WriteAllText(EmailLogFile, "")
            ' The mailer is a program that only starts, so the batch stays for the test.
            optProgramFilesFolder = Directory.CreateDirectory(Path.Combine(root, "programs", "IXRORIO_Utility")).Parent.FullName
            File.Copy("/bin/true", Path.Combine(optProgramFilesFolder, "IXRORIO_Utility", "VelraRia.exe"))
            Dim attachment As String = Path.Combine(currComp.ImageFolder, "img1.jpg")
            Dim send As New frmSendEmail
            Using program = showInProgram(send)
                send.btnSpecificEntrants.Checked = True
                send.txtSubject.Text = "Hanging day"
                send.txtText.Text = "Please come and hang the prints."
                answerFileBox(attachment, "Open")
                send.cmdAddAttachment.PerformClick()
                Dim sent As DialogAnswers = Nothing
                whenShown(Of frmSelectEntrant)(Sub(f)
                                                   f.lsvEntrants.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "Bob Baker").Selected = True
                                                   sent = New DialogAnswers("OK")
                                                   f.cmdSelect.PerformClick()
                                               End Sub)
                send.cmdSend.PerformClick()
                sent.Dispose()
            End Using
            Dim batch As String = File.ReadAllText(Directory.GetFiles(Path.Combine(root, "data"), "B*", SearchOption.AllDirectories).Single)
            Assert.Contains("|general|Hanging day|", batch)
            Assert.Contains("TPlease come and hang the prints.", batch)
            Assert.Contains("A" & attachment, batch)
            Assert.Contains("Rbob@example[org", batch)

            Dim frm As New frmEntry With {.entrant = currEntrantList.Find(Function(e) e.FirstName = "Ann")}
            Using program = showInProgram(frm), answers As New DialogAnswers("OK")
                whenShown(Of EmailTextEditor)(Sub(f)
                                                  f.Body = "Your prints have arrived."
                                                  f.cmdSend.PerformClick()
                                              End Sub)
                frm.cmdEmail.PerformClick()
            End Using
            Assert.Contains(sink.mails(), Function(m) m.Contains("To: ann@example.org") AndAlso m.Contains("Your prints have arrived."))
        End Using
    End Sub

    ' ---------------- 6. score sheets and labels ----------------

    ''' <summary>
    ''' Score sheets from the menu, previewed: one document for each class with entries, each with
    ''' its table drawn; then a print's label, previewed in debug mode, from the entry editor's
    ''' Print label button with the label layout that the organiser set up.
    ''' </summary>
    <Fact>
    Public Sub ScoreSheetsAndALabelArePreviewed()
        Assert.True(Drawing.Printing.PrinterSettings.InstalledPrinters.Count > 0, "printing needs a printer (CUPS with a PDF queue)")
        openCompetition(newSandbox())
        Dim menu As frmAction = startMenu(Of frmAction)()
        Dim pages As New List(Of Integer)
        Using previewPages(pages)
            menu.cmdScoresheets.PerformClick()
            Application.OpenForms.OfType(Of frmSelectScoresheets).Single.cmdNext.PerformClick()
            Dim sheets As frmPrintEntries = Application.OpenForms.OfType(Of frmPrintEntries).Single
            sheets.chkPreview.Checked = True
            sheets.cmdPrint.PerformClick()
        End Using
        Assert.Equal({1, 1, 1}, pages)

        pages.Clear()
        Dim spec As New clsLabelPrinterSpec(Nothing) With {.Portrait = True}
        Dim label As New clsLabelSpec(spec) With {.Name = "Print"}
        spec.LabelSpecList.Add(label)
        label.LabelElementList.Add(New clsLabelElement(label) With {.Name = "Title", .Left = 10, .Top = 10})
        label.LabelElementList.Add(New clsLabelElement(label) With {.Name = "BarCode", .Left = 10, .Top = 60, .IsText = False})
        exportProperties(New List(Of clsLabelPrinterSpec) From {spec}, appFamilyFolder("Labels_Specification.xml"))
        LabelPrinterSpecList.Clear()
        optDebug = True
        Try
            Dim frm As New frmEntry With {.entrant = currEntrantList.Find(Function(e) e.FirstName = "Bob")}
            showForm(frm)
            frm.tcEntries.SelectedIndex = 1
            Application.DoEvents()
            Using previewPages(pages)
                CType(frameOf(frm, 1, 0).Controls("pnlData").Controls("pnlCommands").Controls("cmdPrintLabel"), Button).PerformClick()
            End Using
        Finally
            optDebug = False
            CloseMainForm(True)
        End Try
        Assert.Equal({1}, pages)
    End Sub

    ' ---------------- what the jobs rest on ----------------

    ''' <summary>
    ''' Validate's fix for a club over its class limits: the club's entries in the class are listed
    ''' and the ticked one is deleted.
    ''' </summary>
    <Fact>
    Public Sub ClubEntriesOverTheLimitAreDeleted()
        openCompetition(newSandbox())
        currClass = currComp.MediumList(0).ClassList(0)
        Dim frm As New frmEditClubEntrants With {.clubname = "Alpha CC"}
        Using program = showInProgram(frm), answers As New DialogAnswers("Yes")
            Assert.Equal(2, frm.clbEntries.Items.Count)
            frm.clbEntries.SetItemChecked(1, True)
            frm.cmdDelete.PerformClick()
            Assert.Equal(1, frm.clbEntries.Items.Count)
        End Using
        Assert.Empty(currEntrantList.Find(Function(e) e.FirstName = "Cy").findMedium("PDI").findClass("Open").EntryList)
    End Sub

    ''' <summary>
    ''' Portfolio titles: the titles typed for the entrant's image sets become the medium's
    ''' portfolio titles and the texts of its portfolio entries.
    ''' </summary>
    <Fact>
    Public Sub PortfolioTitlesNameTheImageSets()
        openCompetition(newSandbox())
        Dim pdi As clsMedium = currComp.MediumList(0)
        pdi.IsPortfolio = True
        Dim pf As New clsClass(pdi) With {.Name = "Portfolio", .isPortfolio = True}
        pdi.ClassList.Insert(0, pf)
        Dim ann As clsEntrant = currEntrantList.Find(Function(e) e.FirstName = "Ann")
        Dim annPdi As clsMedium = ann.findMedium("PDI")
        Dim set1 As New clsEntry(Nothing) With {.Text = "Set"}
        addEntryToEntrant(ann, pf, set1)
        annPdi.ClassList.Remove(set1.entryClass)
        annPdi.ClassList.Insert(0, set1.entryClass)
        set1.entryClass.isPortfolio = True
        Dim frm As New frmEntry With {.entrant = ann}
        Using program = showInProgram(frm)
            whenShown(Of frmPFtitles)(Sub(f)
                                          f.Controls.OfType(Of TextBox).Single.Text = "Coastlines"
                                          f.cmdApply.PerformClick()
                                      End Sub)
            Assert.True(frm.cmdPFtitles.Visible)
            frm.cmdPFtitles.PerformClick()
        End Using
        Assert.Equal("Coastlines", annPdi.PFTitle(1))
        Assert.Equal("Coastlines", set1.Text)
    End Sub

    <Fact>
    Public Sub PortfolioTitlesOpenForAMediumWithOnlyThePortfolioClass()
        openCompetition(newSandbox())
        Dim pdi As clsMedium = currComp.MediumList(0)
        pdi.IsPortfolio = True
        Dim pf As New clsClass(pdi) With {.Name = "Portfolio", .isPortfolio = True}
        pdi.ClassList.Insert(0, pf)
        currEntrant = currEntrantList.Find(Function(e) e.FirstName = "Ann")
        currEntrant.findMedium("PDI").ClassList.Clear()
        Dim set1 As New clsEntry(Nothing) With {.Text = "Set"}
        addEntryToEntrant(currEntrant, pf, set1)
        set1.entryClass.isPortfolio = True
        currMedium = pdi
        Dim frm As New frmPFtitles
        Using program = showInProgram(frm)
            Assert.Single(frm.Controls.OfType(Of TextBox))
        End Using
    End Sub

    ' ---------------- helpers ----------------

    Private Sub openCompetition(root As String)
        Dim compPath As String = makeCompetition(Path.Combine(root, "comp")).CompFilePath
        currComp = Nothing
        Assert.True(importCompetition(compPath))
        currComp.ProjectorResolutionX = 1920
        currComp.ProjectorResolutionY = 1080
    End Sub

    Private Function tempFolder(name As String) As String
        Return Path.Combine(Path.GetTempPath(), "pcs-" & name & "-" & Guid.NewGuid.ToString("N").Substring(0, 8))
    End Function

    ''' <summary>
    ''' Until disposed, each print preview that shows is laid out again into page images and
    ''' closed: pages gets its page count, or 0 when its first page holds no drawing.
    ''' </summary>
    Private Function previewPages(pages As List(Of Integer)) As IDisposable
        Return whenPreviewed(Sub(images)
                                 Dim page As New Bitmap(images(0).Image)
                                 Dim inked As Boolean = Enumerable.Range(0, page.Width \ 4).Any(Function(x) Enumerable.Range(0, page.Height \ 8).Any(Function(y) page.GetPixel(x * 4, y * 8).GetBrightness < 0.5))
                                 pages.Add(If(inked, images.Length, 0))
                             End Sub)
    End Function

    ''' <summary>
    ''' Answers the next file box with a path and its button as DialogAnswers does, but half a second
    ''' after it shows: Mono's file boxes can lock up when answered the moment they show.
    ''' </summary>
    Private Sub answerFileBox(filePath As String, button As String)
        Dim seenFor As Integer = 0
        Dim watch As New Timer With {.Interval = 100}
        AddHandler watch.Tick, Sub()
                                   Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   If box Is Nothing Then Return
                                   seenFor += 1
                                   If seenFor < 5 Then Return
                                   watch.Stop()
                                   Dim ctls As List(Of Control) = DialogAnswers.allControls(box)
                                   ctls.First(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle <> ComboBoxStyle.DropDownList)).Text = filePath
                                   ctls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
                               End Sub
        watch.Start()
    End Sub

    ''' <summary>The frame of an entry: the frameNo'th of the first class of the medium tab.</summary>
    Private Function frameOf(frm As frmEntry, medium As Integer, frameNo As Integer) As Control
        Return frm.tcEntries.TabPages(medium).Controls("tabClasses").Controls(0).Controls(frameNo)
    End Function

    Private Function imageBox(frm As frmEntry, medium As Integer, frameNo As Integer) As Control
        Return frameOf(frm, medium, frameNo).Controls("pnlData").Controls("pnlImageFile").Controls("txtImageFile")
    End Function
End Class

Imports System.Drawing.Printing
Imports System.IO
Imports Xunit

''' <summary>
''' One test a job of the competition creator's e-mail texts, label printer, web theme and member
''' and club lists, through its screens, on an exhibition "Test Salon" made in a sandbox;
''' then the rules that these jobs rest on: CSV quoting and delimiters, and the labels' bar code.
''' </summary>
<Collection("BelneNia")>
Public Class TextsLabelsThemeListsTests

    ''' <summary>The loopback address that the FTP server of these tests listens on.</summary>
    Private Const Host As String = "127.0.0.129"
    ''' <summary>
    ''' Sandbox folder of the current test, set by newExhibition or newSandbox; every file path that
    ''' a test builds or checks lies under it. Tests in one xUnit collection run one after another,
    ''' and this shared field and the program-wide settings below rely on that.
    ''' </summary>
    Private root As String

    ''' <summary>A sandbox with the organisation "club" and the exhibition as the current competition.</summary>
    Private Function newExhibition(Optional smtpPort As Integer = 2525) As clsCompetition
        ' The sandbox is made first so that each setting written below lands in this test's fresh
        ' state. The SMTP port lets the e-mail test send the program's outgoing mail to its sink,
        ' while other tests keep the default 2525.
        root = newSandbox(smtpPort)
        ' An empty email.log is put in the sandbox before any screen runs.
        File.WriteAllText(Path.Combine(root, "email.log"), "")
        appIsExhibition = True
        optHomeClubName = "Testville CC"
        optOrgID = "club"
        optPCSentryFTPUserID = "club"
        ' The FTP password is kept only in its Encrypt form, keyed by the organisation ID "club";
        ' the plain "secret" is what the FTP test server of the web theme test accepts.
        optPCSentryFTPPassword = Encrypt("secret", "club")
        ' The competition is built in the "Salon" folder, and later paths such as Salon\Email_Text
        ' rest on that name.
        Dim comp As clsCompetition = makeCompetition(Path.Combine(root, "Salon"))
        comp.IsExhibition = True
        comp.QueryEmail = "secretary@example.org"
        Return comp
    End Function

    Private Shared Sub raise(ctl As Control, handler As String, e As EventArgs)
        ' OnMouseDown and the other On-methods are protected members of Control, so reflection
        ' finds the non-public instance method by name and invokes it with the given arguments.
        ' The control then sees the same event that a real mouse would raise.
        GetType(Control).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, {e})
    End Sub

    ' ---------------- 1. e-mail texts ----------------

    <Fact>
    Public Sub AnEmailTextIsEditedTestSentWithItsAttachmentSavedAndReset()
        ' The sink records each message sent to its port in a folder of its own, named with a
        ' fresh GUID so that runs never see each other's mail.
        Using sink As TestServer = TestServer.smtpSink(Path.Combine(Path.GetTempPath(), "pcs-mail-" & Guid.NewGuid.ToString("N")))
            newExhibition(sink.Port)
            Dim rules As String = Path.Combine(root, "rules.pdf")
            File.WriteAllText(rules, "%PDF-1.4")
            Dim index As New frmEmailEditorIndex
            Using showInProgram(index)
                ' The editor's steps are registered before cmdInvitation opens the editor at the
                ' end, so that they run while the editor is on screen.
                whenShown(Of frmEmailEditor)(
                    Sub(editor)
                        editor.txtHTML.Text = "<p>Dear , please enter %Exhibition.</p>"
                        ' The caret goes just after "<p>Dear " (8 characters), so choosing
                        ' %Entrant inserts it there: the saved body becomes "<p>Dear %Entrant,
                        ' please enter %Exhibition.</p>", as checked below.
                        editor.txtHTML.SelectionStart = 8
                        editor.lstPlaceHolders.SelectedItem = "%Entrant"
                        editor.txtSubject.Text = "Invitation to %Exhibition"
                        whenShown(Of frmEmailAttachment)(Sub(att)
                                                             ' The file dialog is answered with the rules file
                                                             ' and its Open button; the answers last only to the
                                                             ' end of this Using block.
                                                             Using New DialogAnswers(rules & "|Open")
                                                                 att.cmdAdd.PerformClick()
                                                             End Using
                                                             att.cmdReturn.PerformClick()
                                                         End Sub)
                        ' The attachment screen's steps were registered just above, and cmdAttach
                        ' now opens that screen.
                        editor.cmdAttach.PerformClick()
                        ' The first answer gives the test address and OK, and the second
                        ' acknowledges the send. The message reaches the sink with its
                        ' placeholders filled: %Entrant as "Test Entrant" and %Exhibition as "Test
                        ' Salon".
                        Using New DialogAnswers("tester@example.org|OK", "OK")
                            editor.cmdTest.PerformClick()
                        End Using
                        ' Saving keeps the placeholders in the stored text; only the test message
                        ' has them filled.
                        editor.cmdSendSave.PerformClick()
                    End Sub)
                index.cmdInvitation.PerformClick()
                pump()
                ' Single requires exactly one message in the sink: the test send, and nothing from
                ' saving.
                Dim mail As String = sink.mails().Single()
                Assert.Contains("Subject: Invitation to Test Salon", mail)
                Assert.Contains("Dear Test Entrant, please enter Test Salon.", mail)
                Assert.Contains("rules.pdf", mail)
                ' The test message's acceptance threshold is made up for it and stays out of the exhibition.
                Assert.All(currComp.MediumList.SelectMany(Function(m) m.ClassList), Sub(c) Assert.Equal(0, c.AcceptanceThreshold))
                Dim saved As String = Path.Combine(root, "Salon", "Email_Text", "Invitation.txt")
                ' The saved text is one "sub:" line for the subject, one "att:" line with the full
                ' path for each attachment, then the HTML body.
                Assert.Equal({"sub:Invitation to %Exhibition", "att:" & rules, "<p>Dear %Entrant, please enter %Exhibition.</p>"}, File.ReadAllLines(saved))
                ' After a save the invitation's checkbox reads Unchecked.
                Assert.Equal(CheckState.Unchecked, index.chkInvitation.CheckState)

                index.chkInvitation.Checked = True
                ' Reset is tried with the box checked. It deletes the saved file and leaves the
                ' box Indeterminate.
                index.cmdReset.PerformClick()
                Assert.False(File.Exists(saved))
                Assert.Equal(CheckState.Indeterminate, index.chkInvitation.CheckState)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ASavedTextKeepsItsAttachmentsWhenSavedAgain()
        newExhibition()
        Dim saved As String = Path.Combine(root, "Salon", "Email_Text", "Reminder.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(saved))
        ' The one attachment has a space in its path and must come back exactly as written after a
        ' save with no edits.
        File.WriteAllLines(saved, {"sub:Last days for %Exhibition", "att:/data/entry form.pdf", "<p>Entries close soon.</p>"})
        Dim editor As New frmEmailEditor With {.messageType = "Reminder"}
        Using showInProgram(editor)
            ' Only the body line shows in the HTML box; the sub: and att: lines are read apart
            ' from it.
            Assert.Equal("<p>Entries close soon.</p>", editor.txtHTML.Text)
            editor.cmdSendSave.PerformClick()
        End Using
        Assert.Equal({"sub:Last days for %Exhibition", "att:/data/entry form.pdf", "<p>Entries close soon.</p>"}, File.ReadAllLines(saved))
        ' A text with nothing saved starts afresh, with none of the last text's subject.
        Dim other As New frmEmailEditor With {.messageType = "Invitation"}
        Using showInProgram(other)
            ' An Invitation with no saved file starts from the subject "%exhibition" in lower
            ' case, not from the Reminder subject shown just before.
            Assert.Equal("%exhibition", other.txtSubject.Text)
        End Using
    End Sub

    ' ---------------- 2. label printer ----------------

    <Fact>
    Public Sub ALabelLayoutIsTestPrintedToThePreviewAndApplied()
        ' With no installed printer the test fails here, with a message, instead of inside the
        ' preview.
        Assert.True(PrinterSettings.InstalledPrinters.Count > 0, "printing needs a printer (CUPS with a PDF queue)")
        newExhibition()
        Dim logo As String = Path.Combine(root, "logo.png")
        ' A 200 by 100 all-black logo gives dark pixels wherever the logo is drawn.
        Using bmp As New Bitmap(200, 100)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.Black)
            End Using
            bmp.Save(logo, Imaging.ImageFormat.Png)
        End Using
        Dim seed As New clsLabelPrinterSpec(Nothing) With {.FontFamily = "Liberation Serif", .FontSize = 12}
        ' The seed spec written to Labels_Specification.xml fixes the font family and size that
        ' the screen loads, so the later export can be checked for "Liberation Serif".
        exportProperties(New List(Of clsLabelPrinterSpec) From {seed}, appFamilyFolder("Labels_Specification.xml"), False, False, False)
        Dim frm As New frmLabelPrinterSpec
        Using showInProgram(frm)
            ' The first installed printer is chosen, and its name is compared after the export.
            frm.cboPrinters.SelectedIndex = 0
            frm.txtLogo.Text = logo
            frm.cmdReset.PerformClick()
            ' The elements are dragged from the list onto the label, as the user does.
            For Each drop In {({"Exhibition", 10, 10}), ({"Logo", 200, 10}), ({"ScoreBox", 10, 60}), ({"BarCode", 100, 150})}
                Dim elem As Control = frm.grpElements.Controls.Cast(Of Control).First(Function(c) TypeOf c.Tag Is clsLabelElement AndAlso CType(c.Tag, clsLabelElement).Name = drop(0))
                ' The mouse event arguments hold only the element-local point (2, 2) on press and
                ' release. The drop point comes from the real cursor, set before each raise.
                Cursor.Position = elem.PointToScreen(New Point(2, 2))
                raise(elem, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
                Cursor.Position = frm.pnlLabel.PointToScreen(New Point(drop(1) + 2, drop(2) + 2))
                raise(elem, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
            Next

            ' The test label is laid out again into a page image, whose ink is counted in the
            ' score box's square and beside it.
            Dim inkInBox, inkBeside As Integer
            ' The click does not return until the preview closes, yet the asserts after it read
            ' what the tick stores. So a timer checks every 100 ms for a visible
            ' PrintPreviewDialog and does its work inside that wait.
            Dim watch As New Timer With {.Interval = 100}
            AddHandler watch.Tick, Sub()
                                       Dim dlg = Application.OpenForms.OfType(Of PrintPreviewDialog).FirstOrDefault(Function(x) x.Visible)
                                       If dlg Is Nothing Then Return
                                       ' The timer stops before the work, so a later tick cannot
                                       ' print a second time.
                                       watch.Stop()
                                       ' A PreviewPrintController renders the pages to images
                                       ' instead of a printer; printing again with it gives the
                                       ' test the page that the preview showed.
                                       Dim pc As New PreviewPrintController
                                       dlg.Document.PrintController = pc
                                       dlg.Document.Print()
                                       Dim page As New Bitmap(pc.GetPreviewPageInfo()(0).Image)
                                       ' scale turns label units into image pixels. PhysicalSize
                                       ' is in hundredths of an inch, so an image 850 pixels wide
                                       ' over a page 850 hundredths wide gives a scale of 1, and
                                       ' label point (10, 60) is pixel (10, 60).
                                       Dim scale As Single = page.Width / CSng(pc.GetPreviewPageInfo()(0).PhysicalSize.Width)
                                       ' ink samples each point of a w by h rectangle and counts
                                       ' those darker than half brightness. A 20 by 20 box gives
                                       ' at most 400, and the assertion needs more than 20.
                                       Dim ink = Function(x As Integer, y As Integer, w As Integer, h As Integer) Enumerable.Range(x, w).Sum(Function(px) Enumerable.Range(y, h).Count(Function(py) page.GetPixel(CInt(px * scale), CInt(py * scale)).GetBrightness < 0.5))
                                       ' The score box's place is read from the live "Print"
                                       ' layout, which holds the dropped elements before Apply.
                                       Dim box = LabelPrinterSpecList(0).LabelSpecList.Find(Function(l) l.Name = "Print").LabelElementList.Find(Function(e) e.Name = "ScoreBox")
                                       inkInBox = ink(CInt(box.Left), CInt(box.Top), CInt(box.Width), CInt(box.Height))
                                       ' The strip that must stay blank is 40 units wide, starts 5
                                       ' units right of the box and is as tall as the box; the
                                       ' logo and bar code are dropped clear of it.
                                       inkBeside = ink(CInt(box.Left + box.Width + 5), CInt(box.Top), 40, CInt(box.Height))
                                       dlg.Close()
                                   End Sub
            watch.Start()
            frm.cmdTestPrint.PerformClick()
            Assert.True(inkInBox > 20, "the score box is drawn")
            Assert.Equal(0, inkBeside)
            ' The printer name and screen DPI are taken before Apply, to be compared with the
            ' exported file.
            Dim printer As String = frm.cboPrinters.Text
            Dim dpi As Single = frm.CreateGraphics.DpiX
            frm.cmdApply.PerformClick()

            ' Clearing the list before the import makes the asserts below read only what Apply
            ' wrote to the file.
            LabelPrinterSpecList.Clear()
            importProperties(appFamilyFolder("Labels_Specification.xml"), False)
            With LabelPrinterSpecList.Single()
                Assert.Equal(printer, .PrinterName)
                Assert.Equal(logo, .Logo)
                Assert.Equal("Liberation Serif", .FontFamily)
                Dim print = .LabelSpecList.Find(Function(l) l.Name = "Print").LabelElementList
                Assert.Equal({"BarCode", "Exhibition", "Logo", "ScoreBox"}, print.Select(Function(e) e.Name).OrderBy(Function(n) n))
                ' The bar code was dropped at x = 100 pixels. Stored in hundredths of an inch that
                ' is 100 × 100 / dpi, which is 104.17 at 96 DPI, compared to one decimal place.
                Assert.Equal(100 * 100 / dpi, print.Find(Function(e) e.Name = "BarCode").Left, 1)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub ALinesWidthIsKeptWhenTheLayoutIsAppliedAgain()
        newExhibition()
        Dim print As New clsLabelSpec(Nothing) With {.Name = "Print"}
        ' The Line element is 150 wide, and nothing is changed on screen, so Apply must write it
        ' back as it came.
        print.LabelElementList.Add(New clsLabelElement(Nothing) With {.Name = "Line", .Left = 10, .Top = 50, .Width = 150})
        Dim seed As New clsLabelPrinterSpec(Nothing) With {.FontFamily = "Liberation Serif", .FontSize = 12}
        seed.LabelSpecList.Add(print)
        exportProperties(New List(Of clsLabelPrinterSpec) From {seed}, appFamilyFolder("Labels_Specification.xml"), False, False, False)
        Dim frm As New frmLabelPrinterSpec
        Using showInProgram(frm)
            frm.cmdApply.PerformClick()
        End Using
        LabelPrinterSpecList.Clear()
        importProperties(appFamilyFolder("Labels_Specification.xml"), False)
        ' The width is compared to zero decimal places, so 150 must come back whole after export
        ' and import.
        Assert.Equal(150, LabelPrinterSpecList.Single().LabelSpecList.Find(Function(l) l.Name = "Print").LabelElementList.Single(Function(e) e.Name = "Line").Width, 0)
    End Sub

    ' ---------------- 3. web theme ----------------

    <Fact>
    Public Sub AWebThemeIsSavedAndUploadedToTheWebEntrySite()
        Dim comp As clsCompetition = newExhibition()
        ' These are the competition's web entry login and folder; the theme file is checked in
        ' that folder under the club's FTP root.
        comp.PCSEntryFTPUserID = "club"
        comp.PCSEntryFTPPassword = Encrypt("secret", "club")
        comp.PCSEntryDirectory = "Salon-270101120000"
        comp.Theme = ""
        Dim site As String = Path.Combine(root, "site")
        ' The web entry server serves the site folder. The FTP server on the loopback Host gives
        ' user "club" with password "secret" the root site\club, so uploads land there.
        Using web As TestServer = TestServer.webEntry(site), ftp As TestServer = TestServer.ftp(Path.Combine(site, "club"), "club", "secret", Host)
            optPCSServer = "http://localhost:" & web.Port
            optFTPServer = Host
            optUseHTTPS = False
            Dim frm As New frmUpdateCss
            ' The templates and the screen are both disposed when this block ends; the templates
            ' folder is removed only if this test put it there.
            Using templates = templatesBesideTheHost(), program = showInProgram(frm)
                ' The "Blue" default is chosen first, then the header text colour is set to orange
                ' over it.
                frm.cboDefault.SelectedItem = "Blue"
                frm.cpHeaderText.Color = Color.Orange
                ' The add-font steps are registered before cmdAddFont opens that screen. Gill Sans
                ' with Arial checked makes the entry "Gill Sans,Arial", which the header font list
                ' then offers.
                whenShown(Of frmAddFont)(Sub(add)
                                             add.cboFontName.Text = "Gill Sans"
                                             add.btnArial.Checked = True
                                             add.cmdApply.PerformClick()
                                         End Sub)
                frm.cmdAddFont.PerformClick()
                frm.cboHeaderText.SelectedItem = "Gill Sans,Arial"
                frm.cboHeaderTextFS.SelectedItem = 28
                ' "Yes" answers the question that Apply asks.
                Using New DialogAnswers("Yes")
                    frm.cmdApply.PerformClick()
                End Using
            End Using
        End Using
        ' The design settings hold one line for each element as name|colour|size|font, so the
        ' header reads "HeaderText|Orange|28|Gill Sans,Arial". The added font has a line of its
        ' own: "A" followed by the font name.
        Dim settings As String() = File.ReadAllLines(appFamilyFolder("WebPageDesignSettings.txt"))
        Assert.Contains("HeaderText|Orange|28|Gill Sans,Arial", settings)
        Assert.Contains("AGill Sans", settings)
        ' The stylesheet reaches the FTP root under Themes, named after the organisation ID.
        Dim css As String = File.ReadAllText(Path.Combine(site, "club", "Themes", "club.css"))
        Assert.Contains("#header { background-color: #000040; color: Orange; font-family: Gill Sans,Arial; font-size: 28px;", css)
        ' The theme file reaches the competition's folder under the competition's name.
        Assert.True(File.Exists(Path.Combine(site, "club", "Salon-270101120000", "Test Salon.pcss")))
    End Sub

    ''' <summary>
    ''' The theme screen reads its templates from the program's start folder, which under a test
    ''' host is the host's: they are put there (from the test's output) until disposed.
    ''' </summary>
    Private Shared Function templatesBesideTheHost() As IDisposable
        ' Under a test host Application.StartupPath is the host's folder, not the test output
        ' folder given by AppDomain.BaseDirectory.
        Dim folder As String = Path.Combine(Application.StartupPath, "WebPageDesignTemplates")
        ' A folder that is already present is left in place: a TempFolder with an empty path
        ' deletes nothing on Dispose.
        If Directory.Exists(folder) Then Return New TempFolder("")
        FileIO.FileSystem.CopyDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WebPageDesignTemplates"), folder)
        Return New TempFolder(folder)
    End Function

    ''' <summary>Deletes its folder, if any, when disposed.</summary>
    Private Class TempFolder
        Implements IDisposable
        ''' <summary>
        ''' The folder is empty when nothing is to be deleted.
        ''' </summary>
        Private ReadOnly folder As String
        Friend Sub New(folder As String)
            Me.folder = folder
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            ' The delete is recursive and takes the copied templates with it.
            If folder <> "" Then Directory.Delete(folder, True)
        End Sub
    End Class

    ' ---------------- 4. members and clubs ----------------

    Private Function membersCsv() As String
        Dim csv As String = Path.Combine(root, "members.csv")
        ' The file has a header, then Ann's row with a quoted address that holds a comma. Cy's row
        ' has no member number, a first name with doubled quotes for Cy "CJ", and "No" as paid.
        ' The final empty element ends the file with CR LF.
        File.WriteAllText(csv, String.Join(vbCrLf, {
            "Member No.,First name,Last name,Photographic honours,Email address,Phone number,Paid up,Address 1,Address 2,Address 3,Address 4,Address 5",
            "M1,Ann,Able,ARPS,ann@example.org,01234 567890,Y,""1 Oak Road, Flat 2"",Testville,,,",
            ",""Cy """"CJ"""""",Cole,,cy@example.org,,No,,,,,", ""}))
        Return csv
    End Function

    <Fact>
    Public Sub MembersAreImportedFromACsvFileAndExportedTabDelimited()
        newExhibition()
        ' Ann already exists with an old e-mail. The import matches her, so the list ends with two
        ' members and her details from the file.
        membersList = New List(Of clsEntrant) From {New clsEntrant(Nothing) With {.FirstName = "Ann", .LastName = "Able", .Email = "old@example.org"}}
        Dim frm As New frmUpdateMemberData
        Using showInProgram(frm)
            ' chkHeader makes the first row a header. chkCSVpaid reads the Paid up column, where Y
            ' counts as paid and No does not.
            frm.chkHeader.Checked = True
            frm.chkCSVpaid.Checked = True
            Using New DialogAnswers(membersCsv() & "|Open", "OK")
                frm.cmdImport.PerformClick()
            End Using
            Assert.Equal(2, membersList.Count)
            Dim ann = membersList.Single(Function(m) m.FirstName = "Ann")
            ' Post joins the non-empty address columns with "|": "1 Oak Road, Flat 2" and
            ' "Testville" give "1 Oak Road, Flat 2|Testville".
            Assert.Equal({"M1", "ARPS", "ann@example.org", "01234 567890", "1 Oak Road, Flat 2|Testville"}, {ann.MembershipNumber, ann.Honours, ann.Email, ann.Phone, ann.Post})
            Assert.True(ann.IsPaidUp)
            Assert.False(membersList.Single(Function(m) m.LastName = "Cole").IsPaidUp)

            Dim out As String = Path.Combine(root, "members.txt")
            frm.btnTab.Checked = True
            frm.chkExportHeader.Checked = True
            Using New DialogAnswers(out & "|Save")
                frm.cmdExport.PerformClick()
            End Using
            Dim lines As String() = File.ReadAllLines(out)
            ' The export is one header line and one line for each of the two members.
            Assert.Equal(3, lines.Length)
            Assert.StartsWith("Member No." & vbTab & "First name" & vbTab, lines(0))
            ' Post splits back into five address columns, with the empty ones left empty. With
            ' tabs as the delimiter, the comma in the address needs no quotes.
            Assert.Equal(String.Join(vbTab, {"M1", "Ann", "Able", "ARPS", "ann@example.org", "01234 567890", "Y", "1 Oak Road, Flat 2", "Testville", "", "", ""}), lines(1))
        End Using
    End Sub

    <Fact>
    Public Sub AMemberGivenATakenMembershipNumberIsRefusedAndNotAdded()
        newExhibition()
        ' M1 is already Ann's membership number.
        membersList = New List(Of clsEntrant) From {New clsEntrant(Nothing) With {.FirstName = "Ann", .LastName = "Able", .MembershipNumber = "M1"}}
        Dim frm As New frmUpdateMemberData
        Using showInProgram(frm)
            whenShown(Of frmUpdateMember)(Sub(add)
                                              add.txtFirstName.Text = "Bob"
                                              add.txtLastName.Text = "Baker"
                                              add.txtMemberNo.Text = "M1"
                                              ' "OK" answers the refusal that Apply shows. The
                                              ' screen stays open and is then cancelled, so
                                              ' nothing is added.
                                              Using New DialogAnswers("OK")
                                                  add.cmdApply.PerformClick()
                                              End Using
                                              add.cmdCancel.PerformClick()
                                          End Sub)
            frm.cmdAdd.PerformClick()
            Assert.Equal({"Ann Able"}, membersList.Select(Function(m) m.FirstName & " " & m.LastName))
        End Using
    End Sub

    <Fact>
    Public Sub ClubsAreReplacedFromACsvFile()
        newExhibition()
        Dim csv As String = Path.Combine(root, "clubs.csv")
        ' The file has the header Club and two clubs; the second is quoted because it holds a
        ' comma.
        File.WriteAllText(csv, "Club" & vbCrLf & "Alpha Camera Club" & vbCrLf & """Gamma, Delta PS""" & vbCrLf)
        importClubs()
        ' Old Club is added only in memory, so it must be gone once the replace has run.
        CommunityList(0).ClubList.Add(New clsClub(Nothing) With {.Name = "Old Club"})
        Dim frm As New frmUpdateClubData
        Using showInProgram(frm)
            ' The answers are used in order: the file and Open, then "Yes" and "No" for the two
            ' questions the replace asks.
            Using New DialogAnswers(csv & "|Open", "Yes", "No")
                frm.cmdReplace.PerformClick()
                Assert.Equal({"Alpha Camera Club", "Gamma, Delta PS"}, frm.lstClubs.Items.Cast(Of String))
                frm.cmdFinish.PerformClick()
            End Using
        End Using
        ' Importing again reads the stored clubs, showing that Finish saved the replacement.
        importClubs()
        Assert.Equal({"Alpha Camera Club", "Gamma, Delta PS"}, clubList.Select(Function(c) c.Name))
    End Sub

    <Fact>
    Public Sub ANameCorrectedAfterARefusedDuplicateIsAdded()
        newExhibition()
        importClubs()
        ' Gamma Camera Club exists before the add, so the first Apply with that name is refused.
        CommunityList(0).ClubList.Add(New clsClub(Nothing) With {.Name = "Gamma Camera Club"})
        Dim frm As New frmUpdateClubData
        Using showInProgram(frm)
            whenShown(Of frmUpdateClub)(Sub(add)
                                            add.txtClubName.Text = "Gamma Camera Club"
                                            ' "OK" acknowledges the refusal. The screen keeps its
                                            ' fields open, so the name can be corrected and
                                            ' applied again.
                                            Using New DialogAnswers("OK")
                                                add.cmdApply.PerformClick()
                                            End Using
                                            add.txtClubName.Text = "Beta Lens Club"
                                            add.txtRepFirstName.Text = "Rita"
                                            add.txtRepLastName.Text = "Reed"
                                            add.txtRepEmail.Text = "rita@example.org"
                                            add.cmdApply.PerformClick()
                                        End Sub)
            frm.cmdAdd.PerformClick()
            ' The list is in name order, Beta before Gamma.
            Assert.Equal({"Beta Lens Club", "Gamma Camera Club"}, frm.lstClubs.Items.Cast(Of String))
            Dim beta As clsClub = clubList.Single(Function(c) c.Name = "Beta Lens Club")
            Assert.Equal({"Rita", "Reed", "rita@example.org"}, {beta.RepFirstName, beta.RepLastName, beta.RepEmail})
        End Using
    End Sub

    ' ---------------- the rules the jobs rest on ----------------

    ''' <summary>
    ''' A members export, with commas or with tabs, reads back as it was written: values with the
    ''' delimiter, quotes or leading zeros come back unchanged.
    ''' </summary>
    <Fact>
    Public Sub MembersExportedWithCommasOrTabsReadBackUnchanged()
        newExhibition()
        Dim frm As New frmUpdateMemberData
        Using showInProgram(frm)
            frm.chkHeader.Checked = True
            frm.chkCSVpaid.Checked = True
            frm.chkExportHeader.Checked = True
            ' The same export and import round trip runs first with commas, then with tabs, on one
            ' screen.
            For Each tabs In {False, True}
                membersList = New List(Of clsEntrant) From {
                    New clsEntrant(Nothing) With {.MembershipNumber = "M1", .FirstName = "Cy ""CJ""", .LastName = "Cole", .Phone = "01234 567890", .Post = "1 Oak Road, Flat 2|Testville", .IsPaidUp = True}}
                Dim out As String = Path.Combine(root, "members" & If(tabs, ".txt", ".csv"))
                frm.btnTab.Checked = tabs
                ' Both delimiter buttons are set on each pass, so the pass uses only the one
                ' chosen.
                frm.cmdComma.Checked = Not tabs
                Using New DialogAnswers(out & "|Save")
                    frm.cmdExport.PerformClick()
                End Using
                ' Replace makes the import take the list's place, so Single below finds only the
                ' member read back.
                frm.chkReplace.Checked = True
                Using New DialogAnswers("OK", out & "|Open", "OK")
                    frm.cmdImport.PerformClick()
                End Using
                Dim cy = membersList.Single()
                ' The quoted first name, the leading zero of the phone number and the comma inside
                ' the address survive both delimiters.
                Assert.Equal({"M1", "Cy ""CJ""", "Cole", "01234 567890", "1 Oak Road, Flat 2|Testville"}, {cy.MembershipNumber, cy.FirstName, cy.LastName, cy.Phone, cy.Post})
                Assert.True(cy.IsPaidUp)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The file's own "sep=" line, else its first line with a tab or comma, decides the delimiter;
    ''' blank lines give no row, and lines may end in CR LF or in LF alone.
    ''' </summary>
    <Fact>
    Public Sub TheDelimiterComesFromASepLineOrTheFirstDelimitedLine()
        ' Only a sandbox is needed, since readCSV works on files alone.
        root = newSandbox()
        Dim file1 As String = Path.Combine(root, "semi.csv")
        ' "sep=;" makes the semicolon the delimiter. The quoted "Able; ARPS" stays one field, the
        ' comma in "Baker, FRPS" is plain text, and the empty line gives no row.
        File.WriteAllText(file1, "sep=;" & vbCrLf & "Ann;""Able; ARPS""" & vbCrLf & vbCrLf & "Bob;Baker, FRPS" & vbCrLf)
        Assert.Equal({"Ann|Able; ARPS", "Bob|Baker, FRPS"}, readCSV(file1).Select(Function(r) String.Join("|", r)))
        Dim file2 As String = Path.Combine(root, "tabs.txt")
        ' The first line, "Club", has no delimiter, so the tab on the next line decides. The comma
        ' in "Alpha, Beta CC" is plain text, and under tabs the quotes around Gamma are kept as
        ' they stand.
        File.WriteAllText(file2, "Club" & vbCrLf & "Alpha, Beta CC" & vbTab & "ABC" & vbCrLf & """Gamma""" & vbTab & "G" & vbCrLf)
        Dim columns As Integer
        Assert.Equal({"Club", "Alpha, Beta CC|ABC", """Gamma""|G"}, readCSV(file2, columns).Select(Function(r) String.Join("|", r)))
        ' columns comes back as 2 for rows of one field and two fields.
        Assert.Equal(2, columns)
        ' A file with LF line ends only is read line by line too.
        Dim file3 As String = Path.Combine(root, "lf.csv")
        File.WriteAllText(file3, "Club,Code" & vbLf & "Alpha CC,A" & vbLf & "Beta CC,B" & vbLf)
        Assert.Equal({"Club|Code", "Alpha CC|A", "Beta CC|B"}, readCSV(file3).Select(Function(r) String.Join("|", r)))
    End Sub

    ''' <summary>Code 39: bar, space, bar ... for each character; w is a wide element.</summary>
    Private Shared ReadOnly code39 As New Dictionary(Of String, Char) From {
        {"nwnnwnwnn", "*"c}, {"nnnwwnwnn", "0"c}, {"wnnwnnnnw", "1"c}, {"nnwwnnnnw", "2"c}, {"wnwwnnnnn", "3"c}, {"nnnwwnnnw", "4"c},
        {"wnnwwnnnn", "5"c}, {"nnwwwnnnn", "6"c}, {"nnnwnnwnw", "7"c}, {"wnnwnnwnn", "8"c}, {"nnwwnnwnn", "9"c}, {"wnnnnwnnw", "A"c},
        {"nnwnnwnnw", "B"c}, {"wnwnnwnnn", "C"c}, {"nnnnwwnnw", "D"c}, {"wnnnwwnnn", "E"c}, {"nnwnwwnnn", "F"c}, {"nnnnnwwnw", "G"c},
        {"wnnnnwwnn", "H"c}, {"nnwnnwwnn", "I"c}, {"nnnnwwwnn", "J"c}, {"wnnnnnnww", "K"c}, {"nnwnnnnww", "L"c}, {"wnwnnnnwn", "M"c},
        {"nnnnwnnww", "N"c}, {"wnnnwnnwn", "O"c}, {"nnwnwnnwn", "P"c}, {"nnnnnnwww", "Q"c}, {"wnnnnnwwn", "R"c}, {"nnwnnnwwn", "S"c},
        {"nnnnwnwwn", "T"c}, {"wwnnnnnnw", "U"c}, {"nwwnnnnnw", "V"c}, {"wwwnnnnnn", "W"c}, {"nwnnwnnnw", "X"c}, {"wwnnwnnnn", "Y"c},
        {"nwwnwnnnn", "Z"c}}

    ''' <summary>Reads a bar code image as a scanner does: element widths along a line, 9 a character.</summary>
    Private Shared Function scan(img As Bitmap) As String
        Dim widths As New List(Of Integer)
        ' Runs are measured from x = 0, so the first pixel must begin the first bar for the runs
        ' to line up with characters.
        Dim x As Integer = 0
        While x < img.Width
            ' Each run takes the colour of its first pixel on the middle row and goes on while the
            ' pixels keep that colour; runs alternate dark and light.
            Dim dark As Boolean = img.GetPixel(x, img.Height \ 2).GetBrightness < 0.5
            Dim w As Integer = 0
            While x < img.Width AndAlso (img.GetPixel(x, img.Height \ 2).GetBrightness < 0.5) = dark
                w += 1 : x += 1
            End While
            widths.Add(w)
        End While
        ' The narrowest run is taken as a narrow element, and any wider run counts as wide.
        Dim narrow As Integer = widths.Min()
        Dim text As String = ""
        ' Each character is 9 elements and a gap; the last character has no gap after it.
        For i As Integer = 0 To widths.Count - 1 Step 10
            ' A pattern that is not in the table throws KeyNotFoundException, which fails the
            ' test.
            text &= code39(String.Concat(widths.Skip(i).Take(9).Select(Function(w) If(w > narrow, "w", "n"))))
        Next
        Return text
    End Function

    ''' <summary>
    ''' A print's bar code is Code 39 between * marks, of its medium, class and entry number in base
    ''' 36, and reads back as that entry only for the competition's date.
    ''' </summary>
    <Fact>
    Public Sub ALabelsBarCodeReadsBackAsItsEntry()
        newExhibition()
        ' The entry is the first entry in the first class of the second entrant's "Prints" medium.
        Dim entry As clsEntry = currEntrantList(1).MediumList.Single(Function(m) m.Name = "Prints").ClassList(0).EntryList(0)
        Dim code As String = getBarcodeString(entry)
        Dim read As String = scan(CType(makeBarcode(code), Bitmap))
        ' The scanned text has the * start and stop marks around the code.
        Assert.Equal("*" & code & "*", read)
        ' In base 10 the code is the digit 1, the competition's day count from the reference date
        ' in four digits, then 100, then the entry ID in three digits: 1234 days and ID 7 give
        ' 11234100007.
        Assert.Equal(CLng("1" & Format(CInt((currComp.CompDate - #1/1/2021#).TotalDays), "0000") & "100" & Format(entry.ID, "000")), base36ToDec(read.Trim("*"c)))
        Dim data As New clsBarCodeData(read.Trim("*"c))
        Assert.True(data.isOK AndAlso data.isID)
        ' The medium index is 1 and the class index is 0, and the entry number is the entry's ID.
        Assert.Equal({1, 0, entry.ID}, {data.mediumIndex, data.classIndex, data.entryNo})
        ' A day later the count that the code must hold has changed, so the same code is no longer
        ' accepted.
        currComp.CompDate = currComp.CompDate.AddDays(1)
        Assert.False(New clsBarCodeData(code).isOK)
        ' Z is 35, so ZZ is 35 × 36 + 35 = 1295; the lower-case "zz" reads back as the same
        ' number.
        Assert.Equal("ZZ", decToBase36(1295))
        Assert.Equal(1295, base36ToDec("zz"))
    End Sub

End Class

Imports System.IO
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' The jobs of PhotoCompResults, each run through the program's own screens and
''' modules on a judged competition made in a temporary folder. They share the program's module
''' state, so they run one at a time.
''' </summary>
<Collection("PhotoCompResults")>
Public Class ResultsJobs
    Private Const host As String = "127.0.0.17"

    ''' <summary>
    ''' Start: the menu opens the most recent competition, ranks its classes and enables its screens.
    ''' </summary>
    <Fact>
    Public Sub MenuOpensTheJudgedCompetition()
        Dim root As String = judged()
        currComp = Nothing
        Dim menu As frmAction = startMenu(Path.Combine(root, "comp", "Test Salon.pcss"))

        Assert.Equal("Test Salon", currComp.Name)
        Assert.Equal(1.0!, currEntrantList.Find(Function(e) e.FirstName = "Cy").MediumList(0).ClassList(0).EntryList(0).rank)
        Assert.True(menu.grpResults.Enabled)
        Assert.True(menu.cmdInterClubEmail.Enabled)
    End Sub

    ''' <summary>
    ''' Results report: the winners of each class (by rank, down to 1) are exported with their rank,
    ''' title, entrant, score and award.
    ''' </summary>
    <Fact>
    Public Sub PublishResultsExportsTheChosenEntries()
        Dim root As String = judged()
        Dim frm As New frmPublishResults
        showForm(frm)
        frm.btnEntriesRank.Checked = True
        frm.cboEntriesMinimum.SelectedIndex = 0
        Dim csv As String = Path.Combine(root, "results.csv")
        Using New DialogAnswers(csv & "|Save")
            frm.cmdExport.PerformClick()
        End Using

        Dim lines As String() = File.ReadAllLines(csv)
        Assert.Contains("PDI,Open,1,Picture 7,Cy Cole,17,Gold medal", lines)
        Assert.Contains("Prints,Mono,1,Picture 6,Bob Baker,16,Gold medal", lines)
        Assert.Equal(3, lines.Count(Function(l) l.Contains("Gold medal")))
        Assert.DoesNotContain(lines, Function(l) l.Contains("Commended"))
    End Sub

    ''' <summary>
    ''' Results report: Print with every element unticked asks for one; ticked again, the element is
    ''' exported (the boxes are judged as ticked, not as the last output saved them).
    ''' </summary>
    <Fact>
    Public Sub PublishResultsJudgesTheTickedElements()
        Dim root As String = judged()
        Dim frm As frmPublishResults = publishResults()
        For Each chk As CheckBox In {frm.chkClubs, frm.chkRank, frm.chkScore, frm.chkImageTitle, frm.chkEntrant, frm.chkClub}
            chk.Checked = False
        Next
        Dim csv As String = Path.Combine(root, "results.csv")
        Using New DialogAnswers("OK", csv & "|Save")
            frm.cmdPrint.PerformClick()
            frm.chkEntrant.Checked = True
            frm.cmdExport.PerformClick()
        End Using

        Assert.Contains("PDI,Open,Cy Cole,Gold medal", File.ReadAllLines(csv))
    End Sub

    ''' <summary>
    ''' Results report of the entrants' totals, top 2: Bob's 45 and Ann's 36 are exported, Cy's 35 not.
    ''' </summary>
    <Fact>
    Public Sub PublishResultsTotalsKeepTheTopEntrants()
        Dim root As String = judged()
        Dim frm As frmPublishResults = publishResults()
        frm.chkTotScore.Checked = True
        frm.btnEntriesTop.Checked = True
        frm.cboEntriesMinimum.SelectedIndex = 1
        Dim csv As String = Path.Combine(root, "totals.csv")
        Using New DialogAnswers(csv & "|Save")
            frm.cmdExport.PerformClick()
        End Using

        Assert.Equal({"1,Bob Baker,45", "2,Ann Able,36"}, File.ReadAllLines(csv).Skip(4).ToArray)
    End Sub

    ''' <summary>
    ''' Results print: "Today's date" prints today's date, whatever the competition's date.
    ''' </summary>
    <Fact>
    Public Sub ResultsPrintShowsTodaysDate()
        judged()
        optPrintDate = True
        Dim frm As frmPublishResults = publishResults()
        frm.chkPreview.Checked = True
        ' Each preview is laid out again into a page image; the ink of each line of its header is kept.
        Dim headers As New List(Of String)
        Using whenPreviewed(Sub(images)
                                Dim page As New Bitmap(images(0).Image)
                                headers.Add(String.Join(",", Enumerable.Range(0, page.Height \ 6).Select(Function(y) Enumerable.Range(0, page.Width).Count(Function(x) page.GetPixel(x, y).GetBrightness < 0.5))))
                            End Sub)
            frm.cmdPrint.PerformClick()
            currComp.CompDate = Today
            frm.cmdPrint.PerformClick()
        End Using

        Assert.Equal(2, headers.Count)
        Assert.Equal(headers(0), headers(1))
    End Sub

    ''' <summary>
    ''' Export to a workbook: without Office each class becomes a .csv file of its ranked entries.
    ''' </summary>
    <Fact>
    Public Sub ExportResultsWritesAFilePerClass()
        Dim root As String = judged()
        Dim frm As New frmExportResults
        showForm(frm)
        Using New DialogAnswers(Path.Combine(root, "Open.csv") & "|Save")
            frm.exportComp("All", "All", True)
        End Using

        Dim mono As String = File.ReadAllText(Path.Combine(root, "_for_Prints Mono.csv"))
        Assert.Contains("1,Bob Baker,Beta PS,Gold medal,3,16,Picture 6", mono)
        Assert.Contains("2,Ann Able,Alpha CC,Commended,1,13,Picture 3", mono)
    End Sub

    ''' <summary>
    ''' Interclub e-mail: each club's representative is sent the club's place and its entries'
    ''' scores, through the local SMTP sink.
    ''' </summary>
    <Fact>
    Public Sub InterclubEmailReachesEachClub()
        Dim root As String = judged()
        Using sink As TestServer = TestServer.smtpSink(Path.Combine(root, "mail"))
            mailTo(root, sink.Port)
            writeClubs(New clsClub(Nothing) With {.Name = "Alpha CC", .RepFirstName = "Al", .RepLastName = "Rep", .RepEmail = "al@example.org"},
                       New clsClub(Nothing) With {.Name = "Beta PS", .RepFirstName = "Bea", .RepLastName = "Rep", .RepEmail = "bea@example.org"})
            Dim frm As New frmInterClub With {.action = frmInterClub.actions.email}
            showForm(frm)
            Using New DialogAnswers("OK", "club@example.org|OK", "OK", "OK")
                frm.cmdAction.PerformClick()
            End Using

            Dim mails As List(Of String) = sink.mails()
            Assert.Equal(2, mails.Count)
            Assert.Contains(mails, Function(m) m.Contains("To: al@example.org") AndAlso m.Contains("Alpha CC was placed 1st"))
            Assert.Contains(mails, Function(m) m.Contains("To: bea@example.org") AndAlso m.Contains("Beta PS was placed 2nd"))
        End Using
    End Sub

    ''' <summary>
    ''' Interclub test e-mail: the first club that has an address and entries is sent to the test
    ''' address, though a club before it has no address.
    ''' </summary>
    <Fact>
    Public Sub InterclubTestEmailGoesToTheTestAddress()
        Dim root As String = judged()
        Using sink As TestServer = TestServer.smtpSink(Path.Combine(root, "mail"))
            mailTo(root, sink.Port)
            writeClubs(New clsClub(Nothing) With {.Name = "Alpha CC"},
                       New clsClub(Nothing) With {.Name = "Beta PS", .RepFirstName = "Bea", .RepLastName = "Rep", .RepEmail = "bea@example.org"})
            Dim frm As New frmInterClub With {.action = frmInterClub.actions.email}
            showForm(frm)
            Using New DialogAnswers("me@example.org|OK", "OK", "OK")
                frm.cmdTestEmail.PerformClick()
            End Using

            Dim mails As List(Of String) = sink.mails()
            Assert.Equal(1, mails.Count)
            Assert.Contains("To: me@example.org", mails(0))
            Assert.Contains("Beta PS was placed 2nd", mails(0))
        End Using
    End Sub

    ''' <summary>
    ''' Certificates: the entrants ticked in frmCertSelect get their JPEG certificates by e-mail;
    ''' the one unticked gets none.
    ''' </summary>
    <Fact>
    Public Sub CertificatesGoToTheSelectedEntrants()
        Dim root As String = judged()
        Using sink As TestServer = TestServer.smtpSink(Path.Combine(root, "mail"))
            mailTo(root, sink.Port)
            Dim frm As New frmCertificates
            showForm(frm)
            frm.btnSendSelected.Checked = True
            whenShown(Of frmCertSelect)(Sub(sel)
                                            sel.clbEntrants.SetItemChecked(0, False)
                                            sel.cmdSend.PerformClick()
                                        End Sub)
            frm.cmdSend.PerformClick()

            Dim mails As List(Of String) = sink.mails()
            Assert.Equal(2, mails.Count)
            Assert.DoesNotContain(mails, Function(m) m.Contains("To: ann@example.org"))
            Assert.Contains(mails, Function(m) m.Contains("To: cy@example.org") AndAlso m.Contains("image/jpeg"))
        End Using
    End Sub

    ''' <summary>
    ''' Large web images: the top entry of each class becomes a captioned image and its page in the
    ''' folder chosen on the menu, also from a JPEG without a resolution (as Mono writes one); made
    ''' again in another type, each page is new and each image is of the chosen type.
    ''' </summary>
    <Fact>
    Public Sub LargeImagesMakesImagesAndPages()
        Dim root As String = judged()
        Dim jpg As Byte() = File.ReadAllBytes(Path.Combine(currComp.ImageFolder, "img7.jpg"))
        jpg(13) = 0
        File.WriteAllBytes(Path.Combine(currComp.ImageFolder, "img7.jpg"), jpg)
        Dim folder As String = Path.Combine(root, "large")
        Assert.True(setHTMLImageFolder(folder))
        createHTMLPages = True
        HTMLImageIndex = 1
        currMedium = Nothing
        currClass = Nothing
        publishMaxMin()
        Dim entries As New List(Of clsEntry)
        For Each cls As clsClass In currComp.MediumList(0).ClassList
            entries.AddRange(cls.compEntries)
        Next
        Dim frm As New frmLargeImageSpec With {.entryCollection = entries}
        showForm(frm)
        frm.btnSelectRank.Checked = True
        frm.cboSelectMinimum.SelectedIndex = 0
        frm.cmdCreate.PerformClick()

        Assert.Equal({"IMG001.html", "IMG001.jpg", "IMG002.html", "IMG002.jpg"}, Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray)
        Assert.Equal(New Size(1024, 1024), Image.FromFile(Path.Combine(folder, "IMG001.jpg")).Size)

        ' Made again as PNG from the same number: the page is written anew and the image is a PNG.
        HTMLImageIndex = 1
        Dim again As New frmLargeImageSpec With {.entryCollection = entries}
        showForm(again)
        again.btnSelectRank.Checked = True
        again.cboSelectMinimum.SelectedIndex = 0
        again.cboFiletype.SelectedItem = "png"
        again.cmdCreate.PerformClick()
        Assert.Equal(1, File.ReadAllText(Path.Combine(folder, "IMG001.html")).Split({"<HTML>"}, StringSplitOptions.None).Length - 1)
        Using png As Image = Image.FromFile(Path.Combine(folder, "IMG001.png"))
            Assert.Equal(Imaging.ImageFormat.Png.Guid, png.RawFormat.Guid)
        End Using
    End Sub

    ''' <summary>
    ''' Gallery made again into the same folder, keeping the old images: the new images are saved
    ''' under new names, and each entry's page and thumbnail on the index show the new image,
    ''' whether it is resized or copied as it is.
    ''' </summary>
    <Fact>
    Public Sub GalleryAgainShowsTheNewImages()
        Dim root As String = judged()
        Dim folder As String = Directory.CreateDirectory(Path.Combine(root, "gallery")).FullName
        ' The gallery reads its templates from the program's start folder, under a test host the
        ' host's: they are put there from the test's output for this case.
        Dim templates As String = Path.Combine(Application.StartupPath, "GalleryTemplates")
        Dim putThere As Boolean = Not Directory.Exists(templates)
        If putThere Then FileIO.FileSystem.CopyDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GalleryTemplates"), templates)
        Try
            gallery(folder, "1024", False)
            ' The images change colour; the second gallery is resized, the third copied.
            For Each jpg As String In Directory.GetFiles(currComp.ImageFolder, "*.jpg")
                Using bmp As New Bitmap(320, 240)
                    Using g = Graphics.FromImage(bmp)
                        g.Clear(Color.Red)
                    End Using
                    bmp.Save(jpg, Imaging.ImageFormat.Jpeg)
                End Using
            Next
            For Each maxWidth As String In {"200", "1024"}
                gallery(folder, maxWidth, True)

                Dim index As String = File.ReadAllText(Path.Combine(folder, "Test Salon.htm"))
                Dim thumbs = Regex.Matches(index, "href='\./Gallery/([^']+)'><img src='\./Thumbnails/([^']+)'")
                Assert.Equal(6, thumbs.Count)
                For Each m As Match In thumbs
                    Dim page As String = File.ReadAllText(Path.Combine(folder, "Gallery", m.Groups(1).Value))
                    Dim img As String = Regex.Match(page, "<p class=""image""><img src=""\.\./Images/([^""]+)""").Groups(1).Value
                    For Each shown As String In {Path.Combine(folder, "Images", img), Path.Combine(folder, "Thumbnails", m.Groups(2).Value)}
                        Using bmp As New Bitmap(shown)
                            Assert.True(bmp.GetPixel(bmp.Width \ 2, bmp.Height \ 2).R > 200, shown)
                        End Using
                    Next
                Next
            Next
            Assert.Equal(18, Directory.GetFiles(Path.Combine(folder, "Images")).Length)
        Finally
            If putThere Then Directory.Delete(templates, True)
        End Try
    End Sub

    ''' <summary>
    ''' A gallery opened from the menu, made into folder at maxWidth (from 600 a watermark is
    ''' offered and declined), keeping or replacing the images there.
    ''' </summary>
    Private Sub gallery(folder As String, maxWidth As String, keepOld As Boolean)
        startMenu(currComp.CompFilePath).cmdGallery.PerformClick()
        Dim frm As frmPublishImages = CType(currentForm, frmPublishImages)
        frm.txtMaxWidth.Text = maxWidth
        Dim answers As New List(Of String) From {"Apply"}
        If CInt(maxWidth) >= 600 Then answers.Add("No")
        answers.Add(folder & "|OK")
        If keepOld Then answers.Add("No")
        Using New DialogAnswers(answers.ToArray)
            frm.cmdPublish.PerformClick()
        End Using
    End Sub

    ''' <summary>
    ''' Exported images with a maximum of 5: the 4 award entries of the PDI classes and 1 other.
    ''' </summary>
    <Fact>
    Public Sub ExportImagesKeepsToTheMaximum()
        Dim root As String = judged()
        Dim folder As String = Directory.CreateDirectory(Path.Combine(root, "export")).FullName
        Dim entries As New List(Of clsEntry)
        For Each cls As clsClass In currComp.MediumList(0).ClassList
            entries.AddRange(cls.compEntries)
        Next
        Dim frm As New frmExportImages With {.imgEntries = entries}
        showForm(frm)
        frm.chkExportByClass.Checked = False
        frm.chkCopyright.Checked = False
        frm.txtMaxImages.Text = "5"
        Using New DialogAnswers(folder & "|OK")
            frm.cmdCreate.PerformClick()
        End Using

        Assert.Equal(5, Directory.GetFiles(folder, "*.jpg").Length)
    End Sub

    ''' <summary>
    ''' Archive: the images are copied under structured names (title#entrant with honours#class),
    ''' the next archive screen shows that layout again, copied alone they keep their names, and a
    ''' deleted class goes from the competition and its entrants.
    ''' </summary>
    <Fact>
    Public Sub ArchiveRenamesAndDeleteClassRemoves()
        Dim root As String = judged()
        Dim archive As String = Directory.CreateDirectory(Path.Combine(root, "archive")).FullName
        Dim frm As New frmArchive
        showForm(frm)
        frm.btnActionBoth.Checked = True
        frm.cboElement3.SelectedItem = "Class"
        frm.cboElement2.SelectedItem = "Name+Honours"
        frm.txtCopyTo.Text = archive
        frm.cmdApply.PerformClick()
        Assert.True(File.Exists(Path.Combine(archive, "Picture 7#Cy Cole#Open.jpg")))

        Dim copies As String = Directory.CreateDirectory(Path.Combine(root, "copies")).FullName
        Dim copy As New frmArchive
        showForm(copy)
        Assert.Equal("Name+Honours", copy.cboElement2.Text)
        copy.btnActionCopy.Checked = True
        copy.txtCopyTo.Text = copies
        copy.cmdApply.PerformClick()
        Assert.True(File.Exists(Path.Combine(copies, "img7.jpg")))

        Dim del As New frmDeleteClass
        showForm(del)
        Using New DialogAnswers("OK")
            del.cmdDelete.PerformClick()
        End Using
        saveEntrantData()
        openCompetition(currComp.CompFilePath)
        Assert.Null(currComp.MediumList(0).findClass("Open"))
        Assert.DoesNotContain(currEntrantList, Function(e) e.MediumList(0).findClass("Open") IsNot Nothing)
    End Sub

    ''' <summary>
    ''' FTP: the settings' test finds the web site folder, and the menu uploads a folder of web
    ''' pages to the folder chosen by browsing the site.
    ''' </summary>
    <Fact>
    Public Sub WebPagesGoToTheChosenSiteFolder()
        Dim root As String = judged()
        Dim site As String = Path.Combine(root, "ftp")
        Directory.CreateDirectory(Path.Combine(site, "club.example", "results"))
        Directory.CreateDirectory(Path.Combine(site, "club.example", "old"))
        Dim pages As String = Directory.CreateDirectory(Path.Combine(root, "gallery")).FullName
        File.WriteAllText(Path.Combine(pages, "index.htm"), "<html></html>")
        optFTPServer = host
        Using ftp As TestServer = TestServer.ftp(site, "club", "secret", host)
            Dim settings As New frmUpdateFTPsettings
            showForm(settings)
            settings.txtClubFTPaddress.Text = "club.example"
            settings.txtClubUID.Text = "club"
            settings.txtClubPassword.Text = "secret"
            settings.cmdTest.PerformClick()
            Assert.Contains("club FTP OK", settings.lblStatus.Text)
            settings.cmdApply.PerformClick()

            Dim menu As frmAction = startMenu(currComp.CompFilePath)
            Dim address As String = ""
            whenShown(Of frmPublishDestination)(Sub(dest)
                                                     dest.txtFolderPath.Text = Path.Combine(pages, "index.htm")
                                                     dest.chkWeb.Checked = True
                                                     whenShown(Of frmBrowseFTPSite)(Sub(browse)
                                                                                         browse.treFolders.SelectedNode = browse.treFolders.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "results")
                                                                                         browse.cmdSelect.PerformClick()
                                                                                     End Sub)
                                                     dest.cmdBrowseWeb.PerformClick()
                                                     address = dest.txtWebAddress.Text
                                                     dest.cmdPublish.PerformClick()
                                                 End Sub)
            menu.cmdWebPublish.PerformClick()

            Assert.Equal("club.example/results", address)
            Assert.True(File.Exists(Path.Combine(site, "club.example", "results", "gallery", "index.htm")))
        End Using
    End Sub

    ''' <summary>
    ''' FTP: a folder typed in the box, without browsing the site, is made and gets the web pages.
    ''' </summary>
    <Fact>
    Public Sub WebPagesGoToTheTypedSiteFolder()
        Dim root As String = judged()
        Dim site As String = Path.Combine(root, "ftp")
        Directory.CreateDirectory(Path.Combine(site, "club.example"))
        Dim pages As String = Directory.CreateDirectory(Path.Combine(root, "gallery")).FullName
        File.WriteAllText(Path.Combine(pages, "index.htm"), "<html></html>")
        optFTPServer = host
        Using ftp As TestServer = TestServer.ftp(site, "club", "secret", host)
            Dim menu As frmAction = startMenu(currComp.CompFilePath)
            whenShown(Of frmUpdateFTPsettings)(Sub(settings)
                                                    settings.txtClubFTPaddress.Text = "club.example"
                                                    settings.txtClubUID.Text = "club"
                                                    settings.txtClubPassword.Text = "secret"
                                                    settings.cmdApply.PerformClick()
                                                End Sub)
            menu.cmdFTPsettings.PerformClick()
            whenShown(Of frmPublishDestination)(Sub(dest)
                                                     dest.txtFolderPath.Text = Path.Combine(pages, "index.htm")
                                                     dest.chkWeb.Checked = True
                                                     dest.txtWebAddress.Text = "club.example/typed"
                                                     dest.cmdPublish.PerformClick()
                                                 End Sub)
            menu.cmdWebPublish.PerformClick()

            Assert.True(File.Exists(Path.Combine(site, "club.example", "typed", "gallery", "index.htm")))
        End Using
    End Sub

    ''' <summary>
    ''' The selection rules behind the reports and images: by rank, by score (awards always in),
    ''' top n, and the sequence.
    ''' </summary>
    <Fact>
    Public Sub SelectEntriesByRankScoreAndTop()
        judged()
        Dim entries As New List(Of clsEntry)
        For Each cls As clsClass In currComp.MediumList(0).ClassList
            entries.AddRange(cls.compEntries)
            entries.AddRange(cls.compEntries)
        Next
        Dim ids = Function(l As List(Of clsEntry)) String.Join(",", l.Select(Function(e) e.ID))

        Assert.Equal("7,4,8,5", ids(selectEntries(True, False, False, 2, True, False, entries)))
        Assert.Equal("4,7,5,8", ids(selectEntries(True, False, False, 2, False, True, entries)))
        ' Ann's 12 is not 13 or more; Bob's commended 14 and 15 are in by their award.
        Assert.Equal("7,4,8,5", ids(selectEntries(False, True, False, 13, True, False, entries)))
        Assert.Equal("7,4", ids(selectEntries(False, False, True, 2, True, False, currComp.MediumList(0).ClassList(0).compEntries)))
    End Sub

    ''' <summary>
    ''' The interclub ranking of the web gallery: each club's entries' scores are added up, best first.
    ''' </summary>
    <Fact>
    Public Sub GroupsRankByTheirTotal()
        judged()
        Dim groups As List(Of clsGroup) = GroupManagement.groupList
        Assert.Equal({"Alpha CC", "Beta PS"}, groups.Select(Function(g) g.Name).ToArray)
        Assert.Equal({1, 2}, groups.Select(Function(g) g.rank).ToArray)
        Assert.Equal(11 + 12 + 13 + 17 + 18, CInt(groups(0).score))
    End Sub

    ''' <summary>
    ''' A sandbox with the judged competition open, as the menu leaves it.
    ''' </summary>
    Private Function judged() As String
        Dim root As String = newSandbox()
        makeJudgedCompetition(Path.Combine(root, "comp"))
        Return root
    End Function

    ''' <summary>The competition's Clubs.xml holds these clubs, in one community.</summary>
    Private Sub writeClubs(ParamArray clubs() As clsClub)
        clubList.Clear()
        CommunityList.Clear()
        Dim comm As New clsCommunity(Nothing) With {.Name = "Intercomp"}
        comm.ClubList.AddRange(clubs)
        CommunityList.Add(comm)
        exportProperties(CommunityList, Path.Combine(currComp.directory, "Clubs.xml"))
    End Sub

    ''' <summary>
    ''' Mail goes to the sink, logged in the sandbox, from the organisation testclub.
    ''' </summary>
    Private Sub mailTo(root As String, port As Integer)
        File.WriteAllText(Path.Combine(root, "email.log"), "")
        File.WriteAllText(appCommonFolder("EmailSettings.xml"),
            "<EmailSettings><EmailLogFile>" & Path.Combine(root, "email.log") & "</EmailLogFile><EmailLogRetireAt>30</EmailLogRetireAt><EmailHost>127.0.0.1</EmailHost><EmailPort>" &
            port & "</EmailPort><EmailSSL>False</EmailSSL></EmailSettings>")
        importEmailSettings(appCommonFolder("EmailSettings.xml"))
        optOrgID = "testclub"
    End Sub

    ''' <summary>The results report screen, opened from the menu.</summary>
    Private Function publishResults() As frmPublishResults
        startMenu(currComp.CompFilePath).cmdPublishResults.PerformClick()
        Return CType(currentForm, frmPublishResults)
    End Function

    Private Function startMenu(compPath As String) As frmAction
        RecentCompList.Clear()
        RecentCompList.Add(New clsRecentComp(Nothing) With {.Path = compPath, .Name = "Test Salon", .LastUsedDate = Now})
        exportProperties(RecentCompList, recentCompsFile)
        RecentCompList.Clear()
        Dim main As New Form
        main.Show()
        Dim menu As New frmAction
        showFirstForm(main, menu)
        Application.DoEvents()
        Return menu
    End Function

End Class

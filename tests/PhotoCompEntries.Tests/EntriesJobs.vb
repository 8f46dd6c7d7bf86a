Imports System.IO
Imports System.Reflection
Imports Xunit
Imports PhotoCompEntries

''' <summary>
''' The jobs of PhotoCompEntries' start and web-entry screens, each run through the program's own
''' code on a competition made in a temporary folder (TestData). They share the program's module
''' state, so they run one at a time.
''' </summary>
<Collection("PhotoCompEntries")>
Public Class EntriesJobs

    ''' <summary>
    ''' Start: the menu opens the most recent competition with its past entrants and enables its
    ''' buttons.
    ''' </summary>
    <Fact>
    Public Sub MenuOpensTheRecentCompetition()
        Dim root As String = newSandbox()
        Dim comp As clsCompetition = makeCompetition(Path.Combine(root, "comp"))
        exportProperties(New List(Of clsEntrant) From {New clsEntrant(Nothing) With {.FirstName = "Pat", .LastName = "Past", .Email = "pat@example.org"}},
                         comp.pastEntrantsFilePath)
        RecentCompList.Clear()
        RecentCompList.Add(New clsRecentComp(Nothing) With {.Path = comp.CompFilePath, .Name = comp.Name, .LastUsedDate = Now})
        exportProperties(RecentCompList, recentCompsFile)
        RecentCompList.Clear()
        currComp = Nothing

        Dim menu As frmAction = startMenu(Of frmAction)()

        Assert.Equal("Test Salon", currComp.Name)
        Assert.Equal(3, currEntrantList.Count)
        Assert.Equal("Pat", pastEntrantList.Single.FirstName)
        Assert.True(menu.grpEntries.Enabled)
        Assert.Equal(4, menu.cboClass.Items.Count)
    End Sub

    ''' <summary>
    ''' Download from the web-entry stand-in: a new entrant and their image come in, an entrant
    ''' withdrawn on the web goes, the site marks the entries downloaded, the raw download is kept
    ''' in the backup folder and the new entrant is queued for an acknowledgement mail.
    ''' </summary>
    <Fact>
    Public Sub DownloadTakesWebEntriesFromTheSite()
        Dim root As String = newSandbox()
        openCompetition(root)
        Dim web As String = Path.Combine(root, "web")
        Dim site As String = Path.Combine(web, "club", "TestSalon")
        siteWithDee(site)
        Directory.CreateDirectory(Path.Combine(site, "Entries", "Deleted"))
        currEntrantList.Find(Function(e) e.FirstName = "Bob").writeData(Path.Combine(site, "Entries", "Deleted", "bob.xml"))
        quietMailer(root)
        Dim server As Process = startWebEntryServer(web)
        Try
            downloadEntrants(New Label, New Label, New ProgressBar, True)
        Finally
            server.Kill()
        End Try

        Dim newDee As clsEntrant = currEntrantList.Single(Function(e) e.FirstName = "Dee")
        Assert.InRange(newDee.ID, 4, 99)
        Assert.True(File.Exists(Path.Combine(currComp.ImageFolder, "dee1.jpg")))
        Assert.Null(currEntrantList.Find(Function(e) e.FirstName = "Bob"))
        Assert.True(File.Exists(Path.Combine(site, "Entries", "Downloaded", "dee.xml")))
        Assert.True(File.Exists(Path.Combine(downloadBackupDirectory(newDee.emailID).FullName, "Entrant.pcse")))
        ' The batch folder is named with a backslash (IXRORIO\Batch_Email), which only MONO_IOMAP maps.
        Dim batch As String = Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "B*", SearchOption.AllDirectories).Single
        Assert.Contains("R" & newDee.emailID, File.ReadAllText(batch))
    End Sub

    ''' <summary>
    ''' Download of an entrant who was deleted before: the user is asked whether to reinstate them,
    ''' and Cancel, the prompt's default, leaves them out.
    ''' </summary>
    <Fact>
    Public Sub DownloadAsksBeforeReinstatingADeletedEntrant()
        Dim root As String = newSandbox()
        openCompetition(root)
        Dim web As String = Path.Combine(root, "web")
        Dim dee As clsEntrant = siteWithDee(Path.Combine(web, "club", "TestSalon"))
        dee.writeData(Path.Combine(downloadBackupDirectory(dee.emailID, True).FullName, "Entrant.pcse"))
        dee.deleteDownloadFolder()
        Dim server As Process = startWebEntryServer(web)
        Dim answers As New DialogAnswers("Cancel")
        Try
            Using answers
                downloadEntrants(New Label, New Label, New ProgressBar)
            End Using
        Finally
            server.Kill()
        End Try

        Assert.Single(answers.Seen)
        Assert.Null(currEntrantList.Find(Function(e) e.FirstName = "Dee"))
    End Sub

    ''' <summary>
    ''' Check unprocessed downloads: a package with a new entrant, a removal from a package and a
    ''' single-entry update (a new image for an entry) are each processed from their backup folder.
    ''' </summary>
    <Fact>
    Public Sub CheckUnprocessedProcessesPackagesRemovalsAndSingleEntries()
        Dim root As String = newSandbox()
        openCompetition(root)
        Dim backup As String = downloadBackupDirectory("", True).FullName
        Dim cy As clsEntrant = currEntrantList.Find(Function(e) e.FirstName = "Cy")
        Dim pkg As New clsPackage(Nothing) With {.ID = currComp.NextPackageID, .LastName = "Cole"}
        pkg.addEntrant(cy)
        cy.PackageID = pkg.ID
        currPackageList.Add(pkg)
        Dim removal As String = Directory.CreateDirectory(Path.Combine(backup, "cy-removal@example[org")).FullName
        File.WriteAllText(Path.Combine(removal, "RemoveFromPackage.txt"), cy.ID.ToString)
        cy.writeData(Path.Combine(removal, "Entrant.pcse"), False)

        Dim fay As New clsEntrant(Nothing) With {.FirstName = "Fay", .LastName = "Ford", .Email = "fay@example.org"}
        addEntryToEntrant(fay, currComp.MediumList(0).ClassList(0), New clsEntry(Nothing) With {.Text = "Fay 1", .ImageFileName = "fay1.jpg"})
        Dim fayDir As String = Directory.CreateDirectory(Path.Combine(backup, "fay@example[org")).FullName
        exportProperties(New List(Of Object) From {New clsPackage(Nothing) With {.LastName = "Ford"}, fay}, Path.Combine(fayDir, "Entrant.pcse"))
        File.Copy(Path.Combine(currComp.ImageFolder, "img1.jpg"), Path.Combine(fayDir, "fay1.jpg"))
        File.Copy(Path.Combine(currComp.ImageFolder, "img1.jpg"), Path.Combine(Directory.CreateDirectory(Path.Combine(fayDir, "Thumbnails")).FullName, "fay1.jpg"))

        Dim ann As clsEntrant = currEntrantList.Find(Function(e) e.FirstName = "Ann")
        Dim annEntry As clsEntry = ann.MediumList(0).ClassList(0).EntryList(0)
        Dim oneEntry As String = Directory.CreateDirectory(Path.Combine(backup, "ann-single@example[org")).FullName
        exportProperties(New List(Of Object) From {ann, New clsPTXTSingleEntry(Nothing) With {.eEntrant = ann.ID, .eMedium = "PDI", .eClass = "Open", .eEntry = annEntry.ID}},
                         Path.Combine(oneEntry, "Entrant.pcse"))
        File.WriteAllBytes(Path.Combine(oneEntry, annEntry.ImageFileName), {1, 2, 3})

        Assert.False(checkUnprocessed(New Label, False, True))

        Dim newFay As clsEntrant = currEntrantList.Find(Function(e) e.LastName = "Ford")
        Assert.InRange(newFay.ID, 4, 99)
        Assert.Contains(newFay.ID, currPackageList.Find(Function(p) p.LastName = "Ford").EntrantIDs)
        Assert.True(File.Exists(Path.Combine(currComp.ImageFolder, "fay1.jpg")))
        Assert.True(File.Exists(Path.Combine(currComp.ImageFolder, "Thumbnails", "fay1.jpg")))
        Assert.DoesNotContain(cy.ID, pkg.EntrantIDs)
        Assert.Equal(3L, New FileInfo(annEntry.imageFilePath).Length)
    End Sub

    ''' <summary>
    ''' Check duplicates: two entrants of one name are listed on the duplicates screen; a
    ''' PayPal-only copy of an entrant (same e-mail, no name) is merged away.
    ''' </summary>
    <Fact>
    Public Sub CheckDuplicatesListsEntrantsOfTheSameName()
        Dim root As String = newSandbox()
        openCompetition(root)
        currEntrantList.Add(New clsEntrant(Nothing) With {.ID = 8, .FirstName = "Ann", .LastName = "Able", .Email = "ann.able@example.net"})
        Dim payOnly As New clsEntrant(Nothing) With {.ID = 9, .Email = "bob@example.org", .FeePaid = 5}
        payOnly.PayPalRequestList.Add(New clsPayPalRequest(payOnly) With {.TXID = "T1"})
        currEntrantList.Add(payOnly)
        startMenu(Of frmAction)()
        Dim listed As String() = Nothing
        closeWhenShown(Of frmDuplicateEntrants)(Sub(f) listed = f.dgvResults.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("colID").Value)).ToArray)

        Assert.True(checkDuplicates(currEntrantList, New Label, True))

        Assert.Equal({"1", "8"}, listed)
        Assert.DoesNotContain(payOnly, currEntrantList)
        Assert.Equal(5, currEntrantList.Find(Function(e) e.FirstName = "Bob").FeePaid)
    End Sub

    ''' <summary>
    ''' Validate: the background check finds an unreadable image, the competition check lists a
    ''' missing image file, and clicking that row opens the entry editor at that entry.
    ''' </summary>
    <Fact>
    Public Sub ValidateListsProblemsAndOpensTheirFix()
        Dim root As String = newSandbox()
        openCompetition(root)
        Dim broken As clsEntry = currEntrantList(0).MediumList(0).ClassList(0).EntryList(0)
        File.WriteAllText(broken.imageFilePath, "not an image")
        Dim missing As clsEntry = currEntrantList(1).MediumList(0).ClassList(0).EntryList(0)
        File.Delete(missing.imageFilePath)

        validateImages()
        While bgwValidateImages IsNot Nothing
            Application.DoEvents()
        End While
        Assert.False(broken.hasValidImage)

        startMenu(Of frmAction)()
        Dim validate As New frmValidate
        showForm(validate)
        Application.DoEvents()
        Dim row As DataGridViewRow = validate.dgvIssues.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("colIssue").Value).Contains("does not exist"))
        Dim opened As frmEntry = Nothing
        closeWhenShown(Of frmEntry)(Sub(f) opened = f)
        clickIssue(validate, row)

        Assert.Same(missing, opened.entryRecord)
    End Sub

    ''' <summary>
    ''' Validate in an interclub competition: a club over its class's limit is reported in that
    ''' class, and a class that sets no club limit reports none.
    ''' </summary>
    <Fact>
    Public Sub ValidateChecksEachClassOwnClubLimits()
        Dim root As String = newSandbox()
        openCompetition(root)
        currComp.IsInterclub = True
        currComp.MediumList(0).ClassList(0).MaxClubEntries = 1
        currComp.save()
        startMenu(Of frmAction)()
        Dim validate As New frmValidate
        showForm(validate)
        Application.DoEvents()
        Dim limits = validate.dgvIssues.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("colIssue").Value)).Where(Function(i) i.Contains("class maximum"))

        Assert.Matches("^Alpha CC has 2 entries .*the PDI Open class but the class maximum is 1$", limits.Single)
    End Sub

    ''' <summary>
    ''' Check unprocessed: an entrant downloaded on their own (no package) is acknowledged, and the
    ''' acknowledgement is recorded.
    ''' </summary>
    <Fact>
    Public Sub CheckUnprocessedAcknowledgesANewEntrant()
        Dim root As String = newSandbox()
        openCompetition(root)
        quietMailer(root)
        Dim gus As New clsEntrant(Nothing) With {.FirstName = "Gus", .LastName = "Gray", .Email = "gus@example.org"}
        addEntryToEntrant(gus, currComp.MediumList(0).ClassList(0), New clsEntry(Nothing) With {.Text = "Gus 1", .ImageFileName = "gus1.jpg"})
        Dim gusDir As String = Directory.CreateDirectory(Path.Combine(downloadBackupDirectory("", True).FullName, "gus@example[org")).FullName
        gus.writeData(Path.Combine(gusDir, "Entrant.pcse"))
        File.Copy(Path.Combine(currComp.ImageFolder, "img1.jpg"), Path.Combine(gusDir, "gus1.jpg"))

        checkUnprocessed(New Label, True, True)

        Assert.NotEqual(#1/1/1900#, currEntrantList.Single(Function(e) e.FirstName = "Gus").AcknowledgedOn)
    End Sub

    ''' <summary>
    ''' Validate: "Send acknowledgement" for an entrant not yet acknowledged records it, so the
    ''' entrant leaves the list.
    ''' </summary>
    <Fact>
    Public Sub ValidateSendsAndRecordsAnAcknowledgement()
        Dim root As String = newSandbox()
        openCompetition(root)
        quietMailer(root)
        startMenu(Of frmAction)()
        Dim validate As New frmValidate
        showForm(validate)
        Application.DoEvents()
        Dim ackRow = Function() validate.dgvIssues.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) CStr(r.Cells("colIssue").Value) = "Ann Able - entry has not been acknowledged")

        clickIssue(validate, ackRow())

        Assert.Null(ackRow())
        Assert.NotEqual(#1/1/1900#, currEntrantList.Find(Function(e) e.FirstName = "Ann").AcknowledgedOn)
    End Sub

    ''' <summary>
    ''' Makes the competition and opens it from its file, as the menu does.
    ''' </summary>
    Private Sub openCompetition(root As String)
        Dim compPath As String = makeCompetition(Path.Combine(root, "comp")).CompFilePath
        currComp = Nothing
        Assert.True(importCompetition(compPath))
        importPastEntrants()
    End Sub

    ''' <summary>
    ''' A screen that waits until it is closed is closed as soon as it shows, after found has read it.
    ''' </summary>
    Private Sub closeWhenShown(Of T As Form)(found As Action(Of T))
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault
                                    If f IsNot Nothing Then
                                        closer.Stop()
                                        found(f)
                                        f.Close()
                                    End If
                                End Sub
        closer.Start()
    End Sub

    ''' <summary>The mailer is a program that only starts, so the batches it is given stay for the test.</summary>
    Private Sub quietMailer(root As String)
        optProgramFilesFolder = Directory.CreateDirectory(Path.Combine(root, "programs", "IXRORIO_Utility")).Parent.FullName
        File.Copy("/bin/true", Path.Combine(optProgramFilesFolder, "IXRORIO_Utility", "VelraRia.exe"))
    End Sub

    ''' <summary>Clicks the action of an issue listed on the validate screen.</summary>
    Private Sub clickIssue(validate As frmValidate, row As DataGridViewRow)
        GetType(frmValidate).GetMethod("dgvIssues_CellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(validate, {validate.dgvIssues, New DataGridViewCellEventArgs(0, row.Index)})
    End Sub

    ''' <summary>
    ''' The open competition's folder on the web-entry stand-in holds Dee Dunn's new entry and its
    ''' image; returns Dee.
    ''' </summary>
    Private Function siteWithDee(site As String) As clsEntrant
        Directory.CreateDirectory(Path.Combine(site, "Images"))
        Directory.CreateDirectory(Path.Combine(site, "Entries"))
        Dim dee As New clsEntrant(Nothing) With {.FirstName = "Dee", .LastName = "Dunn", .Email = "dee@example.org"}
        addEntryToEntrant(dee, currComp.MediumList(0).ClassList(0), New clsEntry(Nothing) With {.Text = "Dee 1", .ImageFileName = "dee1.jpg"})
        dee.writeData(Path.Combine(site, "Entries", "dee.xml"))
        File.Copy(Path.Combine(currComp.ImageFolder, "img1.jpg"), Path.Combine(site, "Images", "dee1.jpg"))
        currComp.PCSEntryFTPUserID = "club"
        currComp.PCSEntryDirectory = "TestSalon"
        Return dee
    End Function

    ''' <summary>Starts the web-entry stand-in on a free port, serving dataFolder, and points the program at it.</summary>
    Private Function startWebEntryServer(dataFolder As String) As Process
        Dim port As Integer = TestServer.freePort()
        optPCSServer = "localhost:" & port
        optUseHTTPS = False
        Dim exe As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "WebEntryServer", "bin", "Debug", "net48", "WebEntryServer.exe"))
        Dim server As Process = Process.Start(New ProcessStartInfo("mono", """" & exe & """ """ & dataFolder & """ " & port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The server writes its first line once it listens.
        server.StandardOutput.ReadLine()
        Return server
    End Function
End Class

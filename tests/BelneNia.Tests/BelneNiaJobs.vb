Imports System.IO
Imports Xunit

''' <summary>
''' One test a job of the competition creator, through its own screens and modules, on
''' data made in a sandbox: an organisation "Testville CC" and a template "Club" with a PDI medium
''' (Open, Nature). The tests share the program's module state, so they run one at a time.
''' </summary>
<Collection("BelneNia")>
Public Class BelneNiaJobs

    ''' <summary>
    ''' The sandbox folder that newOrganisation makes; each test writes its CSV files, competition
    ''' folders and web data under it.
    ''' </summary>
    Private root As String

    ''' <summary>A sandbox with the organisation's options and the template in Templates.</summary>
    Private Function newOrganisation() As String
        ' Module state is reset here because the tests share it, so a test does not see a value
        ' left by an earlier one.
        root = newSandbox()
        inProcess = False
        appIsExhibition = False
        optHomeClubName = "Testville CC"
        optOrgID = "club"
        RecentCompList.Clear()
        exportPCSoptions(Nothing)
        ' The template file sits in the Templates folder under appFamilyFolder, so the menu can
        ' find it as the organisation's template.
        Dim tpl As New clsCompetition(Nothing) With {.Name = "Club", .CompFilePath = appFamilyFolder(Path.Combine("Templates", "Club.pcst"))}
        ' The folder is made before save, because a new sandbox has no Templates folder yet.
        Directory.CreateDirectory(Path.GetDirectoryName(tpl.CompFilePath))
        Dim pdi As clsMedium = tpl.getMedium("PDI")
        ' getClass's result is dropped; the calls add the classes in order, and the later test
        ' expects the ClassList as {"Open", "Nature"}.
        pdi.getClass("Open")
        pdi.getClass("Nature")
        tpl.save()
        ' With currComp cleared, a test's check that currComp is the template shows that the form
        ' under test loaded it.
        currComp = Nothing
        Return tpl.CompFilePath
    End Function

    <Fact>
    Public Sub TheLauncherShowsTheWelcomePageBehindTheLicenceThenTheMenuWithTheTemplate()
        Dim template As String = newOrganisation()
        Dim launcher As New frmBelneNia
        ' The dialog answers stay in effect only while the launcher is shown; d.Seen keeps the
        ' texts shown, so the licence text can be checked.
        Using d As New DialogAnswers("Continue")
            launcher.Show()
            Assert.Contains(d.Seen, Function(s) s.Contains("Evaluation only"))
        End Using
        ' Pumping runs the queued UI work, so the welcome page is open before it is looked up.
        pump()
        Dim welcome As frmWelcome = Application.OpenForms.OfType(Of frmWelcome).Single()
        Assert.True(welcome.Visible)
        welcome.cmdReturn.PerformClick()
        pump()
        Dim menu As frmAction = launcher.MdiChildren.OfType(Of frmAction).Single()
        Assert.True(menu.Visible)
        Assert.Equal(template, currComp.CompFilePath)
        Assert.True(currComp.isTemplate)
        Assert.Contains(menu.cboComps.Items.OfType(Of clsRecentComp), Function(r) r.Path = template)
        launcher.Dispose()
    End Sub

    <Fact>
    Public Sub ANewCompetitionMadeFromTheTemplateIsSavedAndFinishSavesTheAwardsLibrary()
        Dim template As String = newOrganisation()
        ' The menu opens the template, the only competition there is.
        Dim main As New Form
        Dim menu As New frmAction
        showFirstForm(main, menu)
        main.Show()
        pump()
        Assert.Equal(template, currComp.CompFilePath)
        Dim folder As String = Path.Combine(root, "Spring 2027")
        Using d As New DialogAnswers("Spring 2027|OK")
            Assert.True(makeNewComp(folder))
        End Using
        Assert.Equal(Path.Combine(folder, "Spring 2027.pcss"), currComp.CompFilePath)
        Assert.False(currComp.isTemplate)
        ' A competition made from a template has this date until one is set.
        Assert.Equal(#1/1/1900#, currComp.CompDate)

        ' Finish: the competition and the awards defined on this machine are saved.
        currComp.Title = "Spring print and PDI competition"
        ' One award is defined, so the check on Awards_Library.xml below has a name to find.
        allAwardsList = New List(Of clsAward) From {New clsAward(Nothing) With {.Name = "Gold"}}
        AwardsList.Clear()
        menu.cmdFinish.PerformClick()
        pump()
        ' The list is emptied before importComp, so the title and classes are read back from the
        ' saved file.
        CompetitionList.Clear()
        Assert.True(importComp(Path.Combine(folder, "Spring 2027.pcss")))
        Assert.Equal("Spring print and PDI competition", currComp.Title)
        Assert.Equal({"Open", "Nature"}, currComp.findMedium("PDI").ClassList.Select(Function(c) c.Name))
        Assert.Contains("Gold", File.ReadAllText(appFamilyFolder("Awards_Library.xml")))
        main.Dispose()
    End Sub

    ''' <summary>
    ''' On a new machine the plain template shipped with the program is the only competition there
    ''' is, and Create new makes the first competition from it.
    ''' </summary>
    <Fact>
    Public Sub TheFirstCompetitionIsCreatedFromTheShippedTemplate()
        Dim templates As String = Path.GetDirectoryName(newOrganisation())
        File.Delete(Path.Combine(templates, "Club.pcst"))
        ' The shipped template is taken from the test's output folder and becomes the only
        ' template in the sandbox.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Templates", "PhotoComp", "Competition.pcst"), Path.Combine(templates, "Competition.pcst"))
        Dim menu As frmAction = startMenu(Of frmAction)()
        Assert.True(currComp.isTemplate)

        ' The handler is registered before the click that opens frmUpdateCompetition, so the
        ' screen is cancelled as soon as it shows.
        whenShown(Of frmUpdateCompetition)(Sub(frm) frm.cmdCancel.PerformClick())
        ' Two answers, the name and then the sandbox folder, give the path checked below:
        ' root\Spring 2027\Spring 2027.pcss.
        Using d As New DialogAnswers("Spring 2027|OK", root & "|OK")
            menu.cmdNewComp.PerformClick()
        End Using
        CompetitionList.Clear()
        Assert.True(importComp(Path.Combine(root, "Spring 2027", "Spring 2027.pcss")))
        Assert.Equal("Spring 2027", currComp.Name)
        CloseMainForm(True)
    End Sub

    <Fact>
    Public Sub TheOrganisationsDataIsStoredWithTheWebPasswordEncrypted()
        newOrganisation()
        ' These are cleared so the saved values can only come from what the form applies.
        optHomeClubName = ""
        optOrgID = ""
        Dim frm As New frmUpdateOrgDataPhotoComp
        frm.Show()
        pump()
        frm.cboClubs.Text = "Testville Camera Club"
        frm.txtOrgCode.Text = "tcc"
        frm.txtEntryPassword.Text = "secret"
        frm.txtClubCode.Text = "TCC"
        frm.cboPreferredFileType.SelectedItem = ".png"
        Using d As New DialogAnswers("OK")
            frm.cmdApply.PerformClick()
            pump()
        End Using
        Assert.False(frm.Visible)
        Dim saved As String = File.ReadAllText(appFamilyFolder("Application-Specific_options.xml"))
        Assert.Contains("Testville Camera Club", saved)
        ' The password must not be stored as plain element text.
        Assert.DoesNotContain(">secret<", saved)
        importPCSoptions(Nothing)
        Assert.Equal("tcc", optPCSentryFTPUserID)
        ' The stored password decrypts with the user ID taken from the organisation code, "tcc".
        Assert.Equal("secret", Decrypt(optPCSentryFTPPassword, optPCSentryFTPUserID))
        Assert.Equal(".png", optClubPreferredFileType)
    End Sub

    <Fact>
    Public Sub PastEntrantsMadeFromACsvFileLoseRepeatsAndSharedAddressesGetSuffixes()
        newOrganisation()
        Dim csv As String = Path.Combine(root, "past.csv")
        ' Rows three and four are the same entrant, and Cy shares Bob's e-mail address. So three
        ' entrants remain, and Cy, the second to use the address, gets suffix "1" while Bob keeps
        ' "".
        File.WriteAllText(csv, String.Join(vbCrLf, {
            "Name,Honours,Email,Address 1,Address 2,Address 3,Address 4,Address 5,Country,Phone,Local,Language",
            "Ann Able,ARPS,ann@example.org,1 Oak Road,Testville,,,,England,0123,Yes,",
            "Bob Baker,,bob@example.org,2 Elm Road,Otherton,,,,England,0456,,FR",
            "Bob Baker,,bob@example.org,2 Elm Road,Otherton,,,,England,0456,,FR",
            "Cy Cole,,bob@example.org,3 Ash Road,Otherton,,,,England,,,"}))
        Dim frm As New frmCreatePastEntrants With {.pastEntrantList = New List(Of clsEntrant), .setDefaults = True}
        frm.txtFilePath.Text = csv
        frm.Show()
        pump()
        frm.cmdApply.PerformClick()
        Dim list = frm.pastEntrantList
        ' The names are sorted first, since the order of the list is not part of the check.
        Assert.Equal({"Ann Able", "Bob Baker", "Cy Cole"}, list.Select(Function(e) CStr(e.ShortName)).OrderBy(Function(n) n))
        Dim cy = list.Single(Function(e) e.FirstName = "Cy")
        Assert.Equal("1", cy.Suffix)
        Assert.Equal("", list.Single(Function(e) e.FirstName = "Bob").Suffix)
        Assert.Equal("FR", list.Single(Function(e) e.FirstName = "Bob").Language)
        Assert.True(list.Single(Function(e) e.FirstName = "Ann").IsLocalMember)
    End Sub

    <Fact>
    Public Sub ACsvFileOfMoreThan26ColumnsOffersThemAllForMapping()
        newOrganisation()
        Dim csv As String = Path.Combine(root, "wide.csv")
        ' A single header line of 28 columns, C1 to C28, labelled A to AB.
        File.WriteAllText(csv, String.Join(",", Enumerable.Range(1, 28).Select(Function(i) "C" & i)) & vbCrLf)
        Dim frm As New frmCreatePastEntrants With {.pastEntrantList = New List(Of clsEntrant)}
        frm.txtFilePath.Text = csv
        frm.Show()
        pump()
        ' The list holds one entry ahead of A, so skipping 26 leaves the last three column
        ' letters: Z, AA and AB.
        Assert.Equal({"Z", "AA", "AB"}, frm.cboFullName.Items.Cast(Of Object).Skip(26).Select(Function(o) o.ToString))
        Assert.True(frm.cmdApply.Enabled)
        frm.Close()
    End Sub

    <Fact>
    Public Sub TheOptionsShowTheMemberManagementTabWhoseDownloadFetchesTheWebMembers()
        newOrganisation()
        Dim site As String = Path.Combine(root, "site")
        Directory.CreateDirectory(Path.Combine(site, "Members"))
        File.WriteAllText(Path.Combine(site, "Members", "members.xml"),
            "<?xml version=""1.0"" encoding=""UTF-8""?><Entrant LastName=""Evans"" FirstName=""Eve""><Email>eve@example.org</Email><IsPaidUp>True</IsPaidUp></Entrant>")
        Using web As New WebEntryStandIn(site)
            ' The menu's options button shows the program's own tab on the shared options screen.
            Dim main As New Form
            Dim menu As New frmAction
            showFirstForm(main, menu)
            main.Show()
            pump()
            Dim tabs As New List(Of String)
            ' The options screen is read and cancelled from a timer tick every 100 ms, because the
            ' tabs are checked only after the click returns.
            Dim timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim opts = Application.OpenForms.OfType(Of frmUpdateOptionsBase).FirstOrDefault(Function(f) f.Visible)
                                       If opts Is Nothing Then Exit Sub
                                       timer.Stop()
                                       tabs.AddRange(opts.tabOptions.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
                                       opts.cmdCancel.PerformClick()
                                   End Sub
            timer.Start()
            menu.cmdOptions.PerformClick()
            Assert.Contains("Web-based member management", tabs)
            main.Dispose()

            Dim base As New frmUpdateOptionsBase
            Dim mm As New frmBelneNiaOptions
            base.optionsForm = mm
            base.Show()
            base.tabOptions.SelectedTab = mm.tpBelneNia
            mm.chkUseWebMM.Checked = True
            mm.txtMemberWebService.Text = "http://localhost:" & web.Port & "/WSMember.asmx"
            mm.cmdTest.PerformClick()
            Assert.Equal("The web service is working", base.lblStatus.Text)
            mm.cmdNow.PerformClick()
            Assert.Equal("Eve", membersList.Single().FirstName)
            Assert.Contains("eve@example.org", File.ReadAllText(getMembersPath.FullName))
            base.txtQueryEmail.Text = "secretary@example.org"
            base.cmdApply.PerformClick()
            importPCSoptions(Nothing)
            Assert.True(optUseWebMM)
            Assert.Equal(mm.txtMemberWebService.Text, optMemberWebService)
        End Using
    End Sub

End Class

''' <summary>The suite's web entry stand-in (stubs/WebEntryServer) run on a free port for a test.</summary>
Friend Class WebEntryStandIn
    Implements IDisposable
    Private ReadOnly proc As Process
    ''' <summary>
    ''' The port is chosen when the field is initialised, before the constructor body builds the
    ''' command line with it.
    ''' </summary>
    Friend ReadOnly Port As Integer = TestServer.freePort()

    Friend Sub New(dataFolder As String)
        Dim exe As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "WebEntryServer", "bin", "Debug", "net48", "WebEntryServer.exe"))
        ' The paths are quoted so folders with spaces stay single arguments, and the port comes
        ' last, matching the server's usage. Redirecting output needs UseShellExecute off.
        proc = Process.Start(New ProcessStartInfo("mono", """" & exe & """ """ & dataFolder & """ " & Port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The server writes its first line only after its listener has started, so reading that
        ' line makes the tests wait until requests can be answered.
        proc.StandardOutput.ReadLine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The server loops for ever, so it is killed, and the wait means it has ended by the time
        ' Dispose returns.
        If Not proc.HasExited Then proc.Kill()
        proc.WaitForExit()
    End Sub
End Class

Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' One test a job of the next-year maker, through its own screens, on last year's
''' competitions made in a sandbox. The tests share the program's module state, so they run one at
''' a time.
''' </summary>
<Collection("PhotoCompMakeNext")>
Public Class MakeNextJobs

    ''' <summary>
    ''' The FTP server listens on this loopback address, and optFTPServer is set to it so the
    ''' program connects there.
    ''' </summary>
    Private Const host As String = "127.0.0.15"
    ''' <summary>
    ''' Set by makeLastYear at the start of each test.
    ''' </summary>
    Private root, lastYear, nextYear As String

    ''' <summary>Last year's folder with the competition Salon, the club's HTML, members and clubs.</summary>
    Private Sub makeLastYear()
        root = newSandbox()
        lastYear = Path.Combine(root, "2024")
        ' Next year's folder is made empty so the tests can see what the program writes into it.
        nextYear = Directory.CreateDirectory(Path.Combine(root, "2025")).FullName
        Dim comp As clsCompetition = makeCompetition(Path.Combine(lastYear, "Salon"))
        With comp
            .Name = "Salon 2024"
            .Title = "Salon 2024 title"
            .JudgeName = "Old Judge"
            .PCSEntryFTPUserID = "club"
            .PCSEntryFTPPassword = Encrypt("secret", "club")
            ' Last year's web folder name; the create test checks that next year's competition
            ' gets a different one.
            .PCSEntryDirectory = "Salon-2024"
            .save()
        End With
        Directory.CreateDirectory(Path.Combine(lastYear, "HTML"))
        ' The HTML folder, members and clubs files exist only so the create test can check they
        ' are copied to next year's folder.
        File.WriteAllText(Path.Combine(lastYear, "HTML", "index.htm"), "<html/>")
        File.WriteAllText(Path.Combine(lastYear, "Members.xml"), "<pcs_root/>")
        File.WriteAllText(Path.Combine(lastYear, "Clubs.xml"), "<pcs_root/>")
        ' The tests share the program's module state, so the folder list, busy flag and current
        ' competition are reset before each test.
        compFolderList.Clear()
        inProcess = False
        currComp = Nothing
    End Sub

    ''' <summary>The menu in the program's window, with both folders chosen.</summary>
    Private Function startMenu() As frmAction
        Dim launcher As New frmPhotoCompMakeNext
        launcher.Show()
        ' The pump lets the launcher open the menu form before it is looked up.
        pump()
        Dim menu As frmAction = Application.OpenForms.OfType(Of frmAction).Single()
        ' The answers are used in order: the first browse gets last year's folder, the second next
        ' year's, each confirmed with OK.
        Using New DialogAnswers(lastYear & "|OK", nextYear & "|OK")
            menu.cmdBrowseLastYear.PerformClick()
            menu.cmdBrowseNextYear.PerformClick()
        End Using
        Return menu
    End Function

    <Fact>
    Public Sub TheLauncherShowsTheMenuWhereLastAndNextYearsFoldersAreChosen()
        makeLastYear()
        Dim menu As frmAction = startMenu()
        ' Browsing for last year's folder again lists its competitions once.
        Using New DialogAnswers(lastYear & "|OK")
            menu.cmdBrowseLastYear.PerformClick()
        End Using
        Assert.True(menu.Visible)
        Assert.False(menu.lblDebug.Visible)
        Assert.Equal(lastYear, menu.txtLastYear.Text)
        Assert.Equal(nextYear, menu.txtNextYear.Text)
        ' Only Salon is listed, although last year's folder also holds the HTML folder.
        Assert.Equal({"Salon"}, compFolderList.Select(Function(d) d.Name))
        Assert.True(menu.cmdNext.Enabled)
        Assert.True(menu.cmdReview.Enabled)
        CloseMainForm(True)
    End Sub

    <Fact>
    Public Sub CreateMakesNextYearsCompetitionUploadsItAndCopiesTheClubsFiles()
        makeLastYear()
        Dim site As String = Path.Combine(root, "site")
        Dim shownName As String = ""
        ' The FTP server's root is the club folder inside site, and the web entry server is given
        ' site itself as its data folder.
        Using ftp As TestServer = TestServer.ftp(Path.Combine(site, "club"), "club", "secret", host),
              web As New WebEntryStandIn(site)
            optFTPServer = host
            optPCSServer = "http://localhost:" & web.Port
            Dim menu As frmAction = startMenu()
            ' whenShown runs the handler when the make-competition form appears; it records the
            ' name shown, which is still last year's, fills title and judge, and moves on.
            whenShown(Of frmMakeComp)(Sub(frm)
                                          shownName = frm.lblCompName.Text
                                          frm.txtTitle.Text = "Salon 2025 title"
                                          frm.txtJudge.Text = "New Judge"
                                          frm.cmdNext.PerformClick()
                                      End Sub)
            ' The name box gets Salon 2025 and OK, then Yes answers the next question asked.
            Using New DialogAnswers("Salon 2025|OK", "Yes")
                menu.cmdNext.PerformClick()
            End Using
            CloseMainForm(True)
        End Using

        Assert.Equal("Salon 2024", shownName)
        Dim made As String = Path.Combine(nextYear, "Salon", "Salon 2025.pcss")
        ' Reloading the saved file checks that the title and judge typed in the form were saved
        ' with the classes kept from last year.
        Assert.True(importComp(made))
        Assert.Equal("Salon 2025 title", currComp.Title)
        Assert.Equal("New Judge", currComp.JudgeName)
        Assert.Equal({"Open", "Nature"}, currComp.findMedium("PDI").ClassList.Select(Function(c) c.Name))
        Dim webFolder As String = Path.Combine(site, "club", currComp.PCSEntryDirectory)
        Assert.NotEqual("Salon-2024", currComp.PCSEntryDirectory)
        ' The new competition is uploaded twice over: its file under its name, and a copy in Site
        ' as Competition.pcss.
        Assert.True(File.Exists(Path.Combine(webFolder, "Salon 2025.pcss")))
        Assert.True(File.Exists(Path.Combine(webFolder, "Site", "Competition.pcss")))
        For Each f In {"HTML/index.htm", "Members.xml", "Clubs.xml"}
            Assert.True(File.Exists(Path.Combine(nextYear, f)), f)
        Next
    End Sub

    <Fact>
    Public Sub TheSummaryListsNextYearsCompetitionsAndRenamesAndEditsOne()
        makeLastYear()
        ' A competition already in next year's folder gives the review grid a first row, named
        ' Test Salon.
        makeCompetition(Path.Combine(nextYear, "Salon"))
        Dim menu As frmAction = startMenu()
        Dim names As New List(Of String)
        whenShown(Of frmReview)(Sub(review)
                                    names.Add(CStr(review.dgvReview.Rows(0).Cells("colName").Value))
                                    ' Registered before the cell click, since the click opens the
                                    ' make-competition form at once.
                                    whenShown(Of frmMakeComp)(Sub(frm)
                                                                  frm.txtJudge.Text = "Summary Judge"
                                                                  frm.cmdNext.PerformClick()
                                                              End Sub)
                                    Using New DialogAnswers("Salon Open 2025|OK", "No")
                                        ' OnCellContentClick is protected, so reflection raises a
                                        ' click on column 0 of row 0, which renames and edits that
                                        ' competition.
                                        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.Instance Or BindingFlags.NonPublic).
                                            Invoke(review.dgvReview, {New DataGridViewCellEventArgs(0, 0)})
                                    End Using
                                    ' Reading row 0 again shows the grid refreshed with the new
                                    ' name.
                                    names.Add(CStr(review.dgvReview.Rows(0).Cells("colName").Value))
                                    review.cmdReturn.PerformClick()
                                End Sub)
        menu.cmdReview.PerformClick()
        CloseMainForm(True)

        Assert.Equal({"Test Salon", "Salon Open 2025"}, names)
        ' The file keeps its old name, so the rename changes only the competition's name and the
        ' judge stored inside it.
        Assert.True(importComp(Path.Combine(nextYear, "Salon", "Test Salon.pcss")))
        Assert.Equal("Salon Open 2025", currComp.Name)
        Assert.Equal("Summary Judge", currComp.JudgeName)
    End Sub

    <Fact>
    Public Sub SettingsOpensTheOptionsWhereDebugModeAndThePrintFontAreSet()
        makeLastYear()
        Dim menu As frmAction = startMenu()
        whenShown(Of frmUpdateOptions)(Sub(opts)
                                           opts.chkDebug.Checked = True
                                           ' The font box: Liberation Serif picked from its list of names, then OK.
                                           Dim pick As New Timer With {.Interval = 100}
                                           AddHandler pick.Tick, Sub()
                                                                     Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                                                     If box Is Nothing Then Return
                                                                     pick.Stop()
                                                                     ' Liberation Serif is picked from the list box that
                                                                     ' offers that name.
                                                                     box.Controls.OfType(Of ListBox).First(Function(l) l.Items.Contains("Liberation Serif")).SelectedItem = "Liberation Serif"
                                                                     box.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                                                 End Sub
                                           pick.Start()
                                           opts.cmdFont.PerformClick()
                                           opts.cmdApply.PerformClick()
                                       End Sub)
        menu.cmdPrefOptions.PerformClick()
        ' The label is read before debug mode is turned off, so later tests do not start in it.
        Dim shown As Boolean = menu.lblDebug.Visible
        optDebug = False
        CloseMainForm(True)
        ' Assertions follow CloseMainForm, so a failed check still leaves the window closed.
        Assert.True(shown)
        Assert.Equal("Liberation Serif", optPrintFontFamily)
    End Sub

End Class

''' <summary>The suite's web entry stand-in (stubs/WebEntryServer) run on a free port for a test.</summary>
Friend Class WebEntryStandIn
    Implements IDisposable
    Private ReadOnly proc As Process
    ''' <summary>
    ''' The port is taken when the object is created, before the constructor starts the process on
    ''' it.
    ''' </summary>
    Friend ReadOnly Port As Integer = TestServer.freePort()

    Friend Sub New(dataFolder As String)
        ' Five folders up from the test output, then into the web entry server's build folder.
        Dim exe As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "WebEntryServer", "bin", "Debug", "net48", "WebEntryServer.exe"))
        ' Run under mono with the data folder and port as arguments, with its output redirected so
        ' it can be read below.
        proc = Process.Start(New ProcessStartInfo("mono", """" & exe & """ """ & dataFolder & """ " & Port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Waits for the server's first output line before the test uses it.
        proc.StandardOutput.ReadLine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kills the server if it is still running, then waits for it to exit before the next test
        ' starts.
        If Not proc.HasExited Then proc.Kill()
        proc.WaitForExit()
    End Sub
End Class

Imports System.IO
Imports System.Net
Imports System.Reflection
Imports Xunit

''' <summary>
''' The club leagues of PhotoCompResults: each job from the menu on two judged rounds
''' (see LeagueData), then the scoring rules the league results rest on.
''' </summary>
<Collection("PhotoCompResults")>
Public Class LeagueTests
    Private Const host As String = "127.0.0.17"

    ''' <summary>
    ''' New league: two rounds added, a class given its rules, a class added (cloned) and another
    ''' merged into it; the league is saved with its rounds' results.
    ''' </summary>
    <Fact>
    Public Sub CreateLeagueFromTheMenu()
        Dim rounds As String() = makeRounds(newSandbox())
        Dim menu As frmAction = startMenu(rounds(1))
        whenShown(Of frmUpdateLeague)(
            Sub(upd)
                Using New DialogAnswers(rounds(0) & "|Open", rounds(1) & "|Open")
                    upd.cmdAdd.PerformClick()
                    upd.cmdAdd.PerformClick()
                End Using
                upd.txtLeagueName.Text = "Club League"
                whenShown(Of frmLeagueClassSpec)(Sub(spec)
                                                     spec.nudMaxEntries.Value = 2
                                                     spec.dgvAwards.Rows.Add("Gold medal", "3")
                                                     spec.cmdApply.PerformClick()
                                                 End Sub)
                upd.lstIncluded.SelectedItem = currLeague.LeagueClassSpecList.Find(Function(s) s.Name = "PDI:Open")
                whenShown(Of frmLeagueCloneClassSpec)(Sub(clone) clone.lstClasses.SelectedIndex = 1)
                whenShown(Of frmLeagueClassSpec)(Sub(spec)
                                                     spec.txtName.Text = "PDI:All"
                                                     spec.cmdApply.PerformClick()
                                                 End Sub)
                upd.cmdAddClass.PerformClick()
                whenShown(Of frmLeagueClassSpec)(Sub(spec)
                                                     spec.cboMergeWith.Text = "PDI:All"
                                                     spec.cmdApply.PerformClick()
                                                 End Sub)
                upd.lstIncluded.SelectedItem = currLeague.LeagueClassSpecList.Find(Function(s) s.Name = "PDI:Nature")
                Assert.Contains(currLeague.LeagueClassSpecList.Find(Function(s) s.Name = "PDI:Nature"), upd.lstMerged.Items.Cast(Of Object))
                upd.cmdApply.PerformClick()
            End Sub)
        menu.cmdUpdateLeague.PerformClick()

        Assert.Equal("Club League", menu.cboLeagues.Text)
        importLeagues()
        Dim league As clsLeague = LeaguesList(0).LeagueList.Single
        Assert.Equal({"Round 1", "Round 2"}, league.LeagueCompList.Select(Function(c) c.Name).ToArray)
        Assert.Equal(3, league.LeagueCompList(1).LeagueClassList.Count)
        Dim open As clsLeagueClassSpec = league.LeagueClassSpecList.Find(Function(s) s.Name = "PDI:Open")
        Assert.Equal(2, open.MaxEntries)
        Assert.Equal(3.0!, open.LeagueAwardList.Single(Function(a) a.Name = "Gold medal").PointsValue)
        Assert.True(league.LeagueClassSpecList.Find(Function(s) s.Name = "PDI:All").IsUser)
        Assert.Equal("PDI:All", league.LeagueClassSpecList.Find(Function(s) s.Name = "PDI:Nature").MergeWith)
    End Sub

    ''' <summary>
    ''' League entrants: Cy is amended (honours, paid-up, Open moved to Mono, Nature excluded then
    ''' restored, combined with Bob) and the league is saved so.
    ''' </summary>
    <Fact>
    Public Sub AmendEntrantFromTheMenu()
        makeLeague(newSandbox())
        Dim menu As frmAction = startMenu()
        whenShown(Of frmLeagueEntrants)(
            Sub(list)
                whenShown(Of frmAmendEntrant)(
                    Sub(amend)
                        amend.txtHonours.Text = "LRPS"
                        amend.chkPaidUp.Checked = True
                        amend.lstEntryClasses.SelectedIndex = 0
                        whenShown(Of frmSelectToClass)(Sub(sel)
                                                           sel.lstClasses.SelectedItem = "Prints:Mono"
                                                           sel.cmdSelect.PerformClick()
                                                       End Sub)
                        amend.cmdChange.PerformClick()
                        amend.lstEntryClasses.SelectedIndex = 1
                        amend.cmdExclude.PerformClick()
                        Assert.EndsWith(" - ignored", CStr(amend.lstEntryClasses.Items(1)))
                        amend.lstEntryClasses.SelectedIndex = 1
                        amend.cmdRestore.PerformClick()
                        amend.cboCombine.SelectedItem = "Bob Baker"
                        amend.cmdApply.PerformClick()
                    End Sub)
                Assert.Equal({"Able", "Baker", "Cole"}, list.lsvEntrants.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
                list.lsvEntrants.Items(2).Selected = True
                GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(list.lsvEntrants, {EventArgs.Empty})
                Application.DoEvents()
                list.cmdFinish.PerformClick()
            End Sub)
        menu.cmdLeagueEntrants.PerformClick()

        importLeagues()
        Dim cy As clsLeagueEntrant = LeaguesList(0).LeagueList(0).LeagueEntrantList.Find(Function(e) e.FirstName = "Cy")
        Assert.Equal({"LRPS", "Bob Baker"}, {cy.Honours, cy.Aname})
        Assert.True(cy.IsPaidUp)
        Assert.Equal("PDI:Open>Prints:Mono", String.Join(",", cy.LeagueEntrantMoveClassList.Select(Function(m) m.FromClass & ">" & m.ToClass)))
    End Sub

    ''' <summary>
    ''' Publish: the classes and the league total go to an HTML page on disk and to the club's web
    ''' site (the local FTP server).
    ''' </summary>
    <Fact>
    Public Sub PublishLeagueToFileAndSite()
        Dim root As String = newSandbox()
        makeLeague(root)
        Dim site As String = Directory.CreateDirectory(Path.Combine(root, "ftp", "club.example")).Parent.FullName
        Dim page As String = Path.Combine(root, "league.htm")
        optFTPServer = host
        optClubFTPAddress = "club.example"
        NetCredentials = New NetworkCredential("club", "secret")
        Using ftp As TestServer = TestServer.ftp(site, "club", "secret", host)
            Dim menu As frmAction = startMenu()
            whenShown(Of frmPublishLeague)(
                Sub(pub)
                    pub.chkShowClasses.Checked = True
                    pub.chkShowAll.Checked = True
                    whenShown(Of frmPublishDestination)(Sub(dest)
                                                            dest.txtFolderPath.Text = page
                                                            dest.chkWeb.Checked = True
                                                            dest.cmdPublish.PerformClick()
                                                        End Sub)
                    pub.cmdHTML.PerformClick()
                End Sub)
            menu.cmdPublishLeague.PerformClick()
        End Using

        Dim html As String = File.ReadAllText(page)
        Assert.Contains("<h2>PDI:Open</h2>", html)
        Assert.Contains("<h2>League total</h2>", html)
        Assert.Contains("<td align=right>30&nbsp;&nbsp;&nbsp;</td>", html)
        Assert.Equal(html, File.ReadAllText(Path.Combine(site, "club.example", "Club League_Results", "league.htm")))
    End Sub

    ''' <summary>
    ''' Publish, twice from the same screen (no program here opens the exported .csv, so the screen
    ''' stays): the .csv rows start with the entrant's rank, and the page made next holds each class
    ''' once, with its entries counted once.
    ''' </summary>
    <Fact>
    Public Sub PublishLeagueAgainFromTheSameScreen()
        Dim root As String = newSandbox()
        makeLeague(root)
        Dim page As String = Path.Combine(root, "league.htm")
        Dim menu As frmAction = startMenu()
        whenShown(Of frmPublishLeague)(
            Sub(pub)
                pub.chkShowClasses.Checked = True
                Using New DialogAnswers(Path.Combine(root, "league.csv") & "|Save")
                    Try
                        pub.cmdExcel.PerformClick()
                    Catch ex As ComponentModel.Win32Exception
                    End Try
                End Using
                whenShown(Of frmPublishDestination)(Sub(dest)
                                                        dest.txtFolderPath.Text = page
                                                        dest.cmdPublish.PerformClick()
                                                    End Sub)
                pub.cmdHTML.PerformClick()
            End Sub)
        menu.cmdPublishLeague.PerformClick()

        Assert.Contains("1,Ann Able,2,11,19,30", File.ReadAllLines(Path.Combine(root, "league.csv")))
        Dim html As String = File.ReadAllText(page)
        Assert.Equal(1, html.Split({"<h2>PDI:Open</h2>"}, StringSplitOptions.None).Length - 1)
        Assert.Contains("<td align=right>30&nbsp;&nbsp;&nbsp;</td>" & Environment.NewLine & "<td align=right>2&nbsp;", html)
    End Sub

    ''' <summary>
    ''' The list of leagues: a league removed there is gone from the leagues file and the menu.
    ''' </summary>
    <Fact>
    Public Sub RemoveLeagueFromTheList()
        makeLeague(newSandbox())
        Dim menu As frmAction = startMenu()
        Assert.Equal(2, menu.cboLeagues.Items.Count)
        whenShown(Of frmUpdateLeagueList)(Sub(lst)
                                              Assert.False(lst.cmdRemove.Enabled)
                                              lst.lstLeagues.SelectedIndex = 0
                                              lst.cmdRemove.PerformClick()
                                              lst.cmdFinish.PerformClick()
                                          End Sub)
        menu.cmdLeagueList.PerformClick()

        Assert.Equal(1, menu.cboLeagues.Items.Count)
        importLeagues()
        Assert.Empty(LeaguesList(0).LeagueList)
    End Sub

    ''' <summary>
    ''' An entry's points: its score, unless below MinScore or ranked beyond MaxRank; scaled from
    ''' MaxScore to MaxClassScore in whole points (at least 1); with awards listed, the award's
    ''' points, or NoAwardPoints for none or an unlisted one.
    ''' </summary>
    <Fact>
    Public Sub EntryPointsFollowTheClassSpec()
        Dim spec As New clsLeagueClassSpec
        Dim points = Function(score As Single, rank As Integer, award As String)
                         Dim entry As New clsLeagueEntry With {.Score = score, .Rank = rank, .Award = award}
                         entry.leagueClassSpec = spec
                         entry.setPoints()
                         Return entry.Points
                     End Function
        Assert.Equal(15.0!, points(15, 3, ""))
        spec.MinScore = 16
        Assert.Equal(0.0!, points(15, 1, ""))
        spec.MinScore = 0
        spec.MaxRank = 2
        Assert.Equal(0.0!, points(15, 3, ""))
        Assert.Equal(15.0!, points(15, 2, ""))
        spec.MaxRank = 0
        spec.MaxScore = 20
        spec.MaxClassScore = 10
        Assert.Equal({7.0!, 1.0!}, {points(15, 1, ""), points(1, 1, "")})
        spec.LeagueAwardList.Add(New clsLeagueAward With {.Name = "Gold medal", .PointsValue = 5})
        spec.NoAwardPoints = 1
        Assert.Equal({5.0!, 1.0!, 1.0!}, {points(15, 1, "gold medal"), points(15, 1, ""), points(15, 1, "Silver")})
    End Sub

    ''' <summary>
    ''' Half marks: a scaled score keeps its half point into the league result, shown as ½.
    ''' </summary>
    <Fact>
    Public Sub HalfMarksReachTheResult()
        makeLeague(newSandbox())
        Dim open As clsLeagueClassSpec = spec("PDI:Open")
        open.MaxScore = 20
        open.MaxClassScore = 10
        open.UseHalfMarks = True
        Dim rep As clsLeagueReport = classReport("PDI:Open")
        ' Bob: 14 and 13 of 20 are 7 and 6½ of 10.
        Assert.Equal(13.5!, result(rep, "Bob"))
        Assert.Equal({"13½", "15 "}, {formatScore(13.5, open), formatScore(15, open)})
        open.UseHalfMarks = False
        Assert.Equal("14", formatScore(13.5, open))
        Assert.Equal(13.0!, result(classReport("PDI:Open"), "Bob"))
    End Sub

    ''' <summary>
    ''' Merged and ignored classes, and the qualifying entries of an entrant in a round: the first
    ''' MaxEntries, of those the IncludeHighEntries best, or all but the ExcludeLowEntries lowest.
    ''' </summary>
    <Fact>
    Public Sub MergedClassesAndQualifyingEntries()
        makeLeague(newSandbox())
        spec("PDI:Nature").MergeWith = "PDI:Open"
        spec("Prints:Mono").MergeWith = "PDI:Open"
        Dim open As clsLeagueClassSpec = spec("PDI:Open")
        Assert.Equal("PDI:Open + PDI:Nature + Prints:Mono", open.extName)
        ' Ann's entries in round 1 score 11 (Open), 12 (Nature) and 13 (Mono).
        Assert.Equal({3.0!, 36.0!}, ann(0, "PDI:Open"))
        Assert.Equal({"PDI:Open"}, currLeague.LeagueCompList(0).lClsList.Select(Function(c) c.Name).ToArray)
        open.MaxEntries = 2
        Assert.Equal({2.0!, 23.0!}, ann(0, "PDI:Open"))
        open.IncludeHighEntries = 1
        Assert.Equal({2.0!, 12.0!}, ann(0, "PDI:Open"))
        open.MaxEntries = 0
        Assert.Equal({3.0!, 13.0!}, ann(0, "PDI:Open"))
        open.IncludeHighEntries = 0
        open.ExcludeLowEntries = 1
        Assert.Equal({3.0!, 25.0!}, ann(0, "PDI:Open"))
        spec("Prints:Mono").Ignore = True
        Assert.Equal({2.0!, 12.0!}, ann(0, "PDI:Open"))
    End Sub

    ''' <summary>
    ''' The league table: rounds summed, or only the IncludeHighComps best (or all but the
    ''' ExcludeLowComps lowest); by points (award points here), by score or by both; equal results
    ''' share a rank.
    ''' </summary>
    <Fact>
    Public Sub QualifyingRoundsAndRanks()
        makeLeague(newSandbox())
        Dim open As clsLeagueClassSpec = spec("PDI:Open")
        ' Open: Ann 11 and 19, Bob 14 and 13, Cy 17 and 7.
        Assert.Equal({"Ann 30 1", "Bob 27 2", "Cy 24 3"}, table(classReport("PDI:Open")))
        open.IncludeHighComps = 1
        Assert.Equal({"Ann 19 1", "Cy 17 2", "Bob 14 3"}, table(classReport("PDI:Open")))
        open.IncludeHighComps = 0
        open.ExcludeLowComps = 1
        Assert.Equal({"Ann 19 1", "Cy 17 2", "Bob 14 3"}, table(classReport("PDI:Open")))
        open.ExcludeLowComps = 0
        open.LeagueAwardList.Add(New clsLeagueAward With {.Name = "Gold medal", .PointsValue = 3})
        Assert.Equal({"Ann 3 1", "Cy 3 1", "Bob 0 3"}, table(classReport("PDI:Open")))
        open.ByBoth = True
        Assert.Equal({"Ann 33 1", "Bob 27 2", "Cy 27 2"}, table(classReport("PDI:Open")))
        open.ByBoth = False
        open.ByPoints = False
        Assert.Equal({"Ann 30 1", "Bob 27 2", "Cy 24 3"}, table(classReport("PDI:Open")))
    End Sub

    ''' <summary>
    ''' Who counts: non-members and non-paid-up entrants where the league excludes them; an alias
    ''' counts for the entrant it names; a class move takes entries to another class or out.
    ''' </summary>
    <Fact>
    Public Sub MembersAliasesAndClassMoves()
        makeLeague(newSandbox())
        Dim ent = Function(first As String) currLeague.LeagueEntrantList.Find(Function(e) e.FirstName = first)
        ent("Bob").IsMember = False
        Assert.Equal({"Ann", "Cy"}, counted(0, "PDI:Open").Select(Function(c) c.entrant.FirstName).ToArray)
        currLeague.ExcludeNonMembers = False
        currLeague.ExcludeNonPaidUpMembers = True
        ent("Cy").IsPaidUp = True
        Assert.Equal({"Cy"}, counted(0, "PDI:Open").Select(Function(c) c.entrant.FirstName).ToArray)
        currLeague.ExcludeNonPaidUpMembers = False

        ent("Cy").Aname = "Bob Baker"
        Dim bob As clsLeagueCompEntrant = counted(0, "PDI:Open").Single(Function(c) c.entrant.FirstName <> "Ann")
        Assert.Equal({"Bob", "2", "31"}, {bob.entrant.FirstName, CStr(bob.Entries), CStr(bob.Score)})

        getEntrantClassMoveSpec(ent("Ann"), "PDI:Nature", True).ToClass = "PDI:Open"
        getEntrantClassMoveSpec(ent("Ann"), "Prints:Mono", True).ToClass = ""
        Assert.Equal({2.0!, 23.0!}, ann(0, "PDI:Open"))
        Assert.DoesNotContain(counted(0, "PDI:Nature"), Function(c) c.entrant.FirstName = "Ann")
        Assert.DoesNotContain(counted(0, "Prints:Mono"), Function(c) c.entrant.FirstName = "Ann")
    End Sub

    ''' <summary>
    ''' A round whose file has gone: OK in frmMissingComp uses its results stored in the leagues
    ''' file; Cancel stops, and on the league screen leaves that round out of the list.
    ''' </summary>
    <Fact>
    Public Sub MissingRoundUsesStoredResults()
        Dim root As String = newSandbox()
        makeLeague(root)
        File.Delete(Path.Combine(root, "round2", "Test Salon.pcss"))
        importLeagues()
        currLeague = LeaguesList(0).LeagueList(0)
        Using answers As New DialogAnswers("OK")
            Assert.Equal({1.0!, 19.0!}, ann(1, "PDI:Open"))
            Assert.Contains(Path.Combine(root, "round2"), answers.Seen.Single)
        End Using
        importLeagues()
        currLeague = LeaguesList(0).LeagueList(0)
        Using New DialogAnswers("Cancel")
            Assert.False(currLeague.buildResults())
        End Using

        ' The league screen leaves out a first round that Cancel refuses, and lists the next.
        root = newSandbox()
        makeLeague(root)
        File.Delete(Path.Combine(root, "round1", "Test Salon.pcss"))
        startMenu()
        Dim upd As New frmUpdateLeague
        Using answers As New DialogAnswers("Cancel")
            showForm(upd)
            Application.DoEvents()
            Assert.Contains(Path.Combine(root, "round1"), answers.Seen.Single)
        End Using
        Assert.Equal({"Round 2"}, upd.lstComps.Items.Cast(Of String).ToArray)
        Assert.True(upd.cmdApply.Enabled)
        upd.btnCancel.PerformClick()
    End Sub

    ''' <summary>
    ''' Image export options: the caption and thumbnail choices made on the screens are saved and
    ''' read back with the others.
    ''' </summary>
    <Fact>
    Public Sub ImageExportOptionsAreSavedAndReadBack()
        Dim file As String = Path.Combine(newSandbox(), "ImageExport_Options.xml")
        optEIshowID = True : optEIshowName = False : optEIshowHonours = False : optEIshowScore = True
        optEIshowThumb = False : optEIthumbSize = 120 : optEIlandscapeCaption = "T"c
        exportImageExport_Options(file)
        optEIshowID = False : optEIshowName = True : optEIshowHonours = True : optEIshowScore = False
        optEIshowThumb = True : optEIthumbSize = 60 : optEIlandscapeCaption = "B"c
        importImageExport_Options(file)

        Assert.Equal({True, False, False, True, False}, {optEIshowID, optEIshowName, optEIshowHonours, optEIshowScore, optEIshowThumb})
        Assert.Equal(120, optEIthumbSize)
        Assert.Equal("T"c, optEIlandscapeCaption)
        optEIshowID = False : optEIshowName = True : optEIshowHonours = True : optEIshowScore = False
        optEIshowThumb = True : optEIthumbSize = 60 : optEIlandscapeCaption = "B"c
    End Sub

    Private Function spec(name As String) As clsLeagueClassSpec
        Return currLeague.LeagueClassSpecList.Find(Function(s) s.Name = name)
    End Function

    ''' <summary>The counted entrants of a class in a round, after building the results.</summary>
    Private Function counted(round As Integer, className As String) As List(Of clsLeagueCompEntrant)
        Assert.True(currLeague.buildResults())
        Dim cls As clsLeagueClass = currLeague.LeagueCompList(round).lClsList.Find(Function(c) c.Name = className)
        Return If(cls Is Nothing, New List(Of clsLeagueCompEntrant), cls.leList)
    End Function

    ''' <summary>Ann's entries and score counted in a class of a round.</summary>
    Private Function ann(round As Integer, className As String) As Single()
        Dim c As clsLeagueCompEntrant = counted(round, className).Single(Function(e) e.entrant.FirstName = "Ann")
        Return {c.Entries, c.Score}
    End Function

    ''' <summary>The league table of a class as the publish screen makes it.</summary>
    Private Function classReport(name As String) As clsLeagueReport
        Assert.True(currLeague.buildResults())
        Dim frm As New frmPublishLeague
        frm.buildReportStructure()
        Dim reports = CType(GetType(frmPublishLeague).GetField("LeagueReportClassList", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), List(Of clsLeagueReport))
        Return reports.Find(Function(r) r.name = name)
    End Function

    Private Function result(rep As clsLeagueReport, first As String) As Single
        Return rep.leagueReportEntrantList.Find(Function(e) e.entrant.FirstName = first).Result
    End Function

    Private Function table(rep As clsLeagueReport) As String()
        Return rep.leagueReportEntrantList.Select(Function(e) e.entrant.FirstName & " " & e.Result & " " & e.Rank).ToArray
    End Function

    ''' <summary>
    ''' The menu, with round 2 as the competition used last (at start the menu reads the competition
    ''' used last, or asks for one).
    ''' </summary>
    Private Function startMenu(Optional compPath As String = Nothing) As frmAction
        RecentCompList.Clear()
        RecentCompList.Add(New clsRecentComp(Nothing) With {.Path = If(compPath, currLeague.LeagueCompList(1).Path), .Name = "Round 2", .LastUsedDate = Now})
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

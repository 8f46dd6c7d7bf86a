Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' The jobs of the web review manager (PelraRio), each run from the program's menu on an exhibition
''' made in a temporary folder against the web-entry stand-in, then the rules they rest on. They
''' share the program's module state, so they run one at a time.
''' </summary>
<Collection("PelraRio")>
Public Class PelraRioTests

    ''' <summary>The loopback address of this project's FTP server (the programs name no port).</summary>
    Private Const ftpHost As String = "127.0.0.29"

    ' ---------------- the jobs ----------------

    <Fact>
    Public Sub StartOpensTheExhibitionAndDownloadsTheReviews()
        openExhibition()
        currComp.ReviewUploaded = True
        currComp.save()
        Using site As New WebSite()
            site.publish(File.ReadAllText(currComp.entrantsFilePath))
            site.review(1, "<Rating>8</Rating><Comment>Strong colour</Comment>", "<Rating>9</Rating>")
            Dim menu As frmAction = startMenu(Of frmAction)()
            Assert.Equal({8.0!, 9.0!}, webEntrantList(0).entries(0).ReviewList.Select(Function(r) r.Rating))
            Assert.True(menu.cmdApply.Enabled)
            Assert.True(menu.cmdComments.Enabled)
            CloseMainForm(True)
        End Using
    End Sub

    ''' <summary>
    ''' Prepare: two judges added, 10 points each, instructions; the class, the reviewers and the
    ''' images go to the site.
    ''' </summary>
    <Fact>
    Public Sub PrepareSetsTheClassJudgesAndUploadsTheReview()
        openExhibition()
        Using site As New WebSite()
            Dim menu As frmAction
            Using New DialogAnswers("OK")  ' nothing is on the site yet
                menu = startMenu(Of frmAction)()
            End Using
            whenShown(Of frmCreateReviewEX)(
                Sub(f)
                    For Each j In {"Jane|Judge|jane@club.example", "Ken|Second|ken@club.example"}
                        Dim n = j.Split("|"c)
                        whenShown(Of frmUpdateJudge)(Sub(u)
                                                         u.txtJudgeFirst.Text = n(0)
                                                         u.txtJudgeLast.Text = n(1)
                                                         u.txtJudgeEmail.Text = n(2)
                                                         u.cmdApply.PerformClick()
                                                     End Sub)
                        f.cmdAdd.PerformClick()
                    Next
                    f.txtMaxScore.Text = "10"
                    f.txtInstructions.Text = "Score out of 10"
                    f.cmdFinish.PerformClick()
                End Sub)
            ' Save Open's changes, sequence by round, upload now, 8 images are missing on the web.
            Using New DialogAnswers("Yes", "No", "Yes", "OK")
                menu.cmdPrepare.PerformClick()
            End Using
            Dim open As clsClass = currComp.MediumList(0).ClassList(0)
            Assert.Equal("|1|2|", open.Judges)
            Assert.Equal(20, open.MaxScore)
            Assert.True(currComp.ReviewUploaded)
            Dim spec As String = File.ReadAllText(Path.Combine(site.Comp, "Site", "Competition.pcss"))
            Assert.Contains("<Reviewer FirstName=""Ken"" LastName=""Second"" Email=""ken@club.example"" />", spec)
            Assert.Contains("Score out of 10", spec)
            Assert.Equal(8, Directory.GetFiles(Path.Combine(site.Comp, "Images")).Length)
            CloseMainForm(True)
        End Using
    End Sub

    ''' <summary>
    ''' Apply: the sum of the judges' ratings, one entry accepted too many, its band split for
    ''' re-judging; Finish sends the preset holds to the site, and the web images are deleted.
    ''' </summary>
    <Fact>
    Public Sub ApplySumsTheScoresSplitsTheBandAndDeletesTheWebImages()
        openExhibition()
        reviewedOpen("S", "|1|2|", {"<Rating>8</Rating>", "<Rating>9</Rating>"}, {"<Rating>6</Rating>", "<Rating>7</Rating>"}, {"<Rating>10</Rating>", "<Rating>10</Rating>"})
        currComp.ReviewUploaded = True
        Using site As New WebSite()
            site.publish(webXml)
            File.WriteAllText(Path.Combine(site.Comp, "Images", "img1.jpg"), "")
            Dim menu As frmAction = startMenu(Of frmAction)()
            Dim imagesGo As DialogAnswers = Nothing
            whenShown(Of frmApplyReviewEX)(
                Sub(f)
                    f.cmdApply.PerformClick()
                    whenShown(Of frmSetAcceptance)(Sub(a)
                                                       Using New DialogAnswers("OK")
                                                           acceptAtThreshold(a, "1", 17)
                                                       End Using
                                                   End Sub)
                    f.cmdAccept.PerformClick()
                    f.cmdSplit.PerformClick()
                    ' Finish uploads again; then judging is over and the images go.
                    Using New DialogAnswers("OK")
                        f.cmdFinish.PerformClick()
                    End Using
                    imagesGo = New DialogAnswers("Yes", "OK")
                End Sub)
            menu.cmdApply.PerformClick()
            imagesGo.Dispose()
            Dim open As clsClass = currComp.MediumList(0).ClassList(0)
            Assert.Equal({17.0!, 13.0!, 20.0!}, {1, 4, 7}.Select(Function(id) open.compEntries.Find(Function(e) e.ID = id)(-1)))
            Assert.Equal(17, open.ReviewBand)
            Dim web As String = File.ReadAllText(Path.Combine(site.Comp, "Site", "Entrants.xml"))
            Assert.Equal(4, Regex.Matches(web, "<isHeld>True</isHeld>").Count)
            Assert.Empty(Directory.GetFiles(Path.Combine(site.Comp, "Images")))
            CloseMainForm(True)
        End Using
    End Sub

    ''' <summary>
    ''' Export comments to a text document and the judges' scores to a sheet, then reset the
    ''' review on the web and on this computer.
    ''' </summary>
    <Fact>
    Public Sub CommentsAreExportedAndTheReviewIsReset()
        Dim root As String = openExhibition()
        reviewedOpen("S", "|1|2|", {"<Rating>8</Rating><Comment>Strong colour</Comment>", "<Rating>9</Rating>"}, {"", ""}, {"", ""})
        currComp.ReviewUploaded = True
        Using site As New WebSite()
            site.publish(webXml)
            Dim menu As frmAction = startMenu(Of frmAction)()
            Dim open As clsClass = currComp.MediumList(0).ClassList(0)
            open.compEntries(0)(-1) = 17
            Dim comments As String = Path.Combine(root, "comments.txt")
            Dim scores As String = Path.Combine(root, "scores.csv")
            whenShown(Of frmJudgeScores)(Sub(j) saveAs(scores))
            Using New DialogAnswers("Yes", comments & "|Save", "Yes")
                menu.cmdComments.PerformClick()
            End Using
            Assert.Contains("1: Picture 1" & Environment.NewLine & vbTab & "Rita Reviewer [Score: 8] " & " : Strong colour", File.ReadAllText(comments))
            Assert.Contains("1,,8,,9,,17", File.ReadAllText(scores))

            whenShown(Of frmResetReload)(Sub(f) f.cmdReset.PerformClick())
            Using New DialogAnswers("Yes")
                menu.cmdReset.PerformClick()
            End Using
            Assert.DoesNotContain("<Review", File.ReadAllText(Path.Combine(site.Comp, "Site", "Entrants.xml")))
            Assert.Equal(0.0!, open.compEntries(0)(-1))
            CloseMainForm(True)
        End Using
    End Sub

    ' ---------------- the rules ----------------

    ''' <summary>
    ''' Scores come from the class's own judges (1 and 3 of three reviewers): their sum, the sum with
    ''' the average standing in for a judge who gave none, or their average.
    ''' </summary>
    <Fact>
    Public Sub ScoresAreTheClassJudgesSumOrAverage()
        openExhibition()
        Dim open As clsClass = reviewedOpen("S", "|1|3|", {"<Rating>4</Rating>", "<Rating>9</Rating>", "<Rating>6</Rating>"}, {"<Rating>3</Rating>", "<Rating>9</Rating>", ""}, {"", "<Rating>9</Rating>", ""})
        Dim scores = Function() {1, 4, 7}.Select(Function(id) open.compEntries.Find(Function(e) e.ID = id)(-1)).ToArray()
        Dim frm As New frmApplyReviewEX
        Using w = showInProgram(frm), answers As New DialogAnswers("Yes", "Yes", "Yes")
            Assert.True(frm.chkTotScore.Checked)
            frm.cmdApply.PerformClick()
            Assert.Equal({10.0!, 3.0!, 0.0!}, scores())
            frm.chkNoScoreAverage.Checked = True
            frm.cmdApply.PerformClick()
            Assert.Equal({10.0!, 6.0!, 0.0!}, scores())
            frm.chkAvScore.Checked = True
            frm.cmdApply.PerformClick()
            Assert.Equal({5.0!, 3.0!, 0.0!}, scores())
        End Using
    End Sub

    ''' <summary>
    ''' Choosing a class again takes the judges' progress once: a scored exhibition class that not
    ''' every judge has rated asks once whether to go on.
    ''' </summary>
    <Fact>
    Public Sub ChoosingAClassAsksOnceAboutUnratedImages()
        openExhibition()
        Dim open As clsClass = reviewedOpen("S", "|1|2|", {"<Rating>8</Rating>", ""}, {"", ""}, {"", ""})
        Dim frm As New frmApplyReviewEX
        Using w = showInProgram(frm), answers As New DialogAnswers("Yes", "Yes")
            open.compEntries(0)(-1) = 8
            frm.cboClass.SelectedIndex = 1
            frm.cboClass.SelectedIndex = 0
            Assert.Single(answers.Seen)
        End Using
    End Sub

    ''' <summary>
    ''' Holds: an entry held by any judge is held (H); under I an entry is accepted when at least the
    ''' chosen number of judges include it.
    ''' </summary>
    <Fact>
    Public Sub HoldsAreCountedOverTheClassJudges()
        openExhibition()
        Dim open As clsClass = reviewedOpen("H", "|1|2|", {"", "<isHeld>True</isHeld>"}, {"", ""}, {"<isHeld>True</isHeld>", "<isHeld>True</isHeld>"})
        Dim frm As New frmApplyReviewEX
        Using showInProgram(frm)
            frm.cmdApply.PerformClick()
        End Using
        Assert.Equal({True, False, True}, {1, 4, 7}.Select(Function(id) open.compEntries.Find(Function(e) e.ID = id).held))

        open.ReviewIntent = "I"
        Dim accepted = Function() {1, 4, 7}.Select(Function(id) open.compEntries.Find(Function(e) e.ID = id).IsAccepted).ToArray()
        frm = New frmApplyReviewEX
        Using showInProgram(frm)
            Assert.Equal(1, frm.cboJudges.SelectedItem)
            frm.cmdApply.PerformClick()
            Assert.Equal({True, False, True}, accepted())
            frm.cboJudges.Text = "2"
            frm.cmdApply.PerformClick()
            Assert.Equal({False, False, True}, accepted())
        End Using
    End Sub

    ''' <summary>
    ''' Acceptance: the threshold that brackets a target; accepting more than the target leaves a band
    ''' to re-judge, whose entries the judges then see held as they stand.
    ''' </summary>
    <Fact>
    Public Sub AcceptanceBeyondTheTargetSplitsTheScoreBand()
        openExhibition()
        Dim open As clsClass = reviewedOpen("S", "|1|2|", {"<Rating>8</Rating>", "<Rating>9</Rating>"}, {"<Rating>6</Rating>", "<Rating>7</Rating>"}, {"<Rating>10</Rating>", "<Rating>7</Rating>"})
        Dim frm As New frmApplyReviewEX
        Using showInProgram(frm)
            frm.cmdApply.PerformClick()
            Dim found As String = ""
            whenShown(Of frmSetAcceptance)(Sub(a)
                                               a.txtTarget.Text = "50"
                                               a.cmdFind.PerformClick()
                                               found = a.lblTargetHigh.Text & "|" & a.cboThreshold.Text
                                               a.cmdCancel.PerformClick()
                                           End Sub)
            frm.cmdAccept.PerformClick()
            Assert.Equal("17 gives 2 (66.7%)|17", found)

            whenShown(Of frmSetAcceptance)(Sub(a) acceptAtThreshold(a, "1", 17))
            Using New DialogAnswers("OK")
                frm.cmdAccept.PerformClick()
            End Using
            Assert.Equal({True, False, True}, {1, 4, 7}.Select(Function(id) open.compEntries.Find(Function(e) e.ID = id).IsAccepted))
            Assert.Equal("Reject 1 entry", frm.lblReminder.Text)
            Assert.Equal("17", frm.txtBand.Text)
            frm.cmdSplit.PerformClick()
            Assert.Equal("Reject 1 entry of 2 (50%)", frm.lblReminder.Text)
            Assert.Equal("I", open.ReviewIntent)
            Assert.Equal({True, True, False, False, True, True}, webClassEntries.SelectMany(Function(e) e.ReviewList.Take(2)).Select(Function(r) r.isHeld))
        End Using
    End Sub

    ''' <summary>
    ''' Class judges are kept by judge ID, not list position: with judge 3 first in the list, the
    ''' class's judge 3 is the one ticked, and a ticked judge without an ID (as older files hold)
    ''' gets an unused one.
    ''' </summary>
    <Fact>
    Public Sub ClassJudgesFollowTheirIds()
        openExhibition()
        For Each j In {"3|Bob|Brook", "|Dan|Dale"}
            Dim n = j.Split("|"c)
            currComp.JudgeList.Add(New clsJudge(currComp) With {.ID = n(0), .FirstName = n(1), .LastName = n(2), .Email = n(1).ToLower & "@club.example"})
        Next
        Dim open As clsClass = currComp.MediumList(0).ClassList(0)
        open.Judges = "|3|"
        open.ReviewMaxScore = 10
        Dim frm As New frmCreateReviewEX
        Using showInProgram(frm)
            Assert.Equal({True, False}, frm.dgvJudges.Rows.Cast(Of DataGridViewRow).Select(Function(r) CBool(r.Cells("colInclude").Value)))
            frm.dgvJudges.Rows(1).Cells("colInclude").Value = True
            GetType(DataGridView).GetMethod("OnCellEndEdit", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm.dgvJudges, {New DataGridViewCellEventArgs(frm.colInclude.Index, 1)})
            ' Save Open's changes, sequence by round, no upload.
            Using New DialogAnswers("Yes", "No", "No")
                frm.cmdFinish.PerformClick()
            End Using
        End Using
        Assert.Equal("|3|4|", open.Judges)
    End Sub

    ''' <summary>
    ''' An include-with-max box ticked after one Find is cleared by the next Find, so an exact
    ''' threshold accepts only the entries at or above it.
    ''' </summary>
    <Fact>
    Public Sub AnotherFindClearsTheIncludeWithMaxBox()
        openExhibition()
        Dim open As clsClass = currComp.MediumList(0).ClassList(0)
        Dim entries = {1, 4, 7}.Select(Function(id) open.compEntries.Find(Function(e) e.ID = id)).ToArray()
        entries(0)(-1) = 17
        entries(1)(-1) = 13
        entries(2)(-1) = 13
        entries(2).judgeScores.Add(optJudgeMaxScore)
        currMedium = currComp.MediumList(0)
        currClass = open
        currRound = -1
        whenShown(Of frmSetAcceptance)(Sub(a)
                                           a.txtTarget.Text = "2"
                                           a.cboTargetType.SelectedIndex = 1
                                           a.cmdFind.PerformClick()
                                           a.chkAnyWithMax.Checked = True
                                           a.txtTarget.Text = "1"
                                           a.cmdFind.PerformClick()
                                           Using New DialogAnswers("OK")
                                               a.cmdAccept.PerformClick()
                                           End Using
                                       End Sub)
        Assert.Equal(DialogResult.OK, New frmSetAcceptance().ShowDialog())
        Assert.Equal({True, False, False}, entries.Select(Function(e) e.IsAccepted))
    End Sub

    ' ---------------- helpers ----------------

    ''' <summary>The test exhibition, open as the program opens it; returns the sandbox folder.</summary>
    Private Function openExhibition() As String
        Dim root As String = newSandbox()
        Dim comp As clsCompetition = makeCompetition(Path.Combine(root, "comp"))
        comp.IsExhibition = True
        comp.EntriesFinalised = True
        comp.save()
        ' A fresh start of the program: an earlier test's menu no longer listens for a competition
        ' being read, and its closed main window (Prepare ends the program) is forgotten.
        Dim program As Assembly = GetType(frmAction).Assembly
        forgetCompetitionReadListeners()
        program.GetType("PelraRio.modFormControl").GetField("mainFormClosing", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, False)
        inProcess = False
        currComp = Nothing
        Assert.True(importCompetition(comp.CompFilePath))
        Return root
    End Function

    ''' <summary>
    ''' The class Open reviewed on the web by Rita, Sam (and Tom when the reviews name three) with the
    ''' given intent and class judges: each array holds the inner XML of the reviews of entry 1, 4
    ''' and 7. The site's entrants are read as Download reads them.
    ''' </summary>
    Private Function reviewedOpen(intent As String, judges As String, ParamArray reviews()() As String) As clsClass
        Dim open As clsClass = currComp.MediumList(0).ClassList(0)
        open.ReviewIntent = intent
        open.Judges = judges
        open.ReviewMaxScore = 10
        open.MaxScore = 20
        For Each r In {"Rita|Reviewer", "Sam|Second", "Tom|Third"}.Take(reviews(0).Length)
            Dim n = r.Split("|"c)
            currComp.ReviewerList.Add(New clsReviewer(currComp) With {.FirstName = n(0), .LastName = n(1), .Email = n(0).ToLower & "@club.example"})
        Next
        Dim xml As String = File.ReadAllText(currComp.entrantsFilePath)
        For i As Integer = 0 To 2
            xml = withReviews(xml, {1, 4, 7}(i), reviews(i))
        Next
        currComp.save()
        webXml = xml
        EntrantList.Clear()
        Assert.True(importFromXMLstring(xml, False))
        webEntrantList = New List(Of clsEntrant)(EntrantList)
        Return open
    End Function

    Private webXml As String

    ''' <summary>Sets a target of so many entries, finds it, then accepts from the given threshold.</summary>
    Private Sub acceptAtThreshold(a As frmSetAcceptance, target As String, threshold As Integer)
        a.txtTarget.Text = target
        a.cboTargetType.SelectedIndex = 1
        a.cmdFind.PerformClick()
        a.cboThreshold.SelectedIndex = threshold
        a.cmdAccept.PerformClick()
    End Sub

    ''' <summary>
    ''' The web-entry stand-in and the FTP server that serves its data, for the open exhibition as the
    ''' organisation "club" (password "secret") in the site folder TestSalon.
    ''' </summary>
    Private Class WebSite
        Implements IDisposable
        Friend ReadOnly Comp As String
        Private ReadOnly web As TestServer
        Private ReadOnly ftp As TestServer

        Friend Sub New()
            Dim data As String = Path.Combine(currComp.directory, "..", "web")
            Comp = Path.Combine(data, "club", "TestSalon")
            Directory.CreateDirectory(Path.Combine(data, "club"))
            optOrgID = "club"
            With currComp
                .PCSEntryFTPUserID = "club"
                .PCSEntryFTPPassword = Encrypt("secret", "club")
                .PCSEntryDirectory = "TestSalon"
                .EntriesClose = Today.AddDays(-1)
                .save()
            End With
            web = TestServer.webEntry(data)
            optPCSServer = "localhost:" & web.Port
            optUseHTTPS = False
            optFTPServer = ftpHost
            ' An exhibition reads its options again from the exhibitions' folder once it is open.
            Dim photEx As String = Directory.CreateDirectory(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), appGroup, "PhotEx")).FullName
            exportMachineSpecific_Options(Path.Combine(photEx, "Machine-Specific_options.xml"))
            ftp = TestServer.ftp(Path.Combine(data, "club"), "club", "secret", ftpHost)
        End Sub

        ''' <summary>The exhibition on the site as Prepare leaves it: its entrants loaded, its images there.</summary>
        Friend Sub publish(entrantsXml As String)
            Directory.CreateDirectory(Path.Combine(Comp, "Site"))
            Directory.CreateDirectory(Path.Combine(Comp, "Images"))
            File.WriteAllText(Path.Combine(Comp, "Site", "Entrants.xml"), entrantsXml)
        End Sub

        ''' <summary>The judges' work on the site: reviews added to an entry of the site's entrants.</summary>
        Friend Sub review(entryID As Integer, ParamArray reviews() As String)
            Dim file As String = Path.Combine(Comp, "Site", "Entrants.xml")
            IO.File.WriteAllText(file, withReviews(IO.File.ReadAllText(file), entryID, reviews))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            web.Dispose()
            ftp.Dispose()
        End Sub
    End Class
End Class

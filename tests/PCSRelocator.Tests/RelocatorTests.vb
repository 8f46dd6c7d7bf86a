Imports System.IO
Imports Xunit

''' <summary>
''' One test a job of the relocator, through its own form: a competition made under old\Comps is
''' found under new\Comps, with its machine options in the default settings folder.
''' </summary>
<Collection("PCSRelocator")>
Public Class RelocatorTests

    ''' <summary>
    ''' Set by moveCompetition and read by browse and the asserts.
    ''' </summary>
    Private root, pcss, options As String

    ''' <summary>Moves a competition from old\Comps to new\Comps; the options hold the given elements.</summary>
    Private Sub moveCompetition(optionElements As String)
        ' Each test gets its own root, and XDG_DATA_HOME points inside it, so the default settings
        ' folder lies under root/data.
        root = Path.Combine(Path.GetTempPath(), "relocator-" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(root, "data"))
        ' The default settings folder; the program names the files in it as PhotoComp\<file>.
        Dim settings As String = Path.Combine(root, "data", "PCS")
        Directory.CreateDirectory(Path.Combine(settings, "PhotoComp"))
        Directory.CreateDirectory(Path.Combine(root, "new", "Comps", "backup"))
        Directory.CreateDirectory(Path.Combine(root, "new", "Comps", "Spring"))
        pcss = Path.Combine(root, "new", "Comps", "Spring", "Spring.pcss")
        ' The file sits under new/Comps, but its CompFilePath still names old/Comps. That mismatch
        ' is what the relocator has to rewrite.
        File.WriteAllText(pcss, "<Competition Name=""Spring""><CompFilePath>" & Path.Combine(root, "old", "Comps", "Spring", "Spring.pcss") &
                          "</CompFilePath><CompDate>01-05-2027 00:00:00</CompDate></Competition>")
        options = Path.Combine(settings, "PhotoComp\Machine-Specific_options.xml")
        ' ROOT is replaced with the test's root, so option paths point into this sandbox.
        File.WriteAllText(options, "<MachineSpecific_Options>" & optionElements.Replace("ROOT", root) & "</MachineSpecific_Options>")
        File.WriteAllText(Path.Combine(settings, "PhotoComp\EmailSettings.xml"), "<EmailSettings />")
    End Sub

    ''' <summary>Browses to the moved competition, answering the boxes that follow with answers.</summary>
    Private Function browse(ParamArray answers() As String) As frmPCS_Relocator
        Dim frm As New frmPCS_Relocator
        frm.Show()
        ' The first box opens pcss; the given answers follow in the order the boxes appear.
        Using New DialogAnswers({pcss & "|Open"}.Concat(answers).ToArray())
            frm.cmdBrowse.PerformClick()
        End Using
        Return frm
    End Function

    <Fact>
    Public Sub BrowsingToAMovedCompetitionRewritesItsBaseFolderInBothFiles()
        moveCompetition("<optDownloadBackupFolder>ROOT/old/Comps/backup/</optDownloadBackupFolder>")
        Dim frm = browse()
        Assert.Contains("<CompFilePath>" & pcss & "</CompFilePath>", File.ReadAllText(pcss))
        ' The base folder is rewritten, for example root/old/Comps/backup/ becomes
        ' root/new/Comps/backup/, in the .pcss and in the options.
        Assert.Contains("<optDownloadBackupFolder>" & root & "/new/Comps/backup/</optDownloadBackupFolder>", File.ReadAllText(options))
        Assert.Equal("Done", frm.txtMissingFiles.Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ReferencesNotFoundAreLocatedOrClearedAndListedAsMissing()
        moveCompetition("<optHTMLFolder>ROOT/gone/html/</optHTMLFolder><optSlideShowMusic>ROOT/gone/music.mp3</optSlideShowMusic>")
        Dim music As String = Path.Combine(root, "new", "music.mp3")
        File.WriteAllText(music, "")
        ' Cancel answers the search for the missing HTML folder, so it is cleared and listed. The
        ' music file is found through the second open box.
        Dim frm = browse("Cancel", music & "|Open")
        Assert.Equal("HTML folder(" & root & "/gone/html/)" & vbCrLf, frm.txtMissingFiles.Text)
        Assert.Contains("<optHTMLFolder></optHTMLFolder><optSlideShowMusic>" & music & "</optSlideShowMusic>", File.ReadAllText(options))
        frm.Close()
    End Sub

    <Fact>
    Public Sub TheServerNameBecomesThisMachinesName()
        moveCompetition("<optPTXPserverName>OLDPC</optPTXPserverName>")
        browse().Close()
        ' The old server name is replaced with this machine's name.
        Assert.Contains("<optPTXPserverName>" & Environment.MachineName & "</optPTXPserverName>", File.ReadAllText(options))
    End Sub

    <Fact>
    Public Sub FinishMakesTheCompetitionTheRecentOne()
        moveCompetition("")
        Dim frm = browse()
        frm.cmdFinish.PerformClick()
        ' Finish writes Recent_Competitions.xml in the settings folder, with the competition's
        ' name, date and new path, and disposes the form.
        Dim recent As String = File.ReadAllText(Path.Combine(root, "data", "PCS", "Recent_Competitions.xml"))
        Assert.Contains("<RecentComp Name=""Spring""><CompDate>01-05-2027 00:00:00</CompDate>", recent)
        Assert.Contains("<Path>" & pcss & "</Path>", recent)
        Assert.True(frm.IsDisposed)
    End Sub

End Class

Imports System.IO
Imports Xunit

''' <summary>
''' One test a job of the Universal Export program (EvteTo), through its own code. The tests share
''' the program's module state, so they run one at a time.
''' </summary>
<Collection("EvteTo")>
Public Class EvteToTests

    ''' <summary>
    ''' Builds a competition in a fresh sandbox and returns its .pcss path without loading it. The
    ''' tests share the program's module state, so clearing currComp and currEntrantList here means
    ''' each test sees only the competition it imports itself.
    ''' </summary>
    Private Function openTestCompetition() As String
        Dim root As String = newSandbox()
        Dim pcss As String = makeCompetition(Path.Combine(root, "comp")).CompFilePath
        currComp = Nothing
        currEntrantList = Nothing
        SetFieldDictionary(False)
        Return pcss
    End Function

    ''' <summary>
    ''' Builds an entrant-level specification (data type "E", output "C") with one Entrant element
    ''' type holding the given fields. The export tests read these fields back as csv headings and
    ''' values.
    ''' </summary>
    Private Function entrantSpec(ParamArray fields() As String) As clsUEspec
        Dim spec As New clsUEspec(Nothing) With {.Name = "Members", .DataType = "E", .OutputType = "C"c}
        elemType(spec, "Entrant", "Entrant", fields)
        Return spec
    End Function

    ''' <summary>An element type of the named fields, in columns 1, 2, ..., added to spec.</summary>
    Friend Shared Function elemType(spec As clsUEspec, name As String, type As String, ParamArray fields() As String) As clsUEElemType
        ' The name argument labels the element type, while the type argument picks the field
        ' dictionary it draws on.
        Dim uet As New clsUEElemType(spec) With {.Name = name, .dict = getElemDictionary(type)}
        For i As Integer = 0 To fields.Length - 1
            ' Columns are i + 1, so ("LastName", "FirstName") land in columns 1 and 2.
            uet.UEelementList.Add(New clsUEelement(uet) With {.Name = fields(i), .Column = i + 1})
        Next
        spec.UEElemTypeList.Add(uet)
        Return uet
    End Function

    ''' <summary>
    ''' Exports currSpec from the selection screen into csv, after adding the criterion, if any, on
    ''' the Entrant tab.
    ''' </summary>
    Private Function exportFromSelectionScreen(csv As String, Optional criterion As clsUPESelection = Nothing) As String()
        Dim frm As New frmSelection
        Using showInProgram(frm)
            If criterion IsNot Nothing Then
                ' The add button works on the selected tab, so Entrant is chosen first. The lambda
                ' then answers the add dialog as a user would: it sets the criterion and closes
                ' with OK, so cmdAdd finishes without waiting for input.
                frm.tcSelection.SelectedTab = frm.tcSelection.TabPages.Cast(Of TabPage).First(Function(t) t.Text = "Entrant")
                whenShown(Of frmAddUpdateUPESelection)(Sub(a)
                                                           a.selection = criterion
                                                           a.DialogResult = DialogResult.OK
                                                       End Sub)
                frm.cmdAdd.PerformClick()
            End If
            Using New DialogAnswers(csv & "|Save")
                frm.cmdExport.PerformClick()
            End Using
        End Using
        Return File.ReadAllLines(csv)
    End Function

    <Fact>
    Public Sub OpeningACompetitionLoadsItAndListsItAmongTheRecentOnes()
        Dim pcss As String = openTestCompetition()
        Dim frm As New Form, cbo As New ComboBox
        frm.Controls.Add(cbo)
        Using showInProgram(frm)
            ' The recent combo is bound before the import, so the test can check that opening the
            ' competition adds it to the list. The opened path is expected at index 1.
            setRecentCompetitonsCombo(cbo, Nothing, New ToolTip, False, Nothing)
            Assert.True(importCompetition(pcss))
            Assert.Equal("Test Salon", currComp.Name)
            Assert.Equal(3, currEntrantList.Count)
            Assert.Equal(pcss, CType(cbo.Items(1), clsRecentComp).Path)
        End Using
    End Sub

    <Fact>
    Public Sub SpecificationsAreSavedCopiedAndDeleted()
        openTestCompetition()
        UEspecList.Clear()
        currSpec = entrantSpec("LastName")
        UEspecList.Add(currSpec)
        ' The copy starts as a clone; getSpecName names it "Members copy" and returns True. Both
        ' specs are then saved together.
        Dim copy As clsUEspec = currSpec.clone(Nothing, True)
        Assert.True(getSpecName(copy, "Members copy"))
        UEspecList.Add(copy)
        saveChanges()

        UEspecList.Clear()
        ' The list is cleared and read back from specPath, so the asserts check what saveChanges
        ' wrote to the file, not the objects still in memory.
        importProperties(specPath)
        Assert.Equal({"Members", "Members copy"}, UEspecList.Select(Function(s) s.Name).ToArray())
        Assert.Equal("E", UEspecList(1).DataType)
        Assert.Equal("LastName", UEspecList(1).UEElemTypeList(0).UEelementList(0).Name)

        ' Removing the first spec and saving again shows that a deletion reaches the file too.
        UEspecList.RemoveAt(0)
        saveChanges()
        UEspecList.Clear()
        importProperties(specPath)
        Assert.Equal("Members copy", UEspecList.Single().Name)
    End Sub

    <Fact>
    Public Sub ResequenceNumbersTheFieldsFromTheFirstColumn()
        importCompetition(openTestCompetition())
        currSpec = entrantSpec("LastName", "FirstName")
        ' Moving LastName to column 7 puts it after FirstName (column 2). Resequencing from the
        ' first column in column order then gives FirstName 1 and LastName 2.
        currSpec.UEElemTypeList(0).UEelementList(0).Column = 7
        Dim frm As New frmSpec
        Using showInProgram(frm)
            frm.cmdResequence.PerformClick()
            ' Apply is clicked before the form closes; the asserts read currSpec afterwards.
            frm.cmdApply.PerformClick()
        End Using
        Dim cols = currSpec.UEElemTypeList.Find(Function(u) u.Name = "Entrant").UEelementList
        Assert.Equal(1, cols.Find(Function(e) e.Name = "FirstName").Column)
        Assert.Equal(2, cols.Find(Function(e) e.Name = "LastName").Column)
    End Sub

    <Fact>
    Public Sub AColumnTypedIntoTheSpecGridIsStoredAsTyped()
        importCompetition(openTestCompetition())
        currSpec = entrantSpec("LastName", "FirstName")
        Dim frm As New frmSpec
        Using showInProgram(frm)
            ' Each grid row carries its clsUEelement in Tag, which is how the assert sees the
            ' stored column.
            Dim row = frm.dgvSpec.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("colField").Value) = "FirstName")
            ' The grid needs the focus and a current cell before BeginEdit can give it an editing
            ' control. EndEdit commits the text "4", which must arrive in the element as the
            ' integer 4.
            frm.ActiveControl = frm.dgvSpec
            frm.dgvSpec.CurrentCell = row.Cells("colColumn")
            frm.dgvSpec.BeginEdit(True)
            frm.dgvSpec.EditingControl.Text = "4"
            frm.dgvSpec.EndEdit()
            Assert.Equal(4, CType(row.Tag, clsUEelement).Column)
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesTheChosenColumnsOfTheSelectedRows()
        ' The .pcss sits at root/comp/Test Salon.pcss, so two GetDirectoryName calls climb from
        ' the file to comp and then to the sandbox root.
        Dim root As String = Path.GetDirectoryName(Path.GetDirectoryName(openTestCompetition()))
        importCompetition(Path.Combine(root, "comp", "Test Salon.pcss"))
        currSpec = entrantSpec("LastName", "FirstName")
        ' No selection screen runs here, so the entrant level's element type and its ClubName =
        ' "Alpha CC" rule are set by hand before exportHeaders and exportLines are called.
        Dim ues As New clsUPESelType(currSpec) With {.Name = "Entrant", .Type = "Entrant", .dict = getElemDictionary("Entrant")}
        ues.UPESelectionList.Add(New clsUPESelection(ues) With {.Name = "ClubName", .Value = "Alpha CC"})
        currSpec.UPESelTypeList.Add(ues)
        uetEntrant = currSpec.UEElemTypeList(0)
        uesEntrant = ues

        Dim csv As String = Path.Combine(root, "out.csv")
        ee = New clsExcelExport("", "Exported", True, ","c, False)
        exportHeaders()
        exportLines()
        ee.close(csv, False, False, False)

        ' Headings come out spaced ("LastName" becomes "Last Name"). Only the Alpha CC entrants
        ' Able and Cole are written; Baker of Beta PS is filtered out.
        Assert.Equal({"sep=,", "Last Name,First Name", "Able,Ann", "Cole,Cy"}, File.ReadAllLines(csv))
    End Sub

    <Fact>
    Public Sub EveryExportGivesTheTrueEntryAndClassCounts()
        Dim root As String = Path.GetDirectoryName(Path.GetDirectoryName(openTestCompetition()))
        importCompetition(Path.Combine(root, "comp", "Test Salon.pcss"))
        ' Totals are recalculated before exporting, so the counts in the rows start out right.
        currComp.recalcTotals()
        currSpec = entrantSpec("LastName", "EntryCount", "ClassCount")
        ' Two exports run back to back and must both give Able 3 entries in 3 classes, so the
        ' first export must not change the counts the second one reads. Index 2 is the first data
        ' row.
        Assert.Equal("Able,3,3", exportFromSelectionScreen(Path.Combine(root, "1.csv"))(2))
        Assert.Equal("Able,3,3", exportFromSelectionScreen(Path.Combine(root, "2.csv"))(2))
    End Sub

    <Fact>
    Public Sub ACriterionAddedOnTheSelectionScreenFiltersTheFirstExport()
        Dim root As String = Path.GetDirectoryName(Path.GetDirectoryName(openTestCompetition()))
        importCompetition(Path.Combine(root, "comp", "Test Salon.pcss"))
        currSpec = entrantSpec("LastName")
        ' A criterion added through the screen must already filter this first export, leaving only
        ' Baker of Beta PS.
        Dim lines = exportFromSelectionScreen(Path.Combine(root, "out.csv"), New clsUPESelection(Nothing) With {.Name = "ClubName", .Value = "Beta PS"})
        Assert.Equal({"sep=,", "Last Name", "Baker"}, lines)
    End Sub

    <Fact>
    Public Sub ASavedAsCopyOfASpecificationWithACriterionExports()
        Dim root As String = Path.GetDirectoryName(Path.GetDirectoryName(openTestCompetition()))
        importCompetition(Path.Combine(root, "comp", "Test Salon.pcss"))
        Dim spec As clsUEspec = entrantSpec("LastName")
        Dim ues As New clsUPESelType(spec) With {.Name = "Entrant", .Type = "Entrant", .dict = getElemDictionary("Entrant")}
        ues.UPESelectionList.Add(New clsUPESelection(ues) With {.Name = "ClubName", .Value = "Beta PS"})
        spec.UPESelTypeList.Add(ues)
        ' Exporting a clone checks that the selection rules come along with clone(Nothing, True).
        currSpec = spec.clone(Nothing, True)
        Assert.Equal({"sep=,", "Last Name", "Baker"}, exportFromSelectionScreen(Path.Combine(root, "out.csv")))
    End Sub

    <Fact>
    Public Sub OptionsImportASpecificationUnderANewNameAndExportTheFieldNames()
        Dim pcss As String = openTestCompetition()
        Dim root As String = Path.GetDirectoryName(Path.GetDirectoryName(pcss))
        Dim other As String = Path.Combine(root, "other.xml")
        ' other.xml holds a spec also named "Members" (with Email), while specPath holds the
        ' program's own "Members" (with LastName).
        exportProperties(New List(Of clsUEspec) From {entrantSpec("Email")}, other, False, False, False)
        exportProperties(New List(Of clsUEspec) From {entrantSpec("LastName")}, specPath, False, False, False)
        UEspecList.Clear()
        RecentCompList.Clear()

        ' The menu asks for a competition (none is recent), then lists the saved specification.
        Dim menu As New frmAction
        ' The open box is answered with pcss because RecentCompList is empty. DoEvents lets the
        ' menu finish opening the competition before cboSelect is set.
        Using d As New DialogAnswers(pcss & "|Open"), w = showInProgram(menu)
            Application.DoEvents()
            menu.cboSelect.SelectedIndex = 1
            Using d2 As New DialogAnswers(other & "|Open", "Members 2|OK")
                ' When the options screen appears, it imports other.xml; the name box is answered
                ' with "Members 2", so the import does not clash with the existing "Members".
                whenShown(Of frmOptions)(Sub(f) f.cmdImportSpec.PerformClick())
                menu.cmdOptions.PerformClick()
            End Using
            Dim names As String = Path.Combine(root, "fields.txt")
            Using d3 As New DialogAnswers(names & "|Save")
                ' On the second visit the field names go to fields.txt, and Return closes the
                ' options screen so cmdOptions can come back.
                whenShown(Of frmOptions)(Sub(f)
                                             f.cmdExportFieldNames.PerformClick()
                                             f.cmdReturn.PerformClick()
                                         End Sub)
                menu.cmdOptions.PerformClick()
            End Using
            Assert.Contains("LastName", File.ReadAllText(names))
        End Using

        ' Reading specPath afresh shows that the imported spec was saved under its new name after
        ' the original.
        UEspecList.Clear()
        importProperties(specPath)
        Assert.Equal({"Members", "Members 2"}, UEspecList.Select(Function(s) s.Name).ToArray())
    End Sub

    <Fact>
    Public Sub ClubsAddedWithoutAClubsFileAreFoundAndKeptInNameOrder()
        ' Cleared so that no club sort key left by another test in this collection applies here.
        clsClub.sortKeys = Nothing
        newSandbox()
        ' getClub creates a club the first time a name is asked for and returns the same object
        ' afterwards. Gamma is added first, yet the list ends up as Alpha, Beta, Gamma; the
        ' entrant overload finds its club by ClubName.
        Dim gamma As clsClub = getClub("Gamma CC")
        getClub("Alpha CC")
        Assert.Same(gamma, getClub("Gamma CC"))
        getClub(New clsEntrant With {.ClubName = "Beta PS"})
        Assert.Equal({"Alpha CC", "Beta PS", "Gamma CC"}, clubList.Select(Function(c) c.Name))
        Assert.Same(gamma, getClub("Gamma CC"))
    End Sub

    <Fact>
    Public Sub TheNameBoxForANewMediumAsksForAMedium()
        newSandbox()
        Dim name As String = ""
        Using d As New DialogAnswers("Slides|OK")
            ' Passing an empty name makes the box ask; its title is seen once, and the answer
            ' "Slides" comes back through the ByRef name.
            Assert.True(getValidMedClsName(name, "", Nothing))
            Assert.Equal("EvteTo: Enter a name for the New medium", d.Seen.Single())
        End Using
        Assert.Equal("Slides", name)
    End Sub

    ''' <summary>
    ''' Finish (CloseMainForm, as the menu's endup calls it). Under Mono a closing screen gives the
    ''' focus back to the active program window, so the first screen must be gone before the
    ''' program window closes (else the error report opens and the program stays without a window).
    ''' </summary>
    <Fact>
    Public Sub FinishClosesTheFirstScreenAndThenTheProgramWindow()
        ' startMenu gives the first screen; the program window is its MdiParent.
        Dim first As Form = startMenu(Of Form)()
        Dim main As Form = first.MdiParent
        Dim firstGone As Boolean = False
        ' When the program window closes, the handler records whether the first screen was already
        ' disposed, which is the order the test requires.
        AddHandler main.FormClosed, Sub() firstGone = first.IsDisposed
        CloseMainForm(True)
        ' Pumping lets the queued close messages run before the asserts.
        pump()
        Assert.True(main.IsDisposed)
        Assert.True(firstGone)
    End Sub

    <Fact>
    Public Sub CheckNowFindsANewerVersionOnTheUpdateSite()
        Dim root As String = newSandbox()
        Dim notes As String = Path.Combine(root, "site", "downloads", "Release_Notes")
        Directory.CreateDirectory(notes)
        ' A local web folder serves Versions.htm. A line with appFamily and a very high version
        ' must report an update; the same line with version 1 must not.
        File.WriteAllText(Path.Combine(notes, "Versions.htm"), "<html><!--PCM" & vbCrLf & appFamily & ";999999;v99.htm" & vbCrLf & "--></html>")
        Using site = TestServer.webFolder(Path.Combine(root, "site"))
            ' The update site is given as host:port/path with no scheme, pointing at the local
            ' server.
            optUpdateSite = "127.0.0.1:" & site.Port & "/downloads/"
            Assert.True(New frmCheckUpdates().check())
            File.WriteAllText(Path.Combine(notes, "Versions.htm"), "<html><!--PCM" & vbCrLf & appFamily & ";1;v0.htm" & vbCrLf & "--></html>")
            Assert.False(New frmCheckUpdates().check())
        End Using
    End Sub

    <Fact>
    Public Sub AnErrorReportReachesTheMailHost()
        ' A unique temp folder is made before the sandbox, because newSandbox needs the mail
        ' sink's port.
        Dim root As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))
        Using sink = TestServer.smtpSink(Path.Combine(root, "mail"))
            newSandbox(sink.Port)
            ' The answer "while testing" goes into the report's note box, and the test expects it
            ' in the mail beside the exception text.
            Using d As New DialogAnswers("while testing|OK")
                createErrorEmail(New InvalidOperationException("boom at step 3"))
            End Using
            Dim mail As String = sink.mails().Single()
            Assert.Contains("boom at step 3", mail)
            Assert.Contains("while testing", mail)
        End Using
    End Sub

    ''' <summary>
    ''' An error in a screen that is waited on ends the program after the report, as one in the
    ''' first screen does: run in this assembly's own exe (ErrorInAWaitedScreen).
    ''' </summary>
    <Fact>
    Public Sub AnErrorInAWaitedScreenEndsTheProgram()
        ' The test assembly is itself the exe whose Main is ErrorInAWaitedScreen, run under mono.
        ' The process is killed after 30 s so a hung program fails the test instead of blocking
        ' it, and a normal end must give exit code 0.
        Dim exe As String = New Uri(GetType(EvteToTests).Assembly.CodeBase).LocalPath
        Using p = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            Dim ended As Boolean = p.WaitForExit(30000)
            If Not ended Then p.Kill()
            Assert.True(ended, "the program still runs after the error")
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub TheLicenceScreenRefusesAWrongCodeAndContinuesInEvaluationMode()
        newSandbox()
        Assert.False(validlicence())
        Dim frm As New frmNoLicence
        frm.Show()
        ' A wrong 12-digit code raises one box; the form stays open with the box cleared.
        frm.txtLicence.Text = "123456789012"
        Using d As New DialogAnswers("OK")
            frm.cmdContinue.PerformClick()
            Assert.Single(d.Seen)
        End Using
        Assert.True(frm.Visible)
        Assert.Equal("", frm.txtLicence.Text)
        ' Continuing again with an empty code closes the screen in evaluation mode, so the licence
        ' is still not valid.
        frm.cmdContinue.PerformClick()
        Assert.False(frm.Visible)
        Assert.False(validlicence())
    End Sub

End Class

''' <summary>
''' The exe's run: a screen that is waited on throws once as it is closed, and the program's own
''' error handler reports it (the note box, the unsent mail's box and the clipboard's box are answered).
''' </summary>
Friend Module ErrorInAWaitedScreen
    Sub Main()
        newSandbox(1)
        Dim main As New Form
        ' The first form is shown from main's Load, so it opens inside a running message loop.
        AddHandler main.Load, Sub() showFirstForm(main, New Form)
        Dim waited As New Form
        Dim thrown As Boolean = False
        ' The flag makes the handler throw only on the first closing, so the close that follows
        ' the error report can succeed.
        AddHandler waited.FormClosing, Sub()
                                           If thrown Then Return
                                           thrown = True
                                           Throw New InvalidOperationException("error in a waited screen")
                                       End Sub
        ' The close timer is started before showForm(waited, True), because that call waits until
        ' the screen closes; started after it, the timer would never run.
        Dim close As New Timer With {.Interval = 200}
        AddHandler close.Tick, Sub()
                                   close.Stop()
                                   waited.Close()
                               End Sub
        Dim open As New Timer With {.Interval = 200}
        AddHandler open.Tick, Sub()
                                  open.Stop()
                                  close.Start()
                                  showForm(waited, True)
                              End Sub
        open.Start()
        Using New DialogAnswers("OK", "OK", "OK")
            Application.Run(main)
        End Using
    End Sub
End Module

Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Xunit

''' <summary>
''' One test a job of the launcher (TortaZo), through its own code: the tabs from Launcher.xml, the
''' editor behind a right-click, and the start of a program under the machine's program folder.
''' </summary>
<Collection("TortaZo")>
Public Class LauncherTests

    ''' <summary>
    ''' "__Internal" binds to the running Mono process itself, whose main arguments are what the
    ''' launcher later reads as its command line.
    ''' </summary>
    <DllImport("__Internal")>
    Private Shared Function mono_runtime_set_main_args(argc As Integer, argv() As String) As Integer
    End Function

    ''' <summary>
    ''' The launcher finds its Icons folder beside Application.ExecutablePath, the first
    ''' command-line argument, which names the test host: it is pointed at the launcher's exe.
    ''' </summary>
    Public Sub New()
        Dim args = Environment.GetCommandLineArgs()
        ' Only the first argument is replaced, with TortaZo.exe in the test's base directory. The
        ' others are passed back unchanged.
        args(0) = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TortaZo.exe")
        mono_runtime_set_main_args(args.Length, args)
    End Sub

    ''' <summary>A new local application data folder, with the given program folder in the options.</summary>
    Private Function newHome(Optional programs As String = "") As String
        ' A fresh folder per call, named from the first 8 hex characters of a GUID, so tests never
        ' see each other's files.
        Dim root As String = Path.Combine(Path.GetTempPath(), "tortazo-" & Guid.NewGuid.ToString("N").Substring(0, 8))
        ' With XDG_DATA_HOME set, the per-user data folders the code looks up resolve under root
        ' for the rest of the test.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", root)
        Directory.CreateDirectory(appDataFolder("PhotoComp"))
        ' The options file is written only when a program folder is given. Otherwise the launcher
        ' runs without machine-specific options.
        If programs <> "" Then File.WriteAllText(appDataFolder("PhotoComp/Machine-Specific_options.xml"),
            "<MachineSpecific_Options><optProgramFilesFolder>" & programs & "</optProgramFilesFolder></MachineSpecific_Options>")
        Directory.CreateDirectory(appDataFolder("PCS_Utility"))
        ' SectionList is shared module state, so it is emptied to stop sections from an earlier
        ' test leaking in.
        SectionList.Clear()
        Return root
    End Function

    ''' <summary>Saves a Launcher.xml with one section (PhotoComp unless named) holding one program, as the editor does.</summary>
    Private Sub saveLauncher(name As String, directory As String, Optional section As String = "PhotoComp")
        Dim sect As New clsSection(Nothing) With {.Name = section, .Seq = 1, .Directory = section}
        sect.ComponentList.Add(New clsComponent(sect) With {.Name = name, .Seq = 1, .IconColour = "Grey", .Directory = directory, .ProgramName = name & ".exe"})
        exportProperties(New List(Of clsSection)({sect}), appDataFolder("PCS_Utility\Launcher.xml"), False, False, False)
        ' Emptied again so the launcher has to read the sections back from the saved file.
        SectionList.Clear()
    End Sub

    Private Function showLauncher() As frmTortaZo
        Dim frm As New frmTortaZo
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>
    ''' The On* handlers are protected, so reflection invokes them by name to raise the event as
    ''' user input would.
    ''' </summary>
    Private Sub raise(ctl As Control, handler As String, e As EventArgs)
        GetType(Control).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, {e})
    End Sub

    ''' <summary>Runs act on the first visible modal form of type T and title once it is open (a modal box blocks the test).</summary>
    Private Sub whenOpen(Of T As Form)(act As Action(Of T), Optional title As String = Nothing)
        ' A modal form blocks the calling code but keeps pumping messages, so this timer's Tick
        ' still fires every 200 ms. It keeps polling until a matching form shows. It stops before
        ' act runs, so act runs once even if act opens further modal forms.
        Dim tmr As New Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 Dim frm = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible AndAlso f.Modal AndAlso (title Is Nothing OrElse f.Text = title))
                                 If frm Is Nothing Then Return
                                 tmr.Stop()
                                 act(frm)
                             End Sub
        tmr.Start()
    End Sub

    <Fact>
    Public Sub StartShowsOneTabPerSectionAndTheDefaultSectionsWhenNoneIsSaved()
        newHome()
        Dim frm = showLauncher()
        Assert.Equal({"PhotoComp", "PhotEx", "Utilites"}, frm.tcPages.TabPages.Cast(Of TabPage).Select(Function(p) p.Text).ToArray())
        frm.Close()
    End Sub

    <Fact>
    Public Sub StartWithOnlySectionsOfProductsNotInstalledShowsNoTabs()
        newHome()
        ' The only saved section is for a product with no program under it, so no tab is built.
        saveLauncher("PhotExCreator", "", "PhotEx")
        Dim frm = showLauncher()
        Assert.Empty(frm.tcPages.TabPages)
        frm.Close()
    End Sub

    <Fact>
    Public Sub RightClickOnAnIconOpensTheEditorAndFinishSavesAndRebuildsTheTabs()
        newHome()
        saveLauncher("PhotoCompPresenter", "")
        Dim frm = showLauncher()
        Dim ico As Control = frm.tcPages.TabPages(0).Controls("icoPhotoCompPresenter")
        ' The editor opens modally, so its steps run from the timer. They are registered before
        ' the right-click that opens it.
        whenOpen(Of frmModify)(
            Sub(editor)
                ' The program's name is asked for in an input box, which a second timer answers.
                whenOpen(Of Form)(Sub(box)
                                      box.Controls.OfType(Of TextBox).First().Text = "EvteTo"
                                      box.AcceptButton.PerformClick()
                                  End Sub, "PhotoComp Launcher")
                ' cmdAdd blocks in its input box, which the inner timer, registered just before,
                ' fills and accepts.
                editor.cmdAdd.PerformClick()
                ' Row 0 holds the saved PhotoCompPresenter, so the added program is row 1.
                Dim row = editor.dgvComponent.Rows(1)
                row.Cells(editor.colIconColour.Index).Value = "Blue"
                ' The line break in the notes is saved as "|", as the assertion on the reloaded
                ' file shows.
                row.Cells(editor.colNotes.Index).Value = "Universal" & vbCrLf & "export"
                editor.cmdFinish.PerformClick()
            End Sub)
        ' A right-button press followed by a click opens the editor on this icon.
        raise(ico, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0))
        raise(ico, "OnClick", EventArgs.Empty)

        ' After Finish the tab is rebuilt and holds a label for the new program.
        Assert.NotNull(frm.tcPages.TabPages(0).Controls("lblEvteTo"))
        SectionList.Clear()
        importProperties(appDataFolder("PCS_Utility\Launcher.xml"))
        Dim added = SectionList.Single().ComponentList.Single(Function(c) c.Name = "EvteTo")
        ' Seq 2 follows the existing program's 1, and the directory is taken from the section.
        Assert.Equal({"2", "PhotoComp", "EvteTo.exe", "Blue", "Universal|export"}, {CStr(added.Seq), added.Directory, added.ProgramName, added.IconColour, added.Notes})
        frm.Close()
    End Sub

    ''' <summary>
    ''' In the editor a clicked row can be removed, and Finish saves the section without it, also
    ''' when the notes of another row were cleared.
    ''' </summary>
    <Fact>
    Public Sub RemovedProgramIsGoneAfterFinishAndAClearedNoteSaves()
        newHome()
        Dim sect As New clsSection(Nothing) With {.Name = "PhotoComp", .Seq = 1, .Directory = "PhotoComp"}
        For Each name In {"EvteTo", "PhotoCompPresenter"}
            sect.ComponentList.Add(New clsComponent(sect) With {.Name = name, .Seq = sect.ComponentList.Count + 1, .IconColour = "Grey", .Directory = "", .ProgramName = name & ".exe", .Notes = "old"})
        Next
        exportProperties(New List(Of clsSection)({sect}), appDataFolder("PCS_Utility\Launcher.xml"), False, False, False)
        SectionList.Clear()
        Dim frm = showLauncher()
        whenOpen(Of frmModify)(
            Sub(editor)
                Dim dgv = editor.dgvComponent
                ' A content click on column 0 of row 0 selects EvteTo for removal.
                GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(dgv, {New DataGridViewCellEventArgs(0, 0)})
                editor.cmdRemove.PerformClick()
                ' After the removal PhotoCompPresenter is row 0. A DBNull note is read back as an
                ' empty string.
                dgv.Rows(0).Cells(editor.colNotes.Index).Value = DBNull.Value
                editor.cmdFinish.PerformClick()
            End Sub)
        Dim ico As Control = frm.tcPages.TabPages(0).Controls("icoEvteTo")
        raise(ico, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0))
        raise(ico, "OnClick", EventArgs.Empty)

        SectionList.Clear()
        importProperties(appDataFolder("PCS_Utility\Launcher.xml"))
        Dim left = SectionList.Single().ComponentList.Single()
        Assert.Equal({"PhotoCompPresenter", ""}, {left.Name, left.Notes})
        frm.Close()
    End Sub

    <Fact>
    Public Sub LeftClickOnALabelAfterTheEditorWasClosedLooksForTheProgram()
        newHome()
        saveLauncher("Missing", "")
        Dim frm = showLauncher()
        Dim ico As Control = frm.tcPages.TabPages(0).Controls("icoMissing")
        ' The editor is closed without Finish, so nothing is saved and the click path after it is
        ' exercised.
        whenOpen(Of frmModify)(Sub(editor) editor.Close())
        raise(ico, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0))
        raise(ico, "OnClick", EventArgs.Empty)
        Dim shown As String = ""
        ' No title is given, so the first visible modal form is caught. That is the box shown when
        ' the program cannot be found.
        whenOpen(Of Form)(Sub(box)
                              shown = box.Text
                              box.Close()
                          End Sub)
        raise(frm.tcPages.TabPages(0).Controls("lblMissing"), "OnClick", EventArgs.Empty)
        Assert.Equal("PhotoCompLauncher", shown)
        frm.Close()
    End Sub

    <Fact>
    Public Sub LeftClickStartsTheProgramFromTheMachinesProgramFolder()
        ' This first home only provides a folder for the programs. The second call makes the home
        ' the launcher reads, with its options pointing at that folder.
        Dim programs As String = Path.Combine(newHome(), "programs")
        Dim prog As String = Path.Combine(programs, "PCS_Utility", "Hello.exe")
        Directory.CreateDirectory(Path.GetDirectoryName(prog))
        ' A shell script named Hello.exe, made executable, that creates "<its path>.ran". The
        ' marker proves the launcher ran it from programs/PCS_Utility.
        File.WriteAllText(prog, "#!/bin/sh" & vbLf & "touch ""$0.ran""" & vbLf)
        Process.Start("chmod", "+x """ & prog & """").WaitForExit()
        newHome(programs)
        saveLauncher("Hello", "PCS_Utility")
        Dim frm = showLauncher()

        raise(frm.tcPages.TabPages(0).Controls("lblHello"), "OnClick", EventArgs.Empty)

        ' The process runs on its own, so the test polls for the marker for up to 10 seconds.
        Dim deadline = Now.AddSeconds(10)
        While Not File.Exists(prog & ".ran") AndAlso Now < deadline
            Threading.Thread.Sleep(100)
        End While
        Assert.True(File.Exists(prog & ".ran"))
        ' Starting a program closes the launcher.
        Assert.True(frm.IsDisposed)
    End Sub

    ''' <summary>
    ''' A launcher file on a CD is first copied to a chosen folder; confirming the overwrite of that
    ''' folder empties it before the copy.
    ''' </summary>
    <Fact>
    Public Sub CopyFromACdOverwritesTheChosenFolder()
        Dim root As String = newHome()
        Dim cd As String = Path.Combine(root, "cd", "data")
        Dim folder As String = Path.Combine(root, "Documents")
        Directory.CreateDirectory(cd)
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(cd, "Launcher.xml"), "new")
        File.WriteAllText(Path.Combine(folder, "Launcher.xml"), "old")
        File.WriteAllText(Path.Combine(folder, "letter.txt"), "mine")
        Dim copy As String
        ' Answers for the dialogs copyToHardDrive shows, in order: OK, then the folder chosen with
        ' OK, then Yes to overwriting it.
        Using New DialogAnswers("OK", folder & "|OK", "Yes")
            ' copyToHardDrive is a private shared method of the module, so it is found and invoked
            ' through reflection.
            copy = GetType(frmTortaZo).Assembly.GetType("TortaZo.modReadWriteXML").GetMethod("copyToHardDrive", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, {Path.Combine(cd, "Launcher.xml")})
        End Using
        Assert.Equal(Path.Combine(folder, "Launcher.xml"), copy)
        Assert.Equal("new", File.ReadAllText(copy))
        ' letter.txt was in the chosen folder but not on the CD, so its absence shows the folder
        ' was emptied before the copy.
        Assert.False(File.Exists(Path.Combine(folder, "letter.txt")))
    End Sub

End Class

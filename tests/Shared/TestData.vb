Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.ApplicationServices

''' <summary>
''' Test data made through the suite's own classes, shared by the test projects (linked into each).
''' </summary>
Friend Module TestData

    ''' <summary>
    ''' Points the program's option folders at a new temporary folder (HOME and XDG_DATA_HOME), with
    ''' the update check off and mail to 127.0.0.1:smtpPort. Returns the temporary folder.
    ''' </summary>
    Friend Function newSandbox(Optional smtpPort As Integer = 2525) As String
        actAsProgram()
        Dim root As String = Path.Combine(Path.GetTempPath(), "pcs-test-" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Directory.CreateDirectory(root)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(root, "data"))
        settingsPath = ""
        setApplication("PCS", "PhotoComp", "9237", Nothing, False)
        File.WriteAllText(appFamilyFolder("Machine-Specific_options.xml"),
            "<MachineSpecific_Options><optCheckForUpdates>False</optCheckForUpdates><optDownloadBackupFolder>" &
            Path.Combine(root, "backup") & "</optDownloadBackupFolder></MachineSpecific_Options>")
        Directory.CreateDirectory(Path.Combine(root, "backup"))
        File.WriteAllText(appCommonFolder("EmailSettings.xml"),
            "<EmailSettings><EmailLogFile>" & Path.Combine(root, "email.log") & "</EmailLogFile><EmailHost>127.0.0.1</EmailHost><EmailPort>" &
            smtpPort & "</EmailPort><EmailSSL>False</EmailSSL></EmailSettings>")
        importPCSoptions()
        Return root
    End Function

    ''' <summary>
    ''' Under a test host My.Application.Info describes the host, but exportProperties tells the
    ''' program's own objects by the program's title, so Info is pointed at the program.
    ''' </summary>
    Friend Sub actAsProgram()
        Dim asm As Assembly = GetType(clsCompetition).Assembly
        Dim app = asm.GetTypes().First(Function(t) t.Name = "MyProject").GetProperty("Application", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
        GetType(ApplicationBase).GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).First(Function(f) f.FieldType Is GetType(AssemblyInfo)).SetValue(app, New AssemblyInfo(asm))
    End Sub

    ''' <summary>
    ''' A competition "Test Salon"" in folder\Test Salon.pcss with a PDI medium (classes Open and
    ''' Nature) and a print medium (class Mono), three entrants with an entry in each class (Cy has no print) and a JPEG per
    ''' entry in folder\Images. It becomes currComp/currEntrantList and is saved.
    ''' </summary>
    Friend Function makeCompetition(folder As String) As clsCompetition
        Directory.CreateDirectory(Path.Combine(folder, "Images"))
        currComp = New clsCompetition(Nothing)
        With currComp
            .Name = "Test Salon"
            .CompFilePath = Path.Combine(folder, "Test Salon.pcss")
            .CompDate = Today.AddDays(30)
        End With
        Dim pdi As clsMedium = currComp.getMedium("PDI")
        Dim prt As clsMedium = currComp.getMedium("Prints", True)
        For Each spec In {New Object() {pdi, "Open"}, New Object() {pdi, "Nature"}, New Object() {prt, "Mono"}}
            Dim cls As New clsClass(spec(0))
            cls.Name = spec(1)
            cls.MaxScore = 20
            spec(0).ClassList.Add(cls)
        Next
        currEntrantList = New List(Of clsEntrant)
        Dim names = {"Ann|Able|Alpha CC", "Bob|Baker|Beta PS", "Cy|Cole|Alpha CC"}
        Dim id As Integer = 0
        For e As Integer = 0 To names.Length - 1
            Dim n = names(e).Split("|"c)
            Dim ent As New clsEntrant(Nothing)
            ent.ID = e + 1
            ent.FirstName = n(0)
            ent.LastName = n(1)
            ent.ClubName = n(2)
            ent.Email = n(0).ToLower & "@example.org"
            ent.Country = "England"
            For Each cls In {pdi.ClassList(0), pdi.ClassList(1), prt.ClassList(0)}
                If cls Is prt.ClassList(0) AndAlso e = 2 Then Continue For
                id += 1
                Dim er As New clsEntry(Nothing)
                er.ID = id
                er.Text = "Picture " & id
                er.ImageFileName = "img" & id & ".jpg"
                Using bmp As New Bitmap(320, 240)
                    Using g = Graphics.FromImage(bmp)
                        g.Clear(Color.FromArgb(40 * e, 80, 200 - 30 * e))
                    End Using
                    bmp.Save(Path.Combine(folder, "Images", er.ImageFileName), Imaging.ImageFormat.Jpeg)
                End Using
                addEntryToEntrant(ent, cls, er)
            Next
            currEntrantList.Add(ent)
        Next
        currComp.ImageFolder = Path.Combine(folder, "Images")
        currComp.save()
        exportProperties(currEntrantList, currComp.entrantsFilePath, False, False, False)
        Return currComp
    End Function

    ''' <summary>
    ''' Shows frm as the program does: opened from the first form inside the program's main (MDI)
    ''' window. Disposing the result closes the program's window as the program's Finish does.
    ''' </summary>
    Friend Function showInProgram(frm As Form) As IDisposable
        ' A main window that an earlier test closed leaves the closing flag set, and then no waited
        ' screen would ever be seen to close.
        modFormControl.inProcess = False
        Dim main As New Form
        main.Show()
        showFirstForm(main, New Form)
        showForm(frm)
        Application.DoEvents()
        Return New ProgramWindow
    End Function

    ''' <summary>Reviews added to an entry of a site's Entrants.xml, as the reviewers' work leaves it.</summary>
    Friend Function withReviews(xml As String, entryID As Integer, reviews() As String) As String
        Dim entry As Match = Regex.Match(xml, "<Entry ID=""" & entryID & """[^>]*>")
        Return xml.Insert(xml.IndexOf("</Entry>", entry.Index), String.Concat(reviews.Select(Function(r) "<Review>" & r & "</Review>")))
    End Function

    Private Class ProgramWindow
        Implements IDisposable
        Public Sub Dispose() Implements IDisposable.Dispose
            CloseMainForm(True)
            Application.DoEvents()
        End Sub
    End Class

    ''' <summary>
    ''' As at a new start of the program: no menu screen of an earlier test in this process still
    ''' listens for a competition being read.
    ''' </summary>
    Friend Sub forgetCompetitionReadListeners()
        GetType(modOpenCloseCompetition).GetField("competitionReadEvent", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The program's start behind the licence screen: its menu (T) as the first form in the main
    ''' window, with the open competition, if any, as the only recent one.
    ''' </summary>
    Friend Function startMenu(Of T As {Form, New})() As T
        modFormControl.inProcess = False
        If currComp IsNot Nothing Then
            RecentCompList.Clear()
            RecentCompList.Add(New clsRecentComp(Nothing) With {.Path = currComp.CompFilePath, .Name = currComp.Name})
        End If
        Dim main As New Form
        main.Show()
        Dim menu As New T
        showFirstForm(main, menu)
        Application.DoEvents()
        Return menu
    End Function

    ''' <summary>Answers the next file box (one with a Save button) with the file's path.</summary>
    Friend Sub saveAs(file As String)
        Dim watch As New Timer With {.Interval = 100}
        Dim all As Func(Of Control, IEnumerable(Of Control)) = Nothing
        all = Function(c) c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(all(x)))
        AddHandler watch.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       Dim save As Button = all(box).OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Save")
                                       If save Is Nothing OrElse Not box.Visible Then Continue For
                                       watch.Stop()
                                       all(box).OfType(Of ComboBox).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = file
                                       save.PerformClick()
                                       Return
                                   Next
                               End Sub
        watch.Start()
    End Sub

    ''' <summary>Lets the program handle its queued events for about a fifth of a second.</summary>
    Friend Sub pump(Optional times As Integer = 20)
        For i = 1 To times
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub

    ''' <summary>
    ''' Runs act on the first form of type T once it shows: for a screen that the program opens and
    ''' waits on (showForm(frm, True)), so that the test can work it while the program waits.
    ''' </summary>
    Friend Sub whenShown(Of T As Form)(act As Action(Of T))
        Dim ticker As New Timer With {.Interval = 100}
        AddHandler ticker.Tick, Sub()
                                    Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible)
                                    If f Is Nothing Then Return
                                    ticker.Stop()
                                    act(f)
                                End Sub
        ticker.Start()
    End Sub

    ''' <summary>
    ''' Until disposed, each print preview that shows is laid out again into page images, which
    ''' act gets, and closed.
    ''' </summary>
    Friend Function whenPreviewed(act As Action(Of Drawing.Printing.PreviewPageInfo())) As IDisposable
        Dim watch As New Timer With {.Interval = 100}
        AddHandler watch.Tick, Sub()
                                   Dim dlg As PrintPreviewDialog = Application.OpenForms.OfType(Of PrintPreviewDialog).FirstOrDefault(Function(x) x.Visible)
                                   If dlg Is Nothing Then Return
                                   Dim pc As New Drawing.Printing.PreviewPrintController
                                   dlg.Document.PrintController = pc
                                   dlg.Document.Print()
                                   act(pc.GetPreviewPageInfo())
                                   dlg.Close()
                               End Sub
        watch.Start()
        Return watch
    End Function

End Module

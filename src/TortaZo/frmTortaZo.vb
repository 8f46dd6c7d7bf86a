Option Compare Text
Public Class frmTortaZo


    ' This is the starting file for the program

    Dim baseHeight As Integer = 0   'The height of the form, except the tabs (which vary with different selections,  so basic formHeight = baseHeight + currentTabHeight)
    Dim tcBaseHeight As Integer = 0
    Dim programDir As String
    Dim lastClickRight As Boolean = False
    Private Sub frmPhotoComp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        importProperties(appDataFolder("PCS_Utility\Launcher.xml"))

        ' The options file is read from the PhotEx folder when PhotEx is present, otherwise from
        ' the PhotoComp folder.
        importMachineSpecific_Options(appDataFolder(IIf(hasPhotEx(), "PhotEx", "PhotoComp") & "/Machine-Specific_options.xml"))
        ' Programs are looked up under the machine's program folder: Program Files (x86) where it
        ' exists, else Program Files, unless the options name another (optProgramFilesFolder).
        programDir = optProgramFilesFolder

        ' With no saved sections, three defaults are made, with Seq 1, 2 and 3.
        If SectionList.Count = 0 Then
            newSection("PhotoComp")
            newSection("PhotEx")
            newSection("Utilites")
        Else
            SectionList.Sort()
        End If

        setColoursList()
        ' Measured here, before Shown rebuilds the tabs, so the form's height can later be set as
        ' baseHeight plus the selected section's height.
        baseHeight = Me.Height - tcPages.Height
        tcBaseHeight = tcPages.Height - tpBase.Height


    End Sub
    Private Sub frmPhotoComp_shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        makeTabPages()
        If currSection IsNot Nothing Then Me.Height = baseHeight + currSection.height
    End Sub
    Private Sub makeTabPages()
        ' This also removes the designer's tab pages, so the tabs come only from SectionList.
        ' The focus leaves the old pages first: Mono otherwise moves it on to the emptied tab control
        ' and fails.
        tcPages.Focus()
        tcPages.TabPages.Clear()
        For Each itm In SectionList
            ' A section gets a tab only if its product is installed, or if it has no directory.
            If (itm.Directory = "PhotoComp" And hasPhotoComp()) OrElse (itm.Directory = "PhotEx" And hasPhotEx()) OrElse (itm.Directory = "") Then makeTabPage(itm)
        Next
        If tcPages.TabPages.Count > 0 Then tcPages.TabPages(0).Select()
        currSection = If(tcPages.TabPages.Count > 0, tcPages.TabPages(0).Tag, Nothing)
    End Sub
    Private Sub makeTabPage(sect As clsSection)
        Dim atp As New TabPage
        atp.Name = sect.Name
        atp.Text = sect.Name
        atp.Tag = sect
        atp.BackColor = Color.White
        tcPages.TabPages.Add(atp)

        Dim pos As Integer = 7
        For Each itm In sect.ComponentList
            makeTabElement(itm, atp, pos)
        Next
        ' pos starts at 7 and grows by 62 per component, so three components give 7 + 186 + 20 =
        ' 213.
        sect.height = pos + 20 ' windowBorders

    End Sub
    Private Sub makeTabElement(component As clsComponent, tp As TabPage, ByRef pos As Integer)
        Dim lbl As Label = New Label
        Dim pic As PictureBox
        tp.Controls.Add(lbl)
        lbl.Tag = component
        lbl.Name = "lbl" & component.Name
        lbl.Text = component.Name
        lbl.Location = New Point(17, pos + 14)
        lbl.AutoSize = True
        AddHandler lbl.Click, AddressOf launch
        Dim ico As String = IO.Path.Combine(IO.Path.GetDirectoryName(Application.ExecutablePath), "Icons/ico" & component.IconColour & ".png")
        If FileIO.FileSystem.FileExists(ico) Then
            pic = New PictureBox
            tp.Controls.Add(pic)
            pic.Tag = component
            pic.Name = "ico" & component.Name
            pic.Text = component.Name
            pic.Location = New Point(200, pos)
            pic.Size = New Size(30, 30)
            pic.SizeMode = PictureBoxSizeMode.AutoSize
            pic.Image = Image.FromFile(ico)
            AddHandler pic.MouseDown, AddressOf Mousekey
            AddHandler pic.Click, AddressOf launch
        End If


        Dim lblNote As New Label
        tp.Controls.Add(lblNote)
        lblNote.Tag = component
        lblNote.Name = "lblNotes" & component.Name
        lblNote.Text = component.Notes
        lblNote.Location = New Point(265, pos + 5)
        lblNote.AutoSize = False
        lblNote.Size = New Size(370, 42)
        lblNote.TextAlign = ContentAlignment.MiddleLeft
        AddHandler lblNote.Click, AddressOf launch

        pos += 62
    End Sub
    Private Sub launch(sender As Object, e As EventArgs)
        ' MouseDown runs before Click, so a right-click on an icon opens the editor instead of
        ' starting the program. The flag is cleared once used: labels have no MouseDown to clear it.
        If lastClickRight Then
            lastClickRight = False
            modifySection()
        Else
            Dim cmp As clsComponent = CType(sender.tag, clsComponent)
            Dim directory As String = cmp.Directory
            ' A component with no directory of its own uses its section's directory.
            If directory = "" Then directory = cmp.parent.directory
            Dim effProg As String = IO.Path.Combine(programDir, IO.Path.Combine(directory, cmp.ProgramName))
            If FileIO.FileSystem.FileExists(effProg) Then
                Dim proc As Process = New Process()
                proc.StartInfo.FileName = effProg
                proc.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                proc.Start()
                Me.Close()
            Else
                MsgBox("Program " & cmp.ProgramName & " not found", , "PhotoCompLauncher")
            End If
        End If

    End Sub
    Private Sub tcPages_Selected(sender As Object, e As TabControlEventArgs) Handles tcPages.Selected
        If Not tcPages.SelectedTab Is Nothing Then
            currSection = tcPages.SelectedTab.Tag
            Me.Height = baseHeight + currSection.height
            Me.CenterToScreen()
        End If
    End Sub
    Private Sub modifySection()
        Dim dlg As New frmModify
        If dlg.ShowDialog() = DialogResult.OK Then
            exportProperties(SectionList, appDataFolder("PCS_Utility\Launcher.xml"), False, False, False)
            ' Tabs are rebuilt so the saved edits show at once.
            makeTabPages()
            Me.Height = baseHeight + currSection.height
        End If

    End Sub
    Private Sub newSection(name As String)
        SectionList.Add(New clsSection(Nothing))
        SectionList(SectionList.Count - 1).Name = name
        SectionList(SectionList.Count - 1).Seq = SectionList.Count

    End Sub
    Private Sub Mousekey(sender As Object, e As MouseEventArgs)
        lastClickRight = (e.Button = MouseButtons.Right)
    End Sub
End Class

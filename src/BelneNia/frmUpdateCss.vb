' Lets the user edit the colours, font names and font sizes of a web page theme, with a live
' preview. The specs list holds the current value for each named element. Each change writes those
' values into the CSS template text and saves the result to a temporary CSS file. The preview
' browser shows an .htm template that links to that file. Load builds the specs, and Shown then
' resolves the theme, reads the template, imports settings, attaches handlers and selects the
' first page. Option Compare Text makes "=" on strings case-insensitive, so ".HTM" also matches
' ".htm".
Option Compare Text
Imports System.IO
Imports LaMarvin.Windows.Forms


Public Class frmUpdateCss
    ''' <summary>
    ''' Class to hold data for each formatting element
    ''' </summary>
    ''' <remarks>
    ''' Use formatting in .export to help identify different formats in the file.
    ''' 
    ''' </remarks>
    Private Class clsSpec
        ''' <summary>
        ''' The name is the key for getSpec and the prefix of the %nameC/%nameF/%nameS placeholders;
        ''' it must also equal the control names without their cp/cbo prefix.
        ''' </summary>
        Public Property name As String = "" ' Descriptive name of formatting object
        ' colours have to be kept as not objects so that CSS piecewise change can be effected
        Public Property colour As Color = Color.Black
        ''' <summary>
        ''' ColorTranslator.ToHtml gives a known colour by name (e.g. "Black") and any other colour
        ''' as #RRGGBB.
        ''' </summary>
        ReadOnly Property HTMLcolour As String
            Get
                Return ColorTranslator.ToHtml(_colour)
            End Get
        End Property
        ''' <summary>
        ''' The constructor overwrites this default, and an omitted size becomes 0, which marks a
        ''' colour-only spec.
        ''' </summary>
        Public Property fontSize As Integer = 14
        Public Property fontName As String = ""
        ''' <summary>
        ''' Colour-only specs (backgrounds, SepLines) still get fontName = cLitDefaultFont, but a
        ''' fontsize of 0 makes setTemplate skip their F and S placeholders.
        ''' </summary>
        Public Sub New(ByVal name As String, ByVal colour As Color, Optional ByVal fontsize As Integer = 0, Optional ByVal fontName As String = cLitDefaultFont)
            Me._name = name
            Me._colour = colour
            Me._fontSize = fontsize
            Me._fontName = fontName
        End Sub
        ' insert the specifications into the specified template
        Friend Sub setTemplate(ByRef template As String)
            ' For "MainText" every "%MainTextC" becomes its HTML colour; String.Replace is
            ' ordinal, so the placeholder case must match exactly.
            template = template.Replace("%" & name & "C", HTMLcolour)
            If _fontSize > 0 Then
                template = template.Replace("%" & name & "F", _fontName)
                template = template.Replace("%" & name & "S", CStr(_fontSize))
            End If
            If name = "HeaderText" Then ' it is the title text
                ' This centres the title in a 120-unit header: a size of 20 gives (120-20)\2 = 50,
                ' and a size of 72 gives 24.
                template = template.Replace("%HeaderPad", CStr((120 - _fontSize) \ 2))
            End If
        End Sub
        Friend Sub export(ByVal tw As TextWriter)
            ' Writes one line such as "MainText|White|14|Verdana"; a colour-only spec writes
            ' "MainBack|Black|0|Verdana".
            tw.WriteLine(_name & "|" & ColorTranslator.ToHtml(Me._colour) & "|" & CStr(_fontSize) & "|" & _fontName)
        End Sub
    End Class
    ''' <summary>
    ''' Raw template text, read once in Shown; setTemplate always starts from this unmodified copy.
    ''' </summary>
    Private cssTemplate As String = ""
    Private cssName As String = ""
    ''' <summary>
    ''' A temp file named after the theme, e.g. "&lt;theme&gt;.css"; the preview page links to it
    ''' and cmdApply uploads its text. It stays "" if the form closes before Shown sets it.
    ''' </summary>
    Private tempCSSpath As String = ""
    Private currPage As String = ""
    Private templateDir As DirectoryInfo
    Private specs As New List(Of clsSpec)
    ''' <summary>
    ''' Added fonts, each stored with one leading marker character that selects the fallback font in
    ''' setPnlFontCbo; frmAddFont edits this same list object.
    ''' </summary>
    Private addedFontsList As New List(Of String)

    Const cLitDefaultFont = "Verdana" ' Ensure that this font is generally available; if not change to something sensible
    ''' <summary>
    ''' Offered in cboDefault only when a saved settings file exists; choosing it reloads that file
    ''' instead of a preset.
    ''' </summary>
    Const cLitLast = "Last saved"
    Private Sub frmUpdateCSS_Load(sender As Object, e As EventArgs) _
    Handles MyBase.Load
        ' setup
        Me.Text = appTitle & " - Update web form appearance"
        ' The order of these adds is the order in which specs are exported and applied to the
        ' template.
        specs.Add(New clsSpec("MainBack", Color.Black))
        specs.Add(New clsSpec("SepLines", Color.White))
        specs.Add(New clsSpec("MainText", Color.White, 14))
        specs.Add(New clsSpec("ErrorText", Color.Red, 14))
        specs.Add(New clsSpec("Emphasised", Color.Goldenrod, 14))
        specs.Add(New clsSpec("HeaderBack", Color.Black))
        specs.Add(New clsSpec("HeaderText", Color.White, 20))
        specs.Add(New clsSpec("NavBack", Color.Black))
        specs.Add(New clsSpec("NavText", Color.Red, 14))
        specs.Add(New clsSpec("FooterBack", Color.Black))
        specs.Add(New clsSpec("FooterText", Color.Red, 10))
        ' Each preset name maps to "<name>_Settings.txt" in the template folder (see
        ' importSettings).
        cboDefault.Items.Add("Black")
        cboDefault.Items.Add("White")
        cboDefault.Items.Add("Blue")
        'If saved settings then can revert to them
        If FileIO.FileSystem.FileExists(appFamilyFolder("WebPageDesignSettings.txt")) Then
            cboDefault.Items.Add(cLitLast)
        End If
    End Sub

    Private Sub frmUpdateCSS_shown(sender As Object, e As EventArgs) _
    Handles Me.Shown
        ' An empty or "Base" theme is replaced by the organisation code, so the temp CSS file and
        ' the upload use that code as the theme name.
        If currComp.Theme = "" Or currComp.Theme = "Base" Then
            If optOrgID = "" Then ' need to do it here, not in Load - test in next line will precede code in Load otherwise
                MsgBox("You need to enter the club's orgasnisation code in ""Update your orgnaisation's data"" before you can edit the page design", vbOKOnly, appTitle)
                Me.Close()
                ' Close does not end this handler, so the Return stops the setup below from
                ' running on a closing form.
                Return
            Else
                currComp.Theme = optOrgID
            End If
        End If
        tempCSSpath = Path.Combine(Path.GetTempPath, currComp.Theme & ".css")
        templateDir = New DirectoryInfo(Path.Combine(Application.StartupPath, "WebPageDesignTemplates"))
        cssTemplate = FileIO.FileSystem.ReadAllText(Path.Combine(templateDir.FullName, "cssTemplate.css"))
        ' The pages appear in the order GetFiles returns them; the code later selects indexes 0
        ' and 1, so at least two .htm files are needed.
        For Each fil In templateDir.GetFiles
            If fil.Extension = ".htm" Then
                cboSelectPage.Items.Add(fil.Name) ' page names
            End If
        Next
        ' Settings are imported before the handlers are attached, so filling the pickers and
        ' combos here does not trigger a CSS rewrite for each control. Setting SelectedIndex last
        ' raises cboSelectPage_SelectedIndexChanged, which loads the first preview.
        importSettings()
        cpHandlers(True)
        cboSelectPage.SelectedIndex = 0
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) _
    Handles cmdApply.Click
        ' Settings are saved whatever the answer, and the form closes in every case.
        exportSettings()
        Dim answer As MsgBoxResult = MsgBox("Do you want to upload your theme to the web now?", vbYesNo, appTitle)
        If answer = MsgBoxResult.Yes Then
            Dim cMsg As String = ""
            If waitUntilOnline() Then
                Me.Cursor = Cursors.WaitCursor
                uploadPCSStoWeb(currComp, True)
                Dim ws = getWSEntrantReference(cMsg)
                With currComp
                    ' getWSEntrantReference reports failure through cMsg; the theme CSS is sent
                    ' only when that call left cMsg empty, and any message from either step is
                    ' shown.
                    If cMsg = "" Then
                        ' readAllText/readallbytes[Assembly].[filesystem].[Convert].ToBase64String; n.b. readfile includes non-printing characters
                        cMsg = ws.addUpdateTheme(.PCSEntryFTPUserID, .PCSEntryDirectory, .PCSEntryFTPPassword, .Theme, FileIO.FileSystem.ReadAllText(tempCSSpath))
                    End If
                End With
                Me.Cursor = Cursors.Default
                If cMsg <> "" Then MsgBox(cMsg, vbExclamation, appTitle)
            End If
        End If
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) _
    Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub frmUpdateCss_FormClosing(sender As Object, e As FormClosingEventArgs) _
    Handles MyBase.FormClosing
        If FileIO.FileSystem.FileExists(tempCSSpath) Then
            Try
                Dim ifil As Short = FileSystem.FreeFile
                ' Opening with an exclusive lock tests whether another process still holds the
                ' file; if it does, the open throws and the empty Catch skips the delete.
                FileSystem.FileOpen(ifil, tempCSSpath, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite) ' test 
                FileSystem.FileClose(ifil)
                FileIO.FileSystem.DeleteFile(tempCSSpath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            Catch
            End Try
        End If
    End Sub

    Private Sub cboDefault_SelectedIndexChanged(sender As ComboBox, e As EventArgs) _
    Handles cboDefault.SelectedIndexChanged
        ' SelectedItem is an Object, so this comparison is late-bound and, under Option Compare
        ' Text, case-insensitive.
        If sender.SelectedItem = cLitLast Then
            importSettings()
        Else
            importSettings(sender.SelectedItem)
        End If
    End Sub
    Private Sub cboSelectPage_SelectedIndexChanged(sender As Object, e As EventArgs) _
    Handles cboSelectPage.SelectedIndexChanged
        Call setPageData()
    End Sub
    Private Sub tcPanels_SelectedIndexChanged(sender As TabControl, e As EventArgs) _
    Handles tcPanels.SelectedIndexChanged
        ' Tab index 2 is the nav tab; switching to page index 1 raises
        ' cboSelectPage_SelectedIndexChanged, which reloads the preview.
        If sender.SelectedIndex = 2 Then ' nav
            ' change to a page showing a nav link
            cboSelectPage.SelectedIndex = 1
        End If
    End Sub

    Private Sub cmdAddFont_Click(sender As Object, e As EventArgs) _
    Handles cmdAddFont.Click
        Dim newFont As New frmAddFont
        ' Passes the list by reference, so additions or removals in the dialog stay here and are
        ' saved by exportSettings; setFontCombos then rebuilds the font lists.
        newFont.AddedFonts = addedFontsList
        newFont.ShowDialog()
        setFontCombos()
    End Sub

#Region "helper program"
    Private Sub setPageData()

        ' Rereads the page template each time, so the placeholders are always present before
        ' replacement. %CSS points the page at the temp CSS file that setTemplate rewrites.
        currPage = FileIO.FileSystem.ReadAllText(Path.Combine(templateDir.FullName, cboSelectPage.SelectedItem))
        currPage = currPage.Replace("%CSS", "file://" & tempCSSpath)
        With currComp
            ' The first page shows the organiser, while every other page shows the competition
            ' name.
            currPage = currPage.Replace("%ORG", IIf(cboSelectPage.SelectedIndex = 0, .Organiser, .Name))
            currPage = currPage.Replace("%COMP", .DisplayName)
            currPage = currPage.Replace("%LOGO", .ClubWebLogo)
            currPage = currPage.Replace("%QUERY", .QueryEmail)
        End With
        With wbShow
            .Navigate("about:blank")
            .Document?.Write("")
            .DocumentText = currPage
        End With
    End Sub
    ''' <summary>
    ''' With no argument this reads the user's saved file; with a preset name it reads
    ''' "&lt;name&gt;_Settings.txt". If the file is missing, the specs keep their current values,
    ''' but the controls and the CSS are still refreshed.
    ''' </summary>
    Private Sub importSettings(Optional ByVal defaultSettings As String = "")
        ' used on start to restore the latest settings
        Dim filename As String = appFamilyFolder("WebPageDesignSettings.txt")
        If defaultSettings <> "" Then
            ' it's a default settings file
            filename = Path.Combine(templateDir.FullName, defaultSettings & "_Settings.txt")
        End If
        If FileIO.FileSystem.FileExists(filename) Then
            Dim tr As TextReader = FileIO.FileSystem.OpenTextFileReader(filename)
            ' Peek returns -1 at end of file, which ends the loop.
            While tr.Peek > 0
                Dim ln() As String = tr.ReadLine.Split(CChar("|"))
                ' Added fonts are appended to whatever addedFontsList already holds. Each import,
                ' including choosing a preset, adds only the entries not already in the list.
                If ln.Length = 1 Then ' it's an additional font name 
                    If Not addedFontsList.Contains(ln(0)) Then addedFontsList.Add(ln(0))
                Else
                    Dim spec As clsSpec = getSpec(ln(0))
                    spec.colour = ColorTranslator.FromHtml(ln(1))
                    ' A two-field line such as "MainText|#FFFFFF" changes only the colour and
                    ' keeps the spec's current font size and name.
                    If ln.Count > 2 Then
                        ' not be present if upgrading from prior versions; in that case font is defaulted to that
                        spec.fontSize = CInt(ln(2))
                        spec.fontName = ln(3)
                    End If
                End If
            End While
            tr.Close()
            tr.Dispose()
        End If
        ' Font lists are filled before setFScombos sets the combo texts, and setTemplate
        ' regenerates the CSS from the new values.
        setButtonColors()
        setFontCombos()
        setFScombos()
        setTemplate()
    End Sub

    Private Sub exportSettings()
        ' Always create a new file and write to it
        Dim tw As TextWriter = FileIO.FileSystem.OpenTextFileWriter(appFamilyFolder("WebPageDesignSettings.txt"), False)
        ' store each specification as name|htmlcolor|fontSize|fontName
        For Each spec In specs
            spec.export(tw)
        Next
        For Each fnt In addedFontsList
            tw.WriteLine(fnt)
        Next
        tw.Close()
        tw.Dispose()
    End Sub

    Private Sub setCssValue(ByVal cCat As String, ByVal c As Color)
        getSpec(cCat).colour = c
        ' The main background is copied into the nav background, but changing NavBack alone leaves
        ' MainBack unchanged.
        If cCat = "MainBack" Then ' replicate colour in separate area
            getSpec("NavBack").colour = c
            cpNavBack.Color = getSpec("NavBack").colour
        End If
        setTemplate()
    End Sub
    Private Sub setButtonColors()
        Dim navBack As Color = getSpec("NavBack").colour
        cpMainBack.Color = getSpec("MainBack").colour
        cpSepLines.Color = getSpec("SepLines").colour
        cpMainText.Color = getSpec("MainText").colour
        cpErrorText.Color = getSpec("ErrorText").colour
        cpEmphasised.Color = getSpec("Emphasised").colour
        cpHeaderBack.Color = getSpec("HeaderBack").colour
        cpHeaderText.Color = getSpec("HeaderText").colour
        cpNavBack.Color = navBack
        cpNavText.Color = getSpec("NavText").colour
        cpFooterBack.Color = getSpec("FooterBack").colour
        cpFooterText.Color = getSpec("FooterText").colour
    End Sub

    Private Sub setFScombos()
        ' These texts are not checked against the combo items, so a font from a settings file
        ' shows even if it is not listed.
        cboMainText.Text = getSpec("MainText").fontName
        cboErrorText.Text = getSpec("ErrorText").fontName
        cboEmphasised.Text = getSpec("Emphasised").fontName
        cboHeaderText.Text = getSpec("HeaderText").fontName
        cboNavText.Text = getSpec("NavText").fontName
        cboFooterText.Text = getSpec("FooterText").fontName

        cboMainTextFS.Text = CStr(getSpec("MainText").fontSize)
        cboErrorTextFS.Text = CStr(getSpec("ErrorText").fontSize)
        cboEmphasisedFS.Text = CStr(getSpec("Emphasised").fontSize)
        cboHeaderTextFS.Text = CStr(getSpec("HeaderText").fontSize)
        cboNavTextFS.Text = CStr(getSpec("NavText").fontSize)
        cboFooterTextFS.Text = CStr(getSpec("FooterText").fontSize)
    End Sub
    Private Sub setTemplate()
        ' Works on a fresh copy, because each spec replaces its placeholders in the text it is
        ' given.
        Dim template As String = cssTemplate
        ' set %...C (Colour) %...F (font)
        For Each spec In specs
            spec.setTemplate(template)
        Next
        ' Overwrites the temp CSS, and the refresh makes the preview pick up the new styles.
        modCommon.writeAllText(tempCSSpath, template, False) ' always overwrites
        wbShow.Refresh()

    End Sub
    Private Sub cpHandlers(ByVal add As Boolean)
        ' main panel handler setter
        For Each panel As TabPage In tcPanels.Controls
            cpHandlers(add, panel)
        Next
    End Sub
    Private Sub cpHandlers(ByVal add As Boolean, ByVal ictl As Control)
        ' general sub-panel handler setter
        For Each ctl In ictl.Controls
            If TypeOf ctl Is ColorPicker Then
                If add Then
                    AddHandler CType(ctl, ColorPicker).ColorChanged, AddressOf cp_colorchanged
                Else
                    RemoveHandler CType(ctl, ColorPicker).ColorChanged, AddressOf cp_colorchanged
                End If
            ElseIf TypeOf ctl Is ComboBox Then
                If add Then
                    AddHandler CType(ctl, ComboBox).SelectedIndexChanged, AddressOf cboFontSpec_SelectedIndexChanged
                Else
                    RemoveHandler CType(ctl, ComboBox).SelectedIndexChanged, AddressOf cboFontSpec_SelectedIndexChanged
                End If

            ElseIf TypeOf ctl Is Panel Or TypeOf ctl Is GroupBox Then
                cpHandlers(add, ctl)
            End If
        Next
    End Sub

    Private Sub cp_colorchanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Strips the two-character "cp" prefix, e.g. "cpSepLines" becomes "SepLines"; sender is
        ' late-bound.
        setCssValue(sender.name.substring(2), sender.color) ' transform the name to get the specification name (e.g. SepLines)
        ' set CSS, then refresh page
    End Sub
    Private Sub cboFontSpec_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' The size check comes first because the name branch would turn "cboMainTextFS" into
        ' "MainTextFS". Here length 13 gives Substring(3, 8), which is "MainText"; for
        ' "cboMainText" (length 11) the name branch also takes Substring(3, 8).
        If sender.name.endswith("FS") Then ' font size - NB this must be checked first to avert the font name branch
            getSpec(CStr(sender.name.substring(3, sender.name.length - 5))).fontSize = CInt(sender.text)

        Else ' font name
            getSpec(CStr(sender.name.substring(3, sender.name.length - 3))).fontName = CStr(sender.text)
        End If
        setTemplate()
    End Sub
    Private Function getSpec(ByVal name As String) As clsSpec
        ' Find returns Nothing when no spec matches; under Option Compare Text the match ignores
        ' case.
        Return specs.Find(Function(s) s.name = name)
    End Function
    Private Sub setTooltips()
        With Me.ToolTip
            .SetToolTip(lblSetDefault, "Select a default scheme as a basis for your modifications")
            .SetToolTip(lblSelectPage, "Select the type of page shown on the right")
            .SetToolTip(cmdApply, "Saves your changes, and optionally updates the specification on your web server.")
            .SetToolTip(tcPanels, "Select the type of formatting you want to change")
            .SetToolTip(cmdAddFont, "Click to add or remove a font from the additional fonts list")
        End With
    End Sub

    Private Sub lnkAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
    Handles lnkAbout.LinkClicked
        Call showAbout("")
    End Sub
    Private Sub setFontCombos()
        For Each panel As TabPage In tcPanels.TabPages
            setPnlFontCbo(panel)
        Next
    End Sub
    Private Sub setPnlFontCbo(ictl As Control)
        ' form font comboboxes; recursive to navigate to groups
        For Each ctl As Control In ictl.Controls
            If TypeOf ctl Is ComboBox Then
                With CType(ctl, ComboBox)
                    ' Size lists are filled once with 8, 10 and so on up to 72 (33 values), while
                    ' font lists are cleared and rebuilt on every call so that they show the
                    ' current added fonts.
                    If .Name.EndsWith("FS") Then
                        If .Items.Count = 0 Then
                            For j = 8 To 72 Step 2
                                .Items.Add(j)
                            Next
                        End If
                    Else
                        With .Items
                            .Clear()
                            .Add("Arial")
                            .Add("Arial Black")
                            .Add("Courier New")
                            .Add("Times New Roman")
                            .Add("Andale Mono")
                            .Add("Comic Sans MS")
                            .Add("Impact")
                            .Add("Georgia")
                            .Add("Trebuchet MS")
                            .Add(cLitDefaultFont)
                            For Each fnt In addedFontsList
                                ' The first character chooses the fallback: "AFoo Sans" becomes
                                ' "Foo Sans,Arial", and any other marker gives "Foo Sans,Times New
                                ' Roman".
                                .Add(fnt.Substring(1) & "," & IIf(fnt.StartsWith("A"), "Arial", "Times New Roman")) ' add them with the fallback font
                            Next
                        End With
                    End If
                End With
            ElseIf TypeOf ctl Is Panel Or TypeOf ctl Is GroupBox Then
                setPnlFontCbo(ctl)
            End If
        Next
    End Sub
#End Region


End Class

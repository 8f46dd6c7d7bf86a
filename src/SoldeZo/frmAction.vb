' Lets the user pick, create and save named slide-show specifications for the current competition,
' choose which classes and award groups to show, and run the show. When a competition is read,
' competitionReadHandler loads the specifications from SlideShowSpecifications.xml beside the
' competition file into SlideShowsList(0) and fills the combo and grid. showParameters picks
' currSlideShow and copies it into the controls through SlideShowUIset; gatherData copies the grid
' and controls back. cmdShow and the auto-run copy the settings into shared fields such as delay,
' header, footer and sequence, then showShow builds imageList through makeImageList and displays
' frmImage. frmImage is shown either as a dialog or, on two screens, beside a frmDisplayControl,
' with optional music playing meanwhile.
Option Compare Text
Option Explicit On
Option Strict Off

Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports WMPLib
Imports Microsoft.VisualBasic.FileIO
Imports System.Speech.Synthesis

''' <summary>
''' Class frmAction
''' 
''' Implements the options form
''' </summary>
Partial Public Class frmAction

    ''' <summary>
    ''' Set by checkAcc to True when any class of the current competition has an acceptance
    ''' threshold above zero. It decides whether chkAccOnly is shown and whether makeImageList
    ''' filters non-award entries by acceptance.
    ''' </summary>
    Private hasAcceptances As Boolean = False

    Private Sub frmAction_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown

        ' Runs for the first showing only: Mono raises Shown again when an auto-run show on two
        ' screens ends and showForm shows this screen while this handler is still running.
        RemoveHandler Me.Shown, AddressOf frmAction_Shown
        ' The screen panel only appears when more than one screen is attached.
        pnlScreens.Visible = Screen.AllScreens.Length > 1
        cboImageScreen.Items.Add("Screen 1")
        cboImageScreen.Items.Add("Screen 2")
        ' Only two items exist, so optPDIimageScreen must be 0 or 1; any other index makes the
        ' SelectedIndex setter throw.
        cboImageScreen.SelectedIndex = optPDIimageScreen
        lblVersion.Text = getApplicationVersion()

        ' From here on, each competitionRead event reloads the slide-show specifications for the
        ' newly read competition.
        AddHandler competitionRead, AddressOf competitionReadHandler
        setRecentCompetitonsCombo(cboComps, Nothing, ToolTip, True, Nothing)

        bypassSaveCurrent = True

        setToolTips()

        'Get data from machine-specifc options
        importMachineSpecific_Options(appFamilyFolder("Machine-Specific_options.xml"))

        ' These read options loaded by importMachineSpecific_Options, so they must follow that
        ' call.
        txtMusic.Text = optSlideShowMusic
        chkPlay.Checked = optSlideShowPlayMusic
        chkMusicLoop.Checked = optSlideShowLoopMusic

        ' An auto-run name takes the named show from SlideShowsList(0), copies its settings into
        ' the shared show fields and starts it at once. If no show has that name, the option is
        ' blanked instead. cmdFinish saves that blank value unless a show is ticked for auto-run.
        If Not optSlideShowAutoRun = "" Then
            ' Do an auto-run
            Dim autoRunShow = SlideShowsList(0).SlideShowList.Find(Function(ss) ss.Name = optSlideShowAutoRun)
            If autoRunShow Is Nothing Then
                optSlideShowAutoRun = ""
            Else
                currSlideShow = autoRunShow
                With currSlideShow
                    continuous = .ShowContinuous
                    chkShowContinuous.Checked = .ShowContinuous
                    chkShowLoop.Checked = .ShowLoop
                    showLoop = .ShowLoop
                    delay = .Delay
                    showEntrant = .ShowEntrant
                    showTitle = .ShowTitle
                    showScore = .ShowScore
                    showAward = .ShowAward
                    header = .SlideShowHeader
                    footer = .SlideShowFooter
                    sequence = .Sequence
                    chkShowContinuous.Checked = .ShowContinuous
                    chkShowLoop.Checked = .ShowLoop
                End With
                closeAllowClose = True
                showShow()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs after each competition read. The order matters: the list must be loaded before the
    ''' combo is filled, and showParameters must build the grid rows before setHeaderCombos fills
    ''' their header cells.
    ''' </summary>
    Private Sub competitionReadHandler()

        ' Header images are looked up in a SlideShowHeaders folder in the same folder as the
        ' competition file.
        headerPath = Path.Combine(Path.GetDirectoryName(currComp.CompFilePath), "SlideShowHeaders")

        ' Cleared first so that specifications from a previously read competition are not mixed
        ' in.
        SlideShowsList.Clear()
        importProperties(Path.Combine(Path.GetDirectoryName(currComp.CompFilePath), "SlideShowSpecifications.xml"))

        ' Guarantees that SlideShowsList(0) exists, because every later lookup indexes it without
        ' checking.
        If SlideShowsList.Count = 0 Then
            SlideShowsList.Add(New clsSlideShows(Nothing))
        End If

        setSlideShowList()

        showParameters()

        ' Set before setToolTips, whose texts pass through setCompOrEx, so their wording matches
        ' the type of the new competition.
        appIsExhibition = currComp.IsExhibition
        setCompOrEx(lblCompetition.Text)

        setHeaderCombos()

        setToolTips()

        ' checkAcc must run before hasAcceptances is read on the next lines.
        checkAcc()
        chkAccOnly.Visible = hasAcceptances
        If hasAcceptances Then chkAccOnly.Checked = currSlideShow.ShowAccOnly

    End Sub

    ''' <summary>
    ''' Lists the show names in stored order. Setting SelectedIndex to 0 raises
    ''' SelectedIndexChanged, which leads to showParameters. Because saveCurrent moves the saved
    ''' show to the front, index 0 is the show saved most recently.
    ''' </summary>
    Private Sub setSlideShowList()

        cboSlideShow.Items.Clear()

        For Each sc As clsSlideShow In SlideShowsList(0).SlideShowList
            cboSlideShow.Items.Add(sc.Name)
        Next

        If cboSlideShow.Items.Count > 0 Then cboSlideShow.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Makes currSlideShow the stored show whose name matches the trimmed combo text. If nothing
    ''' matches, or the text is blank, it becomes a new unnamed show and the grid is filled with
    ''' every class. cmdNew is only enabled when an existing show was found, because it clones that
    ''' show.
    ''' </summary>
    Private Sub showParameters()
        currSlideShow = Nothing
        If cboSlideShow.Text.Trim <> "" Then
            currSlideShow = SlideShowsList(0).SlideShowList.Find(Function(ss) ss.Name = cboSlideShow.Text.Trim)
        End If

        cmdNew.Enabled = Not currSlideShow Is Nothing

        If currSlideShow Is Nothing Then
            currSlideShow = New clsSlideShow(Nothing)
            showNewSpec()
        Else
            chkPDIonly.Checked = currSlideShow.PDIonly
            setDgvSlideShowClass()
        End If
        ' PDI-only filtering is only offered when the competition has PDI entries.
        chkPDIonly.Enabled = currComp.hasPDIEntry
        AddHandler chkPDIonly.CheckedChanged, AddressOf chkPDIonly_CheckedChanged

        deSerialiseFont(currSlideShow.FontSpec, currSlideShow.font)
        resizeToList(Me, 0)

        ' The combo handler is detached while the controls are set, so no combo event raised
        ' meanwhile can call showParameters again from inside itself.
        RemoveHandler cboSlideShow.SelectedIndexChanged, AddressOf cboSlideShow_SelectedIndexChanged
        SlideShowUIset()
        AddHandler cboSlideShow.SelectedIndexChanged, AddressOf cboSlideShow_SelectedIndexChanged

        cmdShow.Enabled = True

    End Sub

    ''' <summary>
    ''' Rebuilds the grid with one row per class of every medium that has entries. The four show
    ''' flags start ticked, except when PDI only is ticked and the medium is not PDI. Example: PDI
    ''' only ticked and a print medium gives notPDIonly = False Or Not True = False, so its rows
    ''' start unticked. Each row is gathered at once, so it gets a clsSlideShowClass tag.
    ''' </summary>
    Private Sub showNewSpec()
        dgvSlideShowClass.Rows.Clear()
        For Each mx In currComp.MediumList
            If mx.hasEntry Then
                Dim notPDIonly As Boolean = mx.isPDI Or Not chkPDIonly.Checked
                For Each cx In mx.ClassList
                    Dim rx = dgvSlideShowClass.Rows.Add(mx.Name, cx.Name, notPDIonly, notPDIonly, notPDIonly, notPDIonly)
                    gatherDgvSlideShowClassRow(dgvSlideShowClass.Rows(rx))
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Clones the selected show, blanks its name and saves it, so saveCurrent asks for a new name
    ''' and puts the copy at the front of the list. If the name prompt returns empty, nothing is
    ''' stored and the refreshed combo reselects the first stored show.
    ''' </summary>
    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        If currSlideShow Is Nothing Then Exit Sub
        currSlideShow = currSlideShow.clone(Nothing, True)
        currSlideShow.Name = ""
        currSlideShow.isNew = True
        saveCurrent()

        setSlideShowList()

        showParameters()

    End Sub

    ''' <summary>
    ''' Saves the current show and records it as the auto-run show only when chkAutoRun is ticked;
    ''' otherwise auto-run is cleared. The machine-specific options and the recent-competitions list
    ''' are written before the main form is closed.
    ''' </summary>
    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click

        If currSlideShow IsNot Nothing Then
            saveCurrent()
            If chkAutoRun.Checked Then
                optSlideShowAutoRun = currSlideShow.Name
            Else
                optSlideShowAutoRun = ""
            End If
        End If

        exportMachineSpecific_Options(appFamilyFolder("Machine-Specific_options.xml"))

        If RecentCompList.Count > 0 Then
            exportProperties(RecentCompList, recentCompsFile, False, False, False)
        End If

        CloseMainForm(True)

    End Sub

    ''' <summary>
    ''' An unnamed show is offered the name "Competition" (as adjusted by setCompOrEx) only when no
    ''' stored show already has it; otherwise the prompt starts blank. A blank answer abandons the
    ''' save without gathering or writing anything. Entered names are title-cased.
    ''' </summary>
    Private Sub saveCurrent()

        If currSlideShow.Name = "" Then
            If SlideShowsList(0).SlideShowList.Find(Function(ss) ss.Name = setCompOrEx("Competition")) Is Nothing Then
                currSlideShow.Name = setCompOrEx("Competition")
            End If
            currSlideShow.Name = InputBox("Enter a name for the show", appTitle,
                                      currSlideShow.Name).Trim
            If currSlideShow.Name = "" Then Exit Sub
            currSlideShow.Name = setTitleCase(currSlideShow.Name, "EN")
        End If

        gatherData()

        ' Remove then Insert keeps a single copy of the show at the front; for a new show Remove
        ' finds nothing. Example: ["A","B"] saving "B" gives ["B","A"].
        SlideShowsList(0).SlideShowList.Remove(currSlideShow)
        SlideShowsList(0).SlideShowList.Insert(0, currSlideShow)

        ' The whole list is rewritten, not just the current show.
        SlideShowsList(0).writeData(Path.Combine(Path.GetDirectoryName(currComp.CompFilePath), "SlideShowSpecifications.xml"), False)

    End Sub

    ''' <summary>
    ''' The newSlide and FormClosed handlers of imageForm are attached by hand in showShow, only on
    ''' the two-screen path.
    ''' </summary>
    Private WithEvents imageForm As frmImage
    Private WithEvents displayControlForm As frmDisplayControl

    ''' <summary>
    ''' The button caption holds the toggle state: "Set all" ticks all four show columns in every
    ''' row and changes the caption to "Clear all", and the reverse.
    ''' </summary>
    Private Sub cmdSetClear_Click(sender As Object, e As EventArgs) Handles cmdSetClear.Click

        Dim setAll As Boolean = cmdSetClear.Text.StartsWith("Set")
        For Each row In dgvSlideShowClass.Rows
            row.Cells("colShowAwardWinners").Value = setAll
            row.Cells("colShowHC").Value = setAll
            row.Cells("colShowC").Value = setAll
            row.Cells("colShowOthers").Value = setAll
        Next
        cmdSetClear.Text = IIf(setAll, "Clear", "Set") & " all"
    End Sub

    ''' <summary>
    ''' gatherData stores the grid and controls into currSlideShow first and stops the show if
    ''' validation fails. The shared show fields are then taken from the controls, not from
    ''' currSlideShow.
    ''' </summary>
    Private Sub cmdShow_Click(sender As Object, e As EventArgs) Handles cmdShow.Click

        If Not gatherData() Then Exit Sub

        ' Without a header folder, frmHeaderSpec is shown before the show starts.
        If Not FileSystem.DirectoryExists(headerPath) Then
            showForm(New frmHeaderSpec, True)
        End If

        continuous = chkShowContinuous.Checked
        delay = parseInt(txtDelay.Text)
        showLoop = chkShowLoop.Checked
        showEntrant = chkShowEntrant.Checked
        showAward = chkShowAward.Checked
        showScore = chkShowScore.Checked
        showTitle = chkShowTitle.Checked
        optPDIimageScreen = cboImageScreen.SelectedIndex
        sequence = cboSeq.SelectedIndex
        header = cboHeader.Text
        footer = cboFooter.Text

        showShow()

    End Sub

    Private Sub cmdOptions_Click(sender As Object, e As EventArgs) Handles cmdOptions.Click
        showForm(New frmUpdateOptions, False)
    End Sub

    Private Sub cmdBrowseMusic_Click(sender As Object, e As EventArgs) Handles cmdBrowseMusic.Click

        Dim fDlg = New OpenFileDialog()
        ' The filter accepts any file; whether it plays is only found out through
        ' Player_MediaError.
        fDlg.Filter = "Music|*.*"
        If fDlg.ShowDialog() = DialogResult.Cancel Then Return
        txtMusic.Text = fDlg.FileName
        ToolTip.SetToolTip(txtMusic, txtMusic.Text)
        fDlg = Nothing

    End Sub

    ''' <summary>
    ''' Picks the slide transition from the delay, builds the slide list and shows it. It returns
    ''' only after the show ends, and music is stopped at that point.
    ''' </summary>
    Private Sub showShow()

        'Determine whether to fade for each slide show
        If delay > 10 Then
            ' Delays over 10 seconds get a Babble fade lasting delay - 3 seconds, e.g. delay 15
            ' gives fadeTime and hideTime of 12. Shorter delays switch slides with Snap.
            fadeInOut = FadeTypes.Babble
            fadeTime = delay - 3
            hideTime = delay - 3
        Else
            fadeInOut = FadeTypes.Snap
        End If

        ' Each slide gets a title line only if at least one title element is ticked.
        hasTitleLine = showEntrant Or showAward Or showScore Or showTitle

        Me.Cursor = Cursors.WaitCursor
        makeImageList()
        Me.Cursor = Cursors.Default

        imageForm = New frmImage
        If chkPlay.Checked Then playMusic()
        ' On two screens the control form and the image form run side by side. waitForFormComplete
        ' blocks until the control form finishes, and then the image form is closed. If the image
        ' form closes first, imageForm_FormClosed closes the control form. On one screen the image
        ' form is shown as a dialog.
        If Screen.AllScreens.Length > 1 Then
            displayControlForm = New frmDisplayControl
            showForm(displayControlForm, False)
            AddHandler imageForm.newSlide, AddressOf imageForm_newSlide
            AddHandler imageForm.FormClosed, AddressOf imageForm_FormClosed
            imageForm.Show()
            waitForFormComplete(displayControlForm)
            imageForm.Close()
        Else
            displayControlForm = Nothing
            imageForm.ShowDialog()
        End If
        If chkPlay.Checked Then stopMusic()

    End Sub

    ''' <summary>
    ''' Writes one tab-separated line per entry slide: class name, award name (empty when there is
    ''' no award), entrant short name and entry text. Header slides carry no entry and are skipped.
    ''' </summary>
    Private Sub cmdList_Click(sender As Object, e As EventArgs) Handles cmdList.Click

        Dim fDlg As New SaveFileDialog
        fDlg.Title = appTitle
        fDlg.DefaultExt = ".txt"
        fDlg.Filter = ".txt|*.txt"
        If fDlg.ShowDialog() = DialogResult.Cancel Then Exit Sub

        ' With a blank show name the grid is not gathered, and the list uses the row settings as
        ' they stand.
        If Not cboSlideShow.Text.Trim = "" Then
            If Not gatherData() Then Exit Sub
        End If

        Dim strw = FileSystem.OpenTextFileWriter(fDlg.FileName, False)

        continuous = chkShowContinuous.Checked
        delay = parseInt(txtDelay.Text)
        showLoop = chkShowLoop.Checked
        showEntrant = chkShowEntrant.Checked
        showAward = chkShowAward.Checked
        showScore = chkShowScore.Checked
        showTitle = chkShowTitle.Checked
        optPDIimageScreen = cboImageScreen.SelectedIndex
        sequence = cboSeq.SelectedIndex
        ' These shared fields keep the value "none" until the next show or auto-run sets them
        ' again.
        header = "none" ' Suppress slides we don't want in the list
        footer = "none"
        makeImageList()

        For Each img As clsImageSpec In imageList
            If img.er IsNot Nothing Then
                With img.er
                    strw.Write(.compClass.Name & vbTab)
                    If .hasAward Then strw.Write(.award.Name)
                    strw.WriteLine(vbTab & .entrant.ShortName & vbTab & .Text)
                End With
            End If
        Next

        strw.Close()

        fDlg = Nothing

    End Sub

    ''' <summary>
    ''' Collects all entries in the current image list into a single class,
    ''' creates a new (.pcss) file at a user nominated location and imports it.
    ''' </summary>
    Private Sub cmdSelect_Click(sender As Object, e As EventArgs) Handles cmdSelect.Click

        ' The cursor is reset on every exit below, including the early exits.
        Me.Cursor = Cursors.WaitCursor
        makeImageList()

        'Create the new competition
        Dim newComp = currComp.clone(Nothing, False)
        newComp.Name = "Combined PDI classes"
        newComp.MediumList.Add(New clsMedium(newComp))
        With newComp.MediumList(0)
            .Name = "PDI"
            .ClassList.Add(New clsClass(newComp.MediumList(0)))
            .ClassList(0).Name = "All entries"
        End With

        'Create the new entrant list
        Dim newEntrantList As New List(Of clsEntrant)

        ' Each image with an entry adds a clone of that entry to an "All entries" class under a
        ' PDI medium. The medium belongs to a single cloned copy of its entrant, matched by
        ' EntrantID. Entrant, medium and class are created the first time they are needed.
        For Each thisImage In imageList
            If thisImage.er Is Nothing Then Continue For
            With thisImage.er
                Dim newEntrant = newEntrantList.Find(Function(tEnt) tEnt.ID = .EntrantID)
                If newEntrant Is Nothing Then
                    newEntrant = .entrant.clone(Nothing, False)
                    newEntrantList.Add(newEntrant)
                End If
                Dim pdiMedium = newEntrant.MediumList.Find(Function(m) m.Name = "PDI")
                If pdiMedium Is Nothing Then
                    pdiMedium = New clsMedium(newEntrant)
                    pdiMedium.Name = "PDI"
                    newEntrant.MediumList.Add(pdiMedium)
                End If
                Dim allEntriesClass = pdiMedium.getClass("All entries")
                Dim newEntry = .clone(allEntriesClass, False)
                allEntriesClass.EntryList.Add(newEntry)
            End With
        Next
        Me.Cursor = Cursors.Default

        If newEntrantList.Count = 0 Then
            MsgBox("No entrants were found with the selected criteria", MsgBoxStyle.Exclamation, appTitle)
            Exit Sub
        End If

        'Set the sequence order
        clsEntrant.setSortKey(cskEntrantName)
        newEntrantList.Sort()
        Dim seqNo = 1
        For Each newEntrant As clsEntrant In newEntrantList
            Dim round = 1
            For Each Entry In newEntrant.MediumList(0).ClassList(0).EntryList
                Entry.SeqNo = seqNo : seqNo += 1
                Entry.Round = round
                If round > newComp.MediumList(0).ClassList(0).MaxEntries Then newComp.MediumList(0).ClassList(0).MaxEntries = round
                round += 1
            Next
        Next

        'Write the slideshow competition file
        Dim fDlg As New SaveFileDialog
' The dialog reopens until a folder other than the current competition's folder is chosen, or the
' user cancels.
SaveNewFile:
        With fDlg
            .DefaultExt = ".pcss"
            .AddExtension = True
            .Title = "Select a new folder for the slide show"
            .FileName = currComp.Name & "_All_classes.pcss"
            If .ShowDialog = DialogResult.Cancel Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            If Path.GetDirectoryName(.FileName) = Path.GetDirectoryName(currComp.CompFilePath) Then
                MsgBox("The folder cannot be the same as the current competition folder", MsgBoxStyle.Exclamation, appTitle)
                GoTo SaveNewFile
            End If
        End With
        ' The competition file is saved and its entrants file written before the import, which
        ' reads both back from the new folder.
        newComp.CompFilePath = fDlg.FileName
        newComp.save()

        'Write the dummy entrants file
        exportProperties(newEntrantList, newComp.entrantsFilePath, False, False, False)

        'Now an import of the slide show comp

        importCompetition(fDlg.FileName, Nothing, False)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Ticking or unticking PDI only rebuilds all rows from scratch, so row settings already
    ''' changed in the grid are lost.
    ''' </summary>
    Private Sub chkPDIonly_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDIonly.CheckedChanged
        showNewSpec()
    End Sub

    ''' <summary>
    ''' Commands from the control screen are passed on to the image form.
    ''' </summary>
    Private Sub displayControlForm_changeSlide(fwd As Boolean) Handles displayControlForm.changeSlide
        imageForm.showNext(fwd)
    End Sub

    Private Sub displayControlForm_toggleHold() Handles displayControlForm.toggleHold
        imageForm.toggleHold()
    End Sub

    ''' <summary>
    ''' Keeps the control screen in step with the image form. A slide with no current entry is a
    ''' header slide, shown by its header type; otherwise the current entry is shown.
    ''' </summary>
    Private Sub imageForm_newSlide(headerType As String)
        If currEntry Is Nothing Then
            displayControlForm.setHeader(headerType)
        Else
            displayControlForm.setEntry()
        End If
    End Sub

    ''' <summary>
    ''' displayControlForm is Nothing on the single-screen path, hence the check.
    ''' </summary>
    Private Sub imageForm_FormClosed()
        If displayControlForm IsNot Nothing Then displayControlForm.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds imageList as: the show header, then for each grid row with at least one show flag
    ''' ticked its header and entry slides, then the footer. currMedium and currClass are shared,
    ''' and the header drawing callbacks read them, so they are set for each row before any header
    ''' is made.
    ''' </summary>
    Friend Sub makeImageList()

        imageList.Clear()

        setCompHeader()
        For Each row As DataGridViewRow In dgvSlideShowClass.Rows

            Dim ssClass As clsSlideShowClass = row.Tag

            'Did user request any images from this class?
            If Not entriesNeeded(row) Then Continue For

            'Check if this class has hc, commended and/or no award, and whether the user has opted to show them
            Dim awardEntries As New List(Of clsEntry)
            Dim hcEntries As New List(Of clsEntry)
            Dim commendedEntries As New List(Of clsEntry)
            Dim otherEntries As New List(Of clsEntry)
            currClass = Nothing
            currMedium = currComp.findMedium(row.Tag.mediumName)
            If currMedium IsNot Nothing Then currClass = currMedium.findClass(ssClass.ClassName)

            'See if we can sort out any problems with missing classes
            If currClass Is Nothing Then
                MsgBox("Missing class """ & ssClass.ClassName & """ in medium """ & ssClass.MediumName & """", MsgBoxStyle.Information, appTitle)
                Continue For
            End If

            ' Only sequences 0 and 1 sort entries into award groups. Sequences 2 and 3 use the
            ' whole class, so these lists stay empty for them.
            If sequence < 2 Then

                For Each er As clsEntry In currClass.compEntries

                    If er.hasAward Then

                        ' An entry with several awards gives one slide per award. The first
                        ' Count-1 awards go on clones, and the original entry is used for the last
                        ' one. The award, HC and commended flags are applied here, so the Select
                        ' below only needs to check the others flag.
                        For ax As Integer = 0 To er.AwardList.Count - 1

                            Dim er2 As clsEntry
                            If ax < er.AwardList.Count - 1 Then
                                er2 = er.clone(er.parent, False)
                                er2.AwardList.Add(er.AwardList(ax))
                            Else
                                er2 = er
                            End If
                            If er2.award.Name = "Highly commended" Then
                                If row.Cells("colShowHC").Value Then hcEntries.Add(er2)
                            ElseIf er2.award.Name = "Commended" Then
                                If row.Cells("colShowC").Value Then commendedEntries.Add(er2)
                            Else
                                If row.Cells("colShowAwardWinners").Value Then awardEntries.Add(er2)
                            End If

                        Next

                    Else ' Not a prizewinner

                        ' When the competition uses acceptances and chkAccOnly is ticked, only
                        ' accepted entries count as others.
                        If hasAcceptances Then
                            If (Not chkAccOnly.Checked) OrElse er.IsAccepted Then otherEntries.Add(er)
                        Else
                            otherEntries.Add(er)
                        End If

                    End If

                Next

            End If

            ' Each group gets its own header slide before its entries. setSortKey sets a shared
            ' sort key that addEntries relies on when it sorts, so it must be called immediately
            ' before each addEntries.
            Select Case sequence

                Case 0 'Others, commended, HC, awards
                    If otherEntries.Count > 0 And row.Cells("colShowOthers").Value Then
                        setClassHeader(row)
                        clsEntry.setSortKey(cskSeqNo)
                        addEntries(otherEntries)
                    End If
                    If commendedEntries.Count > 0 Then
                        setCommendedHeader(row)
                        clsEntry.setSortKey(cskAwardSeq)
                        addEntries(commendedEntries)
                    End If
                    If hcEntries.Count > 0 Then
                        setHCHeader(row)
                        clsEntry.setSortKey(cskAwardSeq)
                        addEntries(hcEntries)
                    End If
                    If awardEntries.Count > 0 Then
                        setAwardHeader(row)
                        clsEntry.setSortKey(cskAwardSeq)
                        addEntries(awardEntries)
                    End If

                Case 1 'Awards, HC, commended, others
                    If awardEntries.Count > 0 Then
                        setAwardHeader(row)
                        clsEntry.setSortKey(cskAwardSeq)
                        addEntries(awardEntries)
                    End If
                    If hcEntries.Count > 0 Then
                        setHCHeader(row)
                        clsEntry.setSortKey(cskAwardSeq)
                        addEntries(hcEntries)
                    End If
                    If commendedEntries.Count > 0 Then
                        setCommendedHeader(row)
                        clsEntry.setSortKey(cskAwardSeq)
                        addEntries(commendedEntries)
                    End If
                    If otherEntries.Count > 0 And row.Cells("colShowOthers").Value Then
                        setClassHeader(row)
                        clsEntry.setSortKey(cskSeqNo)
                        addEntries(otherEntries)
                    End If

                ' Score orders show the whole class, ignoring the row's show flags, with entrant
                ' name breaking ties. addEntries sorts currClass.compEntries in place, so the
                ' class's own list order changes.
                Case 2 'Score descending
                    setClassHeader(row)
                    clsEntry.setSortKey(cskScore, cskEntrantName)
                    addEntries(currClass.compEntries)

                Case 3 'Score ascending
                    setClassHeader(row)
                    clsEntry.setSortKey(cskLowScore, cskEntrantName)
                    addEntries(currClass.compEntries)

            End Select

        Next

        setCompFooter()

    End Sub

    Private Function hasAward(er As clsEntry, awdType As Char) As Boolean
        If Not er.hasAward Then Return False
        If er.award.Name = "Highly commended" Then
            Return awdType = "H"
        ElseIf er.award.Name = "Commended" Then
            Return awdType = "C"
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' A row needs entries when any of its four show flags is ticked.
    ''' </summary>
    Private Function entriesNeeded(row As DataGridViewRow) As Boolean
        entriesNeeded = row.Cells(colShowAwardWinners.Index).Value _
            Or row.Cells(colShowHC.Index).Value _
            Or row.Cells(colShowC.Index).Value _
            Or row.Cells(colShowOthers.Index).Value
    End Function

    ''' <summary>
    ''' A header of "none" adds no slide. A blank header asks getHeader to draw one, with
    ''' setCompHeaderText as the drawing callback and "Start of Show" as its name; any other value
    ''' is used as the header file.
    ''' </summary>
    Private Sub setCompHeader()

        If Not header = "none" Then

            Dim img As New clsImageSpec
            'Check that an image file name has been provided if needed
            If header = "" Then
                img.headerFile = getHeader(AddressOf setCompHeaderText, "Start of Show")
            Else
                img.headerFile = header
            End If
            imageList.Add(img)

        End If

    End Sub

    Private Sub setCompHeaderText(ByRef bmp As Bitmap)

        'Vertical position as a fraction 0-1 from top of slide
        yPos = bmp.Height / 2

        ' The text width allows offset on each side plus 20 pixels. Example: a 1920-pixel bitmap
        ' with offset 40 gives 1920 - 80 - 20 = 1800.
        setLine(showname, currSlideShow.font.SizeInPoints, bmp, bmp.Width - offset * 2 - 20)

    End Sub

    ''' <summary>
    ''' Works like setCompHeader but for the final slide, named "End of Show".
    ''' </summary>
    Private Sub setCompFooter()

        If Not footer = "none" Then

            Dim img As New clsImageSpec

            With img
                If footer = "" Then
                    .headerFile = getHeader(AddressOf setCompFooterText, "End of Show")
                Else
                    .headerFile = footer
                End If
            End With
            imageList.Add(img)

        End If

    End Sub

    Private Sub setCompFooterText(ByRef bmp As Bitmap)

        'Vertical position as a fraction 0-1 from top of slide
        yPos = bmp.Height / 2

        setLine(showname, currSlideShow.font.SizeInPoints, bmp, bmp.Width - offset * 2 - 20)

        ' "The end" is placed 10 pixels lower and drawn 6 points smaller than the show name.
        yPos += 10
        setLine("The end", currSlideShow.font.SizeInPoints - 6, bmp, bmp.Width - offset * 2 - 20)

    End Sub

    ''' <summary>
    ''' The competition description is the show name unless it contains ".htm", in which case the
    ''' competition name is used instead.
    ''' </summary>
    Private Function showname() As String

        showname = currComp.Description

        'Replace with the comp name if the description points to a file
        If showname.ToLower.Contains(".htm") Then showname = currComp.Name

    End Function

    ''' <summary>
    ''' The row's class-header cell decides the slide: Nothing or "none" adds none, blank draws one
    ''' named after the medium and class, and any other value is used as the header file. Nothing is
    ''' tested first with OrElse, so the comparison with "none" only sees a value.
    ''' </summary>
    Private Sub setClassHeader(row As DataGridViewRow)

        If row.Cells(colClassHeader.Index).Value Is Nothing OrElse row.Cells(colClassHeader.Index).Value = "none" Then Exit Sub

        Dim img As New clsImageSpec

        With img
            If row.Cells(colClassHeader.Index).Value = "" Then
                .headerFile = getHeader(AddressOf setClassHeaderText, currMedium.Name & " " & currClass.Name)
            Else
                .headerFile = row.Cells(colClassHeader.Index).Value
            End If
        End With
        imageList.Add(img)
    End Sub

    Private Sub setClassHeaderText(ByRef bmp As Bitmap)

        'Vertical position as a fraction 0-1 from top of slide

        yPos = bmp.Height / 2
        yPos += 10
        setLine(currMedium.Name & " - " & currClass.nameLit, currSlideShow.font.SizeInPoints, bmp, bmp.Width - offset * 2 - 20)
        yPos += 10
        setLine(currClass.Description, currSlideShow.font.SizeInPoints - 4, bmp, bmp.Width - offset * 2 - 20)
        yPos += 10
        setLine(currClass.compEntries.Count & " entries", currSlideShow.font.SizeInPoints - 12, bmp, bmp.Width - offset * 2 - 20)

    End Sub

    ''' <summary>
    ''' Same cell rules as setClassHeader, using the awards-header column.
    ''' </summary>
    Private Sub setAwardHeader(row As DataGridViewRow)

        If row.Cells(colAwardsHeader.Index).Value Is Nothing OrElse row.Cells(colAwardsHeader.Index).Value = "none" Then Exit Sub
        Dim img As New clsImageSpec

        With img
            If row.Cells(colAwardsHeader.Index).Value = "" Then
                .headerFile = getHeader(AddressOf setAwardHeaderText, currMedium.Name & " " & currClass.Name & " Awards")
            Else
                .headerFile = row.Cells(colAwardsHeader.Index).Value
            End If
        End With
        imageList.Add(img)

    End Sub

    Private Sub setAwardHeaderText(ByRef bmp As Bitmap)

        'Vertical position as a fraction 0-1 from top of slide
        yPos = bmp.Height / 2
        ' The class name is followed by the group label 4 points smaller. The HC and commended
        ' header texts follow the same layout.
        setLine(currClass.nameLit, currSlideShow.font.SizeInPoints, bmp, bmp.Width - offset * 2 - 20)
        setLine("Award winners", currSlideShow.font.SizeInPoints - 4, bmp, bmp.Width - offset * 2 - 20)

    End Sub

    ''' <summary>
    ''' Same cell rules as setClassHeader, using the HC-header column.
    ''' </summary>
    Private Sub setHCHeader(row As DataGridViewRow)

        If row.Cells(colHCheader.Index).Value Is Nothing OrElse row.Cells(colHCheader.Index).Value = "none" Then Exit Sub

        Dim img As New clsImageSpec

        With img
            If row.Cells(colHCheader.Index).Value = "" Then
                .headerFile = getHeader(AddressOf setHCHeaderText, currMedium.Name & " " & currClass.Name & " Highly Commended")
            Else
                .headerFile = row.Cells(colHCheader.Index).Value
            End If
        End With
        imageList.Add(img)

    End Sub

    Private Sub setHCHeaderText(ByRef bmp As Bitmap)

        'Vertical position as a fraction 0-1 from top of slide
        yPos = bmp.Height / 2
        setLine(currClass.nameLit, currSlideShow.font.SizeInPoints, bmp, bmp.Width - offset * 2 - 20)
        setLine("Highly Commended", currSlideShow.font.SizeInPoints - 4, bmp, bmp.Width - offset * 2 - 20)


    End Sub

    ''' <summary>
    ''' Same cell rules as setClassHeader, using the commended-header column.
    ''' </summary>
    Private Sub setCommendedHeader(row As DataGridViewRow)

        If row.Cells(colCheader.Index).Value Is Nothing OrElse row.Cells(colCheader.Index).Value = "none" Then Exit Sub
        Dim img As New clsImageSpec

        With img
            If row.Cells(colCheader.Index).Value = "" Then
                .headerFile = getHeader(AddressOf setCommendedHeaderText, currMedium.Name & " " & currClass.Name & " Commended")
            Else
                .headerFile = row.Cells(colCheader.Index).Value
            End If
        End With
        imageList.Add(img)

    End Sub

    Private Sub setCommendedHeaderText(ByRef bmp As Bitmap)

        'Vertical position as a fraction 0-1 from top of slide
        yPos = bmp.Height / 2
        setLine(currClass.nameLit, currSlideShow.font.SizeInPoints, bmp, bmp.Width - offset * 2 - 20)
        setLine("Commended", currSlideShow.font.SizeInPoints - 4, bmp, bmp.Width - offset * 2 - 20)

    End Sub

    ''' <summary>
    ''' Sorts the given list in place by the shared key last set through clsEntry.setSortKey, then
    ''' adds one slide per entry in that order.
    ''' </summary>
    Private Sub addEntries(lst As List(Of clsEntry))

        lst.Sort()

        For Each er In lst
            Dim img As New clsImageSpec
            img.er = er
            imageList.Add(img)
        Next

    End Sub

    ''' <summary>
    ''' Returns False when a grid row fails validation, and callers then stop. The music settings go
    ''' to the shared options, which cmdFinish writes to the machine-specific file.
    ''' </summary>
    Private Function gatherData() As Boolean

        If Not gatherDgvSlideShowClass() Then Return False
        If Not SlideShowUIget() Then Return False
        optSlideShowMusic = txtMusic.Text
        optSlideShowPlayMusic = chkPlay.Checked
        optSlideShowLoopMusic = chkMusicLoop.Checked

        Return True
    End Function

    ''' <summary>
    ''' Copies currSlideShow into the controls. chkAutoRun is ticked whenever any auto-run show is
    ''' set, not only when this show is the one.
    ''' </summary>
    Private Sub SlideShowUIset()

        With currSlideShow

            chkShowContinuous.Checked = .ShowContinuous
            chkShowLoop.Checked = .ShowLoop
            txtDelay.Text = .Delay
            chkShowEntrant.Checked = .ShowEntrant
            chkShowTitle.Checked = .ShowTitle
            chkShowScore.Checked = .ShowScore
            chkShowAward.Checked = .ShowAward
            cboHeader.Text = .SlideShowHeader
            cboFooter.Text = .SlideShowFooter
            cboSeq.SelectedIndex = .Sequence
            chkAutoRun.Checked = Not (optSlideShowAutoRun = "")
            chkAccOnly.Checked = .ShowAccOnly
        End With

    End Sub

    ''' <summary>
    ''' SlideShowClassList is rebuilt from the row tags in grid order, so the grid order becomes the
    ''' class order of the show.
    ''' </summary>
    Private Function SlideShowUIget() As Boolean

        With currSlideShow
            .ShowContinuous = chkShowContinuous.Checked
            .ShowLoop = chkShowLoop.Checked
            .Delay = parseInt(txtDelay.Text)
            .ShowEntrant = chkShowEntrant.Checked
            .ShowTitle = chkShowTitle.Checked
            .ShowScore = chkShowScore.Checked
            .ShowAward = chkShowAward.Checked
            .SlideShowHeader = cboHeader.Text
            .SlideShowFooter = cboFooter.Text
            .Sequence = cboSeq.SelectedIndex
            .ShowAccOnly = chkAccOnly.Checked
            .PDIonly = chkPDIonly.Checked

            .SlideShowClassList.Clear()
            For Each row As DataGridViewRow In dgvSlideShowClass.Rows
                .SlideShowClassList.Add(row.Tag)
            Next
        End With

        Return True

    End Function

    ''' <summary>
    ''' One row per stored class, in stored order.
    ''' </summary>
    Private Sub setDgvSlideShowClass()

        dgvSlideShowClass.Rows.Clear()

        For Each ssClass In currSlideShow.SlideShowClassList
            showSlideShowClass(ssClass)
        Next

    End Sub

    ''' <summary>
    ''' Appends a row unless one is given. The clsSlideShowClass is kept as the row tag, so
    ''' gathering the row later writes back into the same object.
    ''' </summary>
    Private Sub showSlideShowClass(SlideShowClass As clsSlideShowClass, Optional row As DataGridViewRow = Nothing)

        With dgvSlideShowClass
            If row Is Nothing Then row = .Rows(.Rows.Add)

            With SlideShowClass
                row.Cells(colMediumName.Index).Value = .MediumName
                row.Cells(colClassName.Index).Value = .ClassName
                row.Cells(colShowAwardWinners.Index).Value = .ShowAwardWinners
                row.Cells(colShowHC.Index).Value = .ShowHC
                row.Cells(colShowC.Index).Value = .ShowC
                row.Cells(colShowOthers.Index).Value = .ShowOthers
                row.Cells(colClassHeader.Index).Value = .ClassHeader
                row.Cells(colAwardsHeader.Index).Value = .AwardsHeader
                row.Cells(colHCheader.Index).Value = .HcHeader
                row.Cells(colCheader.Index).Value = .CHeader
                row.Tag = SlideShowClass
            End With
        End With

    End Sub

    ''' <summary>
    ''' gatherDGVrows is given the row validator and the row gatherer, and its result decides
    ''' whether gatherData goes on.
    ''' </summary>
    Private Function gatherDgvSlideShowClass() As Boolean
        Return gatherDGVrows(dgvSlideShowClass, currSlideShow.SlideShowClassList, AddressOf invalidDgvSlideShowClassRow, AddressOf gatherDgvSlideShowClassRow)
    End Function

    ''' <summary>
    ''' Checks the four header cells, labelling each message with the value of cell 0 (the medium
    ''' name). The result is the shared hasError, reset first so an error from an earlier row does
    ''' not carry over.
    ''' </summary>
    Private Function invalidDgvSlideShowClassRow(row As DataGridViewRow) As Boolean

        hasError = False
        Dim idx As Integer = 0
        With row.Cells(colClassHeader.Index)
            isInvalid(.Value, IIf(colClassHeader.Index = idx, "", row.Cells(idx).Value & ": ") & "ClassHeader", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False)
        End With
        With row.Cells(colAwardsHeader.Index)
            isInvalid(.Value, IIf(colAwardsHeader.Index = idx, "", row.Cells(idx).Value & ": ") & "AwardsHeader", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False)
        End With
        With row.Cells(colHCheader.Index)
            isInvalid(.Value, IIf(colHCheader.Index = idx, "", row.Cells(idx).Value & ": ") & "HcHeader", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False)
        End With
        With row.Cells(colCheader.Index)
            isInvalid(.Value, IIf(colCheader.Index = idx, "", row.Cells(idx).Value & ": ") & "CHeader", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False)
        End With

        Return hasError

    End Function

    ''' <summary>
    ''' New rows from showNewSpec have no tag yet, so one is created before the cells are copied
    ''' into it.
    ''' </summary>
    Private Function gatherDgvSlideShowClassRow(row As DataGridViewRow) As Boolean

        If row.Tag Is Nothing Then row.Tag = New clsSlideShowClass(Nothing)

        With row.Tag
            .MediumName = row.Cells(colMediumName.Index).Value
            .ClassName = row.Cells(colClassName.Index).Value
            .ShowAwardWinners = row.Cells(colShowAwardWinners.Index).Value
            .ShowHC = row.Cells(colShowHC.Index).Value
            .ShowC = row.Cells(colShowC.Index).Value
            .ShowOthers = row.Cells(colShowOthers.Index).Value
            .ClassHeader = row.Cells(colClassHeader.Index).Value
            .AwardsHeader = row.Cells(colAwardsHeader.Index).Value
            .HcHeader = row.Cells(colHCheader.Index).Value
            .CHeader = row.Cells(colCheader.Index).Value
        End With

    End Function

    ''' <summary>
    ''' Only runs when the header folder exists. The choices are "" (draw a header), "none" (no
    ''' header slide) and each file name in the folder. Drop-down widths fit the widest of "none"
    ''' and the file names in the form font. The same list goes to both combos and to the four
    ''' header cells of every current row.
    ''' </summary>
    Private Sub setHeaderCombos()

        With New DirectoryInfo(headerPath)
            If .Exists Then
                Dim lst = New List(Of String)
                lst.Add("")
                lst.Add("none")
                Dim grx = CreateGraphics()
                Dim nameSize = grx.MeasureString("none", Font)
                Dim wid = CInt(nameSize.Width)
                For Each fil In .GetFiles
                    lst.Add(fil.Name)
                    nameSize = grx.MeasureString(fil.Name, Font)
                    wid = CInt(Math.Max(nameSize.Width, wid))
                Next
                grx.Dispose()
                setHeaderCombo(cboHeader, lst)
                cboHeader.DropDownWidth = wid
                setHeaderCombo(cboFooter, lst)
                cboFooter.DropDownWidth = wid
                For Each row As DataGridViewRow In dgvSlideShowClass.Rows
                    With CType(row.Cells(colClassHeader.Index), DataGridViewComboBoxCell)
                        .DropDownWidth = wid
                        .Items.Clear()
                        For Each itm In lst
                            .Items.Add(itm)
                        Next
                    End With
                    With CType(row.Cells(colAwardsHeader.Index), DataGridViewComboBoxCell)
                        .DropDownWidth = wid
                        .Items.Clear()
                        For Each itm In lst
                            .Items.Add(itm)
                        Next
                    End With
                    With CType(row.Cells(colHCheader.Index), DataGridViewComboBoxCell)
                        .DropDownWidth = wid
                        .Items.Clear()
                        For Each itm In lst
                            .Items.Add(itm)
                        Next
                    End With
                    With CType(row.Cells(colCheader.Index), DataGridViewComboBoxCell)
                        .DropDownWidth = wid
                        .Items.Clear()
                        For Each itm In lst
                            .Items.Add(itm)
                        Next
                    End With
                Next
            End If
        End With

    End Sub

    Private Sub setHeaderCombo(cbo As ComboBox, lst As List(Of String))
        cbo.Items.Clear()
        For Each itm In lst
            cbo.Items.Add(itm)
        Next
    End Sub

    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(lblName, "Select an existing specification, or give a name to a new one")
            .SetToolTip(lblHeader, "Select an image file to use as the first slide in the show" & vbCrLf &
                        setCompOrEx("The file must be placed in a folder called ""SlideShowHeaders"" in the competition folder"))
            .SetToolTip(lblFooter, "Select an image file to use as the last slide in the show" & vbCrLf &
                        setCompOrEx("The file must be placed in a folder called ""SlideShowHeaders"" in the competition folder"))
            .SetToolTip(lblMusic, "Select a music file of a type that can be played by Windows Media Player")
            .SetToolTip(chkPlay, "Tick to cause your music to be played when the slideshow starts")
            .SetToolTip(chkMusicLoop, "Tick to cause your music to be played continuously while the slideshow is shown")
            .SetToolTip(chkShowContinuous, "Tick to advance to the next slide after the number of seconds specified")
            .SetToolTip(chkShowLoop, "Tick to continue with the first slide after the last")
            .SetToolTip(lblTitleLine, "Tick the elements (if any) you want included on the title line of each slide")
            .SetToolTip(lblSeq, "Select the order in wchich you want the slides to be shown in each class")
            .SetToolTip(chkAccOnly, "Limits 'Others' to accepted images only")

        End With
    End Sub

    ''' <summary>
    ''' chkPDIonly is enabled first, and showParameters then sets it again from whether the
    ''' competition has PDI entries.
    ''' </summary>
    Private Sub cboSlideShow_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSlideShow.SelectedIndexChanged
        chkPDIonly.Enabled = True
        showParameters()
    End Sub

    ''' <summary>
    ''' Looping only makes sense for a timed show, so turning off continuous also unticks and
    ''' disables loop.
    ''' </summary>
    Private Sub chkShowContinuous_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowContinuous.CheckedChanged
        If Not chkShowContinuous.Checked Then chkShowLoop.Checked = False
        chkShowLoop.Enabled = chkShowContinuous.Checked
    End Sub

    Private Sub lnkShowAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkShowAbout.LinkClicked
        showAbout("")
    End Sub

    ''' <summary>
    ''' Cancelling keeps focus in the delay box until isInvalid accepts the text.
    ''' </summary>
    Private Sub txtDelay_Validating(sender As Object, e As CancelEventArgs) Handles txtDelay.Validating
        e.Cancel = isInvalid(txtDelay.Text, "Delay", True, True, False, 2, Nothing, Nothing, Nothing, False, False, False, False, True, False)
    End Sub

    Private Sub cboHeader_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboHeader.SelectedIndexChanged, cboFooter.SelectedIndexChanged, cboImageScreen.SelectedIndexChanged, cboSeq.SelectedIndexChanged

    End Sub

    Private Sub chkShowLoop_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowLoop.CheckedChanged, chkShowEntrant.CheckedChanged, chkShowTitle.CheckedChanged, chkShowScore.CheckedChanged, chkShowAward.CheckedChanged

    End Sub
    ''' <summary>
    ''' Stops at the first class with an acceptance threshold above zero; with no classes the result
    ''' stays False.
    ''' </summary>
    Private Sub checkAcc()
        hasAcceptances = False
        For Each med In currComp.MediumList

            For Each cls In med.ClassList
                If cls.AcceptanceThreshold > 0 Then
                    hasAcceptances = True
                    Exit Sub
                End If
            Next

        Next


    End Sub
    ''' <summary>
    ''' Declared WithEvents so MediaError and PlayStateChange reach the handlers below.
    ''' </summary>
    Dim WithEvents Player As WindowsMediaPlayer
    ''' <summary>
    ''' While True, a stopped track is restarted; stopMusic clears it first.
    ''' </summary>
    Dim musicLoop As Boolean = False

    ''' <summary>
    ''' Does nothing for a blank path and reports a missing file. Each call creates a new player for
    ''' the current path.
    ''' </summary>
    Private Sub playMusic()

        If txtMusic.Text = "" Then Exit Sub

        If Not FileSystem.FileExists(txtMusic.Text) Then
            MsgBox("The music file " & txtMusic.Text & " does not exist", MsgBoxStyle.OkOnly, appTitle)
            Exit Sub
        End If

        Player = New WindowsMediaPlayerClass
        Player.URL = txtMusic.Text
        musicLoop = chkMusicLoop.Checked
        Player.controls.play()
    End Sub

    Private Sub stopMusic()
        ' Cleared before stopping so the resulting Stopped state does not restart playback in
        ' Player_PlayStateChange.
        musicLoop = False
        If Not Player Is Nothing Then Player.controls.stop()
    End Sub

    ''' <summary>
    ''' On a media error the user is told and this form is closed.
    ''' </summary>
    Private Sub Player_MediaError(ByVal pMediaObject As Object) Handles Player.MediaError

        MessageBox.Show("Cannot play media file " + txtMusic.Text)
        Close()
    End Sub

    ' when the player changes state the value of new state would change
    Private Sub Player_PlayStateChange(ByVal NewState As Int32) Handles Player.PlayStateChange

        ' Looping is done by replaying each time the track reaches the stopped state.
        If musicLoop AndAlso NewState = WMPPlayState.wmppsStopped Then
            Player.controls.play()
        End If

    End Sub

    ''' <summary>
    ''' Without a music path, both music checkboxes are unticked and disabled.
    ''' </summary>
    Private Sub txtMusic_TextChanged(sender As Object, e As EventArgs) Handles txtMusic.TextChanged
        chkPlay.Enabled = txtMusic.Text.Trim <> ""
        If Not chkPlay.Enabled Then chkPlay.Checked = False
        chkMusicLoop.Enabled = chkPlay.Enabled
        If Not chkMusicLoop.Enabled Then chkMusicLoop.Checked = False
    End Sub

    ''' <summary>
    ''' Loop depends on play: unticking play unticks loop, and ticking loop ticks play.
    ''' </summary>
    Private Sub chkPlay_CheckedChanged(sender As Object, e As EventArgs) Handles chkPlay.CheckedChanged
        If Not chkPlay.Checked Then chkMusicLoop.Checked = False
    End Sub

    Private Sub chkMusicLoop_CheckedChanged(sender As Object, e As EventArgs) Handles chkMusicLoop.CheckedChanged
        If chkMusicLoop.Checked Then chkPlay.Checked = True
    End Sub

    ''' <summary>
    ''' Grid data errors are reported by row and column index instead of the grid's default error
    ''' dialog.
    ''' </summary>
    Private Sub dgvSlideShowClass_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvSlideShowClass.DataError
        MsgBox("Data error row=" & e.RowIndex & "  col=" & e.ColumnIndex)
    End Sub
End Class

' Runs the projected image show for one competition class. selectImages filters and sorts entries
' into imageSet. initDisplay sizes the display form and shows the first entry. showImage,
' nextSlide, previousSlide and the auto-advance timer then move imageIndex through that list. Raw
' keyboard input is mapped to a KeyAction by getActionCode and handled by actionKeyboardKey, which
' builds a score in newScore and scoreString and writes it to currEntry. During keypad scoring the
' raw-input handler is detached and keypadScoreForm's events report progress and the final result.
' The shared flags busy, invalidScore, inKeyPadCycle and secondEsc gate navigation and ending.
Option Compare Text
Option Explicit On
Imports System.Windows.Forms
Imports System.Threading
Imports Windows.RawInput
Imports Ookii
Imports System.Windows

Module modDisplayControl

    ''' <summary>
    ''' Show parameters read by selection, navigation and scoring through the single module-level
    ''' copy showControl.
    ''' </summary>
    Friend Structure strucShowData
        ' structure containing 'show' parameters - split from showOptions class
        Public selectImages As imageSelection       'all, top, topScore, scored, unscored, heldBack, notHeldBack
        Public imageSeq As Int16      'type of name ordering

        ''' <summary>
        ''' Upper bound for entered scores: validateScore refuses anything above it. Values of 10 or
        ''' less also make buildScore treat each digit as a whole score.
        ''' </summary>
        Public maxScore As Integer
        ''' <summary>
        ''' Seconds between automatic slides. When above zero, showImage starts timAutoAdvance and
        ''' actionKeyboardKey ignores navigation, scoring and hold keys.
        ''' </summary>
        Public delay As Integer
        ''' <summary>
        ''' When set, nextSlide wraps from the last entry to the first, and showImage turns a
        ''' negative index into 0 instead of showing the end state.
        ''' </summary>
        Public showLoop As Boolean
        Public showTopN As Boolean
        Public showAwardWinners As Boolean
        ''' <summary>
        ''' For the top selection this is the highest rank kept. For topScore it is the lowest score
        ''' kept.
        ''' </summary>
        Public topN As Integer
        ''' <summary>
        ''' Switches the heldBack and notHeldBack selections from scored state to the held flag.
        ''' terminateDisplay also skips the final ranking when it is set.
        ''' </summary>
        Public holdBackOnly As Boolean
        Public score As Boolean
        Public awards As Boolean
        Public keypadsSelected As Boolean
        Public keypadInOut As Boolean
        Public useKeypads As Boolean
        Public useHalfMarks As Boolean
        Public autoAdvance As Boolean
        Public useLightbox As Boolean
        ''' <summary>
        ''' Changed by the plus and minus keys in checkAddscore, and never allowed below 1.
        ''' </summary>
        Public judges As Integer
        ''' <summary>
        ''' When set, every accepted score re-ranks the class at once instead of waiting for
        ''' terminateDisplay.
        ''' </summary>
        Public rankAfterScore As Boolean
    End Structure

    Friend showControl As strucShowData
    Friend currPDIShowOptions As clsPDIShowOptions
    ''' <summary>
    ''' Must be assigned before initDisplay, which uses it without a null check.
    ''' </summary>
    Friend displayImageForm As frmDisplayImage = Nothing
    ''' <summary>
    ''' Created in initDisplay only when keypads are used. Its events reach the Handles methods
    ''' below.
    ''' </summary>
    Friend WithEvents keypadScoreForm As frmKeypadScore = Nothing
    ''' <summary>
    ''' Text of the score on screen. setScoreString rebuilds it, and the rank and plus/minus keys
    ''' append to it. buildScore and the delete key read the number back through getScore.
    ''' </summary>
    Friend scoreString As String = ""

    ''' <summary>
    ''' True from getKeypadScores until keypadScoresCompleteHandler. goToNextImage refuses to move
    ''' while it is set.
    ''' </summary>
    Friend inKeyPadCycle As Boolean = False
    Friend cropRect As New Drawing.Rectangle
    Friend cropBaseWidth As Object = 0  'base width used for calculating cropbox size
    ''' <summary>The crop marquee's colour, chosen in the presentation options (cmImage draws it red by default).</summary>
    Friend cropMarqueeColour As Color = Color.Red
    Friend includeDisqualified As Boolean = False
    ''' <summary>
    ''' Running count kept by updateHoldBack from each entry's held-back transitions.
    ''' </summary>
    Friend heldBackCount As Integer = 0
    ''' <summary>Set by frmAction when the program starts with the argument CDND; the show control then selects through its CDND buttons.</summary>
    Friend isCDND As Boolean = False

    Friend Enum imageSelection
        all
        top
        topScore
        scored
        unscored
        heldBack
        notHeldBack
    End Enum
    ''' <summary>
    ''' Position in imageSet. -1 or imageSet.Count is the end state, in which no entry is shown and
    ''' the clock line reads "Press Esc to End".
    ''' </summary>
    Friend imageIndex As Integer = 1

    ''' <summary>
    ''' Actions that getActionCode assigns to keyboard keys and that actionKeyboardKey carries out.
    ''' </summary>
    Friend Enum KeyAction
        [null]
        clear
        delete
        numeric
        alpha
        keypadIndex
        comma
        rosette
        half
        keypadHalf
        max
        plus
        minus
        rank
        star
        forward
        backward
        hold
        release
        go
        award
        titleToggle
        keypadAccept
        keypadReset
        help
        endup   'can only be entered on second press
    End Enum

    ''' <summary>
    ''' Set while showImage loads an entry. actionKeyboardKey and goToNextImage ignore input while
    ''' it is set.
    ''' </summary>
    Private busy As Boolean = False
    ''' <summary>
    ''' Set by the rank key. The next digit only clears it and is not taken as a score.
    ''' </summary>
    Private hasHash As Boolean = False
    ''' <summary>
    ''' Pending add mode: +1 or -1 makes the next score adjust the stored score instead of replacing
    ''' it; 0 means replace.
    ''' </summary>
    Private hasAddScore As Integer = 0
    Private hasComma As Boolean = False
    Private newScore As Single = 0
    ''' <summary>
    ''' Result of the last validateScore. While true, slide moves are refused and the score shows in
    ''' red.
    ''' </summary>
    Private invalidScore As Boolean = False
    ''' <summary>
    ''' Set by the first end-up press. A second end-up press then closes the display form even when
    ''' the score is refused.
    ''' </summary>
    Private secondEsc As Boolean = False
    ''' <summary>
    ''' Start of the show, used for the elapsed-timer form of the clock line.
    ''' </summary>
    Private startTime As Date
    Private keypadScores() As Single
    Private judge As Integer = 0

    ''' <summary>
    ''' Advances one slide per tick in timed shows. It is disabled on each tick and re-armed by
    ''' showImage for every entry.
    ''' </summary>
    Private WithEvents timAutoAdvance As New System.Windows.Forms.Timer
    ''' <summary>
    ''' Refreshes the clock and sequence label twice a second.
    ''' </summary>
    Private WithEvents timClockSeq As New System.Windows.Forms.Timer
    Private keyHelpForm As frmKeyHelp = Nothing

#Region "Entry Selection and Sorting"

    'selects entries to be displayed and sorts them to required sequence
    Friend Sub selectImages(Optional compositeOnly As Boolean = False)

        ' Rebuilds imageSet from selectedPresentationEntries using showControl.selectImages, sorts
        ' it by imageSeq, then expands portfolio entries into their composite and individual
        ' images.
        Dim oneEntry As clsEntry

        imageSet.Clear()        'start with empty list

        With showControl
            For Each oneEntry In selectedPresentationEntries
                ' Only pre-selected entries are candidates. Disqualified ones are kept only when
                ' includeDisqualified is set.
                If oneEntry.PreSelected = True AndAlso (includeDisqualified Or Not oneEntry.Disqualified) Then
                    Select Case .selectImages
                        Case imageSelection.all
                            imageSet.Add(oneEntry)
                        Case imageSelection.topScore
                            ' topScore keeps scored entries at or above topN; with topN 18, an
                            ' entry scoring 18 is kept and one scoring 17 is not.
                            If oneEntry.isUnscored = False And oneEntry.score(-1) >= showControl.topN Then
                                imageSet.Add(oneEntry)
                            End If
                        Case imageSelection.top
                            ' In a class with awards but a MaxScore of 0 there are no ranks to
                            ' compare, so award winners are taken. Otherwise entries ranked topN
                            ' or better are kept, e.g. ranks 1–3 when topN is 3.
                            If currClass.hasAward AndAlso currClass.MaxScore = 0 Then
                                If oneEntry.hasAward Then
                                    imageSet.Add(oneEntry)
                                End If
                            Else
                                If oneEntry.isUnscored = False And oneEntry.rank <= showControl.topN Then
                                    imageSet.Add(oneEntry)
                                End If
                            End If
                        Case imageSelection.heldBack
                            ' And binds tighter than OrElse: in hold-back-only mode held entries
                            ' are taken, otherwise unscored ones. The notHeldBack case below
                            ' mirrors this with not-held and scored entries.
                            If .holdBackOnly And oneEntry.held OrElse Not .holdBackOnly And oneEntry.isUnscored Then
                                imageSet.Add(oneEntry)
                            End If
                        Case imageSelection.notHeldBack
                            If .holdBackOnly And Not oneEntry.held OrElse Not .holdBackOnly And oneEntry.isScored Then
                                imageSet.Add(oneEntry)
                            End If
                        Case imageSelection.scored
                            If oneEntry.isScored Then
                                imageSet.Add(oneEntry)
                            End If
                        Case imageSelection.unscored
                            If oneEntry.isUnscored Then
                                imageSet.Add(oneEntry)
                            End If
                    End Select
                End If
            Next oneEntry
        End With
        ' Sorting happens before the portfolio expansion, so the inserted individual images follow
        ' their portfolio entry's position.
        sortEntries(imageSet, showControl.imageSeq)

        ' Each portfolio entry is replaced in order by its composite (first and/or last, per the
        ' PDI or print options) and, when enabled, the same-round entries of that entrant's
        ' non-portfolio classes in the same medium.
        If currClass.isPortfolio Then
            Dim extendedList As New List(Of clsEntry)
            For Each oneEntry In imageSet
                ' The top-score selection with the composite-only option keeps just the composite
                ' for each portfolio.
                If showControl.selectImages = imageSelection.topScore And (currClass.medium.asPDI And optPDITopPFcompositeOnly Or Not currClass.medium.asPDI And optPrintTopPFcompositeOnly) Then
                    extendedList.Add(oneEntry)
                Else
                    If (currClass.medium.asPDI And optPDIPFcompositeFirst) Or (Not currClass.medium.asPDI And optPrintPFcompositeFirst) Then
                        extendedList.Add(oneEntry)
                    End If
                    If (currClass.medium.asPDI And optPDIPFindividualImages) Or (Not currClass.medium.asPDI And optPrintPFindividualImages) Then
                        ' Looks up the entrant's own medium by the current class's medium name, so
                        ' only that entrant's images are added.
                        Dim thisMedium As clsMedium = (findEntrantByID(oneEntry.EntrantID).findMedium(currClass.medium.Name))
                        For Each scl As clsClass In thisMedium.ClassList
                            If Not scl.isPortfolio Then
                                For Each sEntry As clsEntry In scl.EntryList
                                    If sEntry.Round = oneEntry.Round Then
                                        extendedList.Add(sEntry)
                                    End If
                                Next
                            End If
                        Next
                    End If
                    If (currClass.medium.asPDI And optPDIPFcompositeLast) Or (Not currClass.medium.asPDI And optPrintPFcompositeLast) Then
                        extendedList.Add(oneEntry)
                    End If
                End If
            Next
            ' A fresh list replaces imageSet, so the loop above never changes the list it is
            ' reading.
            imageSet = New List(Of clsEntry)(extendedList)
        End If

    End Sub

    Friend Sub sortEntries(ByRef entryList As List(Of clsEntry), seq As Int16)

        ' Sets the sort key shared by all clsEntry objects before List.Sort compares entries, so
        ' it also governs any later sort until changed.
        clsEntry.setSortKey(New Int16() {seq})
        entryList.Sort()

    End Sub
#End Region

#Region "Initialisation and Termination"

    Friend Sub initDisplay()

        ' Keypad mode creates the keypad form and listens for raw input. The handler is removed
        ' during each keypad cycle and again in terminateDisplay.
        If showControl.useKeypads Then
            keypadScoreForm = New frmKeypadScore
            AddHandler Windows.RawInput.RawDevice.RawInput, AddressOf rawInput_handler
        End If

        displayImageForm.activateKeyBoard(True)
        With displayImageForm
            .lblScore.Font = New System.Drawing.Font(.lblScore.Font.FontFamily, optDisplayTitleFontSize, FontStyle.Bold)
            .Bounds = imageScreen.Bounds
            ' The image area is the projector resolution clipped to the form and centred. A
            ' 1920x1080 form with a 1400x1050 projector gives left 260 and top 15.
            Dim imageWidth As Integer = currComp.ProjectorResolutionX
            If imageWidth > .Width Then imageWidth = .Width
            Dim imageHeight As Integer = currComp.ProjectorResolutionY
            If imageHeight > .Height Then imageHeight = .Height
            Dim imageLeft As Integer = CInt((.Width - imageWidth) / 2)
            If imageLeft < 0 Then imageLeft = 0
            Dim imageTop As Integer = CInt((.Height - imageHeight) / 2)
            If imageTop < 0 Then imageLeft = 0 'ver 6.3
            .cmImage.Bounds = New System.Drawing.Rectangle(imageLeft, imageTop, imageWidth, imageHeight)
            ' If the image and the title line both fit, the image moves down by the title height.
            ' Otherwise it starts below the title and is shortened to fit, unless the title is
            ' superimposed.
            If .cmImage.Height + displayImageForm.titleForm.Height < displayImageForm.Height Then
                .cmImage.Top += displayImageForm.titleForm.Height
            Else
                If Not currPDIShowOptions.superimpose Then
                    .cmImage.Top = displayImageForm.titleForm.Height
                    .cmImage.Height = .Height - .cmImage.Top
                End If
            End If
            .lblClockTimeSeq.Visible = optPDICSimageCount Or optPDICSclock Or optPDICStimer
            .lblScore.Text = ""
            With .cmImage
                .ResizeIfLarger = optPDIresizeLargeImage
                .ResizeIfSmaller = optPDIresizeSmallImage
                .useICM = optPDIcolourManage
            End With
            ' The composite panel takes the same bounds, so portfolio composites fill the image
            ' area.
            .pnlComposite.Bounds = .cmImage.Bounds
        End With

        ' With imageIndex at 0, the showImage call below shows the first entry of imageSet.
        imageIndex = 0      'preset state at show start
        AddHandler timAutoAdvance.Tick, AddressOf timAutoAdvance_Tick
        displayImageForm.titleForm.Show()

        startTime = Now
        timClockSeqActivate()
        secondEsc = False
        invalidScore = False
        busy = False
        showImage()
    End Sub

    ''' <summary>
    ''' Stops both timers and detaches their handlers so no tick runs on a closing form. It then
    ''' closes the title, help and keypad forms and removes the raw-input handler.
    ''' </summary>
    Friend Sub terminateDisplay(Optional abort As Boolean = False)

        RemoveHandler timAutoAdvance.Tick, AddressOf timAutoAdvance_Tick
        timAutoAdvance.Enabled = False
        timClockSeq.Enabled = False
        RemoveHandler timClockSeq.Tick, AddressOf timClockSeq_Tick

        ' Unless aborting, messages are pumped until the display form has a window handle, so
        ' closing its title form does not run before the form exists.
        While Not abort And Not displayImageForm.IsHandleCreated
            Application.DoEvents()
        End While

        displayImageForm.titleForm.Close()
        ' Final ranking after the show, skipped in hold-back-only shows.
        If Not showControl.holdBackOnly Then currClass.rankEntries(False)
        If keyHelpForm IsNot Nothing Then keyHelpForm.Close()
        If keypadScoreForm IsNot Nothing Then keypadScoreForm.Close()
        RemoveHandler RawDevice.RawInput, AddressOf rawInput_handler

    End Sub

    Private Sub endUp()

        ' Entrant data is saved before the form closes, so scores entered during the show are
        ' kept.
        saveEntrantData(Nothing, Nothing)
        displayImageForm.Close()

    End Sub
#End Region

    ''' <summary>
    ''' Hides the previous image and score, drops the previous entry if it no longer fits the
    ''' selection, then shows the entry at imageIndex or enters the end state.
    ''' </summary>
    Private Sub showImage()

        With displayImageForm
            .cmImage.Visible = False
            .pnlComposite.Visible = False
            .lblScore.Text = ""
            If displayImageForm.displayControlForm IsNot Nothing Then displayImageForm.displayControlForm.lblRescore.Visible = False
            If Not .titleForm.IsDisposed Then .titleForm.killTitleLine()
        End With

        ' Here currEntry is still the entry just left. If maintainImageSet removes it, removeEntry
        ' steps imageIndex back. Moving forward from index 2 to 3 with entry 2 removed gives index
        ' 2, which now holds the former third entry.
        If currEntry IsNot Nothing Then maintainImageSet()
        If imageIndex < 0 And showControl.showLoop Then imageIndex = 0

        ' End state: auto-advance stops, currEntry is cleared and the cursor changes, so keys that
        ' need an entry do nothing.
        If imageIndex < 0 Or imageIndex >= imageSet.Count Then
            timAutoAdvance.Enabled = False
            RemoveHandler timAutoAdvance.Tick, AddressOf timAutoAdvance_Tick
            currEntry = Nothing
            With displayImageForm
                .Cursor = Cursors.SizeWE
                .cmImage.Cursor = .Cursor
                If imageSet.Count < 0 Then
                    endUp()
                End If
                If .displayControlForm IsNot Nothing Then
                    .displayControlForm.showNull()
                End If
                ' Top selections are rebuilt at the end so the list reflects ranks changed by
                ' scoring.
                If (showControl.selectImages = imageSelection.top Or showControl.selectImages = imageSelection.topScore) Then selectImages()
            End With

        Else
            currEntry = imageSet.Item(imageIndex)

            With displayImageForm
                If Not optPDIAllowCrop Then
                    .Cursor = New System.Windows.Forms.Cursor(My.Resources.noCursor.Handle)
                End If
                .cmImage.Cursor = .Cursor
                ' busy stays set until the image is shown, so keys pressed during loading are
                ' dropped.
                busy = True
                setScoreString(currEntry.score(-1))
                ' Keypads are reset to -1, which shows as "?" in the keypad line. This happens
                ' when prompting is on, or when scoring is not anonymous and the entry has no
                ' score yet.
                If showControl.useKeypads AndAlso (optKeypadPrompt Or Not optKeypadAnonScoring And currEntry.score(-1) = 0) Then
                    For Each kp As clsKeypad In keyPads
                        kp.score = -1
                        kp.buffer = -1
                    Next
                    Call showKeypadScoreLine()
                Else
                    displayScore()
                End If

                ' The next entry, or Nothing at the last position, is passed to the control form
                ' for its preview.
                Dim nextEntry As clsEntry = Nothing
                If imageIndex + 1 < imageSet.Count Then nextEntry = imageSet.Item(imageIndex + 1)

                If .displayControlForm IsNot Nothing Then
                    cropRect = New Rectangle
                    .displayControlForm.showCurrentEntry(nextEntry)
                End If

                displayImage(.cmImage, displayImageForm.pnlComposite, True)
                busy = False
                If currPDIShowOptions.fadeInOut <> 4 Then
                    toggleTitleLineDisplay(True)
                End If
                .titleForm.adjustTitleLine(displayImageForm.lblScore)
                If optAnnounceTitle Then
                    synthesizer.Speak(currEntry.Text)
                End If
                If showControl.useKeypads Then
                    If .displayControlForm IsNot Nothing Then .displayControlForm.displayScore(currEntry.score(-1), False)
                    getKeypadScores()
                End If
                .Refresh()
                ' Per-entry score entry state is cleared so a pending hash, comma or plus/minus
                ' does not carry over to the next image.
                hasHash = False
                hasComma = False
                hasAddScore = 0
                newScore = 0
                ' Delay is in seconds and the timer in milliseconds: a delay of 8 gives 8000.
                If showControl.delay > 0 Then
                    timAutoAdvance.Interval = showControl.delay * 1000
                    timAutoAdvance.Enabled = True
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' While a competition is loading over the LAN (ViaLan), an image not yet in the image folder
    ''' is copied from the manager's image folder (PhotExImagePath) when it is there.
    ''' </summary>
    Friend Sub getImageViaLan(er As clsEntry)
        If PhotExImagePath = "" Then Exit Sub
        Dim src As String = IO.Path.Combine(PhotExImagePath, IO.Path.GetFileName(er.imageFilePath))
        If FileIO.FileSystem.FileExists(src) Then FileIO.FileSystem.CopyFile(src, er.imageFilePath, True)
    End Sub

    ''' <summary>
    ''' Portfolio entries show a composite of the same-round entries from the medium's other
    ''' classes. Other entries load their image file, fetched over the LAN first when needed, or a
    ''' missing-image placeholder.
    ''' </summary>
    Friend Sub displayImage(cmi As cmImage.CMimage, container As Panel, Optional ByVal delay As Boolean = False)

        Dim begin As Date = Now

        container.Visible = False
        cmi.Visible = False
        If currEntry.entryClass.isPortfolio Then
            container.Visible = True
            Dim comp As New clsComposite(container, 20, 20, 100, 20, 20)
            For Each scl As clsClass In currEntry.entryClass.medium.ClassList
                If Not scl.isPortfolio Then
                    For Each plEntry As clsEntry In scl.EntryList
                        If plEntry.Round = currEntry.Round Then
                            comp.components.Add(plEntry)
                        End If
                    Next
                End If
            Next
            comp.show()
            ' Composites skip the minimum blank interval below.
            delay = False

        Else
            If currComp.ViaLan = cLitViaLanLoading AndAlso Not FileIO.FileSystem.FileExists(currEntry.imageFilePath) Then
                getImageViaLan(currEntry)
            End If
            If FileIO.FileSystem.FileExists(currEntry.imageFilePath) Then
                cmi.Show(currEntry.imageFilePath)
            Else
                showMissingImage(cmi, currEntry)
            End If
        End If

        ' The screen stays blank for at least 500 ms from the start of the call, counting load
        ' time, with messages pumped meanwhile. This separates consecutive images visibly.
        If delay Then
            While Now < begin.AddMilliseconds(500)   'ver 114 changed from 200ms
                Application.DoEvents()
            End While
        End If

        If currEntry.entryClass.isPortfolio Then
            container.Visible = True
        Else
            cmi.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Starts a keypad cycle. The raw-input handler is removed so keypad input goes only to
    ''' keypadScoreForm, and keypadScoresCompleteHandler restores it.
    ''' </summary>
    Friend Sub getKeypadScores()

        inKeyPadCycle = True
        RemoveHandler RawDevice.RawInput, AddressOf rawInput_handler
        keypadScoreForm.enableKeypads()
        keypadScoreForm.Show()
        If optKeypadPrompt Or Not optKeypadAnonScoring Then
            showKeypadScoreLine()
        End If

    End Sub

    Private Sub rawInput_handler(sender As Object, e As RawInputEventArgs)

        ' getKey turns the raw event into a clsKeypad. Only keyboard devices are acted on here.
        Dim kp As clsKeypad = getKey(e)
        If kp IsNot Nothing Then
            If kp.IsKeyBoard Then
                getActionCode(kp)
                actionKeyboardKey(kp.ActionCode, kp.KeyValue)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Keys that work in any mode are handled first. Navigation, awards, help, hold and scoring
    ''' follow only in manual shows (delay of 0 or less), and the last four only while an entry is
    ''' shown.
    ''' </summary>
    Friend Sub actionKeyboardKey(actionCode As KeyAction, keyValue As Integer)

        Dim keySensed As Boolean = False
        Dim scoreEntered As Boolean = False
        Dim awardChanged As Boolean = False
        ' Keys are ignored while showImage is loading an entry. A refused score (invalidScore)
        ' holds the show until a score in range is entered.
        If busy Then Exit Sub

        Select Case actionCode
            Case KeyAction.null         'no key action
                Exit Sub
            Case KeyAction.titleToggle
                If currEntry IsNot Nothing Then toggleTitleLineDisplay(Not displayImageForm.titleForm.isVisible)
            ' With a valid score the first press saves and ends the show. With a refused score it
            ' only sets secondEsc, and the next press closes the form once its handle exists.
            Case KeyAction.endup
                If secondEsc Then
                    While Not displayImageForm.IsHandleCreated
                        Application.DoEvents()
                    End While
                    If displayImageForm IsNot Nothing Then
                        displayImageForm.Close()
                    End If
                End If
                secondEsc = True
                If Not invalidScore Then
                    endUp()
                    Exit Sub
                End If
        End Select

        If showControl.delay <= 0 Then
            Select Case actionCode
                Case KeyAction.forward
                    goNextSlide()

                Case KeyAction.backward
                    goPreviousSlide()

                Case KeyAction.go
                    goSpecificSlide()
            End Select

            If currEntry IsNot Nothing Then
                Select Case actionCode
                    Case KeyAction.award
                        ' The modal award dialog blocks further keys until closed. awardChanged
                        ' then refreshes the top-N string.
                        Dim singleAwardForm As New frmSingleScreenAward()
                        singleAwardForm.ShowDialog()
                        singleAwardForm.Dispose()
                        awardChanged = True

                    Case KeyAction.help
                        showHideKeyHelp(displayImageForm)

                End Select

                Select Case actionCode
                    Case KeyAction.hold
                        currEntry.flagState = True

                    Case KeyAction.release
                        currEntry.flagState = False

                    Case KeyAction.numeric      ' digits 0..9
                        ' A digit right after the rank key only clears the hash flag and scores
                        ' nothing.
                        If hasHash Then
                            hasHash = False
                        Else
                            ' Small scales reject digits above the maximum: with maxScore 5, keys
                            ' 6–9 are ignored. Above 8 every digit goes to buildScore, which may
                            ' combine digits.
                            If showControl.maxScore > 8 Or (keyValue <= showControl.maxScore) Then
                                Call buildScore(keyValue)
                                scoreEntered = True
                            End If
                        End If

                    Case KeyAction.comma
                        hasComma = True

                    Case KeyAction.plus
                        checkAddscore(1)

                    Case KeyAction.minus
                        checkAddscore(-1)

                    Case KeyAction.half         ' 'half-need to check first if intger'
                        ' Half marks apply only to a whole number: 7 becomes 7.5, while 7.5 is
                        ' left unchanged.
                        If newScore Mod 1 = 0 Then
                            newScore = CSng(newScore + 0.5)
                            Call validateScore(newScore)
                            scoreEntered = True
                        End If

                    Case KeyAction.max
                        newScore = showControl.maxScore
                        scoreEntered = True

                    Case KeyAction.rank
                        hasHash = True
                        scoreString &= "#"

                    Case KeyAction.clear        ' 'clears score and buffer'
                        newScore = 0
                        scoreEntered = True

                    ' Delete first undoes a pending rank or plus/minus marker. Otherwise smart
                    ' scoring clears the score, and normal scoring drops the last digit: if
                    ' getScore gives 15, 15/10 truncated leaves 1.
                    Case KeyAction.delete       'back-space key code
                        If scoreString.EndsWith("#") Then 'cancel hasHash
                            hasHash = False
                        ElseIf scoreString.EndsWith("+") Or scoreString.EndsWith("-") Then
                            hasAddScore = 0
                        Else
                            If useSmartScoring() Then
                                newScore = 0
                            Else
                                newScore = getScore(scoreString)
                                newScore = CSng(Math.Truncate(newScore / 10))
                            End If
                            scoreEntered = True
                        End If
                End Select

                ' The entered score is checked and shown either way, but stored only when valid.
                If scoreEntered And currEntry IsNot Nothing Then
                    validateScore(newScore)
                    setScoreString(newScore)
                    If Not invalidScore Then
                        ' In add mode the entry keeps its score and is adjusted: a stored 7, then
                        ' minus, then 2 stores 5. The mode is then cleared.
                        If hasAddScore Then
                            currEntry.score(-1) = currEntry.score(-1) + newScore * hasAddScore
                            hasAddScore = 0
                        Else
                            currEntry.score(-1) = newScore
                        End If

                        If showControl.rankAfterScore Then
                            currClass.rankEntries(False)
                        End If
                    End If
                End If

                If keySensed Then
                    currClass.rankEntries(False)
                    setScoreString(currEntry.score(-1))      'to get right-hand knob if needed
                End If
                displayScore()
                If scoreEntered Or awardChanged Then
                    If optPDITopNafterScore Then
                        displayImageForm.titleForm.setTopNstring(displayImageForm.lblScore)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each keypad score received refreshes the per-keypad line, unless scoring is anonymous
    ''' without a prompt.
    ''' </summary>
    Private Sub keypadScoreReceivedHandler(kp As clsKeypad) Handles keypadScoreForm.keypadScoreReceived

        If displayImageForm IsNot Nothing Then
            If optKeypadPrompt Or Not optKeypadAnonScoring Then
                showKeypadScoreLine()
            End If
        End If
    End Sub

    ''' <summary>
    ''' inKeyPadCycle is cleared before goToNextImage, which would otherwise refuse to move. Raw
    ''' input is re-attached for keyboard use after the combined result is applied.
    ''' </summary>
    Private Sub keypadScoresCompleteHandler(result As Single) Handles keypadScoreForm.keypadScoresComplete

        inKeyPadCycle = False
        applyKeyPadScore(result, currEntry, scoreString)
        displayScore()
        AddHandler RawDevice.RawInput, AddressOf rawInput_handler
        If showControl.autoAdvance Then
            goToNextImage(True)
        Else
            If displayImageForm.displayControlForm IsNot Nothing Then displayImageForm.displayControlForm.lblRescore.Visible = True
            If optPDITopNafterScore Then    'ver5.8
                displayImageForm.titleForm.setTopNstring(displayImageForm.lblScore)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chooses the score label: the award text when awards are shown, the keypad score string, or
    ''' the typed score for scored entries (red when refused). Scales without a maximum show a 27x27
    ''' green square for flagged entries.
    ''' </summary>
    Friend Sub displayScore(Optional score As Single = -1)

        With displayImageForm
            .lblScore.AutoSize = True
            .lblScore.Text = ""
            ' Nothing is shown in the end state, where imageIndex is -1 or imageSet.Count.
            If imageIndex >= 0 And imageIndex <> imageSet.Count Then
                .lblScore.ForeColor = System.Drawing.Color.White
                .lblScore.BackColor = displayImageForm.BackColor
                If currPDIShowOptions.showScore Then
                    ' The label was just emptied, so this picks the award text whenever it is
                    ' non-empty. An empty award string falls through to the score branches.
                    If showControl.awards AndAlso .lblScore.Text <> currEntry.AwardString Then
                        .lblScore.Text = currEntry.AwardString
                    ElseIf showControl.useKeypads Then
                        .lblScore.Text = scoreString
                    ElseIf showControl.maxScore > 0 Then
                        If currEntry.score(-1) > 0 Then
                            .lblScore.Text = scoreString
                            If invalidScore Then
                                If optBeepOnError Then
                                    My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)
                                End If
                                .lblScore.ForeColor = Color.Red
                            End If
                        End If
                    Else
                        If currEntry.flagState Then
                            .lblScore.AutoSize = False
                            .lblScore.Size = New Size(27, 27)
                            .lblScore.BackColor = Color.Green
                        End If
                    End If
                End If
                .titleForm.adjustTitleLine(.lblScore)
                If .displayControlForm IsNot Nothing Then
                    ' The default -1 means no score was passed, so the control form gets the
                    ' number read back from scoreString with its validity.
                    If score = -1 Then
                        .displayControlForm.displayScore(getScore(scoreString), invalidScore)
                    Else
                        .displayControlForm.displayScore(score, False)
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs only in manual shows with a control form. wasHeldBack records the state last counted,
    ''' so repeated calls on an unchanged entry do not change the count.
    ''' </summary>
    Friend Sub updateHoldBack()

        If displayImageForm.displayControlForm IsNot Nothing And showControl.delay <= 0 Then
            If currEntry IsNot Nothing Then
                With currEntry
                    If Not .wasHeldBack And .isHeldBack Then heldBackCount += 1
                    If .wasHeldBack And Not .isHeldBack Then heldBackCount -= 1
                    .wasHeldBack = .isHeldBack
                End With
                displayImageForm.displayControlForm.lblHBC.Text = CStr(IIf(heldBackCount = 0, "", heldBackCount & " held back"))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the score text. An optional rank prefix ("*" for award winners, "#" otherwise) is
    ''' followed by the formatted score, "*" for a starred entry, and "+" or "-" while add mode is
    ''' pending. A rank of Integer.MaxValue gets no prefix.
    ''' </summary>
    Friend Sub setScoreString(score As Single)

        With currEntry
            scoreString = ""
            If currPDIShowOptions.showRank And Not .rank = Integer.MaxValue Then
                scoreString &= CStr(IIf(.hasAward, "*", "#")) & .rank & " "
            End If
            scoreString &= formatScore(score, True) & CStr(IIf(.hasStar, "*", ""))
            scoreString &= CStr(IIf(hasAddScore = 0, "", IIf(hasAddScore = +1, "+", "-")))
        End With

    End Sub

    ''' <summary>
    ''' Add mode is allowed only on scales of 10 or less, or with smart scoring. Each press also
    ''' shifts the judges count, which stays at least 1. On other scales any pending mode is
    ''' cancelled.
    ''' </summary>
    Private Sub checkAddscore(flag As Integer)

        If showControl.maxScore <= 10 Or useSmartScoring() Then
            hasAddScore = flag
            scoreString &= CStr(IIf(flag > 0, "+", "-"))
            With showControl
                .judges += flag
                If .judges < 1 Then .judges = 1
            End With
        Else
            hasAddScore = 0
        End If

    End Sub

    ''' <summary>
    ''' One symbol per keypad: "?" for no score yet, "*" for a score under anonymous scoring, and
    ''' otherwise the formatted score and a space.
    ''' </summary>
    Private Sub showKeypadScoreLine()

        With displayImageForm
            Dim strScore As String = ""
            .lblScore.AutoSize = True
            Dim currWidth As Integer = .lblScore.Width ' ver5.5 to remove text flicker between keypad entries
            For Each kp As clsKeypad In keyPads
                If kp.IsKeyPad Then
                    strScore &= CStr(IIf(kp.score = -1, "?", IIf(optKeypadAnonScoring, "*", formatScore(kp.score, False) & " ")))
                End If
                .lblScore.Text = strScore
            Next kp

            If .lblScore.Width <> currWidth Then .titleForm.adjustTitleLine(.lblScore)
        End With

    End Sub

    ''' <summary>
    ''' Drops the current entry once scoring or holding makes it fail the active selection, e.g. an
    ''' entry re-ranked to 4 in a top-3 show. The all and topScore selections are not re-checked.
    ''' </summary>
    Friend Sub maintainImageSet()

        With currEntry
            Select Case showControl.selectImages
                Case imageSelection.top
                    If .rank > showControl.topN Then removeEntry()

                Case imageSelection.heldBack
                    If Not .held And .score(-1) > 0 Then removeEntry()

                Case imageSelection.notHeldBack
                    If .held Then removeEntry()

                Case imageSelection.scored
                    If Not .isScored Then removeEntry()

                Case imageSelection.unscored
                    If Not .isUnscored Then removeEntry()
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Turns one digit into newScore. On scales of 10 or less a digit is the whole score, and 0
    ''' after a shown 1 gives 10. Smart scoring up to 20 adds 10 unless comma came first: 5 gives
    ''' 15, comma then 5 gives 5. Otherwise the digit is appended: shown 1 then 7 gives 17.
    ''' </summary>
    Friend Sub buildScore(n As Single)

        With showControl
            If .maxScore <= 10 Then
                If n > 0 Then
                    newScore = n
                ElseIf getScore(scoreString) = 1 Then
                    newScore = 10
                Else
                    newScore = 0
                End If
            ElseIf useSmartScoring() Then
                If .maxScore < 10 Then
                    newScore = n
                ElseIf .maxScore <= 20 Then
                    newScore = CSng(IIf(hasComma, n, n + 10))
                End If
            Else
                newScore = getScore(scoreString) * 10 + n
            End If
        End With
        Call validateScore(newScore)
        ' The comma applies to one digit only.
        hasComma = False

    End Sub

    Friend Sub validateScore(score As Single)
        ' Only the upper bound is checked: with maxScore 20, 21 is refused and 20 accepted.
        invalidScore = score > showControl.maxScore
    End Sub


    ''' <summary>
    ''' Finds the current entry by reference and steps imageIndex back, not below 0, so the next
    ''' move lands on the entry that followed it.
    ''' </summary>
    Private Sub removeEntry()

        For n = 0 To imageSet.Count - 1
            If imageSet.Item(n) Is currEntry Then
                imageSet.RemoveAt(n)
                imageIndex -= 1
                If imageIndex < 0 Then
                    imageIndex = 0
                End If
                Exit For
            End If
        Next

    End Sub

    Private Function useSmartScoring() As Boolean

        ' Smart scoring needs its option, a scale of 20 or less, and typed rather than keypad
        ' scores.
        Return optPDIuseSmartScoring And showControl.maxScore <= 20 And
        Not showControl.useKeypads

    End Function

    Private Sub timClockSeqActivate()

        With timClockSeq
            .Interval = 500
            .Enabled = True
        End With
        ' The handler is added here and removed in terminateDisplay.
        AddHandler timClockSeq.Tick, AddressOf timClockSeq_Tick
    End Sub

    ''' <summary>
    ''' Refreshes the image-screen clock and sequence label and keeps it right-aligned to the form's
    ''' client width.
    ''' </summary>
    Private Sub timClockSeq_Tick(sender As Object, e As EventArgs)

        Dim clockTime As String = ""
        Dim imageSeq As String = ""
        setISTimeSeqElems(clockTime, imageSeq)
        With displayImageForm
            .lblClockTimeSeq.Text = Trim(clockTime & " " & imageSeq)
            .lblClockTimeSeq.Left = .ClientRectangle.Width - .lblClockTimeSeq.Width
            .Refresh()
            If .displayControlForm IsNot Nothing Then .displayControlForm.setTimeSeq()
        End With

    End Sub

    ''' <summary>
    ''' Control-screen version of the clock and sequence text, using the CS options. The clock uses
    ''' 24-hour "H:mm", e.g. 14:05. The timer shows minutes and seconds of elapsed time, e.g. 75
    ''' seconds gives "1:15". The sequence is one-based, e.g. "3/20".
    ''' </summary>
    Friend Sub setCSTimeSeqElems(ByRef clockTime As String, ByRef imageSeq As String)

        If optPDICSclock Then
            clockTime = Format(Now, "H:mm")
        ElseIf optPDICStimer Then
            Dim elapsed As TimeSpan = Now.Subtract(startTime)
            clockTime = Format(elapsed.Minutes, "#0") & ":" & Format(elapsed.Seconds, "00")
        Else
            clockTime = ""
        End If

        ' In the end state the label is forced visible so the end prompt shows even when no clock
        ' option is set.
        If (imageIndex < 0 Or imageIndex = imageSet.Count) Then
            If displayImageForm IsNot Nothing Then displayImageForm.lblClockTimeSeq.Visible = True
            imageSeq = "Press Esc to End"
        Else
            If optPDICSimageCount Then
                imageSeq = CStr(imageIndex + 1) & "/" & imageSet.Count
            Else
                imageSeq = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Image-screen version of setCSTimeSeqElems, using the IS options. It uses displayImageForm
    ''' without a null check.
    ''' </summary>
    Friend Sub setISTimeSeqElems(ByRef clockTime As String, ByRef imageSeq As String)

        If optPDIISclock Then
            clockTime = Format(Now, "H:mm")
        ElseIf optPDIIStimer Then
            Dim elapsed As TimeSpan = Now.Subtract(startTime)
            clockTime = Format(elapsed.Minutes, "#0") & ":" & Format(elapsed.Seconds, "00")
        Else
            clockTime = ""
        End If

        If (imageIndex < 0 Or imageIndex = imageSet.Count) Then
            displayImageForm.lblClockTimeSeq.Visible = True
            imageSeq = "Press Esc to End"
        Else
            If optPDIISimageCount Then
                imageSeq = CStr(imageIndex + 1) & "/" & imageSet.Count
            Else
                imageSeq = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mouse and keypad navigation come through here and are refused while an image is loading or
    ''' keypads are collecting.
    ''' </summary>
    Friend Sub goToNextImage(goNext As Boolean)

        If busy Or inKeyPadCycle Then Exit Sub
        If goNext Then
            goNextSlide()
        Else
            goPreviousSlide()
        End If

    End Sub

    Private Sub goNextSlide()

        ' A refused score holds the current slide. Timed shows ignore manual moves.
        If invalidScore Then Exit Sub
        If showControl.delay > 0 Then Exit Sub 'added ver5.6-prevent 1" delay on return by mouse
        nextSlide()

    End Sub

    Private Sub goPreviousSlide()

        If invalidScore Then Exit Sub
        If showControl.delay > 0 Then Exit Sub
        previousSlide()

    End Sub

    Private Sub goSameSlide()

        If invalidScore Then Exit Sub
        If showControl.delay > 0 Then Exit Sub 'added ver5.6-prevent 1" delay on return by mouse       
        showImage()

    End Sub

    ''' <summary>
    ''' Lets the operator pick any entry of imageSet. A selectedIndex of -1 means none was chosen
    ''' and the slide stays.
    ''' </summary>
    Friend Sub goSpecificSlide()

        If invalidScore Then Exit Sub
        If showControl.delay > 0 Then Exit Sub 'added ver5.6-prevent 1" delay on return by mouse       
        Dim specificEntryForm As New frmSelectSpecificEntry
        specificEntryForm.imageset = imageSet
        specificEntryForm.ShowDialog()
        If specificEntryForm.selectedIndex > -1 Then
            imageIndex = specificEntryForm.selectedIndex
            showImage()
        End If

    End Sub

    Private Sub nextSlide()

        updateHoldBack()
        ' Past the last entry the index becomes 0 when looping, or -1 for the end state.
        If imageIndex >= imageSet.Count - 1 Then
            imageIndex = CInt(IIf(showControl.showLoop, 0, -1))
        Else
            imageIndex += 1
        End If
        showImage()

    End Sub

    Private Sub previousSlide()

        updateHoldBack()
        ' From the end state (-1) this goes to the last entry. From the first entry it gives -1,
        ' which showImage turns back to 0 when looping.
        If imageIndex < 0 Then
            imageIndex = imageSet.Count - 1
        Else
            imageIndex -= 1
        End If
        showImage()

    End Sub

    Private Sub timAutoAdvance_Tick(sender As Object, e As EventArgs)

        ' The timer is disabled so showImage re-arms it for the new entry. nextSlide is called
        ' directly because goNextSlide refuses moves in timed shows.
        timAutoAdvance.Enabled = False
        nextSlide()

    End Sub

    Private Sub toggleTitleLineDisplay(showTitle As Boolean)

        With displayImageForm
            If showTitle Then
                ' Any old title line is removed before the new one is sized to the score label
                ' width.
                If Not .titleForm.IsDisposed Then .titleForm.killTitleLine()
                .titleForm.showTitleLine(.lblScore.Width)
            Else
                .titleForm.hideTitleLine()
            End If
        End With


    End Sub

    ''' <summary>
    ''' Toggles the key help window. Focus goes back to the show form so keys keep reaching it.
    ''' </summary>
    Friend Sub showHideKeyHelp(frm As Form)

        If keyHelpForm Is Nothing Then
            keyHelpForm = New frmKeyHelp
            keyHelpForm.useKeyPads = showControl.useKeypads And -2
            keyHelpForm.showPDI()
            keyHelpForm.Show()
            frm.Focus()
        Else
            keyHelpForm.Close()
            keyHelpForm = Nothing
            displayImageForm.Focus()
        End If

    End Sub

    Friend Sub closeKeyHelpForm()

        If keyHelpForm IsNot Nothing Then
            keyHelpForm.Close()
        End If
        keyHelpForm = Nothing

    End Sub

    ''' <summary>
    ''' An end-up from a keypad hides the keypad form and sets secondEsc first, so actionKeyboardKey
    ''' treats it as a second press and closes the display form at once.
    ''' </summary>
    Private Sub endupInKeypad(kp As clsKeypad) Handles keypadScoreForm.keypadScoresAction

        If kp.ActionCode = KeyAction.endup Then
            keypadScoreForm.Visible = False
            secondEsc = True
        End If
        actionKeyboardKey(kp.ActionCode, 0)

    End Sub

#Region "keyboard"

    ''' <summary>
    ''' Maps a key to a KeyAction and, for digits, to KeyValue 0–9 from either the top row or the
    ''' numeric pad (NumPad7 gives 7). Shifted keys are matched in their own table.
    ''' </summary>
    Friend Sub getActionCode(kp As clsKeypad)

        With kp
            .ActionCode = KeyAction.null
            If shiftKeyDown Then
                Select Case .Key
                    Case 187    ' '+'
                        .ActionCode = KeyAction.plus
                    Case 63     ' '?'
                        .ActionCode = KeyAction.help
                    Case 56     ' '*'
                        .ActionCode = KeyAction.star
                    Case 9
                        .ActionCode = KeyAction.keypadReset
                End Select
            Else
                If .Key >= Keys.D0 And .Key <= Keys.D9 Then
                    .ActionCode = KeyAction.numeric
                    .KeyValue = .Key - Keys.D0
                End If
                If .Key >= Keys.NumPad0 And .Key <= Keys.NumPad9 Then
                    .ActionCode = KeyAction.numeric
                    .KeyValue = .Key - Keys.NumPad0
                End If
                If .Key >= Keys.A And .Key <= Keys.Z Then
                    ' This branch runs only without shift, so letters always become their
                    ' lower-case codes. The G+32 and A+32 cases below then map g to go and a to
                    ' award, and other letters stay alpha.
                    If Not shiftKeyDown Then .Key += 32
                    .ActionCode = KeyAction.alpha
                End If
                Select Case .Key
                    Case Keys.F1
                        .ActionCode = KeyAction.help
                    Case Keys.Space
                        .ActionCode = KeyAction.titleToggle
                    ' Backspace moves back a slide. Only the Delete key edits the score.
                    Case Keys.Back, Keys.Left
                        .ActionCode = KeyAction.backward
                    Case Keys.Enter, Keys.Right
                        .ActionCode = KeyAction.forward
                    Case Keys.Escape, Keys.End
                        .ActionCode = KeyAction.endup
                    Case Keys.Up
                        .ActionCode = KeyAction.hold
                    Case Keys.Down
                        .ActionCode = KeyAction.release
                    Case Keys.Delete
                        .ActionCode = KeyAction.delete
                    Case Keys.Oemcomma
                        .ActionCode = KeyAction.comma
                    Case Keys.Subtract, 189
                        .ActionCode = KeyAction.minus
                    Case Keys.Decimal, 190
                        .ActionCode = KeyAction.half
                    Case Keys.Multiply
                        .ActionCode = KeyAction.star
                    Case Keys.Divide, 187, 191
                        .ActionCode = KeyAction.max
                    Case Keys.Add
                        .ActionCode = KeyAction.plus
                    Case Keys.Tab
                        .ActionCode = KeyAction.keypadAccept
                    Case Keys.Oem7
                        .ActionCode = KeyAction.rank
                    Case Keys.G, Keys.G + 32
                        .ActionCode = KeyAction.go
                    Case Keys.A, Keys.A + 32
                        .ActionCode = KeyAction.award
                End Select
            End If
        End With

    End Sub
#End Region

    Private blackForm As frmBlack = Nothing

    Friend Sub showBlackForm()

        ' A black cover form goes on the image screen only when it differs from the control screen
        ' and the startup option is not "N". With that option set to "N", any existing cover form
        ' is closed.
        If blackForm Is Nothing AndAlso imageScreen() IsNot controlScreen() Then
            If optShowAtStartup <> "N" Then
                blackForm = New frmBlack
                blackForm.screenIndex = imageScreenIndex
                blackForm.Show()
            End If
        Else
            If optShowAtStartup = "N" Then
                closeBlackForm()
            End If
        End If
        If blackForm IsNot Nothing Then
            blackForm.setLogoText()
        End If

    End Sub

    Friend Sub closeBlackForm()

        If blackForm IsNot Nothing Then blackForm.Close()
        blackForm = Nothing

    End Sub

    ''' <summary>
    ''' Refreshes the cover form's logo text when data changed and moves it to the image screen. The
    ''' form is closed once both screens coincide.
    ''' </summary>
    Friend Sub setBlackFormLocation(dataChanged As Boolean)

        If blackForm IsNot Nothing Then
            If dataChanged Then
                blackForm.setLogoText()
            End If
            If imageScreen() IsNot controlScreen() Then
                setScreenPosition(blackForm, imageScreenIndex)
            Else
                closeBlackForm()
            End If
        End If

    End Sub

    Friend Sub setMainFormLocation()
        centreForm(controlScreen, True, True)
    End Sub

End Module

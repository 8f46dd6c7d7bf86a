' Edits how a numeric keypad's keys are mapped, which score each key returns and which keys mean
' In or Out, plus related judging and announcement options held in global opt* settings. Three
' grids of 18 combo boxes share positions through their Tag values 0 to 17, so the same index in
' the key, score and In/Out arrays describes one physical key. Load copies the global arrays and
' fills the combos from them; preset buttons or a changed maximum score then rewrite the grids.
' Apply gathers the grids back into the globals and exports them to the options XML file. Tests
' and score-range changes also write the globals early, so closing without Apply puts the
' load-time copies back.
Option Compare Text

Imports Windows.RawInput

Public Class frmKeypadSetup
    ''' <summary>
    ''' Becomes the dialog result on Apply. The keypad test sets it to Cancel when initializeKeypads
    ''' fails, and nothing sets it back to OK.
    ''' </summary>
    Private result As DialogResult = DialogResult.OK
    Private keyCode As Integer = 0
    ''' <summary>
    ''' Each init*Combos call reassigns this just before initMapToAssignments, so each grid gets its
    ''' own font size: 11 for keys, 16 for scores and 12 for In/Out.
    ''' </summary>
    Private padFont As Font
    ''' <summary>
    ''' Load-time clones of the three global assignment arrays. FormClosing restores them unless
    ''' Apply ran.
    ''' </summary>
    Private originalKeyPadKeyAssignments() As String
    Private originalKeyPadScoreAssignments() As String
    Private originalKeyPadInOutAssignments() As String
    ''' <summary>
    ''' Load-time keypadInOut flag. The keypad test changes the live flag, so both Apply and a close
    ''' without Apply put this value back.
    ''' </summary>
    Private originalKeypadInOut As Boolean = False
    ''' <summary>
    ''' Apply sets this just before Close, so FormClosing keeps the newly gathered assignments
    ''' instead of restoring the clones.
    ''' </summary>
    Private applied As Boolean = False
    ''' <summary>
    ''' Highest maximum score that one key press can enter. It starts at 18, and setKeyValues lowers
    ''' it by one for each key mapped to Num when the maximum exceeds 10. Scores above it switch the
    ''' score grid to two-press digit entry.
    ''' </summary>
    Private maxKeyVal As Object = cKeys
    ''' <summary>
    ''' Number of keys per grid and the length of each assignment array; it is also the index of
    ''' "Num" in KeyList.
    ''' </summary>
    Private Const cKeys As Integer = 18 'can cope with 16 but 17/18 used for fullstops etc
    Private Const cLitNum As String = "Num"

    ''' <summary>
    ''' A key assignment stores an index into this list. The combo item index is that index plus
    ''' one, because item 0 is a blank. Index 18 is Num.
    ''' </summary>
    Private KeyList() As String = {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "Ent", "+", "-", "/", "*", ".", "BS<", "Tab",
        cLitNum}
    'updated 2.9.2 by addition of "0 to 9" keys for in & out
    'wasn't notced earlier, because of random nature of imges available when in keyboard mode to judge 

    Private KeyTopsA() As String = {cKeys, 13, 14, 12,
        7, 8, 9, 11,
        4, 5, 6, 16,
        1, 2, 3, 10,
        0, 15}

    ''' <summary>
    ''' Preset layout B has the same digits as A, but row 1 is Tab / * BS&lt;, with - beside 9, +
    ''' beside 6 and Ent beside 3.
    ''' </summary>
    Private KeyTopsB() As String = {17, 13, 14, 16,
        7, 8, 9, 12,
        4, 5, 6, 11,
        1, 2, 3, 10,
        0, 15}

    Private Sub frmKeypadSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Buttons and grids stay disabled until the combos are filled and assigned;
        ' enableButtons(True) then unlocks them.
        enableButtons(False)
        Me.Text = IIf(optDebug, Me.Name, My.Application.Info.Title & " - Keypad setup")
        CenterToScreen()

        setToolTips()
        setKeyTags()

        ' The clones are taken before any combo work, because later handlers overwrite the global
        ' arrays.
        originalKeyPadKeyAssignments = optKeypadKeyAssignments.Clone
        originalKeyPadScoreAssignments = optKeypadScoreAssignments.Clone
        originalKeyPadInOutAssignments = optKeypadInOutAssignments.Clone
        originalKeypadInOut = showControl.keypadInOut

        ' optKeypadInOutSpec packs both combo choices as tens and units digits, the reverse of the
        ' encoding in Apply. For example, 23 selects In/Out index 1 and judge option index 2.
        ' Math.Max keeps a zero spec at index 0.
        cboInOut.SelectedIndex = Math.Max((optKeypadInOutSpec / 10) - 1, 0)
        cboJudgeOpts.SelectedIndex = Math.Max((optKeypadInOutSpec Mod 10) - 1, 0)

        chkPrompt.Checked = optKeypadPrompt
        btnAverageScores.Checked = optKeypadAverageScores
        chkZero.Checked = optKeypadZero

        chkAnonScoring.Checked = optKeypadAnonScoring
        chkAutoAdvance.Checked = optKeypadAutoAdvance

        Select Case optKeyPadAnnounce
            Case "M"
                btnAnnounceM.Checked = True
            Case "F"
                btnAnnounceF.Checked = True
            Case Else
                btnAnnounceNone.Checked = True
        End Select

        ' A zero or negative delay leaves the text box as designed.
        If optAnnounceDelay > 0 Then txtAnnounceDelay.Text = Format(optAnnounceDelay, "#.00")

        'initialise screen instructions and buttons
        txtMaxScore.Text = optJudgeMaxScore
        ' The handlers are attached only after the initial maximum score is written, so that write
        ' does not rebuild or reassign the score grid before the combos are filled.
        AddHandler txtMaxScore.TextChanged, AddressOf txtMaxScore_TextChanged
        AddHandler chkZero.CheckedChanged, AddressOf chkZero_CheckedChanged

        'build page
        MyBase.SuspendLayout()
        ' Order matters: initCombos must fill the item lists before setAssignments selects values
        ' in them.
        initCombos()
        enableButtons(True)
        setAssignments()
        MyBase.ResumeLayout()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' The load-time copies are put back as the form closes.
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        ' Nothing is saved unless the announcement delay passes isInvalid with the bounds 0 and 5;
        ' on failure the dialog stays open.
        If Not isInvalid(txtAnnounceDelay.Text, "Announcement delay", True, False, False, 0, 5, Nothing, Nothing, False, False, False, False, True, False) Then

            ' The text was last checked by maxScoreValid, and the text-change handler disables
            ' Apply while that check fails.
            optJudgeMaxScore = Integer.Parse(txtMaxScore.Text)
            If currClass IsNot Nothing Then showControl.maxScore = optJudgeMaxScore 'undo any changes

            ' Packs the two combo indexes into one number. For example, In/Out index 0 and judge
            ' option index 1 give 1 * 10 + 2 = 12.
            optKeypadInOutSpec = (cboInOut.SelectedIndex + 1) * 10 + (cboJudgeOpts.SelectedIndex + 1)
            optKeypadPrompt = chkPrompt.Checked
            optKeypadAverageScores = btnAverageScores.Checked
            optKeypadZero = chkZero.Checked
            optKeypadAnonScoring = chkAnonScoring.Checked
            optKeypadAutoAdvance = chkAutoAdvance.Checked

            ' Blank means no announcement. The radio buttons are exclusive, so at most one of the
            ' next two lines applies.
            optKeyPadAnnounce = ""
            If btnAnnounceM.Checked Then optKeyPadAnnounce = "M"
            If btnAnnounceF.Checked Then optKeyPadAnnounce = "F"
            optAnnounceDelay = parseSng(txtAnnounceDelay.Text)

            ' Gathers the grids into the globals and persists them. The keypad test may have
            ' changed keypadInOut, so the flag goes back to its load-time value.
            gatherAssignments()
            exportPresentation_Options(appFamilyFolder("Presentation_options.xml"))
            showControl.keypadInOut = originalKeypadInOut
            ' Cancel if the last keypad test failed to initialise, otherwise OK.
            Me.DialogResult = result
            applied = True
            Me.Close()
        End If
    End Sub

    Private Sub frmKeypadSetup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While the form has no window handle, the close is cancelled and nothing is restored.
        e.Cancel = (Me.Handle = IntPtr.Zero)
        ' The test buttons and max-score edits write straight into the global option arrays
        ' through gatherAssignments, so closing without Apply has to put the load-time copies back.
        If Not e.Cancel AndAlso Not applied Then
            ' Each copy is cloned again, so the saved copies and the globals do not share one
            ' array.
            If originalKeyPadKeyAssignments IsNot Nothing Then optKeypadKeyAssignments = originalKeyPadKeyAssignments.Clone
            If originalKeyPadScoreAssignments IsNot Nothing Then optKeypadScoreAssignments = originalKeyPadScoreAssignments.Clone
            If originalKeyPadInOutAssignments IsNot Nothing Then optKeypadInOutAssignments = originalKeyPadInOutAssignments.Clone
            showControl.keypadInOut = originalKeypadInOut
        End If
    End Sub

#Region " initialise combos with values "
    Private Sub initCombos()
        initKeyCombos()
        initScoreCombos()
        initInOutCombos()
    End Sub

    Private Sub initKeyCombos()
        padFont = New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
        initMapToAssignments(grpKeyPadMap, optKeypadKeyAssignments, 0)
    End Sub

    Private Sub initScoreCombos()
        padFont = New Font("Arial", 16, FontStyle.Regular, GraphicsUnit.Point)

        ' Writing txtMaxScore.Text would otherwise fire txtMaxScore_TextChanged, which calls back
        ' into initMapToAssignments.
        RemoveHandler txtMaxScore.TextChanged, AddressOf txtMaxScore_TextChanged 'suppress recursion
        ' A current class with its own nonzero maximum overrides the saved global maximum.
        If currClass Is Nothing OrElse showControl.maxScore = 0 Then
            txtMaxScore.Text = optJudgeMaxScore
        Else
            txtMaxScore.Text = showControl.maxScore
        End If
        Dim j As Integer = parseInt(txtMaxScore.Text)
        ' Sets the score range. Up to 18, the items run from 0 to the maximum, so 10 gives 0..10.
        ' Above 18 they run 0..9 only, so 100 gives the digits for two-press entry.
        initMapToAssignments(grpScores, optKeypadScoreAssignments, Math.Min(j, IIf(j > cKeys, 9, cKeys)))
        AddHandler txtMaxScore.TextChanged, AddressOf txtMaxScore_TextChanged
    End Sub

    Private Sub initInOutCombos()
        padFont = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
        initMapToAssignments(grpInOut, optKeypadInOutAssignments, -1)
    End Sub

    ''' <summary>
    ''' Fills every combo in the group with a blank item plus a list chosen by sMax: 0 gives key
    ''' names, -1 gives In and Out, and a positive number gives scores 0 to sMax. Each combo's Tag
    ''' indexes opt, and a stored value v selects item v + 1, so -1 selects the blank. A value
    ''' beyond the list stays blank; for example, a saved score of 10 against a range of 0..9.
    ''' setKeyTags must have run first.
    ''' </summary>
    Private Sub initMapToAssignments(ByVal grp As GroupBox, ByVal opt() As String, ByVal sMax As Integer)

        Dim cbo As ComboBox = Nothing
        grp.SuspendLayout()

        For Each ctl As Control In grp.Controls
            If TypeOf ctl Is ComboBox Then
                cbo = DirectCast(ctl, ComboBox)
                cbo.Items.Clear()
                cbo.Items.Add("")
                If sMax = 0 Then
                    For i As Integer = 0 To KeyList.Length - 1
                        cbo.Items.Add(KeyList(i))
                    Next i
                    ' Only key combos watch for the Num choice. initKeyCombos is called only from
                    ' Load, so the handler is added once.
                    AddHandler cbo.SelectedIndexChanged, AddressOf cboKey_SelectedIndexChanged
                ElseIf sMax = -1 Then
                    cbo.Items.Add("In")
                    cbo.Items.Add("Out")
                Else
                    For i As Integer = 0 To sMax
                        cbo.Items.Add(i)
                    Next i
                End If
                cbo.Text = ""
                cbo.Font = padFont

                Dim t As Integer = Integer.Parse(cbo.Tag)
                ' An array shorter than 18, such as an empty first-run array, leaves the higher
                ' tags blank.
                If t < opt.Count Then
                    Dim val As Integer = parseInt(opt(t))
                    If val < cbo.Items.Count - 1 Then
                        cbo.SelectedIndex = val + 1
                    End If
                End If
            End If
        Next
        grp.ResumeLayout()
    End Sub


#End Region

    ''' <summary>
    ''' Saved arrays of exactly 18 entries are shown as stored. Any other length is treated as a
    ''' first run, and the presets fill all three grids.
    ''' </summary>
    Private Sub setAssignments()
        'sets assignments depending on their status - copes with "first time" as well
        If optKeypadKeyAssignments.Length = cKeys Then
            setKeyAssignments(optKeypadKeyAssignments)
            setScoreAssignments(optKeypadScoreAssignments)
            setInOutAssignments(optKeypadInOutAssignments)
        Else
            setKeyAssignments(KeyTopsA) 'sets the defaultassignments if nothing define
            ' A maximum of 5 gets the 2-to-5 exhibition layout; any other maximum gets the default
            ' spread from setKeyValues.
            If txtMaxScore.Text = 5 Then setKeys25() Else setKeysToMaxScore() 'ditto scores
            setKeysToInOut() 'sets the In and out keys to 1 and 4
        End If
    End Sub
    ''' <summary>
    ''' spec holds KeyList indexes as strings, with -1 meaning unassigned. The values convert
    ''' implicitly for both the comparison and the index.
    ''' </summary>
    Private Sub setKeyAssignments(ByVal spec() As String)
        'sets the key pad buttons according to the spec
        For i As Integer = 0 To spec.Length - 1
            If spec(i) = -1 Then
                getCbo(grpKeyPadMap, i).Text = ""
            Else
                getCbo(grpKeyPadMap, i).Text = KeyList(spec(i))
            End If
        Next i
    End Sub

    Private Sub cboKey_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Setting the key value to "Num" makes that key generate score values and ignore In-out keys
        Dim c As ComboBox = DirectCast(sender, ComboBox)
        ' A key set back from Num re-enables its score and In/Out combos, but the cleared values
        ' are not restored.
        If c.Text = cLitNum Then
            getCbo(grpScores, c.Tag).Text = ""
            getCbo(grpInOut, c.Tag).Text = ""
        End If
        getCbo(grpScores, c.Tag).Enabled = (c.Text <> cLitNum)
        getCbo(grpInOut, c.Tag).Enabled = (c.Text <> cLitNum)

        c = Nothing
    End Sub

    ''' <summary>
    ''' Score values are written as text; -1 leaves the key without a score.
    ''' </summary>
    Private Sub setScoreAssignments(ByVal spec() As String)
        'sets the score assignments according to the spec
        For i As Integer = 0 To spec.Length - 1
            If spec(i) = -1 Then
                getCbo(grpScores, i).Text = ""
            Else
                getCbo(grpScores, i).Text = spec(i)
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Reads the form that gatherInOutAssignments stores: -1 is blank, 0 is In, and any other value
    ''' is Out.
    ''' </summary>
    Private Sub setInOutAssignments(ByVal spec() As String)
        'sets the In and Out keys accorfing to the spec
        For i As Integer = 0 To spec.Length - 1
            Select Case spec(i)
                Case -1
                    getCbo(grpInOut, i).Text = ""
                Case 0
                    getCbo(grpInOut, i).Text = "In"
                Case Else
                    getCbo(grpInOut, i).Text = "Out"
            End Select

        Next
    End Sub
    Private Sub gatherAssignments()
        gatherKeyAssignments()
        gatherScoreAssignments()
        gatherInOutAssignments()
    End Sub

    ''' <summary>
    ''' ReDim replaces the global array with 18 fresh entries. A blank combo stores -1, and a named
    ''' key stores its KeyList index, matched case-insensitively under Option Compare Text. Text
    ''' that matches no KeyList name leaves the entry Nothing.
    ''' </summary>
    Private Sub gatherKeyAssignments()
        ReDim optKeypadKeyAssignments(cKeys - 1)
        For i As Integer = 0 To optKeypadKeyAssignments.Length - 1
            Dim cbo As String = getCbo(grpKeyPadMap, i).Text
            If cbo = "" Then
                optKeypadKeyAssignments(i) = -1
            Else
                For j As Integer = 0 To KeyList.Length - 1
                    If KeyList(j) = cbo Then
                        optKeypadKeyAssignments(i) = j
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Blank becomes -1; anything else goes through parseInt.
    ''' </summary>
    Private Sub gatherScoreAssignments()
        ReDim optKeypadScoreAssignments(cKeys - 1)
        For i As Integer = 0 To optKeypadScoreAssignments.Length - 1
            Dim cbo As String = getCbo(grpScores, i).Text
            If cbo = "" Then
                optKeypadScoreAssignments(i) = -1
            Else
                optKeypadScoreAssignments(i) = parseInt(cbo)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Blank is -1, In is 0, and every other text is 1, which setInOutAssignments reads back as
    ''' Out.
    ''' </summary>
    Private Sub gatherInOutAssignments()
        ReDim optKeypadInOutAssignments(cKeys - 1)
        For i As Integer = 0 To optKeypadInOutAssignments.Length - 1
            Dim cbo As String = getCbo(grpInOut, i).Text
            If cbo = "" Then
                optKeypadInOutAssignments(i) = -1
            ElseIf cbo = "In" Then
                optKeypadInOutAssignments(i) = 0
            Else
                optKeypadInOutAssignments(i) = 1
            End If
        Next
    End Sub


    Private Sub cmdVoiceTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVoiceTest.Click
        ' Writes the grids to the globals before the test. FormClosing undoes this if Apply is not
        ' used.
        gatherAssignments()
        Dim rnd As New Random(Date.Now.Millisecond)
        Dim i() As Char = {"I"c, "O"c}
        ' The button is enabled only when M or F is chosen, so the F fallback covers just the F
        ' case.
        Dim c As Char = IIf(btnAnnounceM.Checked, "M", "F")
        ' The highest possible total is the maximum per judge times the judge count; for example,
        ' 5 with 3 judges gives a random score from 1 to 15. A zero product falls back to 100.
        ' When scores are not being tested, a random "I" or "O" is announced instead.
        Dim maxValue As Integer = parseInt(txtMaxScore.Text) * optJudgeCount
        If maxValue = 0 Then maxValue = 100
        If btnTestScores.Checked Then
            announceScore(c, rnd.Next(1, maxValue + 1))
        Else
            announceScore(c, i(rnd.Next(0, 2)))
        End If
    End Sub

    Private Sub cmdKPtest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKPtest.Click
        ' The grids are gathered into the globals before the keypads are registered again.
        gatherAssignments()

        ' The In/Out mode flag is set when the scores test option is not selected. Any existing
        ' raw keyboard registration is removed before initializeKeypads runs again, and a failure
        ' makes the dialog return Cancel after Apply.
        showControl.keypadInOut = Not (btnTestScores.Checked)
        If keypadsInitialized Then RawDevice.UnregisterRawDevices(UsagePage.GenericDesktopControls, GenericDesktopControlUsage.Keyboard)
        If Not initializeKeypads() Then
            result = DialogResult.Cancel
        End If

    End Sub

    Private Sub cmdKeytopsA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKeytopsA.Click
        setKeyAssignments(KeyTopsA)
    End Sub

    Private Sub cmdKeytopsB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKeytopsB.Click
        setKeyAssignments(KeyTopsB)
    End Sub

    Private Sub cmdMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMax.Click
        setKeysToMaxScore()
    End Sub

    Private Sub cmd1To5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1To5.Click
        ' After clearing the score grid, fills column 3 from row 5 up to row 1 (tags 17, 14, 10, 6
        ' and 2) with 1 to 5.
        clearCombos(grpScores)
        cboScore53.Text = 1
        cboScore43.Text = 2
        cboScore33.Text = 3
        cboScore23.Text = 4
        cboScore13.Text = 5
    End Sub

    Private Sub cmd2to5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd2to5.Click
        setKeys25()
    End Sub

    Private Sub cmdOutIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutIn.Click
        setKeysToInOut()
    End Sub

#Region " setting of standard values "

    Private Sub setKeysToMaxScore()
        clearCombos(grpScores)
        setKeyValues()
    End Sub

    ''' <summary>
    ''' Row 2, columns 1 to 4 (tags 4 to 7), score 2 to 5; every other key is cleared.
    ''' </summary>
    Private Sub setKeys25()
        clearCombos(grpScores)
        cboScore21.Text = 2
        cboScore22.Text = 3
        cboScore23.Text = 4
        cboScore24.Text = 5
    End Sub

    ''' <summary>
    ''' Tag 8 (row 3, column 1) returns Out, and tag 11 (row 3, column 4) returns In.
    ''' </summary>
    Private Sub setKeysToInOut()
        clearCombos(grpInOut)
        cboIO31.Text = "Out"
        cboIO34.Text = "In"
    End Sub

#End Region
    Private Sub clearCombos(ByVal grp As GroupBox)
        For Each ctl As Control In grp.Controls
            If TypeOf ctl Is ComboBox Then ctl.Text = ""
        Next
    End Sub

    ''' <summary>
    ''' Each digit key of layout A scores its own digit: 0 at tag 16, 1 to 3 on row 4, 4 to 6 on row
    ''' 3, and 7 to 9 on row 2. This layout is used when scores need two key presses.
    ''' </summary>
    Private Sub setKeys010()
        clearCombos(grpScores)
        cboScore51.Text = 0
        cboScore41.Text = 1
        cboScore42.Text = 2
        cboScore43.Text = 3
        cboScore31.Text = 4
        cboScore32.Text = 5
        cboScore33.Text = 6
        cboScore21.Text = 7
        cboScore22.Text = 8
        cboScore23.Text = 9
    End Sub

    ''' <summary>
    ''' Builds the default score spread for the current maximum. Above 10, scores run 1, 2, 3 and so
    ''' on along tags 0 to 17, skipping Num keys; for example, a maximum of 12 with layout A leaves
    ''' tag 0 (Num) empty, gives tags 1 to 12 the scores 1 to 12, and lowers maxKeyVal to 17. Up to
    ''' 10, the nested checks place 1 to 3 on row 4, 4 to 6 on row 3, 7 to 9 on row 2 and 10 at tag
    ''' 2, stopping at the maximum.
    ''' </summary>
    Private Sub setKeyValues()
        'sets the key values starting at zero, then measure - 1 to 5 for exhibitions is the most common
        'but may be up to 10
        'initially set 1 ... 5 then 2 ...10
        Dim maxValue As Integer = parseInt(txtMaxScore.Text)
        ' With zero scoring on, the key at tag 16 returns 0, although the loop below can overwrite
        ' it.
        If chkZero.Checked Then cboScore51.Text = 0
        ' Reset on each call and lowered only in the branch below, so for a maximum of 10 or less
        ' it stays 18.
        maxKeyVal = cKeys 'ie max value whilst key pad is capable of taking a 2-key entry
        If maxValue > 10 Then
            'key list starts with 0 for max of 100, 1 - 5 for 5 or 10, set the top numbers next
            'set the score up the column starting at 1 row 3 to 5
            Dim col As Integer = 1
            Dim i As Integer = 0
            Do
                If getCbo(grpKeyPadMap, i).Text = cLitNum Then
                    maxKeyVal -= 1
                Else
                    getCbo(grpScores, i).Text = col
                    col += 1
                    If col > maxValue Then Exit Do
                End If
                i += 1
            Loop Until i > 17
            Exit Sub
        End If
        cboScore41.Text = 1
        If maxValue <> 1 Then
            cboScore42.Text = 2
            If maxValue <> 2 Then
                cboScore43.Text = 3
                If maxValue <> 3 Then
                    cboScore31.Text = 4
                    If maxValue <> 4 Then
                        cboScore32.Text = 5
                        If maxValue <> 5 Then
                            cboScore33.Text = 6
                            If maxValue <> 6 Then
                                cboScore21.Text = 7
                                If maxValue <> 7 Then
                                    cboScore22.Text = 8
                                    If maxValue <> 8 Then
                                        cboScore23.Text = 9
                                        If maxValue <> 9 Then
                                            cboScore13.Text = 10
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

#Region " setup tooltips "
    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(grpKeyPadMap, "Set the map to correspond with your keypad keys")
            .SetToolTip(grpKeyPreset, "Quickly set typical key layouts")
            .SetToolTip(grpScores, "Set the score value to want to be returned by each key")
            .SetToolTip(grpScorePreset, "Quickly set common score assignments")
            .SetToolTip(grpInOut, "Set the keys you want returned ""In"" and ""Out""")
            .SetToolTip(grpIOPreset, "Quickly set a common In/Out assignment")
            .SetToolTip(lblMaxScore, "Type the maximum score that each judge can enter")
            .SetToolTip(chkZero, "Tick if a judge presses 0 when his own image is being displayed (and so gains the avaerage of the other judges' scores)")
            .SetToolTip(btnSumScores, "Select if the sum of the judges score is to be recorded")
            .SetToolTip(btnAverageScores, "Select if the average of the judges score is to be recorded - rounded to the nearest mark")
            .SetToolTip(chkAnonScoring, "If unticked, the score awarded by each judge will be shown individually." & vbCr &
                        "If ticked, only the total score will be shown")
            .SetToolTip(txtAnnounceDelay, "Adds a delay between announcng the score and showing the next image" & vbCr &
                        "use with caution as it extends judging times considerably")
            .SetToolTip(cmdVoiceTest, "Plays the announcement of a random score")
            .SetToolTip(cmd1To5, "Click to set row 3 from 1 to 5")
            .SetToolTip(cmd2to5, "Click to set the exhibition scoring standard of 2 to 5")
            .SetToolTip(cmdMax, "Click to set the key assigments to the default settings for your maximum score")
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Locks the presets, Apply and all three grids. Load uses it around setup, and the maximum
    ''' score handler uses it while the value is invalid.
    ''' </summary>
    Private Sub enableButtons(ByVal tf As Boolean)
        cmdKeytopsA.Enabled = tf
        cmdKeytopsB.Enabled = tf
        cmd1To5.Enabled = tf
        cmd2to5.Enabled = tf
        cmdMax.Enabled = tf
        cmdOutIn.Enabled = tf
        cmdApply.Enabled = tf
        grpKeyPadMap.Enabled = tf
        grpScores.Enabled = tf
        grpInOut.Enabled = tf
    End Sub

    Private Sub cboJudgeOpts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJudgeOpts.SelectedIndexChanged
        lblSelect.Text = IIf(cboJudgeOpts.SelectedIndex = 0, "selects it", "select it")
    End Sub

    ''' <summary>
    ''' On a valid maximum, the current score choices are gathered into the global array and used to
    ''' refill the lists rebuilt for the new range; the default layout then replaces them. Above
    ''' maxKeyVal, the grid switches to one digit per key, and a label asks for two key presses,
    ''' with a hint for scoring 100.
    ''' </summary>
    Private Sub txtMaxScore_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If maxScoreValid() Then
            Dim j As Integer = parseInt(txtMaxScore.Text)
            lblTwoPresses.Visible = False
            gatherScoreAssignments()
            initMapToAssignments(grpScores, optKeypadScoreAssignments, Math.Min(j, IIf(j > cKeys, 9, cKeys)))
            If parseInt(txtMaxScore.Text) > maxKeyVal Then
                setKeys010()
                lblTwoPresses.Text = "Enter scores with two keypad key presses"
                If txtMaxScore.Text = 100 Then
                    lblTwoPresses.Text += " - score 100 with 0*"
                End If
                lblTwoPresses.Visible = True
            Else
                setKeysToMaxScore()
            End If
            enableButtons(True)
        Else
            enableButtons(False)
        End If
    End Sub
    Private Function maxScoreValid()
        ' The valid range for the maximum is 1 to 100, per the bounds passed to isInvalid.
        Return Not (isInvalid(txtMaxScore.Text, "The maximum score per judge", True, False, False, 1, 100, Nothing, Nothing, False, False, False, False, False, False))
    End Function
    Private Sub chkZero_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkZero.CheckedChanged
        ' Reapplies the default score layout for the current maximum, replacing any hand-edited
        ' scores.
        If parseInt(txtMaxScore.Text) > maxKeyVal Then
            setKeys010()
        Else
            setKeysToMaxScore()
        End If
    End Sub

    ''' <summary>
    ''' Searches linearly by Tag and returns Nothing when no combo in the group carries the tag, so
    ''' callers depend on setKeyTags having run.
    ''' </summary>
    Private Function getCbo(ByVal grp As GroupBox, ByVal tag As Integer) As ComboBox
        'returns the combo box with the corresponding tag
        For Each ctl As Control In grp.Controls
            If TypeOf ctl Is ComboBox Then
                If ctl.Tag = tag Then Return DirectCast(ctl, ComboBox)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Gives the matching cells of the three grids the same index. Cell names read row then column,
    ''' and row 5 has only columns 1 and 3, which take 16 and 17.
    ''' </summary>
    Private Sub setKeyTags()
        cboKey11.Tag = 0
        cboKey12.Tag = 1
        cboKey13.Tag = 2
        cboKey14.Tag = 3

        cboKey21.Tag = 4
        cboKey22.Tag = 5
        cboKey23.Tag = 6
        cboKey24.Tag = 7

        cboKey31.Tag = 8
        cboKey32.Tag = 9
        cboKey33.Tag = 10
        cboKey34.Tag = 11

        cboKey41.Tag = 12
        cboKey42.Tag = 13
        cboKey43.Tag = 14
        cboKey44.Tag = 15

        cboKey51.Tag = 16
        cboKey53.Tag = 17


        cboScore11.Tag = 0
        cboScore12.Tag = 1
        cboScore13.Tag = 2
        cboScore14.Tag = 3

        cboScore21.Tag = 4
        cboScore22.Tag = 5
        cboScore23.Tag = 6
        cboScore24.Tag = 7

        cboScore31.Tag = 8
        cboScore32.Tag = 9
        cboScore33.Tag = 10
        cboScore34.Tag = 11

        cboScore41.Tag = 12
        cboScore42.Tag = 13
        cboScore43.Tag = 14
        cboScore44.Tag = 15

        cboScore51.Tag = 16
        cboScore53.Tag = 17

        cboIO11.Tag = 0
        cboIO12.Tag = 1
        cboIO13.Tag = 2
        cboIO14.Tag = 3

        cboIO21.Tag = 4
        cboIO22.Tag = 5
        cboIO23.Tag = 6
        cboIO24.Tag = 7

        cboIO31.Tag = 8
        cboIO32.Tag = 9
        cboIO33.Tag = 10
        cboIO34.Tag = 11

        cboIO41.Tag = 12
        cboIO42.Tag = 13
        cboIO43.Tag = 14
        cboIO44.Tag = 15

        cboIO51.Tag = 16
        cboIO53.Tag = 17
    End Sub

    Private Sub btnAnnounceM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnounceM.CheckedChanged, btnAnnounceF.CheckedChanged, btnAnnounceNone.CheckedChanged
        ' Shared by all three announce radios: the voice test and the delay panel are available
        ' only when a voice is chosen.
        cmdVoiceTest.Enabled = btnAnnounceM.Checked Or btnAnnounceF.Checked
        pnlDelay.Visible = cmdVoiceTest.Enabled
    End Sub

    Private Sub lnkShowAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkShowAbout.LinkClicked
        showAbout("")
    End Sub

End Class

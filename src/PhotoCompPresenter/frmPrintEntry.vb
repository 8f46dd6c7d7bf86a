' Edits the score, hold-back state, awards and title of one print entry in a dialog. Assigning
' entryRecord snapshots the entry's score, flags and awards so Cancel can put them back. The Shown
' handler lays out only the panels that showControl enables, centred as one row, then either
' focuses the score box or opens a keypad scoring form and routes raw input. Typed scores pass
' through txtScore_TextChanged, which gates Apply; cmdApply_Click then sums the '+'-separated
' parts via scoreElem, reranks the class and calls endUp to store the title and close with OK. The
' shared inProcess flag suppresses text-change and raw-input handling during programmatic updates.
Option Compare Text

Public Class frmPrintEntry

    Private WithEvents keypadScoreForm As frmKeypadScore

    ''' <summary>
    ''' The fields from here to iAwards hold the entry as it was when assigned, and only
    ''' cmdCancel_Click reads them back.
    ''' </summary>
    Private iScore As Single = 0
    Private iUserRank As Integer = 0
    Private iPreSelected As Boolean = False
    Private iAccepted As Boolean = False
    Private iIsAwdCandidate As Boolean = False
    Private iAwards As New Collection  'collection of awards held against entry

    ''' <summary>
    ''' usingKeypads stays True while the keypad form is collecting scores, so rawInput_Handler
    ''' ignores input until keypadScoresCompleteHandler clears it.
    ''' </summary>
    Private usingKeypads As Boolean = False
    Private inProcess As Boolean = False
    Private _EntryRecord As clsEntry = Nothing

    Public Property entryRecord As clsEntry
        Get
            Return _EntryRecord
        End Get
        Set(value As clsEntry)
            _EntryRecord = value
            With _EntryRecord
                iScore = .baseScore
                iAccepted = .IsAccepted
                iPreSelected = .PreSelected
                iIsAwdCandidate = .isAwdCandidate
                ' Each award is added to iAwards, a separate collection, so the later
                ' .awards.Clear() in cmdCancel_Click leaves the snapshot intact.
                For Each award In .awards
                    iAwards.Add(award)
                Next
            End With
        End Set
    End Property

    Private Sub frmPrintEntry_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Text = My.Application.Info.Title
        If optDebug Then Me.Text = Me.Name
        With _EntryRecord
            lblID.Text = .id
            lblEntrant.Text = .entrant.QualShortName
            txtTitleDesc.Text = .QualText
            ' inProcess makes txtScore_TextChanged return at once, so loading the stored score
            ' neither revalidates it nor disables Apply.
            inProcess = True
            txtScore.Text = .formattedScore
            setHeldText(.held)
            inProcess = False
        End With
        ' The hold button appears only when the score panel is hidden, so hold-back mode and score
        ' entry never share the bar.
        pnlScore.Visible = showControl.score Or showControl.keypadInOut  ' when using keypads, the score panel will only contain a label
        cmdHeldBack.Visible = Not pnlScore.Visible
        pnlAward.Visible = showControl.awards
        cmdAwards.Visible = pnlAward.Visible
        ' Each visible control adds its width plus a 50 pixel gap, and the trailing gap is
        ' removed; a 100 wide hold button and a 300 wide award panel give 150 + 350 - 50 = 400.
        Dim barWidth = (If(cmdHeldBack.Visible, cmdHeldBack.Width + 50, 0)) +
            (If(pnlScore.Visible, pnlScore.Width + 50, 0)) +
            (If(pnlAward.Visible, pnlAward.Width + 50, 0)) - 50
        If barWidth > 0 Then
            ' Controls are placed left to right as hold, awards, score; on a 1000 wide form the
            ' 400 bar starts at 300 and the award panel lands at 450.
            Dim nextControl As Integer = (Me.Width - barWidth) / 2
            If cmdHeldBack.Visible Then
                cmdHeldBack.Left = nextControl
                nextControl = nextControl + cmdHeldBack.Width + 50
                ' In hold-back mode Apply is usable at once and Cancel is hidden.
                cmdApply.Enabled = True
                cmdCancel.Visible = False
            End If
            If pnlAward.Visible Then
                pnlAward.Left = nextControl
                nextControl = nextControl + pnlAward.Width + 50
                buildAwards()
            End If
            If pnlScore.Visible Then
                pnlScore.Left = nextControl
            End If
        End If
        ' Pinning the maximum size to the current size stops the user enlarging the dialog.
        Me.MaximumSize = Me.Size
        setToolTips()
        If showControl.useKeypads Then
            keypadScoreForm = New frmKeypadScore()
            With keypadScoreForm
                .enableKeypads()
                .cmdApply.Visible = True
                .Show()
            End With
            usingKeypads = True
            ' This subscription is removed again in frmPrintEntry_FormClosing.
            AddHandler Windows.RawInput.RawDevice.RawInput, AddressOf rawInput_Handler
        Else
            If Me.pnlScore.Visible Then txtScore.Focus()
        End If
        If optAnnounceTitle Then speak(_EntryRecord.Text)
        ' A saved position outside the control screen, or outside the image screen when there is
        ' no control screen, is replaced by one centred on that screen.
        If controlScreen() IsNot Nothing Then
            If Not controlScreen.Bounds.Contains(New Point(optPrintScoreFormX, optPrintScoreFormY)) Then
                optPrintScoreFormY = (controlScreen.Bounds.Height - Me.Height) / 2
                optPrintScoreFormX = controlScreen.WorkingArea.Left + (controlScreen.WorkingArea.Width - Me.Width) / 2
            End If
        Else
            If Not imageScreen.Bounds.Contains(New Point(optPrintScoreFormX, optPrintScoreFormY)) Then
                optPrintScoreFormY = (imageScreen.Bounds.Height - Me.Height) / 2
                optPrintScoreFormX = imageScreen.WorkingArea.Left + (imageScreen.WorkingArea.Width - Me.Width) / 2
            End If
        End If
        Me.Location = New Point(optPrintScoreFormX, optPrintScoreFormY)
        ' Attached only after the initial placement, so later user moves persist the position for
        ' the next entry shown.
        AddHandler Me.Move, AddressOf frmPrintEntry_Move
    End Sub

    Private Sub speak(txt As String)
        Dim result As String = ""
        Dim firstNum As Boolean = True
        ' Walks backwards, dropping the run of digits at the end and turning '_', '(' and ')' into
        ' spaces, so "Sunset_12" becomes "Sunset ".
        For idxChar As Integer = txt.Length - 1 To 0 Step -1
            If Not (firstNum And IsNumeric(txt(idxChar))) Then
                result = CStr(IIf("_()".Contains(txt(idxChar)), " ", txt.Chars(idxChar))) & result
                firstNum = False
            End If
        Next
        ' A dash left before dropped digits is also trimmed, so "Sunset-3" is spoken as "Sunset".
        If result.Length > 0 AndAlso result(result.Length - 1) = "-" Then result = result.Substring(0, result.Length - 1)
        synthesizer.Speak(result)
    End Sub

    Private Sub frmPrintEntry_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        RemoveHandler Windows.RawInput.RawDevice.RawInput, AddressOf rawInput_Handler
        If keypadScoreForm IsNot Nothing Then
            If keypadScoreForm.Visible Then
                ' While the keypad form is still visible, closing is refused, so keypad scoring
                ' has to finish or be hidden first.
                e.Cancel = True
                Exit Sub
            Else
                keypadScoreForm.Close()
            End If
        End If
    End Sub

    Private Sub keypadScoresCompleteHandler(result As Single) Handles keypadScoreForm.keypadScoresComplete
        ' TextChanged is detached for the whole handler so any score text change made here does
        ' not disable Apply.
        RemoveHandler txtScore.TextChanged, AddressOf txtScore_TextChanged
        cmdApply.Enabled = True
        usingKeypads = False
        applyKeyPadScore(result, _EntryRecord, txtScore.Text)
        ' Pumps messages until the keypad form has a window handle before hiding it.
        While Not keypadScoreForm.IsHandleCreated
            System.Windows.Forms.Application.DoEvents()
        End While
        keypadScoreForm.Visible = False  'may already be closed
        ' With autoAdvance the dialog closes with OK straight after the keypad result.
        If showControl.autoAdvance Then endUp()
        AddHandler txtScore.TextChanged, AddressOf txtScore_TextChanged
    End Sub

    Public Sub rawInput_Handler(sender As Object, e As Windows.RawInput.RawInputEventArgs)
        ' SendKeys below waits for processing, which can raise further raw input; inProcess drops
        ' those nested events.
        If inProcess Or usingKeypads Then Exit Sub
        inProcess = True
        Dim aKey As clsKeypad = getKey(e)
        If aKey IsNot Nothing Then
            If aKey.IsKeyBoard Then
                ' Keyboard-type keypad keys are replayed as keystrokes with any pending modifier,
                ' and the modifier is cleared after one use.
                My.Computer.Keyboard.SendKeys(kbModifier & aKey.SendKeysValue, True)
                kbModifier = ""
            End If
        End If
        inProcess = False
    End Sub

    Private Sub cmdHeld_Click(sender As Object, e As EventArgs) Handles cmdHeldBack.Click
        ' The button text doubles as the state: "Hold" switches to held, "Held" switches back, and
        ' the record takes the new value before the dialog closes without a DialogResult.
        setHeldText(cmdHeldBack.Text = "Hold")
        _EntryRecord.held = (cmdHeldBack.Text = "Held")  ' will toggle the current value
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        If Not showControl.keypadInOut And Not showControl.holdBackOnly Then
            If pnlScore.Visible Then
                With _EntryRecord
                    .score = 0
                    ' The score is rebuilt from zero by summing each non-blank part, so "7+8.5"
                    ' stores 15.5 when the class allows half marks; a rejected part adds 0.
                    For Each ms As String In txtScore.Text.Split("+")
                        If ms.Trim() <> "" Then .score += scoreElem(ms.Trim())
                    Next
                    'recalculate ranking
                    If Not showControl.keypadInOut And Not showControl.holdBackOnly Then
                        If showControl.rankAfterScore Or showControl.awards Then
                            _EntryRecord.entryClass.rankEntries(False)
                        End If
                    End If
                End With
            End If
        End If
        endUp()
    End Sub

    Private Sub endUp()
        ' The edited title is written back here for both Apply and keypad auto-advance.
        _EntryRecord.Text = txtTitleDesc.Text.Trim()
        If _EntryRecord.Text.EndsWith(" (Q)") Then _EntryRecord.Text = _EntryRecord.Text.Substring(0, _EntryRecord.Text.Length - 4)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    'convert score to numeric. If scores are in halves, this will add a half mark (.5)
    Private Function scoreElem(s As String) As Single
        Dim result As Single
        Dim halfmark As Single = 0
        ' Any '.' counts as a half mark and discards what follows, so "7.5" and "7.9" both give
        ' 7.5, while ".5" leaves an empty string and is rejected.
        Dim halfIndicator As Integer = s.IndexOf(".")
        If halfIndicator > -1 Then
            halfmark = 0.5
            If halfIndicator > 0 Then
                s = s.Substring(0, halfIndicator)
            Else
                s = ""
            End If
        End If
        ' Rejected when a half mark is used in a class without half marks, when the text is not
        ' numeric, or when the value exceeds currClass.MaxScore; the user is told and 0 is
        ' returned.
        hasError = halfmark > 0 And currClass.UseHalfMarks = False
        If Not IsNumeric(s) Then
            hasError = True
        Else
            If parseInt(s) + halfmark > currClass.MaxScore Then hasError = True
        End If
        If hasError Then
            MsgBox("Invalid score - " & s)
            result = 0
        Else
            result = parseInt(s) + halfmark
        End If
        Return result
    End Function

    'Raised when the user selects the 'Awards' button
    Private Sub cmdAwards_Click(sender As Object, e As EventArgs) Handles cmdAwards.Click
        Dim awardsForm As New frmUpdateAwards()
        awardsForm.StartPosition = FormStartPosition.CenterParent
        awardsForm.ShowDialog()
        awardsForm.Dispose()
        ' Rebuilds the list because the set of available awards may have changed in the dialog.
        buildAwards()
    End Sub

    'Use this method to restore the current item to the store if required
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Only score, accepted, preselected, candidate flags and awards are restored; the held
        ' flag and title are not part of the snapshot.
        With _EntryRecord
            'restore original values
            .score = iScore
            .IsAccepted = iAccepted
            .PreSelected = iPreSelected
            .isAwdCandidate = iIsAwdCandidate
            'restore original awards
            .awards.Clear()
            For Each award As clsAward In iAwards
                .awards.Add(award)
            Next
        End With
        Me.Close()
    End Sub

    Private Sub frmPrintEntry_Move(sender As Object, e As EventArgs)
        optPrintScoreFormX = Me.Location.X
        optPrintScoreFormY = Me.Location.Y
    End Sub

    Private Sub cboAwards_Click(sender As Object, e As EventArgs) Handles cboAwards.Click
        ' With only the placeholder in the list, picking it does not change the index, so the
        ' click runs the selection logic directly.
        If cboAwards.Items.Count = 1 Then
            cboAwards_SelectedIndexChanged(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Attached by hand in buildAwards rather than through Handles, so it can be detached while the
    ''' list is refilled.
    ''' </summary>
    Private Sub cboAwards_SelectedIndexChanged(sender As Object, e As EventArgs)
        If cboAwards.Text = "- assign an award to this entry -" Then
            Dim assignAwdDlg As New frmAssignAward()
            assignAwdDlg.entryRecord = _EntryRecord
            assignAwdDlg.ShowDialog()
            assignAwdDlg.Dispose()
        Else
            If MsgBox("Are you sure you want to remove " & cboAwards.Text & "?", MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                _EntryRecord.removeAward(cboAwards.Text)
            End If
        End If
        ' Ranking, the list and Apply are refreshed whether an award was assigned, removed or the
        ' prompt declined.
        _EntryRecord.entryClass.rankEntries(False)
        buildAwards()
        cmdApply.Enabled = True
    End Sub

    Private Sub buildAwards()
        With cboAwards
            ' The placeholder is always last, so with no awards index 0 is the placeholder itself.
            .Items.Clear()
            For Each award As clsAward In _EntryRecord.awards
                .Items.Add(award)
            Next
            .Items.Add("- assign an award to this entry -")
            ' Selecting index 0 with the handler detached stops a rebuild from opening the assign
            ' dialog or a removal prompt.
            RemoveHandler .SelectedIndexChanged, AddressOf cboAwards_SelectedIndexChanged
            .SelectedIndex = 0
            AddHandler .SelectedIndexChanged, AddressOf cboAwards_SelectedIndexChanged
        End With
    End Sub

    Private Sub txtScore_KeyUp(sender As Object, e As KeyEventArgs) Handles txtScore.KeyUp
        ' Backspace clears the whole score rather than one character.
        If e.KeyCode = Keys.Back Then
            txtScore.Text = ""
            e.Handled = True
        End If
    End Sub

    Private Sub txtScore_TextChanged(sender As Object, e As EventArgs) Handles txtScore.TextChanged
        If inProcess Then Exit Sub
        ' Apply stays disabled if any part fails isInvalid, because the early Exit Sub skips
        ' re-enabling it.
        cmdApply.Enabled = False
        If txtScore.Text.Trim <> "" Then
            For Each m As String In txtScore.Text.Split("+")
                Dim half As Boolean = m.Contains(",")
                Dim fullMark As Boolean = m.Contains("=")
                Dim n As String = m.Replace(",", "").Replace("=", "")
                If isInvalid(n, "The score", True, False, False, 0, showControl.maxScore, Nothing, Nothing, False, False, False, False, True, False) Then Exit Sub
                ' Smart scoring: with a maximum of 20, "7" becomes 17, "7," stays 7 and "=" gives
                ' 20. With a maximum of 10 or less a digit is the score, as in the show, and a
                ' digit that comes to more than the maximum leaves Apply disabled. Only the first
                ' part is processed.
                If optPrintUseSmartScoring AndAlso showControl.maxScore <= 20 Then
                    ' inProcess keeps the rewrite of txtScore from re-entering this handler.
                    inProcess = True
                    txtScore.Text = IIf(fullMark, showControl.maxScore, IIf(half Or showControl.maxScore <= 10, parseInt(n), parseInt(n) + 10))
                    inProcess = False
                    If parseInt(txtScore.Text) > showControl.maxScore Then Exit Sub
                    Exit For
                End If
            Next
        End If
        cmdApply.Enabled = True
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        showAbout("")
    End Sub

    Private Sub setToolTips()
        ToolTip.SetToolTip(Me.lblScore, "Enter the score for this image")
        ToolTip.SetToolTip(Me.lblAwards,
                           "Select '- assign an award to this entry -'to assign an award to this entry" & vbCr _
                          & "Click on an existing award to remove it from the entry.")
        ToolTip.SetToolTip(Me.cmdAwards, "Update the list of available awards")
    End Sub

    Private Sub setHeldText(held As Boolean)
        ' The button text set here is the state that cmdHeld_Click reads.
        With cmdHeldBack
            If held Then
                .Text = "Held"
                .Font = New System.Drawing.Font(.Font, System.Drawing.FontStyle.Bold)
            Else
                .Text = "Hold"
                .Font = New System.Drawing.Font(.Font, System.Drawing.FontStyle.Regular)
            End If
        End With
    End Sub
End Class

' Full-screen form that shows the current image and turns mouse clicks, keystrokes and
' control-form events into navigation, scoring and ranking actions. When the control screen
' differs from the image screen, it opens a separate control form, and that form's events update
' currEntry and redraw its score here. Keystrokes go through convertKeyboardKey to a KeyAction and
' value, then to actionKeyboardKey, and activateKeyBoard attaches or detaches that handler on
' every participating form as one group. Closing is refused while the keypad score form is
' visible.
Option Compare Text
Imports cmImage.cmImage

Public Class frmDisplayImage

    Friend WithEvents displayControlForm As frmDisplayControl = Nothing
    Friend WithEvents titleForm As frmTitleLine
    Private Sub frmDisplayImage_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        '------------
        lblEvaluationOnly.Visible = Not validlicence()
        ' Centres the evaluation label vertically, e.g. a form Height of 800 and label Height of
        ' 40 gives Top 380.
        lblEvaluationOnly.Top = (Me.Height - lblEvaluationOnly.Height) / 2
        '------------
        If controlScreen() IsNot imageScreen() Then
            displayControlForm = New frmDisplayControl
            displayControlForm.Show()
        End If
        titleForm = New frmTitleLine(Me)
        If displayControlForm IsNot Nothing Then
            ' With no delay, each entry's current held-back state is copied to wasHeldBack and
            ' counted, and all scores are totalled.
            If showControl.delay <= 0 Then
                heldBackCount = 0
                Dim totalScores As Integer = 0
                For Each thisEntry As clsEntry In imageSet
                    thisEntry.wasHeldBack = thisEntry.isHeldBack
                    If thisEntry.isHeldBack Then heldBackCount += 1
                    totalScores += thisEntry.score
                Next
                ' If nothing has been scored yet and the show is not hold-back-only, the snapshot
                ' just taken is discarded and the count reset.
                If Not showControl.holdBackOnly And totalScores = 0 Then
                    heldBackCount = 0
                    For Each thisEntry As clsEntry In imageSet
                        thisEntry.wasHeldBack = False
                    Next
                End If
                ' Shows e.g. "3 held back", or a blank label when the count is zero.
                displayControlForm.lblHBC.Text = IIf(heldBackCount = 0, "", heldBackCount & " held back")
            End If
        End If
        ' Runs only after the control and title forms exist.
        initDisplay()
        cmImage.EnableCrop = optPDIAllowCrop
        cmImage.MarqueeColour = cropMarqueeColour
    End Sub

    Private Sub frmDisplayImage_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp, titleForm.MouseUp
        ' A left click passes True to goToNextImage and any other button passes False; clicks are
        ' ignored during a keypad cycle.
        If Not inKeyPadCycle Then goToNextImage(e.Button = System.Windows.Forms.MouseButtons.Left)
    End Sub

    ''' <summary>
    ''' Each enable call adds one more subscription per event and each disable removes one, so
    ''' repeated enables make every key act once per subscription.
    ''' </summary>
    Public Sub activateKeyBoard(enable As Boolean)
        If enable Then
            AddHandler Me.KeyUp, AddressOf keyboard_KeyUp
            AddHandler titleForm.KeyUp, AddressOf keyboard_KeyUp
            If displayControlForm IsNot Nothing Then
                With displayControlForm
                    AddHandler .KeyUp, AddressOf keyboard_KeyUp
                    AddHandler .scoreKeyUp, AddressOf keyboard_KeyUp
                    AddHandler .cmImage.KeyUp, AddressOf keyboard_KeyUp
                End With
            End If
        Else
            RemoveHandler Me.KeyUp, AddressOf keyboard_KeyUp
            RemoveHandler titleForm.KeyUp, AddressOf keyboard_KeyUp
            If displayControlForm IsNot Nothing Then
                With displayControlForm
                    RemoveHandler .KeyUp, AddressOf keyboard_KeyUp
                    RemoveHandler .scoreKeyUp, AddressOf keyboard_KeyUp
                    RemoveHandler .cmImage.KeyUp, AddressOf keyboard_KeyUp
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Translation and action are split so other callers can raise actions directly, as
    ''' keypadAcceptEvent does.
    ''' </summary>
    Public Sub keyboard_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim kAction As KeyAction
        Dim kValue As Integer = 0
        convertKeyboardKey(e.KeyValue, kAction, kValue)
        actionKeyboardKey(kAction, kValue)
    End Sub
    Friend Sub convertKeyboardKey(k As Windows.Forms.Keys, ByRef kAction As KeyAction, ByRef kValue As Integer)
        ' A lone Shift press yields the null action.
        kAction = KeyAction.null
        If k = Keys.ShiftKey Then Exit Sub
        ' ModifierKeys only reports Shift, Control and Alt, so this branch runs whenever any of
        ' them is held; Shift+= gives plus, Shift+/ help and Shift+8 star.
        If Form.ModifierKeys And (Keys.Modifiers Or Keys.KeyCode) Then
            Select Case k
                Case Keys.Oemplus
                    kAction = KeyAction.plus
                Case Keys.OemQuestion
                    kAction = KeyAction.help
                Case Keys.D8
                    kAction = KeyAction.star
            End Select
        Else
            If k >= Keys.D0 And k <= Keys.D9 Then
                'Numeric key
                kAction = KeyAction.numeric
                ' Top-row digits and keypad digits give the same value, e.g. D7 or NumPad7 both
                ' give 7.
                kValue = k - Keys.D0
            End If
            If k >= Keys.NumPad0 And k <= Keys.NumPad9 Then
                'Numeric key
                kAction = KeyAction.numeric
                kValue = k - Keys.NumPad0
            End If
            If kAction Then Exit Sub
            Select Case k
                Case Keys.Oemcomma
                    kAction = KeyAction.comma
                Case Keys.F1
                    kAction = KeyAction.help
                Case Keys.Delete
                    kAction = KeyAction.delete
                Case Keys.Back
                    kAction = KeyAction.clear
                Case Keys.Left
                    kAction = KeyAction.backward
                Case Keys.Return, Keys.Right
                    kAction = KeyAction.forward
                Case Keys.Up
                    kAction = KeyAction.hold
                Case Keys.Down
                    kAction = KeyAction.release
                Case Keys.OemMinus, Keys.Subtract
                    kAction = KeyAction.minus
                Case Keys.End, Keys.Escape
                    kAction = KeyAction.endup
                Case Keys.OemPeriod, Keys.Decimal  '190 is main keyboard, 110 is numeric pad
                    kAction = KeyAction.half
                Case Keys.Multiply
                    kAction = KeyAction.star
                Case Keys.Space
                    kAction = KeyAction.titleToggle
                ' Oemplus and OemQuestion reach this case only with no modifier held, so they give
                ' max, not plus or help.
                Case Keys.Oemplus, Keys.OemQuestion, Keys.Divide
                    kAction = KeyAction.max
                Case Keys.Add
                    kAction = KeyAction.plus
                Case Keys.G
                    kAction = KeyAction.go
                Case Keys.A
                    kAction = KeyAction.award
                Case Keys.OemQuotes
                    kAction = KeyAction.rank
            End Select
        End If
        ' This block runs for both branches, so these letters act whatever modifier is held; B, E
        ' and D keep whatever action was set above.
        Select Case k
            Case Keys.B, Keys.E, Keys.D
            Case Keys.G
                kAction = KeyAction.go
            Case Keys.A
                kAction = KeyAction.award
            ' F, S, T, H and C give rosette values 1 to 5 in that order.
            Case Keys.F
                kAction = KeyAction.rosette
                kValue = 1
            Case Keys.S
                kAction = KeyAction.rosette
                kValue = 2
            Case Keys.T
                kAction = KeyAction.rosette
                kValue = 3
            Case Keys.H
                kAction = KeyAction.rosette
                kValue = 4
            Case Keys.C
                kAction = KeyAction.rosette
                kValue = 5
        End Select
    End Sub

    Private Sub displayImage_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If keypadScoreForm IsNot Nothing Then
            If keypadScoreForm.Visible Then
                ' Refuses to close while the keypad score form is on screen.
                e.Cancel = True
                Exit Sub
            End If
        End If
        '----------
        If displayControlForm IsNot Nothing Then
            ' The control form is closed before terminateDisplay runs.
            displayControlForm.Close()
        End If
        terminateDisplay(False)
    End Sub

    Private Sub userQuitEvent() Handles displayControlForm.userQuit
        ' Closes only if both forms have live window handles.
        If Me.IsHandleCreated Then
            If displayControlForm.IsHandleCreated Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub keypadAcceptEvent() Handles displayControlForm.keypadAccept
        actionKeyboardKey(KeyAction.keypadAccept, 0)
    End Sub

    Private Sub userNavigateEvent(left As Boolean) Handles displayControlForm.userNavigate
        goToNextImage(left)
    End Sub

    Private Sub setScoreEvent(score As Single) Handles displayControlForm.setScore
        With currEntry
            .score = score
            ' A zero score also clears the star and the user rank.
            If score = 0 Then
                .hasStar = False
                .userRank = 0
            End If
        End With
        showScoreLine()
    End Sub

    Private Sub setRankEvent(rank As String) Handles displayControlForm.setRank
        With currEntry
            ' An empty rank clears both star and rank, a number sets the rank, "*" sets the star,
            ' and any other text changes nothing but still redraws.
            If rank = "" Then
                .hasStar = False
                .userRank = 0
            ElseIf IsNumeric(rank) Then
                .userRank = parseInt(rank)
            ElseIf rank = "*" Then
                .hasStar = True
            End If
        End With
        showScoreLine()
    End Sub

    Private Sub showScoreLine()
        setScoreString(currEntry.score)
        displayScore(currEntry.score)
    End Sub
    Private Sub setHeldBackEvent(isHeld As Boolean) Handles displayControlForm.setHeldBack
        ' The held-back flag is stored on the current entry before the score is redrawn.
        currEntry.flagState = isHeld
        displayScore(-1.0F)
    End Sub
End Class

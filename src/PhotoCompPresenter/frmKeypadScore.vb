' Collects judges' scores from hardware keypads for the current image and turns them into one
' result. On load the form builds one score box and one average label per keypad, cloned from the
' total box and label. enableKeypads then attaches kp_rawInput_Handler to raw device input. That
' handler maps each key press to a keypad's Score, refreshes the averages and total, and, with
' auto-advance on and every keypad scored, calls acceptKeypadScores. acceptKeypadScores commits
' each keypad's score, computes a total or In/Out result, raises keypadScoresComplete and detaches
' the handler. A Score or Buffer of -1 means nothing entered yet.
Option Compare Text

Imports Windows.RawInput


Public Class frmKeypadScore

    ''' <summary>
    ''' keypadScoreReceived follows each score entered outside test mode and each keypad reset;
    ''' keypadScoresComplete carries the total score, or 0 for In and 1 for Out; keypadScoresAction
    ''' passes the keyboard entry for endup, forward and backward keys.
    ''' </summary>
    Friend Delegate Sub keypadScoreReceivedEventHandler(ByVal kp As clsKeypad)
    Friend Event keypadScoreReceived As keypadScoreReceivedEventHandler
    Friend Delegate Sub keypadScoresCompleteEventHandler(ByVal result As Single)
    Friend Event keypadScoresComplete As keypadScoresCompleteEventHandler
    Friend Delegate Sub keypadScoresActionEventHandler(ByVal actionCode As clsKeypad)
    Friend Event keypadScoresAction As keypadScoresActionEventHandler

    Dim noCursor As Cursor
    ''' <summary>
    ''' Must be set through test before the form loads, since Load lays the form out differently
    ''' depending on it.
    ''' </summary>
    Dim _Test As Boolean = False
    ''' <summary>
    ''' True only between a mouse down and mouse up on the form, so MouseMove moves the form only
    ''' while the button is held.
    ''' </summary>
    Dim drag As Boolean = False

    Public WriteOnly Property test() As Boolean
        Set(ByVal value As Boolean)
            _Test = value
        End Set
    End Property

    Private Sub frmKeypadScore_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shared reference to the open form; FormClosing sets it back to Nothing.
        kpScoreForm = Me

        'load names of keypads
        Dim loc = 0, N = 1
        Dim textOffset As Integer = lblKPTotalAverage.Left - txtKPTotalScore.Left     'difference between the left of average and score boxes in the score panel - could change if dimensions changed
        ' Twice the combined left insets of the group box and the panel, leaving the same margin
        ' on both sides when the form is sized.
        Dim borderWidth As Integer = (grpScores.Left + pnlScores.Left) * 2
        noCursor = New Cursor(My.Resources.noCursor.Handle)
        ' Each keypad gets a column laid out left to right in steps of the template width plus 17
        ' pixels; Tag holds the keypad ID, which the handlers turn back into keyPads(ID + 1).
        For Each kp As clsKeypad In keyPads
            If kp.IsKeyPad Then
                Dim NewScore As New TextBox
                NewScore.Name = "txtKPScore" & N
                NewScore.Tag = kp.ID
                ' Left is set here because copyProperties copies Top, Size and Parent but not
                ' Left.
                NewScore.Left = loc
                With NewScore
                    kp.ScoreBox = NewScore
                    copyProperties(Me.txtKPTotalScore, NewScore)
                    AddHandler .KeyUp, AddressOf txtScore_KeyUp
                End With

                Dim newAverage As New Label
                newAverage.Name = "txtKPaverage" & N
                newAverage.Tag = kp.ID
                newAverage.Left = loc + textOffset
                With newAverage
                    kp.AverageBox = newAverage
                    copyProperties(Me.lblKPTotalAverage, newAverage)
                    AddHandler .Click, AddressOf txtKPAverage_Click
                End With

                N = N + 1
                ' After the loop N is one more than the number of keypads and loc is where the
                ' next column would start.
                loc = loc + (txtKPTotalScore.Width + 17)
            End If
        Next kp

        If _Test Then
            chkAuto.Visible = False
            grpScores.Text = "Test the " & IIf(showControl.keypadInOut, "In/Out", "numeric") & " keypads (ignore extra boxes)"
            cmdApply.Text = "Finish"
            pnlAverage.Visible = False
            lblEquals.Visible = False
            txtKPTotalScore.Visible = False
            ' Width fits only the keypad columns, with a 245 pixel floor: 3 keypads with 40-pixel
            ' boxes and a 20-pixel border give 3*57-17+20 = 174, so 245 is used.
            Me.Width = System.Math.Max((N - 1) * (txtKPTotalScore.Width + 17) - 17 + borderWidth, 245)
            Me.Top = (controlScreen.Bounds.Height - Me.Height) / 2
            Me.Left = controlScreen.WorkingArea.Left + (controlScreen.WorkingArea.Width - Me.Width) / 2
            Me.Visible = True
        Else
            ' The total box takes the column after the last keypad, behind the equals label, so
            ' the width counts N columns (keypads plus total) with 12 extra pixels and a 200 pixel
            ' floor.
            Me.Height = Me.Height + pnlAverage.Height
            lblEquals.Left = loc - 7
            txtKPTotalScore.Left = loc + 12
            loc = loc + (6 + txtKPTotalScore.Width + 17)
            txtKPTotalScore.Cursor = noCursor
            lblKPTotalAverage.Cursor = noCursor
            lblKPTotalAverage.Left = txtKPTotalScore.Left + textOffset
            Me.Width = System.Math.Max(N * (txtKPTotalScore.Width + 17) - 17 + 12 + borderWidth, 200)

            ' A saved position outside the control screen, or outside the image screen when there
            ' is no control screen, is replaced by one centred on that screen.
            If Not controlScreen() Is Nothing Then
                If Not controlScreen.Bounds.Contains(New Point(optKeyFormX, optKeyFormY)) Then
                    optKeyFormY = (controlScreen.Bounds.Height - Me.Height) / 2
                    optKeyFormX = controlScreen.WorkingArea.Left + (controlScreen.WorkingArea.Width - Me.Width) / 2
                End If
            Else
                If Not imageScreen.Bounds.Contains(New Point(optKeyFormX, optKeyFormY)) Then
                    optKeyFormY = (imageScreen.Bounds.Height - Me.Height) / 2
                    optKeyFormX = imageScreen.WorkingArea.Left + (imageScreen.WorkingArea.Width - Me.Width) / 2
                End If
            End If

            ' resetForm needs the score and average boxes created above.
            resetForm()
            Me.Visible = False
            Location = New Point(optKeyFormX, optKeyFormY)
            chkAuto.Checked = showControl.autoAdvance
            ' Attached only after the initial Checked value is set, so loading does not write back
            ' to showControl or accept scores.
            AddHandler chkAuto.CheckedChanged, AddressOf chkAuto_CheckedChanged
            cmdApply.Visible = Not showControl.autoAdvance
        End If
    End Sub

    Private Sub frmKeypadScore_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Detaching here covers a close while keypads are enabled, so raw input stops reaching
        ' this form.
        RemoveHandler RawDevice.RawInput, AddressOf kp_rawInput_Handler
        kpScoreForm = Nothing
    End Sub

    Private Sub cmdApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        acceptKeypadScores()
    End Sub

    Private Sub cmdReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        resetForm()
    End Sub

    Private Sub chkAuto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        showControl.autoAdvance = chkAuto.Checked
        cmdApply.Visible = Not chkAuto.Checked
        'check if all keypads selected
        For Each kp As clsKeypad In keyPads
            ' Turning auto-advance on accepts at once only when no keypad still has Score -1.
            If kp.IsKeyPad Then If kp.Score = -1 Then Exit Sub
        Next
        If chkAuto.Checked Then acceptKeypadScores()
    End Sub

    Private Sub txtKPAverage_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'reset selected keypad average score
        Dim k As clsKeypad = keyPads(sender.tag + 1)
        k.resetAverage()
        k.AverageBox.Text = ""
    End Sub

    Private Sub lblKPTotalAverage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblKPTotalAverage.Click
        'reset all keypad average scores
        For Each kp As clsKeypad In keyPads
            If kp.IsKeyPad Then
                kp.resetAverage()
                kp.AverageBox.Text = ""
            End If
        Next
        lblKPTotalAverage.Text = ""
    End Sub

    Private Sub resetForm()
        For Each kp As clsKeypad In keyPads
            ' Unlike resetKeypadScores, this skips Nothing entries, restores each average box from
            ' the keypad's stored average and refreshes the overall average.
            If Not kp Is Nothing AndAlso kp.IsKeyPad Then
                kp.ScoreBox.Text = ""
                kp.AverageBox.Text = kp.averageScoreStr
                kp.Score = -1
                kp.Buffer = -1
            End If
        Next kp
        txtKPTotalScore.Text = ""
        lblKPTotalAverage.Text = getTotalAverageStr()
    End Sub

    ''' <summary>
    ''' Object parameters let one late-bound routine serve both the TextBox and Label templates;
    ''' copying Parent puts the new control in the template's container.
    ''' </summary>
    Private Sub copyProperties(ByVal fromText As Object, ByVal toText As Object)
        With toText
            .Parent = fromText.Parent
            .Font = fromText.Font
            .Size = fromText.Size
            .Top = fromText.Top
            .TextAlign = fromText.TextAlign
            .BorderStyle = fromText.BorderStyle
            .BackColor = fromText.BackColor
            .Cursor = fromText.Cursor
            .Enabled = fromText.Enabled
        End With
    End Sub

    ''' <summary>
    ''' Clears scores and buffers for a new round before raw input is attached.
    ''' </summary>
    Friend Sub enableKeypads()
        resetKeypadScores()
        txtKPTotalScore.Text = ""
        ' This is removed in acceptKeypadScores or when the form closes, so each call here should
        ' be matched by one accept or a close.
        AddHandler RawDevice.RawInput, AddressOf kp_rawInput_Handler
    End Sub

    Private Sub resetKeypadScores()
        ' Covers every entry, keyboards included, which is why ScoreBox is checked for Nothing.
        For Each kp As clsKeypad In keyPads
            kp.Score = -1
            kp.Buffer = -1
            If Not kp.ScoreBox Is Nothing Then kp.ScoreBox.Text = ""
        Next
    End Sub

    Private Sub kp_rawInput_Handler(ByVal sender As Object, ByVal e As RawInputEventArgs)
        Try
            ' The lock on keyPads serialises input events; every Exit Sub below still runs
            ' Finally, which releases it.
            System.Threading.Monitor.Enter(keyPads)

            Dim kp As clsKeypad = getKey(e)
            ' Input that getKey maps to no keyPads entry is ignored.
            If kp Is Nothing Then Exit Sub

            If kp.IsKeyBoard Then
                getActionCode(kp)
                Select Case kp.ActionCode
                    Case KeyAction.keypadAccept
                        ' keypadAccept accepts, keypadReset clears the scores, and endup, forward and
                        ' backward accept before raising the action, so the result event always comes first.
                        acceptKeypadScores()
                        Exit Sub
                    Case KeyAction.keypadReset
                        resetKeypadScores()
                        RaiseEvent keypadScoreReceived(kp)
                        Exit Sub
                    Case KeyAction.endup, KeyAction.forward, KeyAction.backward
                        acceptKeypadScores()
                        RaiseEvent keypadScoresAction(kp)
                        Exit Sub
                    Case Else
                        ' Any other keyboard key types into whichever keypad score box has focus:
                        ' that keypad takes the keyboard's KeyValue and then goes through the same
                        ' display and auto-advance steps as a keypad press.
                        Dim k As clsKeypad = Nothing
                        For Each kpr As clsKeypad In keyPads
                            If kpr.IsKeyPad Then
                                If Not kpr.ScoreBox Is Nothing Then
                                    If kpr.ScoreBox.Focused Then
                                        k = kpr
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                        If k Is Nothing Then Exit Sub

                        k.KeyValue = kp.KeyValue
                        kp = k
                        If kp.KeyValue <> -1 Then kp.Score = kp.KeyValue
                        ' A value above optJudgeMaxScore stays in Score but is neither displayed
                        ' nor counted towards auto-advance.
                        If kp.Score > optJudgeMaxScore Then Exit Sub
                End Select
            Else 'it's a key pad
                If kp.ActionCode = KeyAction.keypadIndex Then
                    If kp.KeyValue = -1 Then Exit Sub

                    ' KeyValue indexes the assignment table for the current mode; the stored
                    ' string is parsed, and -1 marks a key with no score.
                    Dim tempScore As Integer = -1
                    If showControl.keypadInOut Then 'pcs 4.0.1 True means InOut specified by judge
                        tempScore = Integer.Parse(optKeypadInOutAssignments(kp.KeyValue))
                    Else
                        tempScore = Integer.Parse(optKeypadScoreAssignments(kp.KeyValue))
                    End If

                    ' With a maximum of 100, an unassigned key at index 2 gives 10, or 0 once
                    ' Buffer holds 100: pressing it twice sets Buffer to 10*10 = 100 and then
                    ' Score to 0 + 100 = 100; after another first digit such as 5 it gives 10 + 50
                    ' = 60.
                    If tempScore = -1 AndAlso optJudgeMaxScore = 100 AndAlso kp.KeyValue = 2 Then
                        tempScore = IIf(kp.Buffer = 100, 0, 10)
                    End If

                    If tempScore = -1 Then Exit Sub  'do not process further

                    ' Maximums above 15 take two presses: 7 then 3 gives Buffer 70, then Score 73,
                    ' and Buffer returns to -1 for the next pair.
                    If optJudgeMaxScore > 15 Then
                        If kp.Buffer = -1 Then
                            kp.Buffer = tempScore * 10    'buffer second digit in number
                            Exit Sub
                        Else
                            kp.Score = tempScore + kp.Buffer  'combine to form current score
                            kp.Buffer = -1
                        End If
                    Else
                        kp.Score = tempScore   'score is a single digit 0-5
                    End If
                End If
            End If

            ' A keypad entry whose action is not keypadIndex also reaches here and just redisplays
            ' its unchanged score.
            If Not kp.ScoreBox Is Nothing Then displayKPscore(kp.ScoreBox, kp.Score)
            setAverages()

            If Not _Test Then
                RaiseEvent keypadScoreReceived(kp)
            End If

            'check if all keypads have scores entered
            If showControl.autoAdvance And Not _Test Then
                Dim all As Boolean = True
                For Each k As clsKeypad In keyPads
                    If k.IsKeyPad And k.Score() = -1 Then all = False
                Next
                If all Then
                    acceptKeypadScores()
                End If
            End If

        Catch ex As Exception
            ' Any failure while handling input switches auto-advance off on the checkbox and in
            ' showControl, so scores must then be accepted by hand.
            chkAuto.Checked = False
            showControl.autoAdvance = False
        Finally
            System.Threading.Monitor.Exit(keyPads)
        End Try
    End Sub

    Private Function getKeypadScoreValue(ByVal kp As clsKeypad, ByVal keyCodeAssignments() As Integer) As Integer
        Return keyCodeAssignments(kp.KeyValue)
    End Function

    Private Sub displayKPscore(ByVal ScoreBox As TextBox, ByVal score As Single)
        If showControl.keypadInOut Then
            ' A score of 0 shows In and any other value, -1 included, shows Out.
            ScoreBox.Text = IIf(score = 0, "In", "Out")
        Else
            ScoreBox.Text = formatScore(score, False)
        End If
    End Sub

    Private Sub acceptKeypadScores()
        ' The test is a modal dialog: its result ends it (hiding alone leaves Mono's other windows disabled).
        If _Test Then DialogResult = DialogResult.OK
        Me.Visible = False
        For Each kp As clsKeypad In keyPads
            If kp.IsKeyPad Then
                kp.acceptScore()
            End If
        Next
        Dim result As Single = 0
        If showControl.keypadInOut Then
            result = getInOutResult()
        Else
            result = getTotalScore()
        End If

        RaiseEvent keypadScoresComplete(result)
        ' Detaching last pairs with the AddHandler in enableKeypads; key presses no longer reach
        ' this form until it runs again.
        RemoveHandler RawDevice.RawInput, AddressOf kp_rawInput_Handler
    End Sub

    ''' <summary>
    ''' Sums positive scores over all keypads; cnt counts every keypad, scored or not.
    ''' </summary>
    Private Function getTotalScore() As Single
        Dim score As Single = 0
        Dim cnt As Integer = 0
        For Each k As clsKeypad In keyPads
            If k.IsKeyPad Then
                If k.Score > 0 Then score = score + k.Score
                cnt += 1
            End If
        Next

        If optKeypadZero Then
            Dim i As Integer = 0
            For Each k As clsKeypad In keyPads
                If k.IsKeyPad And k.Score > 0 Then i += 1
            Next
            ' With optKeypadZero, missing or zero scores are filled in proportionally: scores 8, 7
            ' and 0 give 15 / 2 * 3 = 22.5, rounded to 23.
            If Not i = cnt And i > 0 Then score = roundScore(score / i * cnt)
        End If

        ' Averaging divides by every keypad: 23 / 3 = 7.67, rounded to 8.
        If optKeypadAverageScores Then score = roundScore(score / cnt)

        Return score
    End Function

    Private Function roundScore(ByVal score As Single) As Single
        ' Adds 0.5 and drops the fraction, so 22.5 becomes 23 and 7.4 becomes 7.
        Return System.Math.Truncate(score + 0.5)
    End Function

    Private Function getInOutResult() As Single
        Dim inCnt As Integer
        Dim outCnt As Integer
        For Each kp As clsKeypad In keyPads
            If kp.IsKeyPad Then
                ' -1 counts as neither In nor Out.
                If kp.Score() = 0 Then inCnt = inCnt + 1
                If kp.Score() > 0 Then outCnt = outCnt + 1
            End If
        Next

        Dim inOutTotalResult As Boolean = False

        ' The units digit picks the rule; any other digit leaves the result False, which is Out.
        ' Vote needs strictly more Ins, so a tie is Out.
        Select Case optKeypadInOutSpec Mod 10
            Case 1 'Any in means in
                inOutTotalResult = inCnt > 0
            Case 2 'any out means out
                inOutTotalResult = outCnt = 0
            Case 3 'Vote
                inOutTotalResult = inCnt > outCnt
        End Select

        ' A tens digit of 2 inverts the outcome: with spec 23, two Ins against one Out vote In,
        ' then become Out, returning 1.
        If optKeypadInOutSpec \ 10 = 2 Then
            inOutTotalResult = Not inOutTotalResult
        End If

        Return IIf(inOutTotalResult, 0, 1)  ' 0=In, 1=out
    End Function

    Private Sub txtScore_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Dim theScore As TextBox = sender
        Dim k As clsKeypad = keyPads(sender.tag + 1)

        If Not isInvalid(theScore.Text, "The score", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False) Then
            ' For maximums above 15, the first valid key-up only sets Buffer to 0 and waits; the
            ' next parses the whole box into Score and resets Buffer to -1.
            If optJudgeMaxScore > 15 Then
                If k.Buffer = -1 Then
                    k.Buffer = 0
                    Exit Sub
                End If
                k.Score = parseInt(theScore.Text)
                k.Buffer = -1
            Else
                k.Score = parseInt(theScore.Text)
            End If
            ' The second check, given 0 and optJudgeMaxScore, decides whether the box is cleared
            ' and the score set to 0.
            If isInvalid(theScore.Text, "The score", True, False, False, 0, optJudgeMaxScore, Nothing, Nothing, False, False, False, False, True, False) Then
                theScore.Text = ""
                k.Score = 0
            End If
            setAverages()
        End If
    End Sub

    Private Sub txtTotal_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Dim theScore As TextBox = sender
        If isInvalid(theScore.Text, "The score", True, False, False, 0, currClass.MaxScore, Nothing, Nothing, False, False, False, False, True, False) Then theScore.Text = ""

    End Sub

    ''' <summary>
    ''' Rebuilt from the panel's score boxes after every change; unlike getTotalScore, the preview
    ''' averages only keypads that scored and applies no optKeypadZero scaling.
    ''' </summary>
    Private Sub setAverages()
        Dim totalScore As Integer = 0
        Dim numScored As Integer = 0
        For Each oScorebox As Control In pnlScores.Controls
            If oScorebox.Name.StartsWith("txtKPScore") Then
                Dim scorer As clsKeypad = CType(keyPads(oScorebox.Tag + 1), clsKeypad)
                If scorer.Score > 0 Then
                    ' Shows the running average including the current score: a previous total of
                    ' 30 over 4 images plus a score of 8 gives 38 / 5 = 7.6.
                    Dim avg As Single = (scorer.TotalScore + scorer.Score) / (scorer.ScoredCount + 1)
                    scorer.AverageBox.Text = Format(System.Math.Round(avg, 2), "0.0;;")
                    totalScore = CInt(totalScore + scorer.Score)
                    numScored += 1
                End If
                scorer = Nothing
            End If
        Next

        If showControl.keypadInOut Then  'pcs 4.0.1 True means InOut specified by judge
            txtKPTotalScore.Text = IIf(getInOutResult() = 0, "In", "Out")
        Else
            If optKeypadAverageScores AndAlso numScored > 0 Then
                displayKPscore(txtKPTotalScore, roundScore(totalScore / numScored))
            Else
                displayKPscore(txtKPTotalScore, totalScore)
            End If
        End If
        lblKPTotalAverage.Text = getTotalAverageStr(totalScore)
    End Sub

    ''' <summary>
    ''' Pools every scored keypad's history and current score: totals 30 over 4 plus 8, and 20 over
    ''' 3 plus 6, give 64 / 9, shown as 7.1.
    ''' </summary>
    Private Function getTotalAverageStr(Optional ByVal score As Integer = 0) As String
        Dim sum As Integer = 0
        Dim cnt As Integer = 0
        For Each kp As clsKeypad In keyPads
            If Not kp Is Nothing AndAlso kp.IsKeyPad Then
                With kp
                    If .Score > 0 Then
                        sum = CInt(sum + (.TotalScore + .Score))
                        cnt += .ScoredCount + 1
                    End If
                End With
            End If
        Next kp
        If cnt > 0 Then
            Return Format(System.Math.Round(sum / cnt, 2), "0.0;;")
        Else
            Return ""
        End If
    End Function

    Private Sub frmKeypadScore_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' startPoint is the cursor's offset inside the form, so dragging keeps that point under
        ' the cursor.
        startPoint = New Point(e.X, e.Y)
        drag = True
        Me.Cursor = Cursors.Hand
        BringToFront()
    End Sub

    Private Sub mouseUpHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        drag = False
        Me.Cursor = Cursors.Default
    End Sub

    Private startPoint As Point = New Point(0, 0)
    Private Sub frmKeypadScore_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If drag Then
            Dim localPos As Point = New Point(e.X, e.Y)
            Dim screenPos As Point = PointToScreen(localPos)
            Me.Location = New Point(screenPos.X - startPoint.X, screenPos.Y - startPoint.Y)
            ' Saved so the next Load reopens the form here.
            optKeyFormX = Location.X
            optKeyFormY = Location.Y
        End If
    End Sub

End Class

' Copies judges' web reviews of one class into the competition's own entries. The user picks a PDI
' medium, which refills the class list. Picking a class gathers that class's reviewers, loads its
' web entries and reports each reviewer's progress. Apply runs updateEntries and refreshes those
' counts. For a scored exhibition, the acceptance panel computes how many entries to accept or
' reject, and Split turns current acceptance into holds for a score band, so Finish must re-upload
' entrant data. Option Compare Text makes every string "=" here case-insensitive, including the
' intent codes, emails and award names.
Option Compare Text

Public Class frmApplyReviewEX
    Private allRated As Boolean = False
    Private Sub frmApplyReview_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        With currComp
            pnlAcceptByScore.Visible = False
            ' Only media flagged asPDI are offered, so a competition without them leaves both
            ' combo boxes empty.
            For Each med As clsMedium In .MediumList
                If med.asPDI Then cboMedium.Items.Add(med)
            Next
            ' These defaults come from the competition. Setting chkTotScore fires its
            ' CheckedChanged handler, which can enable or clear chkNoScoreAverage, so the next
            ' line's value is applied after that.
            chkTotScore.Checked = .IsExhibition
            chkNoScoreAverage.Checked = .ReviewOwnImage
        End With
    End Sub

    Private baseHeight As Integer = 0
    Private Sub frmApplyReview_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        setFormHeight()
        ' Selecting the first medium raises cboMedium_SelectedIndexChanged, which selects the
        ' first class, so the whole loading chain starts here.
        If cboMedium.Items.Count > 0 Then cboMedium.SelectedIndex = 0
    End Sub
    Private Sub cboMedium_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboMedium.SelectedIndexChanged
        currMedium = cboMedium.SelectedItem
        cboClass.Items.Clear()
        For Each cls As clsClass In currMedium.ClassList : cboClass.Items.Add(cls) : Next
        ' Items(0) needs the medium to have at least one class. Setting SelectedIndex then raises
        ' cboClass_SelectedIndexChanged, which assigns currClass again from the selection.
        currClass = cboClass.Items(0)
        cboClass.SelectedIndex = 0
    End Sub

    Private classReviewers As New List(Of clsReviewer)
    Private Sub cboClass_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboClass.SelectedIndexChanged
        currClass = cboClass.SelectedItem
        classReviewers.Clear()
        If currComp.IsExhibition Then
            ' For exhibitions, Judges holds 1-based reviewer positions separated by "|". For
            ' example, "1|3" picks ReviewerList(0) and ReviewerList(2), and each text part is
            ' converted to a number for the subtraction.
            Dim judges() As String = currClass.Judges.Split(New String() {"|"}, StringSplitOptions.RemoveEmptyEntries)
            For Each j In judges
                classReviewers.Add(currComp.ReviewerList(j - 1))
            Next
        Else
            classReviewers.AddRange(currComp.ReviewerList)
        End If

        pnlAccept.Visible = False
        pnlMultiple.Visible = False
        lblReminder.Text = ""
        ' The acceptance and multiple-judge panels only apply when more than one reviewer judges
        ' the class.
        If classReviewers.Count > 1 Then
            If currClass.ReviewIntent = "I" Then
                pnlAccept.Visible = True
                ' Only one of the two panels is visible at a time, so pnlAccept takes
                ' pnlMultiple's slot; setFormHeight restacks both anyway.
                pnlAccept.Location = pnlMultiple.Location
                baseHeight += pnlAccept.Height
                cboJudges.Items.Clear()
                For cj As Integer = 1 To classReviewers.Count : cboJudges.Items.Add(cj) : Next
                ' The default threshold is a majority. With 3 reviewers, Ceiling(1.5) = 2 selects
                ' index 1, whose item is 2; with 4 reviewers it also selects 2.
                cboJudges.SelectedIndex = Math.Ceiling(classReviewers.Count / 2) - 1
            Else
                ' A summed score can reach the per-reviewer maximum times the reviewer count, for
                ' example 20 × 3 = 60. cmdSplit validates the band against this value.
                currClass.MaxScore = currClass.ReviewMaxScore * classReviewers.Count
                pnlMultiple.Visible = True
            End If
        End If

        Select Case currClass.ReviewIntent
            Case "S", "P"
                cmdApply.Text = "Apply scores"
            Case Else
                cmdApply.Text = "Apply review"
        End Select
        lblNext.Visible = False
        ' getReviewerStats reads webClassEntries, so it runs after getwebClassEntries. The form
        ' height is set last because the stats text moves lblJudgeStatus.Bottom.
        getwebClassEntries()
        getReviewerStats()
        setFormHeight()
        cmdApply.Enabled = True
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As System.EventArgs) Handles cmdApply.Click
        updateEntries()
        getReviewerStats()
        setFormHeight()
        If currComp.IsExhibition Then
            If cboMedium.Items.Count = 1 And cboClass.Items.Count = 1 Then lblNext.Text = "Scores applied"
            ' The label appears only when another medium or class is left to choose.
            lblNext.Visible = cboMedium.Items.Count > 1 Or cboClass.Items.Count > 1
        End If
    End Sub

    ''' <summary>
    ''' Applies the class judges' reviews of the web entries to the competition's entries: holds
    ''' (H, R), acceptance by the number of judges chosen in cboJudges (I), the sum or average of
    ''' the ratings (S, P) and a single judge's awards (A).
    ''' </summary>
    Private Sub updateEntries()
        For Each webentry In webClassEntries
            Dim compEntry As clsEntry = findCompEntry(webentry)
            Select Case currClass.ReviewIntent
                Case "H", "R", "I"
                    Dim heldCount As Integer = 0
                    For Each reviewer In classReviewers
                        ' reviewer.index is the reviewer's slot in each entry's ReviewList. An
                        ' entry whose list is shorter counts that reviewer as not holding it.
                        If reviewer.index < webentry.ReviewList.Count AndAlso webentry.ReviewList(reviewer.index).isHeld Then heldCount += 1
                    Next
                    If currClass.ReviewIntent = "I" Then
                        ' The number shown (or typed) in cboJudges; one judge (no choice shown) accepts on their own hold.
                        compEntry.accepted = heldCount >= Math.Max(1, parseInt(cboJudges.Text))
                    Else
                        ' For H and R, one hold from any class reviewer is enough to mark the
                        ' entry held.
                        compEntry.held = heldCount > 0
                    End If

                Case "S", "P"
                    Dim newScore As Single = 0
                    Dim scoreCount As Integer = 0
                    For Each reviewer In classReviewers
                        If reviewer.index < webentry.ReviewList.Count Then
                            newScore += webentry.ReviewList(reviewer.index).Rating
                            ' Only positive ratings are counted, so a judge who gave 0 does not
                            ' lower the average.
                            If webentry.ReviewList(reviewer.index).Rating > 0 Then scoreCount += 1
                        End If
                    Next
                    ' With no positive ratings the divisor becomes 1, so the written score is 0
                    ' rather than a division error.
                    If scoreCount = 0 Then scoreCount = 1
                    ' A judge who has not rated the entry is given the average of the others' ratings.
                    If chkNoScoreAverage.Checked AndAlso scoreCount < classReviewers.Count Then
                        ' Example with 3 reviewers rating 12, 14 and 0: newScore is 26 and
                        ' scoreCount is 2, so 13 × 1 is added, giving 39 over 3. Math.Round rounds
                        ' midpoints to even, so 12.5 becomes 12 when half marks are off.
                        newScore += Math.Round(newScore / scoreCount, If(currClass.UseHalfMarks, 1, 0)) * (classReviewers.Count - scoreCount)
                        scoreCount = classReviewers.Count
                    End If
                    ' Both boxes write the same compEntry(-1) value. Their handlers keep them
                    ' exclusive, and when neither is ticked no score is written.
                    If chkTotScore.Checked Then compEntry(-1) = newScore
                    If chkAvScore.Checked Then compEntry(-1) = Math.Round(newScore / scoreCount, If(currClass.UseHalfMarks, 1, 0))

                Case "A"
                    For Each reviewer In classReviewers
                        If reviewer.index < webentry.ReviewList.Count Then
                            With webentry.ReviewList(reviewer.index)
                                If .Award <> "" Then
                                    Dim award As String = .Award
                                    Dim currAward As clsAward = compEntry.compClass.AwardList.Find(Function(a) a.Name = award)
                                    ' An award is assigned only when one reviewer judges the class
                                    ' and that award still has availability. Otherwise it is
                                    ' recorded as text appended to the review's "|"-separated
                                    ' comment.
                                    If classReviewers.Count = 1 AndAlso currAward IsNot Nothing AndAlso currAward.Available <> 0 Then
                                        compEntry.assignAward(currAward, True)
                                    Else
                                        .Comment &= IIf(.Comment = "", "", "|") & reviewer.fullName & " awarded " & .Award &
                                            IIf(classReviewers.Count = 1, "  but this award is not available for this class", "")
                                    End If
                                End If
                            End With
                        End If
                    Next
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Set by cmdSplit; cmdFinish_Click reads it to decide whether entrant data must be
    ''' re-uploaded.
    ''' </summary>
    Private uploadRequired As Boolean = False
    Private Sub cmdFinish_Click(sender As Object, e As System.EventArgs) Handles cmdFinish.Click
        ' The competition and entrant data are saved before the warning. Cancelling it leaves
        ' those saves in place with the form still open.
        currComp.JudgeViaWeb = False
        currComp.save()
        saveEntrantData(Nothing, Nothing)
        If uploadRequired Then
            If MsgBox("WARNING: The entrant data on the web needs to be updated, so click ""Cancel"" if any judges are still in the process of judging" & IIf((currComp.MediumList.Count > 1) OrElse (currClass.medium.ClassList.Count > 1), " any class", ""), MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
                Exit Sub
            Else
                uploadPCSStoWeb(currComp, True)
                ' Entrant properties are exported to a temporary file, re-uploaded from it, and
                ' the file is then deleted.
                Dim entrantsFile As String = IO.Path.GetTempFileName()
                exportProperties(webEntrantList, entrantsFile, False, False, False)
                reUploadEntrants(entrantsFile)
                IO.File.Delete(entrantsFile)
            End If
        End If
        If ScoreStatisticsForm IsNot Nothing AndAlso Not ScoreStatisticsForm.IsDisposed Then ScoreStatisticsForm.Close()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    Private Sub cmdCancel_Click_1(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        ' Clears any band that cmdSplit may have set on the class before the form closes.
        currClass.ReviewBand = 0
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub getReviewerStats()
        ' The counters live on the shared reviewer objects, so they are zeroed before each
        ' recount.
        For Each reviewer In classReviewers : reviewer.scored = 0 : reviewer.own = 0 : Next

        Dim commented As Integer = 0
        Me.lblJudgeStatus.Text = ""
        Dim rating As String = ""
        Select Case currClass.ReviewIntent
            Case "H", "I", "R"
                rating = "held"

            Case "S", "P"
                rating = "scored"

            Case "A"
                rating = "awarded"

        End Select

        For Each ce In webClassEntries
            Dim gotComment As Boolean = False
            For Each reviewer In classReviewers
                ' A reviewer whose index is beyond this entry's reviews is skipped for this entry.
                If reviewer.index >= ce.ReviewList.Count Then Continue For 'there has been a delete between updates
                Dim review As clsReview = ce.ReviewList(reviewer.index)
                Select Case currClass.ReviewIntent
                    Case "H", "I", "R" 'made it this far - in for a time at least
                        If review.isHeld Then reviewer.scored += 1

                    Case "S", "P" 'new to use the rating value as this cannot be missed as 0 by accident
                        If review.Rating > 0 Then
                            reviewer.scored += 1
                        ElseIf reviewer.Email = ce.entrant.Email Then
                            reviewer.own += 1
                        End If

                    Case "A" 'count the entries with an award other than ""
                        If review.Award <> "" Then reviewer.scored += 1

                End Select
                If review.Comment <> "" Then gotComment = True
            Next
            If gotComment Then commented += 1

        Next
        ' "All the entries" compares against currClass.compEntries.Count, not the number of web
        ' entries.
        Dim statustext As String = setPlural(currClass.compEntries.Count, "entry", "entries", True, False) & vbCrLf
        Dim allEntriesRated As Integer = 0
        For Each reviewer In classReviewers
            statustext &= "   " & reviewer.fullName & " has " & rating & " "
            If reviewer.scored = currClass.compEntries.Count Then
                statustext &= "all the entries" & vbCrLf
                allEntriesRated += 1
            Else
                statustext &= setPlural(reviewer.scored, "entry", "entries", True, False)
                If reviewer.own > 0 Then statustext &= " with " & setPlural(reviewer.own, "own entry", "own entries", True, False)
                statustext &= vbCrLf
            End If
        Next

        statustext &= vbCrLf & setPlural(commented, "entry has", "entries have", True, False) & " comments"
        ' The acceptance panel appears at once only if every class reviewer rated every entry. For
        ' example, with 3 reviewers and 2 complete, the user is asked, and this prompt recurs on
        ' each recount.
        If currComp.IsExhibition AndAlso currClass.hasScores AndAlso currClass.ReviewIntent = "S" Then
            If allEntriesRated = classReviewers.Count Then
                pnlAcceptByScore.Visible = True
            Else
                pnlAcceptByScore.Visible = (MsgBox("Not all images have been scored - continue anyway?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes)
            End If
        End If
        lblJudgeStatus.Text = statustext
    End Sub

    Private WithEvents ScoreStatisticsForm As frmScoreStatistics
    Private Sub cmdShowStats_Click(sender As Object, e As System.EventArgs) Handles cmdShowStats.Click
        ' Disabling the button limits the user to one statistics window; its Closed event
        ' re-enables the button.
        cmdShowStats.Enabled = False
        ScoreStatisticsForm = New frmScoreStatistics
        With ScoreStatisticsForm
            .selectedEntries = currClass.compEntries
            .lblRound.Text = "All"
            .Show()
        End With
    End Sub
    Private Sub ScoreStatisticsForm_closed(sender As Object, e As System.EventArgs) Handles ScoreStatisticsForm.Closed
        cmdShowStats.Enabled = True
    End Sub
    Private lastAcceptedDelta As Integer = 0
    Private Sub cmdAccept_Click(sender As Object, e As System.EventArgs) Handles cmdAccept.Click
        currRound = -1
        lblReminder.Text = ""
        Dim acceptanceForm As frmSetAcceptance = New frmSetAcceptance
        If acceptanceForm.ShowDialog() <> DialogResult.Cancel Then
            ' Example: with a target of 40 and 45 accepted the delta is -5, so the band is the
            ' threshold and the reminder says "Reject 5 entries". With a target of 50 the delta is
            ' +5, so the band is threshold minus 1.
            lastAcceptedDelta = acceptanceForm.target - acceptanceForm.accepted
            If lastAcceptedDelta < 0 Then
                txtBand.Text = currClass.AcceptanceThreshold
                lblReminder.Text = "Reject " & setPlural(Math.Abs(lastAcceptedDelta), "entry", "entries", True, False)
            ElseIf lastAcceptedDelta > 0 Then
                txtBand.Text = currClass.AcceptanceThreshold - 1
                lblReminder.Text = "Accept " & setPlural(Math.Abs(lastAcceptedDelta), "entry", "entries", True, False)
            End If
            ' The split panel is needed only when acceptance misses the target.
            pnlSplit.Visible = (lastAcceptedDelta <> 0)
            setFormHeight()
        End If
    End Sub

    Private Sub cmdSplit_Click(sender As Object, e As System.EventArgs) Handles cmdSplit.Click
        Dim bandEntries As Integer = 0
        With currClass
            ' The band must be a number from 1 to the class MaxScore before anything is changed.
            If isInvalid(txtBand.Text, "The band to rescore", True, False, False, 1, .MaxScore, Nothing, Nothing, False, False, False, False, False, False) Then Exit Sub
            .ReviewBand = parseInt(txtBand.Text)
            ' Switching the intent to "I" makes later applies treat holds as acceptances.
            .ReviewIntent = "I"
            For Each ce In webClassEntries
                Dim classEntry As clsEntry = .compEntries.Find(Function(x) x.ID = ce.ID)
                If ce.ReviewList.Count = 0 Then
                    ' Entries with no reviews get one empty review per competition reviewer, so
                    ' every reviewer.index addresses a slot.
                    For rv = 1 To currComp.ReviewerList.Count : ce.ReviewList.Add(New clsReview(Nothing)) : Next
                End If
                For Each reviewer In classReviewers
                    ' Each reviewer's hold is preset to the entry's current acceptance, so
                    ' re-judging starts from the accepted set.
                    If reviewer.index < ce.ReviewList.Count Then ce.ReviewList(reviewer.index).isHeld = classEntry.IsAccepted
                Next

                'while we are in the loop, accumulate the bandEntries count
                If classEntry(-1) = .ReviewBand Then bandEntries += 1
            Next
        End With
        ' The reminder is rebuilt with the share of band entries that must change.
        setReminderText(bandEntries)
        uploadRequired = True
        pnlAcceptByScore.Height = 58
        setFormHeight()
    End Sub
    Private Sub setReminderText(inband As Integer)
        If lastAcceptedDelta < 0 Then
            txtBand.Text = currClass.AcceptanceThreshold
            lblReminder.Text = "Reject " & setPlural(Math.Abs(lastAcceptedDelta), "entry", "entries", True, False)
        ElseIf lastAcceptedDelta > 0 Then
            txtBand.Text = currClass.AcceptanceThreshold - 1
            lblReminder.Text = "Accept " & setPlural(Math.Abs(lastAcceptedDelta), "entry", "entries", True, False)
        End If
        ' Example: a delta of -5 with 20 entries in the band gives "Reject 5 entries of 20 (25%)".
        If inband > 0 Then lblReminder.Text &= " of " & inband & " (" & Math.Abs(CInt(lastAcceptedDelta / inband * 100)) & "%)"
    End Sub
    Private Sub setToolTips()
        With Me.ToolTip
            ' The wording switches between one judge and several according to the reviewer count.
            .SetToolTip(chkTotScore, "Make the total score For the image " & IIf(currComp.ReviewerList.Count > 1, " the sum Of the judges' ratings", " the judge's rating"))
            .SetToolTip(chkNoScoreAverage, "If one of the judges has not rated an entry, use the average of the ratings by the other judge" & IIf(currComp.ReviewerList.Count > 1, "s", "") & " as this judge's rating")
            .SetToolTip(lblBand, "If you will be re-judging a score band, type the score here, otherwise leave blank" & vbLf & "Judges will only be shown the images with that score")
        End With

    End Sub
    Private Sub setFormHeight()
        Dim gap As Integer = 15
        ' Visible panels are stacked below the status label with 15-pixel gaps. For example, a
        ' label bottom of 200 and a 60-high pnlMultiple put the panel at 215 and move newHeight to
        ' 290.
        Dim newHeight As Integer = lblJudgeStatus.Bottom + gap
        If pnlMultiple.Visible Then
            pnlMultiple.Top = newHeight
            newHeight += pnlMultiple.Height + gap
        End If
        If pnlAccept.Visible Then
            pnlAccept.Top = newHeight
            newHeight += pnlAccept.Height + gap
        End If
        If pnlAcceptByScore.Visible Then
            pnlAcceptByScore.Top = newHeight
            newHeight += pnlAcceptByScore.Height + gap
        End If
        If cmdAwards.Visible Then cmdAwards.Top = pnlAcceptByScore.Top + cmdShowStats.Top
        ' The command panel's height is added so the buttons fit below the last visible panel.
        Dim totalHeight As Integer = newHeight + pnlCommands.Height
        resizeToForm(Me.Width, totalHeight, False)
    End Sub

    Private Sub lnkShowAbout_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        showAbout("")
    End Sub
    Private Sub chkTotScore_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkTotScore.CheckedChanged
        ' The other handler is detached while it is unchecked, so the two handlers do not trigger
        ' each other.
        RemoveHandler chkAvScore.CheckedChanged, AddressOf chkAvScore_CheckedChanged
        If chkTotScore.Checked Then chkAvScore.Checked = False
        AddHandler chkAvScore.CheckedChanged, AddressOf chkAvScore_CheckedChanged
        setChkAverage()
    End Sub
    Private Sub chkAvScore_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkAvScore.CheckedChanged
        RemoveHandler chkTotScore.CheckedChanged, AddressOf chkTotScore_CheckedChanged
        If chkAvScore.Checked Then chkTotScore.Checked = False
        AddHandler chkTotScore.CheckedChanged, AddressOf chkTotScore_CheckedChanged
        setChkAverage()
    End Sub
    Private Sub setChkAverage()
        ' Filling in missing ratings only applies to totals from more than one reviewer. Disabling
        ' the box also clears it, so updateEntries will not average.
        chkNoScoreAverage.Enabled = (chkTotScore.Checked And currComp.ReviewerList.Count > 1)
        If chkNoScoreAverage.Enabled = False Then chkNoScoreAverage.Checked = False
    End Sub

End Class

' Applies the reviews fetched from the web to the local competition entries, as held flags, scores
' or awards depending on each class's review intent. The medium and class combo boxes set the
' shared currMedium and currClass, and Apply reads them to pick the scope: one class, every class
' of a medium, or every medium. For each class, getwebClassEntries is called first and
' updateEntries then folds each reviewer's review into the matching entry. Finish saves everything
' and re-uploads to the web when updateEntries has added notes to review comments. Option Compare
' Text makes every string "=" here case-insensitive, including the "All" tests, email matches and
' award name lookups.
Option Compare Text

Public Class frmApplyReview
    Private allRated As Boolean = False
    Private baseHeight As Integer = 0
    Private lastAcceptedDelta As Integer = 0
    ''' <summary>
    ''' Set by updateEntries whenever it appends an award note to a review comment; cmdFinish reads
    ''' it to decide whether to re-upload.
    ''' </summary>
    Private uploadRequired As Boolean = False

    ''' <summary>
    ''' The medium list starts with "All", followed only by media flagged asPDI; the averaging
    ''' option starts from the competition's ReviewOwnImage setting.
    ''' </summary>
    Private Sub frmApplyReview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With currComp
            'populate combo boxes with media and classes

            cboMedium.Items.Add("All")
            For Each med In .MediumList
                If med.asPDI Then cboMedium.Items.Add(med.Name)
            Next

            chkNoScoreAverage.Checked = .ReviewOwnImage
        End With
        lblJudgeStatus.Text = ""
    End Sub

    ''' <summary>
    ''' Selecting index 0 ("All") raises the medium change handler, which sets the Apply caption and
    ''' the options panel.
    ''' </summary>
    Private Sub frmApplyReview_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        setFormHeight()
        If cboMedium.Items.Count > 0 Then cboMedium.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Choosing "All" sets currMedium to Nothing, which cmdApply treats as every medium; choosing a
    ''' medium rebuilds the class list.
    ''' </summary>
    Private Sub cboMedium_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMedium.SelectedIndexChanged
        lblJudgeStatus.Text = ""
        If cboMedium.SelectedItem = "All" Then
            cboClass.Enabled = False
            currMedium = Nothing
            setReviewType(compReviewScore())
        Else
            cboClass.Enabled = True
            currMedium = currComp.findMedium(cboMedium.SelectedItem)
            With cboClass
                ' Clearing the items resets the selection to -1, so setting index 0 below always
                ' raises the class change handler, which then resolves "All" to a Nothing
                ' currClass.
                .Items.Clear()
                .Items.Add("All")
                For Each cls In currMedium.ClassList
                    .Items.Add(cls.Name)
                Next
                currClass = currMedium.findClass(.Items(0))
                .SelectedIndex = 0
            End With
        End If
    End Sub

    ''' <summary>
    ''' currClass must be set before getwebClassEntries and getReviewerStats run, because both work
    ''' on the selected class; lblNext stays hidden until Apply is pressed.
    ''' </summary>
    Private Sub cboClass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboClass.SelectedIndexChanged
        lblJudgeStatus.Text = ""
        If cboClass.SelectedItem = "All" Then
            currClass = Nothing
            setReviewType(mediumReviewScore(currMedium))
        Else
            currClass = currMedium.findClass(cboClass.SelectedItem)
            lblNext.Visible = False
            getwebClassEntries()
            getReviewerStats()
            setReviewType(classReviewScore(currClass))
        End If
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        If currMedium Is Nothing Then
            'all media
            processAllMedia()
        ElseIf currClass Is Nothing OrElse cboClass.SelectedItem = "All" Then
            'all classes in current medium
            processAllClasses(currMedium)
        Else
            ' For a single class, webClassEntries was already loaded when the class was selected.
            updateEntries()
            lblNext.Visible = (cboMedium.Items.Count > 1) Or (cboClass.Items.Count > 1)
        End If

    End Sub

    Private Sub processAllMedia()
        For Each med In currComp.MediumList
            processAllClasses(med)
        Next
    End Sub

    ''' <summary>
    ''' The loop variable is the shared currClass itself, so getwebClassEntries and updateEntries
    ''' see each class in turn, and currClass is left on the medium's last class afterwards.
    ''' </summary>
    Private Sub processAllClasses(med As clsMedium)
        For Each currClass In med.ClassList
            getwebClassEntries()
            updateEntries()
        Next

        lblNext.Visible = cboMedium.Items.Count <> 0
    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        Dim path As String
        Dim msg As String

        ' Saving comes before the prompt, so local changes are kept even if the user cancels the
        ' upload, which leaves the form open.
        currComp.save()
        saveEntrantData(Nothing, Nothing)

        If uploadRequired Then
            msg = "WARNING: The entrant data on the web needs to be updated, so click ""Cancel"" if "
            msg = msg & "any judges are still in the process of judging"
            ' " any class" is appended when there is more than one medium, no single class is
            ' selected, or the selected class's medium has several classes.
            msg = msg & IIf(currComp.MediumList.Count > 1 OrElse currClass Is Nothing OrElse currClass.medium.ClassList.Count > 1, " any class", "")
            If MsgBox(msg, MsgBoxStyle.OkCancel) = vbCancel Then Exit Sub
            uploadPCSStoWeb(currComp, True)
            'reupload the filtered entrant data
            path = IO.Path.GetTempFileName
            exportProperties(webEntrantList, path, False, False, False)
            reUploadEntrants(path)  'ignore errors as user can re-upload entrant details again
            IO.File.Delete(path)
        End If

        DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub cmdCancel_Click_1(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the judge status text for the selected class by counting, for each reviewer, the
    ''' entries they have held, scored or awarded according to the class's review intent, and how
    ''' many entries carry at least one comment. With intent "S" and 10 entries, a reviewer who
    ''' rated 8 and left 2 of their own unrated gets "has scored 8 entries with 2 own entries". Any
    ''' other intent code leaves desc empty and counts nothing.
    ''' </summary>
    Private Sub getReviewerStats()
        Dim reviewer As clsReviewer
        Dim count As Integer
        Dim commentCount As Integer

        Dim desc As String
        Dim detailMsg As String

        Dim entrant As clsEntry
        Dim commentFound As Boolean

        'check reviewers have all rated all images
        lblJudgeStatus.Text = ""
        If webClassEntries.Count = 0 Then Exit Sub
        For Each reviewer In currComp.ReviewerList
            reviewer.scored = 0
            reviewer.own = 0
        Next

        commentCount = 0
        desc = ""
        Select Case currClass.ReviewIntent
            Case "H", "R"
                desc = "held"
            Case "S", "P"
                desc = "scored"
            Case "A"
                desc = "awarded"
        End Select
        For Each entrant In webClassEntries
            commentFound = False
            For Each reviewer In currComp.ReviewerList
                ' A reviewer whose index is beyond this entry's reviews is skipped for this entry.
                If reviewer.index >= entrant.ReviewList.Count Then Continue For
                With entrant.ReviewList(reviewer.index)
                    Select Case currClass.ReviewIntent
                        Case "H", "R"
                            If .isHeld Then reviewer.scored += 1
                        Case "S", "P"
                            If .Rating > 0 Then
                                reviewer.scored += 1
                            ElseIf reviewer.Email = entrant.entrant.Email Then
                                reviewer.own += 1
                            End If
                        Case "A"
                            If .Award <> "" Then reviewer.scored += 1
                    End Select
                    If .Comment <> "" Then commentFound = True
                End With
            Next
            If commentFound Then commentCount += 1
        Next

        detailMsg = setPlural(currClass.compEntries.Count, "entry", "entries", True, False) & vbCrLf
        count = 0
        For Each reviewer In currComp.ReviewerList
            detailMsg &= "   " & reviewer.fullName & " has " & desc & " "
            ' "all the entries" is shown only when the tally equals the class's local entry count,
            ' not the number of web entries.
            If reviewer.scored = currClass.compEntries.Count Then
                detailMsg &= "all the entries" & vbCrLf
                count += 1
            Else
                detailMsg &= setPlural(reviewer.scored, "entry", "entries", True, False)
                If reviewer.own > 0 Then detailMsg &= " with " & setPlural(reviewer.own, "own entry", "own entries", True, False)
                detailMsg &= vbCrLf
            End If
        Next
        detailMsg &= vbCrLf & "There are " & setPlural(commentCount, "entry", "entries", True, False) & " with a comment"
        lblJudgeStatus.Text = detailMsg
    End Sub

    ''' <summary>
    ''' Writes each web entry's reviews onto the matching local entry found by findCompEntry: held
    ''' if any reviewer held it, a total or average score, or awards.
    ''' </summary>
    Private Sub updateEntries()
        Dim compEntry As clsEntry
        Dim newScore As Single
        Dim scoreCount As Integer

        For Each webentry In webClassEntries
            compEntry = findCompEntry(webentry)
            Select Case currClass.ReviewIntent
                Case "H", "R"
                    'held status only - count number of judges that have held image
                    scoreCount = 0
                    For Each reviewer In currComp.ReviewerList
                        If reviewer.index < webentry.ReviewList.Count Then
                            scoreCount += IIf(webentry.ReviewList(reviewer.index).isHeld, 1, 0)
                        End If
                    Next
                    ' An entry that any reviewer held back is held.
                    compEntry.held = scoreCount > 0

                Case "S", "P"
                    'score - determine total, average scores
                    newScore = 0
                    scoreCount = 0
                    For Each reviewer In currComp.ReviewerList
                        If reviewer.index < webentry.ReviewList.Count Then
                            With webentry.ReviewList(reviewer.index)
                                newScore += .Rating
                                If .Rating > 0 Then scoreCount += 1
                            End With
                        End If
                    Next
                    ' With no ratings at all the divisor becomes 1 to avoid dividing by zero, so
                    ' the entry gets 0.
                    If scoreCount = 0 Then scoreCount = 1

                    'if scores are averaged and not all judges reviewed entry then add average for those that havent
                    If chkNoScoreAverage.Checked AndAlso scoreCount < currComp.ReviewerList.Count Then
                        ' Math.Round rounds halves to the even number by default, so 7.5 becomes 8
                        ' but 6.5 becomes 6; with half marks the value is kept to one decimal
                        ' place.
                        Dim avScore As Single = Math.Round(newScore / scoreCount)
                        If currClass.UseHalfMarks Then avScore = Math.Round(newScore / scoreCount, 1)
                        newScore += avScore * (currComp.ReviewerList.Count - scoreCount)
                        scoreCount = currComp.ReviewerList.Count
                    End If

                    ' The two boxes cannot both be checked; if neither is checked, no score is
                    ' written.
                    If chkTotScore.Checked Then
                        compEntry(-1) = newScore
                    End If

                    If chkAvScore.Checked Then
                        If currClass.UseHalfMarks Then
                            compEntry(-1) = Math.Round(newScore / scoreCount, 1)
                        Else
                            compEntry(-1) = Math.Round(newScore / scoreCount)
                        End If
                    End If

                Case "A"
                    'award - allocate all awards assigned by individual jugdes (future option to add some intelligent processing even if just averaging awards)
                    'need to verify the award name is valid as judge has been able to apply their own award names for this type of competition

                    For Each reviewer In currComp.ReviewerList
                        If reviewer.index < webentry.ReviewList.Count Then
                            With webentry.ReviewList(reviewer.index)
                                If .Award <> "" Then
                                    Dim currAward As clsAward
                                    ' The judge's award name is matched against the class's awards
                                    ' ignoring case; Find returns Nothing when there is no match.
                                    currAward = compEntry.compClass.AwardList.Find(Function(ByVal a As clsAward) a.Name = .Award)

                                    ' Only a single judge's award is assigned directly. An unknown
                                    ' award, or one with Available at 0, is recorded as a
                                    ' "|"-separated note in the review comment instead.
                                    If currComp.ReviewerList.Count = 1 Then
                                        'only one judge, so can assign award
                                        'check award isnt already assigned, ignore if that is case
                                        'check award is available in the class, error if not
                                        If currAward Is Nothing OrElse currAward.Available = 0 Then
                                            .Comment &= IIf(.Comment = "", "", "|") & reviewer.fullName &
                                                            " awarded " & .Award & "  but this award is not avaible for this class"
                                            uploadRequired = True
                                        Else
                                            compEntry.assignAward(currAward, True)
                                        End If

                                    Else
                                        'multiple judges, just merge review comments for this image.
                                        .Comment &= IIf(.Comment = "", "", "|") & reviewer.fullName & " awarded " & .Award
                                        uploadRequired = True
                                    End If
                                End If
                            End With
                        End If
                    Next
            End Select
        Next

    End Sub

    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(chkTotScore, "Make the total score For the image " & IIf(currComp.ReviewerList.Count > 1, " the sum Of the judges' ratings", " the judge's rating"))
            .SetToolTip(chkNoScoreAverage, "If one of the judges has not rated an entry, use the average of the ratings by the other judge" &
                                           IIf(currComp.ReviewerList.Count > 1, "s", "") & " as this judge's rating")
        End With
    End Sub

    ''' <summary>
    ''' The options panel for totals and averages is shown only with more than one reviewer; the
    ''' form height is recalculated because the panel's visibility may have changed.
    ''' </summary>
    Private Sub setReviewType(score As Boolean)
        If score Then
            cmdApply.Text = "Apply scores"
        Else
            cmdApply.Text = "Apply review"
        End If
        pnlMultiple.Visible = currComp.ReviewerList.Count > 1
        setFormHeight()
    End Sub

    ''' <summary>
    ''' True if any class in any medium has a scoring intent ("S" or "P").
    ''' </summary>
    Private Function compReviewScore() As Boolean
        Dim sts As Boolean = False

        For Each med In currComp.MediumList
            If mediumReviewScore(med) Then sts = True
        Next

        Return sts
    End Function

    Private Function mediumReviewScore(med As clsMedium) As Boolean
        Dim sts As Boolean = False

        For Each cls In med.ClassList
            If classReviewScore(cls) Then sts = True
        Next

        Return sts
    End Function

    Private Function classReviewScore(cls As clsClass) As Boolean
        Select Case cls.ReviewIntent
            Case "S", "P"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Stacks the layout: the label's bottom, plus a 15-pixel gap if it has text, then the options
    ''' panel and another gap, then the command panel. For example, a label bottom of 120 with text,
    ''' an 80-pixel panel and a 40-pixel command bar place the panel at 135 and give a height of
    ''' 270.
    ''' </summary>
    Private Sub setFormHeight()
        Dim cmdHeight As Integer = 15
        Dim panelHeight As Integer

        panelHeight = lblJudgeStatus.Bottom + IIf(lblJudgeStatus.Text <> "", cmdHeight, 0)
        If pnlMultiple.Visible Then
            pnlMultiple.Top = panelHeight
            panelHeight += (pnlMultiple.Height + cmdHeight)
        End If
        panelHeight += Me.pnlCommands.Height

        resizeToForm(Me.Width, panelHeight, False)
    End Sub

    Private Sub lnkShowAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        showAbout("")
    End Sub

#Region "Review Multiple Judges"

    ''' <summary>
    ''' The other box's handler is detached while it is unchecked, so the change does not bounce
    ''' back. At most one of total and average ends up checked, and both may be clear.
    ''' </summary>
    Private Sub chkTotScore_CheckedChanged(sender As Object, e As EventArgs) Handles chkTotScore.CheckedChanged
        RemoveHandler chkAvScore.CheckedChanged, AddressOf chkAvScore_CheckedChanged
        If chkTotScore.Checked Then chkAvScore.Checked = False
        AddHandler chkAvScore.CheckedChanged, AddressOf chkAvScore_CheckedChanged
        setChkAverage()
    End Sub

    Private Sub chkAvScore_CheckedChanged(sender As Object, e As EventArgs) Handles chkAvScore.CheckedChanged
        RemoveHandler chkTotScore.CheckedChanged, AddressOf chkTotScore_CheckedChanged
        If chkAvScore.Checked Then chkTotScore.Checked = False
        AddHandler chkTotScore.CheckedChanged, AddressOf chkTotScore_CheckedChanged
        setChkAverage()
    End Sub

    ''' <summary>
    ''' Filling in missing ratings is allowed only for totals with several reviewers; it is
    ''' unchecked when disabled, so updateEntries will not apply it.
    ''' </summary>
    Private Sub setChkAverage()
        chkNoScoreAverage.Enabled = chkTotScore.Checked And currComp.ReviewerList.Count > 1
        If Not chkNoScoreAverage.Enabled Then chkNoScoreAverage.Checked = False

    End Sub

#End Region
End Class

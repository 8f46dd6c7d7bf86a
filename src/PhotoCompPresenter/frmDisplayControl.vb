' Runs the operator's control screen for a projected photo competition. It shows the current
' entry's image, captions, score, rank, held-back state, awards and a preview of the next image.
' On Load it lays out every panel around an image box that has the projector's aspect ratio, and
' it builds a clickable score keypad from Label controls. Most operator actions become Friend
' events (setScore, setRank, setHeldBack, userNavigate, userQuit) for the owning code to act on.
' The owner calls showCurrentEntry for each entry and displayScore whenever the score changes.
' Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text

Public Class frmDisplayControl

    ''' <summary>
    ''' showHeldBack picks one of these two texts as the held-back label's caption.
    ''' </summary>
    Private Const cHoldBack = "Hold Back"
    Private Const cHeldBack = "Held Back"

    ''' <summary>
    ''' Holds the form size until Load replaces it with 24x20, so makePadButton only produces
    ''' keypad-sized labels once Load has run.
    ''' </summary>
    Private numberButtonSize = Me.Size
    ''' <summary>
    ''' Set when the fourth entry is shown; it is the start point for the estimated end time.
    ''' </summary>
    Private startTime As Date
    ''' <summary>
    ''' Counts calls to showCurrentEntry; it is incremented only after the entry is fully displayed.
    ''' </summary>
    Private showCount As Integer = 0

    Friend Event userNavigate(ByVal left As Boolean)
    Friend Event scoreKeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
    Friend Event setScore(ByVal newScore As Single)
    Friend Event setRank(ByVal newRank As String)
    Friend Event setHeldBack(ByVal isHeld As Boolean)
    Friend Event keypadAccept()
    Friend Event userQuit()

    ''' <summary>
    ''' Rank text captured on mouse enter, so that MouseLeave can tell whether the operator edited
    ''' it.
    ''' </summary>
    Private rankText As String = ""

    Private Sub frmDisplayControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With controlScreen()
            Me.Bounds = .Bounds
        End With
        ' The clock panel is needed for either the clock option or the timer option.
        pnlClockTime.Visible = optPDICSclock Or optPDICStimer
        lblImageSeq.Visible = optPDICSimageCount
        numberButtonSize = New Size(24, 20)
        ' The held-back label sits directly on top of pnlControl, and the award and score panels
        ' are centred vertically in the gap between its top and pnlControl's top.
        lblHeldBack.Top = pnlControl.Top - lblHeldBack.Height
        lblHBC.Text = ""
        pnlAward.Top = lblHeldBack.Top + (pnlControl.Top - lblHeldBack.Top - pnlAward.Height) / 2
        pnlScore.Top = lblHeldBack.Top + (pnlControl.Top - lblHeldBack.Top - pnlScore.Height) / 2
        pnlControl.Left = (Me.Width - pnlControl.Width) / 2
        With cmImage
            .useICM = optPDIcolourManage
            .Top = 10
            ' The image fills from y=10 down to 20 pixels above the held-back label.
            .Height = lblHeldBack.Top - 20 - .Top
            ' Width follows the projector's aspect, e.g. height 600 on a 1920x1080 screen gives
            ' 600*1.777… ≈ 1067.
            .Width = .Height * (imageScreen().Bounds.Width / imageScreen().Bounds.Height)
            .Left = (Me.Width - cmImage.Width) / 2
            lblEvaluationOnly.Top = .Top + (.Height - lblEvaluationOnly.Height) / 2
            lblEvaluationOnly.Left = .Left
            lblEvaluationOnly.Width = .Width
            ' The evaluation banner covers the image's full width whenever validlicence returns
            ' False.
            lblEvaluationOnly.Visible = Not validlicence()
        End With 'cmImage

        'move the preview panel left of the image, shrinking it or moving the image until it fits
        Do
            ' Each pass puts the preview group 30 px left of the image; if that leaves it at x≤10,
            ' the group shrinks by 10 when the image already reaches within 10 px of the right
            ' edge, otherwise the image moves right 10. E.g. image at 100 with a 200-wide group
            ' moves right until its left is 241, giving the group left 11.
            grpNext.Left = cmImage.Left - grpNext.Width - 30
            If grpNext.Left > 10 Then Exit Do
            If cmImage.Right > Me.Bounds.Width - 10 Then
                grpNext.Width -= 10
            Else
                cmImage.Left += 10
            End If
        Loop
        ' Bottom-aligns the preview with the main image.
        grpNext.Top = cmImage.Bottom - grpNext.Height

        ' With a keypad, the disqualify label goes centred 20 px below it; otherwise it goes over
        ' the image's top-left corner.
        If showControl.maxScore > 0 Then
            setNumberPad()
            lblDisqualify.Location = New Point(pnlNumberPad.Left + (pnlNumberPad.Width - lblDisqualify.Width) / 2, pnlNumberPad.Bottom + 20)
        Else
            lblDisqualify.Location = New Point(cmImage.Left + 20, 10)
        End If
        ' The composite panel exactly overlays the image so displayImage can draw into either.
        pnlComposite.Size = cmImage.Size
        pnlComposite.Location = cmImage.Location
        ' And binds tighter than Or, so this reads (isPDI And optPreviewPDI) Or (ViewAsPDI And
        ' optPreviewAsPDI).
        chkPreview.Checked = currMedium.isPDI And optPreviewPDI Or currMedium.ViewAsPDI And optPreviewAsPDI
        If optUseGenres Then
            setGenreCombo(pnlGenre)
            ' The handler is attached only after setGenreCombo has filled the combo, so selection
            ' changes made while filling never reach currEntry.Genre.
            AddHandler cboGenre.SelectedIndexChanged, AddressOf cboGenre_SelectedIndexChanged
            pnlGenre.Top = pnlCaptions.Top + lblTitleDescLit.Top
            pnlGenre.Left = cmdEnd.Left + cmdEnd.Width - pnlGenre.Width
        Else
            pnlGenre.Visible = False
        End If
        lblEntNext.Text = ""
        setTooltips()
        ' Everything stays hidden until the first showCurrentEntry.
        makeVisible(False)
        txtScore.Focus()
    End Sub
    Public Sub setNumberPad()
        'first build buttons to figure out what layout is needed (to do this, they have to be created on
        'this form - if you create them directly on the picturecontrol, they can't be moved!)
        Dim padMax As Integer = 0
        With showControl
            ' No keypad for timed shows, hold-back-only judging, or a maxScore outside 1..100; a
            ' zero height marks it as absent.
            If .delay > 0 Or .holdBackOnly OrElse .maxScore < 1 Or .maxScore > 100 Then
                pnlNumberPad.Height = 0
                Exit Sub
            End If

            'calculate proportions
            Dim bWide As Integer = 0
            Dim bTall As Integer = 0
            ' padMax is the number of numeric buttons; half marks double it, e.g. maxScore 20
            ' gives 40.
            padMax = .maxScore * IIf(.useHalfMarks, 2, 1)
            If padMax <= 20 Then
                ' For any integer padMax, (padMax*20+19)/20 lies between padMax and padMax+1, so
                ' Int returns padMax; the same holds for the two branches below, and bTall sets
                ' how many rows each column has.
                bWide = Int((padMax * 20 + 19) / 20)
                bTall = 5
            ElseIf padMax <= 50 Then
                bWide = Int((padMax * 10 + 9) / 10)
                bTall = 10
            Else
                bWide = Int((padMax * 10 + 9) / 10)
                bTall = 20
            End If

            'work out number of columns
            Dim cols As Integer = (bWide + bTall - 1) \ bTall

            Dim b As Integer = 1
            Dim B1 As Windows.Forms.Label = New Windows.Forms.Label
            Dim ndx As Integer = 0
            ' Fills column by column, so button b sits at column x, row y, and both loops stop
            ' once padMax buttons exist.
            For x = 1 To cols
                'and down this column
                For y = 1 To bTall
                    If b > padMax Then Exit For
                    B1 = makePadButton(b)
                    With B1
                        .TabIndex = ndx
                        .Top = ((y - 1) * (.Height + 10)) + 10
                        .Left = ((x - 1) * (.Width + 10)) + 5
                        ' The 100th button is shown as "=" but keeps its numeric Tag.
                        If b = 100 Then .Text = "="
                        .BackColor = Color.LightGray
                    End With 'B1
                    b += 1
                    ndx += 1
                Next y
                If b > padMax Then Exit For
            Next x

            'now add clear and asterisk buttons
            B1 = makePadButton(0)
            With pnlNumberPad
                .Width = ((cols * (numberButtonSize.Width + 10)) + 5)
                With B1
                    .Text = "Clear"
                    .TabIndex = ndx
                    .Width = .Width * 2
                    .Top = (bTall * (.Height + 10)) + 10
                    .Left = ((pnlNumberPad.Width - B1.Width) / 2)
                    ndx += 1
                    .BackColor = Color.LightGray
                End With 'B1
                B1 = makePadButton(Integer.MaxValue)
                With B1
                    .Text = "*"
                    ' With half marks makePadButton stores Integer.MaxValue/2, so the Tag is reset
                    ' here; the click handler recognises the asterisk only by this exact value.
                    .Tag = Integer.MaxValue
                    .TabIndex = ndx
                    .Top = ((bTall + 1) * (.Height + 10)) + 10
                    .Left = ((pnlNumberPad.Width - B1.Width) / 2)
                    .BackColor = Color.LightGray
                End With 'B1
                ' The panel is tall enough for bTall grid rows plus the Clear and asterisk rows.
                .Height = ((bTall + 2) * (numberButtonSize.Height + 10) + 7)
                .Location = New Point(cmImage.Right + 10, 10)
                .Visible = True
            End With 'pnlNumberPad
        End With 'showControl
    End Sub
    Private Function makePadButton(ndx As Integer) As Windows.Forms.Label
        Dim B1 As New Windows.Forms.Label
        ' Added to the panel before it is positioned; callers then set Top and Left relative to
        ' the panel.
        pnlNumberPad.Controls.Add(B1)
        With B1
            AddHandler .Click, AddressOf txtNumberButton_Click
            .Size = numberButtonSize
            .TextAlign = ContentAlignment.MiddleCenter
            .BackColor = lblScore.ForeColor
            .ForeColor = Color.Black
            If showControl.useHalfMarks Then
                ' With half marks ndx counts halves: ndx 7 gives "3" plus the half character and
                ' Tag 3.5, ndx 1 gives only the half character, and ndx 0 gives empty text (later
                ' replaced by "Clear").
                .Text = IIf(ndx \ 2 = 0, "", ndx \ 2) & IIf(ndx Mod 2 = 0, "", ChrW(&HBD))
                .Tag = ndx / 2
            Else
                .Text = ndx
                .Tag = ndx
            End If
        End With
        Return B1
    End Function
    Private Sub txtNumberButton_Click(sender As Object, e As EventArgs)
        ' Tag is read late-bound. The asterisk toggles the star rank (cleared if the entry already
        ' has one), and any other button raises its Tag as the score.
        If sender.tag = Integer.MaxValue Then
            If currEntry.hasStar Then
                RaiseEvent setRank("")
            Else
                RaiseEvent setRank("*")
            End If
        Else
            RaiseEvent setScore(sender.tag)
        End If
        ' Focus goes back to the projector form, so it receives the keys.
        displayImageForm.Focus()
    End Sub
    Private Sub txtScore_KeyUp(sender As Object, e As KeyEventArgs) Handles txtScore.KeyUp
        RaiseEvent scoreKeyUp(sender, e)
    End Sub
    Private Sub frmDisplayControl_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Saves the preview checkbox to the option that matches how the current medium is shown.
        If currMedium.asPDI Then
            optPreviewPDI = chkPreview.Checked
        Else
            optPreviewAsPDI = chkPreview.Checked
        End If
        ' The form cannot close while the keypad scoring form is open.
        e.Cancel = (keypadScoreForm IsNot Nothing AndAlso keypadScoreForm.Visible)
    End Sub
    Friend Sub showCurrentEntry(ByVal nextEntry As clsEntry)
        ' The first three entries are left out of the timing, so the average reflects the steady
        ' pace.
        If showCount = 3 Then
            startTime = Now
        End If
        ' E.g. showCount 13, 200 s after startTime: the average is 20 s per picture, and 50 images
        ' give 37 remaining, so the end is Now plus 740 s.
        If showCount > 9 And showCount < imageSet.Count Then
            'to give a projection for when things will end, work out the average time for the picures being shown...
            Dim avgPicMillis As Long = Now.Subtract(startTime).TotalMilliseconds / (showCount - 3)
            'calculate the time they'll end if they continue at this rate...
            lblEstEnd.Text = "end ~ " & Format(Now.AddMilliseconds(avgPicMillis * (imageSet.Count - showCount)), "H:mm")
            lblEstEnd.Visible = True
        End If

        ' The displayed entry is always currEntry; nextEntry is used only for the preview.
        Dim e As clsEntry = currEntry
        lblEntryID.Text = e.ID
        If e.Text <> "" Then
            ' Doubling & stops the label from treating it as a mnemonic prefix.
            lblTitleDesc.Text = e.QualText.Replace("&", "&&")
            ' Titles are shown in orange and descriptions in light blue; with no text at all, the
            ' file name is shown instead.
            If e.compClass.TitlesRequired Or (e.compClass.TitlesPermitted And e.TextIsTitle) Then
                lblTitleDescLit.Text = "Title"
                lblTitleDesc.ForeColor = Color.Orange
            Else
                lblTitleDescLit.Text = "Description"
                lblTitleDesc.ForeColor = Color.LightBlue
            End If
        Else
            lblTitleDescLit.Text = "File name"
            lblTitleDesc.ForeColor = Color.LightBlue
            lblTitleDesc.Text = e.ImageFileName
            lblTitleDesc.ForeColor = Color.LightBlue
        End If
        setComboFromGenre(pnlGenre, currEntry)
        lblEntrant.Text = "[" & e.entrant.ID & "] " & e.entrant.QualFullName & IIf(currComp.IsInterclub, " (" & e.entrant.ClubName.Replace("&", "&&") & ")", "")
        If showControl.awards Then buildAwards()
        setDisQualLabel()

        ' Passes the value clsEntry returns for index -1 as the score;
        ' cboAwards_SelectedIndexChanged raises the same value.
        displayScore(e(-1))
        makeVisible(True)

        'show image
        displayImage(cmImage, pnlComposite, False)

        showPreview(nextEntry)

        showCount += 1
        displayImageForm.Focus()
    End Sub
    Private Sub showPreview(ByVal nextEntry As clsEntry)
        ' The preview appears only when ticked, when a next entry exists and when its image file
        ' is present on disk.
        If chkPreview.Checked AndAlso nextEntry IsNot Nothing AndAlso FileIO.FileSystem.FileExists(nextEntry.imageFilePath) Then
            grpNext.Visible = True
            cmiNext.Show(nextEntry.imageFilePath)
            lblEntNext.Text = nextEntry.entrant.LastName
        Else
            grpNext.Visible = False
        End If
    End Sub
    Friend Sub displayScore(ByVal newScore As Single, Optional ByVal invalidScore As Boolean = False)

        Dim e As clsEntry = currEntry
        showHeldBack(e.flagState)

        'deal with rank
        txtRank.Text = e.formattedRank

        'score might have commas etc
        txtScore.Text = formatScore(newScore) & IIf(e.hasStar, "*", "")
        ' Red marks a score the caller flagged invalid, and orange on the rank marks an entry
        ' holding an award.
        txtScore.ForeColor = IIf(invalidScore, Color.Red, lblScore.ForeColor)
        txtRank.ForeColor = IIf(e.hasAward, Color.Orange, lblRank.ForeColor)
        Refresh()
    End Sub
    Friend Sub showNull()
        cmImage.Image = Nothing
        pnlComposite.Visible = False
        lblEntryID.Text = ""
        lblTitleDesc.Text = ""
        lblEntrant.Text = ""
        lblEstEnd.Visible = False
        makeVisible(False)
    End Sub

    Private Sub makeVisible(tf As Boolean)
        'NOTE: lblKeyHelp stays visible
        cmImage.Visible = tf
        ' The show title appears only when fadeInOut is 4.
        lblShowTitle.Visible = tf And currPDIShowOptions.fadeInOut = 4
        pnlCaptions.Visible = tf
        lblDisqualify.Visible = tf And currComp.IsExhibition
        With showControl
            ' The judging panels show only when showControl.delay is -1; the held-back label
            ' replaces the score panel and keypad when scoring is off.
            pnlControl.Visible = tf And .delay = -1
            pnlScore.Visible = tf And .delay = -1 And .score
            pnlNumberPad.Visible = tf And .delay = -1 And .score
            lblHeldBack.Visible = tf And .delay = -1 And Not .score
            pnlAward.Visible = tf And .delay = -1 And .awards

            'Horizontally align control-thing displays just below image
            Dim wd As Integer = -50
            If lblHeldBack.Visible Then wd += lblHeldBack.Width + 50
            If pnlScore.Visible Then wd += pnlScore.Width + 50
            If pnlAward.Visible Then wd += pnlAward.Width + 50
            If wd > 0 Then
                Dim left As Integer = (Me.Width - wd) / 2
                If lblHeldBack.Visible Then
                    lblHeldBack.Left = left
                    left += lblHeldBack.Width + 50
                End If
                If pnlScore.Visible Then
                    pnlScore.Left = left
                    left += pnlScore.Width + 50
                End If
                If pnlAward.Visible Then
                    pnlAward.Left = left
                End If
            End If
        End With 'showControl
    End Sub
    Private Sub buildAwards()
        'first reset the list
        With cboAwards
            .Items.Clear()
            For Each s In currEntry.awards
                .Items.Add(s.Name)
            Next s
            ' The handler recognises this item by its exact text, so both strings must match.
            .Items.Add("- assign an award to this entry -")
            ' Without detaching the handler, resetting the index would open the award dialog or
            ' the removal prompt. Since the handler itself calls buildAwards, it would also
            ' recurse. With no awards nothing is selected, so picking the assign item still fires
            ' the handler.
            RemoveHandler .SelectedIndexChanged, AddressOf cboAwards_SelectedIndexChanged
            .SelectedIndex = If(.Items.Count = 1, -1, 0)
            AddHandler .SelectedIndexChanged, AddressOf cboAwards_SelectedIndexChanged
        End With 'cboAwards
    End Sub
    Private Sub cboAwards_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Any other item is an existing award, and choosing it offers its removal.
        If cboAwards.Text = "- assign an award to this entry -" Then
            Dim f = New frmAssignAward
            f.entryRecord = currEntry
            f.ShowDialog()
            f.Dispose()
        ElseIf MsgBox("Are you sure you want to remove " & cboAwards.Text & "?", MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
            currEntry.removeAward(cboAwards.Text)
        End If
        ' Rebuilds the list, then raises the entry's current value as the score so the owner
        ' re-applies it after the award change.
        buildAwards()
        RaiseEvent setScore(currEntry(-1))
        If optPDITopNafterScore Then displayImageForm.titleForm.setTopNstring(displayImageForm.lblScore)
    End Sub
    Private Sub txtRank_MouseEnter(sender As Object, e As EventArgs) Handles txtRank.MouseEnter
        'remember what the rank was when the mouse pointer entered the control
        rankText = txtRank.Text
    End Sub
    Private Sub txtRank_MouseLeave(sender As Object, e As EventArgs) Handles txtRank.MouseLeave
        'If the rank has changed, validate and see if it's OK
        If txtRank.Text <> rankText Then
            ' A lone "*" bypasses validation; other text raises setRank, trimmed, only if
            ' isInvalid returns False.
            If txtRank.Text = "*" Then
                RaiseEvent setRank("*")
            Else
                If isInvalid(txtRank.Text, "Rank", True, False, False, 0, 999, Nothing, Nothing, False, False, False, False, True, False) = False Then RaiseEvent setRank(txtRank.Text.Trim)
            End If
        End If
        ' Moving focus away and clearing the selection ends the edit, so the next MouseEnter
        ' captures a fresh rankText.
        lblNext.Focus()
        txtRank.SelectionLength = 0
    End Sub
    Private Sub lblHeldBack_Click(sender As Object, e As EventArgs) Handles lblHeldBack.Click
        'toggle state
        RaiseEvent setHeldBack(lblHeldBack.ForeColor = lblRank.ForeColor)
        displayImageForm.Focus()
    End Sub
    Private Sub showHeldBack(ByVal tf As Boolean)
        'Set held back label on control screen
        lblHeldBack.Text = IIf(tf, cHeldBack, cHoldBack)
        lblHeldBack.ForeColor = IIf(tf, Color.Lime, lblRank.ForeColor)
    End Sub
    Private Sub lblGoto_Click(sender As Object, e As EventArgs) Handles lblGoto.Click
        goSpecificSlide()
    End Sub
    Friend Sub setTimeSeq()
        'the labels are passed by reference, so each is assigned once only, which prevents
        'them apparently flashing during configuration processing
        setCSTimeSeqElems(lblClockTime.Text, lblImageSeq.Text)
        Refresh()
    End Sub
    Private Sub lblNext_Click(sender As Object, e As EventArgs) Handles lblNext.Click
        ' The genre is saved only when moving forward, not when going back.
        setGenreFromCombo(pnlGenre, currEntry)
        RaiseEvent userNavigate(True)
    End Sub
    Private Sub lblPrevious_Click(sender As Object, e As EventArgs) Handles lblPrevious.Click
        RaiseEvent userNavigate(False)
    End Sub
    Private Sub lblRescore_Click(sender As Object, e As EventArgs) Handles lblRescore.Click
        getKeypadScores()
    End Sub
    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click, lblEnd.Click
        RaiseEvent userQuit()
    End Sub
    Private Sub cboGenre_SelectedIndexChanged(sender As Object, e As EventArgs)
        'All it does is to save the genre when it changes
        currEntry.Genre = cboGenre.SelectedItem
    End Sub
    Private Sub lblkeyHelp_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblKeyHelp.LinkClicked
        showHideKeyHelp(Me)
    End Sub
    Private Sub lblDisqualify_Click(sender As Object, e As EventArgs) Handles lblDisqualify.Click
        Dim f As New frmDisqualifyEntry
        f.entrant = imageSet(imageIndex).entrant
        f.ShowDialog()
        If f.DialogResult <> DialogResult.Cancel Then
            'if the person has already been disqualified, and the program is currently set
            'to display only non-disqualified entries, the next entry must be shown
            Dim c As Integer = 0
            If Not includeDisqualified Then
                While c < imageSet.Count
                    If imageSet(c).Disqualified Then
                        imageSet.RemoveAt(c)
                        If c < imageIndex Then imageIndex -= 1
                    Else
                        c += 1
                    End If
                End While
                imageIndex -= 1
                RaiseEvent userNavigate(True)
            Else
                ' With disqualified entries kept, only the label changes.
                setDisQualLabel()
            End If
        End If
    End Sub
    Private Sub setDisQualLabel()
        If currEntry.Disqualified Then
            lblDisqualify.Text = "Disqualified"
            lblDisqualify.ForeColor = Color.Red
        Else
            lblDisqualify.Text = "Disqualify"
            lblDisqualify.ForeColor = Color.FloralWhite
        End If
    End Sub
    Private Sub cmdBackground_Click(sender As Object, e As EventArgs) Handles cmdBackground.Click
        Dim f As Windows.Forms.ColorDialog
        f = New Windows.Forms.ColorDialog
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The chosen colour applies to the projector form, not this one.
            displayImageForm.BackColor = f.Color
        End If
    End Sub
    Private Sub setTooltips()
        ToolTip.SetToolTip(lblGoto, "Lets you select an entry from a list")
        ToolTip.SetToolTip(lblKeyHelp, "Shows a list of shortcut keys")
        ToolTip.SetToolTip(chkPreview, "When ticked, the next image is shown alongside the main image on this screen")
        ToolTip.SetToolTip(cmdBackground, "Lets you set the background colour of the projector screen")
    End Sub

    Private Sub chkPreview_CheckedChanged(sender As Object, e As EventArgs) Handles chkPreview.CheckedChanged
        Dim e4Next As clsEntry = Nothing
        ' At the last entry nothing follows, so the preview is hidden.
        If imageIndex + 1 < imageSet.Count Then e4Next = imageSet(imageIndex + 1)
        showPreview(e4Next)
    End Sub
End Class

' Runs the control screen for a presentation: the user picks a medium and class of the current
' competition, chooses which entries to show, and starts the show as a full-screen display, a
' lightbox or a print scoring form. Choosing a medium refills the class list, which sets currClass
' and the top-N limits. That in turn fires the selection radio buttons, whose handler calls
' selectEntries to configure showControl and rebuild imageSet through selectImages or CDNDselect.
' Setting SelectedIndex or Checked in code fires these handlers in a chain, so the order of
' assignments matters. Option Compare Text makes the name and caption comparisons with =
' case-insensitive.
Option Compare Text
Imports System.ComponentModel
Imports cmImage
Imports Ookii.Dialogs

Public Class frmShowControl
  ''' <summary>
  ''' Cloned halves of classes that are shown in two parts, rebuilt on each medium change and found
  ''' by name because their names start with "#".
  ''' </summary>
  Private splitClasses As New List(Of clsClass)

#Region "Initialisation"
  Private Sub frmShowControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    'place this form on the control screen
    Me.Bounds = controlScreen.Bounds

    ToolTip.SetToolTip(lblHelp, "Shows a list of keyboard shortcuts")
    lblEvaluationOnly.Visible = Not validLicence()

    With CMlogo
      ' The logo is a square half the form's height, centred across the width, with the title just
      ' below it; for a 800-pixel-high form it is 400 by 400 at left (Width - 400) / 2.
      .Size = New Size(Me.Height / 2, Me.Height / 2)
      .Left = (Me.Width - .Width) / 2
      lblCompTitle.Top = .Top + .Height
    End With

    For Each med In currComp.MediumList
      ' A medium is listed if it has an entry, or if it is not shown as PDI, so print media appear
      ' even when empty.
      If med.hasEntry Or Not med.asPDI Then cboMedium.Items.Add(med)
    Next
    'if there are no entries, disable show and options

    If cboMedium.Items.Count = 0 Then
      cmdShow.Enabled = False
      cmdOptions.Enabled = False
      setPanels(False)
    Else
      'NB triggers cboMedium SelectedIndexChanged event
      cboMedium.SelectedIndex = 0
    End If

    ' Setting the text here does not raise Validating, so optShowDelay is only rewritten once the
    ' user edits and leaves the box.
    txtDelay.Text = optShowDelay
    'set by frmUpdatePresentationOptions as well: set default here
    showControl.rankAfterScore = True

    CMlogo.Show(currComp.showLogoPath(True), True)

    lblCompTitle.Text = currComp.Name

    grpCDND.Visible = isCDND
  End Sub

  Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
    ' The top-N text is kept in optTopN so the next class or session starts from it; parseInt's
    ' handling of bad text decides the stored value.
    optTopN = parseInt(txtTopN.Text)
    Me.Close()
  End Sub

  Private Sub frmShow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Saves entrant data and closes the helper windows, so closing by any route keeps scores.
    saveEntrantData(Nothing, Nothing)
    closeKeyHelpForm()
    If displayImageForm IsNot Nothing Then
      displayImageForm.Close()
    End If

  End Sub

#End Region
#Region "Classes"
  Private Sub cboMedium_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMedium.SelectedIndexChanged
    If cboMedium.SelectedItem IsNot Nothing Then
      currMedium = cboMedium.SelectedItem
      ' setPanels runs before the class list is rebuilt, so the layout matches the medium even if
      ' no class is listed.
      setPanels(currMedium.asPDI)

      cboClass.Items.Clear()
      splitClasses.Clear()

      If currMedium.IsPortfolio Then
        ' A portfolio medium needs a portfolio class; if none exists one is created, and the class
        ' sequence is only reset when creation returned a class.
        If currMedium.ClassList.Find(Function(c) c.isPortfolio) Is Nothing Then
          'there's no portfolio class, because for example the entry file was imported
          currClass = createPortfolioClass(currMedium)
          If currClass IsNot Nothing Then
            setClassSequence()
          End If
        End If
      End If

      For Each cls In currMedium.ClassList
        ' For a portfolio medium only portfolio classes are listed; for any other medium every
        ' class is listed.
        If Not currMedium.IsPortfolio Or cls.isPortfolio Then prepClass(cls)
      Next

      ' A medium with no class to show leaves the list empty.
      If cboClass.Items.Count > 0 Then cboClass.SelectedIndex = 0
      'triggers cboClass_SelectedIndexChanged

    End If

  End Sub

  ''' <summary>
  ''' Adds the class name and, when SplitShowAfter is positive and below the entry count, two extra
  ''' "#1 of" and "#2 of" clones. For example, SplitShowAfter 10 with 25 entries gives entries 0 to
  ''' 9 in the first part and 10 to 24 in the second, after sorting by sequence number. When
  ''' SplitShowAfter is at least the entry count, nothing extra is added.
  ''' </summary>
  Private Sub prepClass(ByVal cls As clsClass)
    cboClass.Items.Add(cls.Name)
    If cls.SplitShowAfter > 0 Then
      If cls.SplitShowAfter < cls.compEntries.Count Then 'i.e. must be shown as two parts
        'sort entries by sequence number
        clsEntry.setSortKey(cskSeqNo)
        cls.compEntries.Sort()

        ' splitClasses collects halves from every class of the medium, so the index where this
        ' pair starts is recorded before adding.
        Dim firstPart As Integer = splitClasses.Count
        For i = 1 To 2
          Dim newClass As clsClass = cls.clone(currMedium, True)
          newClass.Name = "#" + i.ToString + " of " + cls.Name
          ' Cleared on the clone so a half is never split again.
          newClass.SplitShowAfter = 0
          splitClasses.Add(newClass)
        Next

        If cls.hasEntry Then
          For i = 0 To cls.SplitShowAfter - 1
            splitClasses(firstPart).addCompEntry(cls.compEntries(i))
          Next i
          For i = cls.SplitShowAfter To cls.compEntries.Count - 1
            splitClasses(firstPart + 1).addCompEntry(cls.compEntries(i))
          Next i
        End If
        For i = firstPart To splitClasses.Count - 1
          cboClass.Items.Add(splitClasses(i).Name)
        Next
      End If
    End If

  End Sub

  ''' <summary>
  ''' The PDI panel only shows for PDI media, and the control group is resized so its bottom stays
  ''' level with the bottom of lblAd, with grpCDND aligned to its top.
  ''' </summary>
  Private Sub setPanels(ByVal isPDI As Boolean)
    If isPDI Then
      pnlPDI.Visible = True
      pnlPDI.Top = 58
      pnlControls.Top = pnlPDI.Top + pnlPDI.Height
    Else
      pnlPDI.Visible = False
      pnlControls.Top = 65
    End If
    With grpControl
      .Height = pnlControls.Top + pnlControls.Height + 6
      .Top = lblAd.Top + lblAd.Height - .Height
    End With
    grpCDND.Top = grpControl.Top

  End Sub

  Private Sub cboClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboClass.SelectedIndexChanged

    ' Detached so the programmatic writes to txtTopN below do not run setTopN before currClass and
    ' the buttons are ready; it is reattached at the end.
    RemoveHandler txtTopN.TextChanged, AddressOf txtTopN_TextChanged
    ' Names starting with "#" are split halves held in splitClasses; any other name is looked up
    ' in the medium.
    If cboClass.Text.StartsWith("#") Then
      For Each cls In splitClasses
        If cls.Name = cboClass.Text Then
          currClass = cls
          Exit For
        End If
      Next
    Else
      currClass = currMedium.getClass(cboClass.Text)
    End If

    'make sure the top N value is within allowed limits
    If optTopN > maxTopN() Then optTopN = maxTopN()
    txtTopN.Text = optTopN
    showControl.topN = optTopN

    selectedPresentationEntries = currClass.compEntries

    'triggers btnSelect_CheckedChanged
    btnAll.Checked = False
    btnAll.Checked = True

    If currClass.isPortfolio Then
      chkLightbox.Checked = False
      chkLightbox.Enabled = False
    End If

    If optKeypadKeyPadScoring Then
      ' With keypad scoring the class maximum is the total over all judges, e.g. 3 judges with a
      ' maximum of 5 give 15.
      currClass.MaxScore = optJudgeCount * optJudgeMaxScore
      ' The show's maximum is each judge's, as the keypad setup screen keeps it.
      showControl.maxScore = optJudgeMaxScore
    Else
      showControl.maxScore = currClass.MaxScore
    End If

    ' An award-only class (awards but no maximum score) turns the Top button into "Awards" and
    ' offers the awards editor instead of a count. Otherwise the button is only visible for scored
    ' classes, showing the maximum score in "Scoring" mode or up to three entries in "Top" mode.
    If currClass.hasAward AndAlso (currClass.MaxScore = 0) Then
      btnTop.Text = "Awards"
      txtTopN.Visible = False
      cmdAwards.Visible = True
    Else
      btnTop.Visible = (currClass.MaxScore > 0)
      txtTopN.Visible = btnTop.Visible
      cmdAwards.Visible = False
      If currClass.MaxScore > 0 Then
        If optTopNbyLimit Then
          btnTop.Text = "Scoring"
          txtTopN.Text = currClass.MaxScore
        Else
          btnTop.Text = "Top"
          txtTopN.Text = Math.Min(3, currClass.compEntries.Count)
        End If
      End If
    End If

    AddHandler txtTopN.TextChanged, AddressOf txtTopN_TextChanged

  End Sub

  Private Sub txtTopN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    setTopN()
  End Sub

  ''' <summary>
  ''' Upper bound for top N: the class maximum score when limiting by score on a scored class,
  ''' otherwise the entry count, e.g. 20 for a class scored out of 20.
  ''' </summary>
  Private Function maxTopN() As Integer
    With currClass
      If optTopNbyLimit AndAlso currClass.MaxScore > 0 Then
        Return CInt(.MaxScore)
      Else
        Return .compEntries.Count
      End If
    End With
  End Function
#End Region
#Region "Display options"

  Private Sub btnSelect_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAll.CheckedChanged, btnHeldBack.CheckedChanged, btnTop.CheckedChanged
    ' All three radio buttons share this handler, which fires for the button losing its check too;
    ' only the newly checked one acts.
    If CBool(sender.checked) Then
      If btnTop.Checked AndAlso (btnTop.Text = "Awards") Then
        ' For award ranking, each award-holding entry's -1 score slot is set to its highest award
        ' scoreValue (awards worth 3 and 5 give 5). The class is ranked while currScorePass is 1
        ' and then reset to 0.
        currScorePass = 1
        'make sure all entrant objects are ranked per the show award
        For Each ent In currClass.compEntries
          If ent.hasAward(False) Then
            ent(-1) = 0
            For Each a In ent.AwardList
              If a.scoreValue > ent(-1) Then
                ent(-1) = a.scoreValue
              End If
            Next
          End If
        Next
        currClass.rankEntries(True)
        selectEntries()
        currScorePass = 0
      ElseIf btnTop.Checked AndAlso (btnTop.Text = "Top") Then
        setTopN()
      Else
        selectEntries()
      End If
    End If
  End Sub

  Private Sub setTopN()
    ' A nonzero entry count converts to True; an empty class skips validation.
    If currClass.compEntries.Count Then
      ' The text must be a number from 1 to maxTopN; the selection is only rebuilt when the Top
      ' button is checked.
      If Not isInvalid(txtTopN.Text, "The top image count", True, False, False, 1, maxTopN(), Nothing, Nothing, False, False, False, False, False, False) Then
        showControl.topN = txtTopN.Text

        If btnTop.Checked Then
          selectEntries()
          setEntryCount()
        End If
      End If
    End If
  End Sub

  Private Sub selectEntries()

    With showControl
      If btnTop.Checked Then
        .showTopN = True
        ' Award-only classes and count mode use imageSelection.top; score-limit mode uses
        ' topScore.
        If (currClass.hasAward AndAlso currClass.MaxScore = 0) Or Not optTopNbyLimit Then
          .selectImages = imageSelection.top
        Else
          .selectImages = imageSelection.topScore
        End If
        .imageSeq = setSequence(optPDITopSequence)
        ' An award-only class shows as many places as it has awards; otherwise the count comes
        ' from the text box.
        .topN = IIf((currClass.hasAward AndAlso (currClass.MaxScore = 0)), currClass.AwardList.Count, CInt(txtTopN.Text))
      Else
        .showTopN = False
        If btnAll.Checked Then .selectImages = imageSelection.all
        ' Review-only classes show held-back entries; others show unscored ones.
        If btnHeldBack.Checked Then .selectImages = IIf(currClass.isReviewOnly, imageSelection.heldBack, imageSelection.unscored)
        .imageSeq = setSequence(optPDIAllSequence)
      End If
      .holdBackOnly = (currClass.MaxScore = 0)

      If isCDND Then
        CDNDselect()
      Else
        selectImages(False)
      End If
      setEntryCount()

    End With
  End Sub

  ''' <summary>
  ''' Maps the sequence option 0 to 3 to a sort key; any other value returns the Short default of 0.
  ''' </summary>
  Private Function setSequence(ByVal seqOpt As Integer) As Short
    Select Case seqOpt
      Case 0
        Return cskSeqNo
      Case 1
        Return cskID 'entry ID
      Case 2
        Return cskRank
      Case 3
        Return cskLowRank
    End Select

  End Function

  Private Sub setEntryCount()
    lblEntryCount.Text = imageSet.Count
    ' Show stays enabled for print media even with no images, since they go to the print scoring
    ' form.
    cmdShow.Enabled = (imageSet.Count > 0) Or Not currMedium.asPDI
  End Sub
#End Region
#Region "PDI options"
  Private Sub txtDelay_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDelay.Validating
    ' Accepts 1 to 999; cancelling keeps focus in the box until the value is valid.
    If isInvalid(txtDelay.Text, "The delay when showing entries continuously", True, False, False, 1, 999, Nothing, Nothing, False, False, False, False, False, False) Then
      e.Cancel = True
    Else
      optShowDelay = txtDelay.Text
    End If
  End Sub

#End Region
#Region "Show"

  Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
    closeKeyHelpForm()

    If currMedium.asPDI And chkLightbox.Checked Then
      ' Up to 30 images open the lightbox at once; more ask first, and any answer but No goes
      ' ahead. No leaves without saving or reselecting.
      If (imageSet.Count <= 30) OrElse
                 (MsgBox("Are you sure you want to use the lightbox for " & imageSet.Count & " images?",
                         MsgBoxStyle.YesNo, My.Application.Info.Title) <> MsgBoxResult.No) Then
        Me.Hide()
        ' For an unscored class an optLBAssign of 1 is changed to 2 before the options are
        ' captured.
        If (currClass.MaxScore = 0) And (optLBAssign = 1) Then optLBAssign = 2
        currPDIShowOptions = setShowOptions(False)
        Dim lightboxForm As New frmLightbox
        lightboxForm.ShowDialog()
        'make sure entrants are sorted by rank
        If currClass.MaxScore > 0 Then
          currClass.rankEntries(True)
        End If
        Me.Visible = True
      Else
        Exit Sub
      End If
    Else
      With showControl
        'assign showControl options based on what has been chosen
        If optKeypadKeyPadScoring And (currClass.MaxScore > 0) AndAlso currClass.hasAward Then
          Dim answerForm As New frmAwardsOrPad
          answerForm.ShowDialog()
          If answerForm.DialogResult = DialogResult.Yes Then
            .score = True
          Else
            .score = False
          End If
          .awards = Not .score
        Else
          .score = currClass.MaxScore > 0
          .awards = currClass.hasAward
        End If
        ' Keypads are only used for keypad scoring outside Top mode, outside continuous PDI shows,
        ' and never for awards.
        .useKeypads = optKeypadKeyPadScoring And Not btnTop.Checked And (Not currMedium.asPDI OrElse Not chkContinuous.Checked) And Not .awards

        If .useKeypads Then
          .keypadInOut = (currClass.MaxScore = 0)
          If Not keypadsInitialized Then
            ' If the keypads cannot be initialised, the whole control form closes.
            If Not initializeKeypads() Then
              Me.Close() : Exit Sub
            End If
          End If
          ' The same page and usage are unregistered after the show.
          Windows.RawInput.RawDevice.RegisterRawDevices(Windows.RawInput.UsagePage.GenericDesktopControls, Windows.RawInput.GenericDesktopControlUsage.Keyboard, Windows.RawInput.InputMode.NoLegacy)
          .autoAdvance = optKeypadAutoAdvance
        End If

        ' The count is checked again for score-limited shows before the form is hidden, so a bad
        ' value leaves the form usable.
        If .selectImages = imageSelection.topScore AndAlso isInvalid(txtTopN.Text, "The top image count", True, False, False, 1, 999, Nothing, Nothing, False, False, False, False, False, False) Then
          Exit Sub
        End If

        ' With keypads the judge count passed on is one less than optJudgeCount; otherwise a
        ' single judge.
        .judges = IIf(.useKeypads, optJudgeCount - 1, 1)
        Me.Visible = False
        displayImageForm = New frmDisplayImage
        .holdBackOnly = currClass.MaxScore = 0
        .useHalfMarks = currClass.UseHalfMarks

        If currMedium.asPDI Then
          'set continuous options
          If chkContinuous.Checked Then
            .showTopN = btnTop.Checked
            .delay = txtDelay.Text
            .showLoop = chkLoop.Checked
            currPDIShowOptions = setShowOptions(False)
            ' Fade takes at most half the delay and hide at most the full delay; delay 4 with fade
            ' 3 and hide 1 gives fade 2 and hide 4.
            currPDIShowOptions.fadeTime = Math.Min(optPDIAllFadeTime, .delay / 2)
            currPDIShowOptions.hideTime = Math.Min(optPDIAllHideTime + optPDIAllFadeTime, .delay)
          Else
            .delay = -1
            .showLoop = False
            currPDIShowOptions = setShowOptions(.showTopN Or .showAwardWinners)
          End If
          ' ShowDialog blocks until the show ends; clearing the reference stops FormClosing from
          ' closing it again.
          displayImageForm.ShowDialog()
          displayImageForm = Nothing
        Else
          Dim ps As New frmPrintScoring
          ps.ShowDialog()
        End If

        ' Runs after both display and print paths, matching the registration made for keypad
        ' shows.
        Windows.RawInput.RawDevice.UnregisterRawDevices(Windows.RawInput.UsagePage.GenericDesktopControls, Windows.RawInput.GenericDesktopControlUsage.Keyboard)
      End With

    End If

    ' After any show, entrant data is saved and the selection rebuilt so the count reflects new
    ' scores and winners.
    saveEntrantData(Nothing, Nothing)
    'in normal mode, reflect the fact that some winners have been selected
    If isCDND Then
      CDNDselect()
    Else
      selectImages(False)
    End If
    setEntryCount()
    Me.Visible = True

  End Sub

  Public Sub form_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
    ' F1 or the question-mark key toggles the shortcut list.
    If (e.KeyCode = Keys.F1) Or (e.KeyCode = Keys.OemQuestion) Then showHideKeyHelp(Me)

  End Sub

#End Region
  Private Sub lblHelp_Click(sender As Object, e As EventArgs) Handles lblHelp.Click
    showHideKeyHelp(Me)

  End Sub

  Private Sub cmdOptions_Click(sender As Object, e As EventArgs) Handles cmdOptions.Click
    Dim optionsForm As New frmUpdatePresentationOptions
    optionsForm.Top = Me.Top + lblAd.Top + lblAd.Height - optionsForm.Height
    optionsForm.Left = Me.Left + lblAd.Left
    optionsForm.ShowDialog()
    optionsForm = Nothing

    ' Options may change keypad use, so keypads must be initialised again before the next keypad
    ' show.
    showControl.keypadsSelected = optKeypadKeyPadScoring
    keypadsInitialized = False

    CMlogo.Show(currComp.showLogoPath(True))

    lblCompTitle.Text = getCompetitionTitle()

    'make sure that controlScreen coordinates are set
    Me.Bounds = controlScreen.Bounds

  End Sub

  Private Sub cmdAwards_Click(sender As Object, e As EventArgs) Handles cmdAwards.Click
    Dim updateAwards As New frmUpdateAwards
    updateAwards.Top = Me.Top + lblAd.Top + lblAd.Height - updateAwards.Height
    updateAwards.Left = Me.Left + lblAd.Left
    updateAwards.ShowDialog()
    updateAwards.Dispose()
    Me.Bounds = controlScreen.Bounds

  End Sub

  ''' <summary>
  ''' Shared by the five buttons and fired on unchecking too; acts only while one is checked. Each
  ''' choice first clears continuous and lightbox modes, then button 1 runs continuously with a
  ''' 3-second delay, and buttons 4 and 5 use the lightbox.
  ''' </summary>
  Private Sub btnCDND1_CheckedChanged(sender As Object, e As EventArgs) Handles btnCDND1.CheckedChanged, btnCDND2.CheckedChanged, btnCDND3.CheckedChanged, btnCDND4.CheckedChanged, btnCDND5.CheckedChanged
    If btnCDND1.Checked Or btnCDND2.Checked Or btnCDND3.Checked Or btnCDND4.Checked Or btnCDND5.Checked Then
      chkContinuous.Checked = False
      chkLightbox.Checked = False
      optLBAssign = 0
      If sender Is btnCDND1 Then
        chkContinuous.Checked = True
        txtDelay.Text = 3
      ElseIf (sender Is btnCDND4) Or (sender Is btnCDND5) Then
        chkLightbox.Checked = True
      End If
      CDNDselect()
      setEntryCount()
      ' Score pass 1 is kept only for button 3, and it is set after the selection is rebuilt.
      currScorePass = IIf(sender Is btnCDND3, 1, 0)

    End If

  End Sub

  ''' <summary>
  ''' Starts from the normal selection, then for buttons 3 and 4 filters imageSet in place; the
  ''' index only advances when an entry is kept, because RemoveAt shifts the rest down.
  ''' </summary>
  Private Sub CDNDselect()
    selectImages(False)

    If btnCDND3.Checked Or btnCDND4.Checked Then
      Dim ix As Integer = 0
      Dim ok As Boolean
      Do While ix < imageSet.Count
        ok = False
        If btnCDND2.Checked Then
          If imageSet(ix).ScorePassList.Count = 2 Then imageSet(ix).ScorePassList.RemoveAt(1)
        ElseIf btnCDND3.Checked Then
          ' Button 3 keeps entries whose -1 score slot is at least 9.
          ok = (imageSet(ix)(-1) >= 9)
        ElseIf btnCDND4.Checked Then
          ' Button 4 keeps entries whose slots 0 and 1 sum to at least 18, e.g. 9 and 9 stays, 9
          ' and 8 is removed.
          ok = (imageSet(ix)(0) + imageSet(ix)(1) >= 18)
        End If

        If ok Then
          ix += 1
        Else
          imageSet.RemoveAt(ix)
        End If
      Loop
    End If

    ' Button 5 builds a throwaway medium and class with one "Best in Show" award, gathers every
    ' entry in every medium of the competition holding an award whose name contains "first" in any
    ' case, and replaces imageSet with them.
    If btnCDND5.Checked Then
      'best in show (in current named group)
      virtualMedium = New clsMedium(Nothing)
      With virtualMedium
        'clsClass requires a parent medium
        .Name = "Virtual"
        .IsPrint = False
        Dim virtualClass As New clsClass(virtualMedium)
        .ClassList.Add(virtualClass)
        virtualClass.Name = "Virtual"
        'clsAward requires a parent class
        Dim award As New clsAward(Nothing)
        award.Name = "Best in Show"
        award.MaxAwards = 1
        award.Available = 1
        award.scoreValue = 999
        award.ReportSeq = 0
        virtualClass.AwardList.Add(award)

        'you now want an award winning image from each class
        For Each m In currComp.MediumList
          For Each c In m.ClassList
            For Each e In c.compEntries
              If e.AwardList.Count > 0 Then
                If e.AwardList.Find(Function(a) a.Name.ToLower.Contains("first")) IsNot Nothing Then
                  virtualClass.EntryList.Add(e)
                End If
              End If
            Next
          Next
        Next
        imageSet = virtualClass.EntryList

      End With

    End If
  End Sub

End Class

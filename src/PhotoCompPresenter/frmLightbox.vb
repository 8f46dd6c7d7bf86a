' Shows every image of the current set as a grid of thumbnail frames on the projector screen, and
' lets the operator assign awards, scores, holds, ranks or acceptances by pressing or dragging
' buttons from a side panel onto frames. Shown builds one clsLightBoxElement per image into the
' shared lbElements list, and specChange and setButtons then lay out the side panel for the mode
' in optLBAssign. Each assignment goes through handleAward, setReportSequence writes sort keys
' into lbSeqNo, and setPanel sorts, renumbers and lays the frames out again. Removed frames wait
' in lbRemoved until restored, and selection changes arrive from the elements through delegates
' and events.
Option Compare Text
Imports System.Media
Imports PCS
Public Class frmLightbox


  Private Const cFontFamily As String = "Verdana, Microsoft Sans Serif"
  ''' <summary>
  ''' Pixel gap between frames and at panel edges; getFrameSize sizes frames with it and setPanel
  ''' spaces them with it.
  ''' </summary>
  Private Const cGutter As Integer = 5
  Friend Event lightboxSelectionChanged(ByVal elem As clsLightBoxElement)
  Friend Event lightboxShowDetail(ByVal elem As clsLightBoxElement)
  ''' <summary>
  ''' Carries the IDs of the removed entries as one space-separated string with a trailing space,
  ''' e.g. "12 15 ".
  ''' </summary>
  Friend Event lightboxSelectionRemoved(ByVal removed As String)
  Friend Event lightboxSelectionDeSelected(ByVal elem As clsLightBoxElement)
  ''' <summary>
  ''' Elements taken off the panel, in removal order; Restore Last takes back the last one, Show All
  ''' returns them all, and the Unassigned toggle refills it with every assigned element.
  ''' </summary>
  Dim lbRemoved As New List(Of clsLightBoxElement)
  Private WithEvents lbElem As clsLightBoxElement
  Dim recordsToDelete As New Collection
  ''' <summary>
  ''' Frame side in pixels; Shown replaces this starting value through getFrameSize before any frame
  ''' is built.
  ''' </summary>
  Dim frameSize As Integer = 400
  Dim imagesLoaded As Boolean = False
  Dim secondChange As Boolean = False
  ''' <summary>
  ''' Set by Finish or Escape; Shown checks it on each pass of its build loop, which can see the
  ''' change because that loop calls Application.DoEvents.
  ''' </summary>
  Dim abort As Boolean = False
  ''' <summary>
  ''' Drives dragging of an award button or pad label: started on mouse down, each tick moves the
  ''' control under the cursor, stopped on mouse up.
  ''' </summary>
  Private WithEvents timMove As New Timer
  ''' <summary>
  ''' Offset of the grab point inside the dragged control, so it keeps the same spot under the
  ''' cursor while it moves.
  ''' </summary>
  Dim mouseX As Integer
  Dim mouseY As Integer
  ''' <summary>
  ''' The button or pad label being pressed or dragged; typed Object so one set of handlers serves
  ''' both Buttons and Labels, with Left and Top reached late-bound.
  ''' </summary>
  Dim lastAwdBtnClicked As Object
  Dim cmdRemove As Button
  Dim cmdDisqualify As Button
  Dim cmdShowLast As Button
  Dim cmdShowAssignedAll As Button
  Dim cmdMoveToTop As Button
  Dim lblImageCount As Label
  ''' <summary>
  ''' Shown in the image count label in accept mode; handleAward adds one per acceptance and
  ''' cmdRemoveClick takes one off per un-accept.
  ''' </summary>
  Friend acceptedCount As Integer = 0
  ''' <summary>
  ''' When still 0 at the end of Shown it becomes the number of elements built.
  ''' </summary>
  Friend totalToAccept As Integer = 0
  Friend accText As String = "Accepted"

  Dim lightboxControlForm As frmLightboxControl = Nothing

  Private Sub frmLightbox_Load(sender As Object, e As EventArgs) Handles Me.Load

    ' 30 ms between drag updates, so a dragged control follows the mouse about 33 times a second.
    timMove.Interval = 30

    ' With no separate control window the lightbox takes the control screen; otherwise it fills
    ' the image screen.
    Me.Bounds = IIf(optLBNoControl, controlScreen.Bounds, imageScreen.Bounds)
    '  this will re-compute the Height in case it's constrained by aspect ratio
    pnlBackground.Size = Me.Size

    If optLBConstrainAR Then
      ' Worked example: a 1024 x 768 projector on a 1920 x 1080 form gives a panel 1080 * 1024 /
      ' 768 = 1440 wide, centred by a left of (1920 - 1440) / 2 = 240.
      If currComp.ProjectorResolutionX / currComp.ProjectorResolutionY <> Me.Bounds.Width / Me.Bounds.Height Then
        '  need to narrow down the panel to be same aspect ratio as projector
        pnlBackground.Size = New Size((Me.Height * currComp.ProjectorResolutionX) / currComp.ProjectorResolutionY, Me.Height)
        pnlBackground.Left = (Me.Width - pnlBackground.Width) / 2
      End If
    End If
  End Sub

  Private Sub frmLightbox_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    ' Reset so an earlier Escape or Finish does not stop this build at once.
    abort = False
    '  unselect all elements incase there are any from the last time we were executed
    lbElements.Clear()

    progressBar.Maximum = imageSet.Count
    progressBar.Value = 0
    progressBar.Visible = True

    '  we have an allowable image frame size
    getFrameSize()

    ' Builds one element per image in imageSet order, with lbSeqNo starting as the list index.
    For lcount = 0 To imageSet.Count - 1
      If abort Then
        GoTo leave
      End If


      Dim w = New clsLightBoxElement(Me.pnlBackground, imageSet(lcount), frameSize, Color.Black, Color.WhiteSmoke, currPDIShowOptions.showID)
      With w
        AddHandler .lightboxElementMouseDown, AddressOf lbElementMouseDown
        AddHandler .lightboxElementMouseUp, AddressOf lbElementMouseUp
        AddHandler .lightboxDeselectAll, AddressOf lbDeselectAll
        AddHandler .lightboxShowDetail, AddressOf showDetail
        AddHandler .lightboxElementDeselected, AddressOf elementDeselected
        .lbSeqNo = lcount
        .showTitle = False
        ' Picks the caption line from the title option; showTitle is cleared first, and any other
        ' value keeps the ID setting passed to the constructor.
        Select Case optLBTitleElem
          Case "E"
            .showName = True
          Case "I"
            .showID = True
          Case "T"
            .showTitle = True
          Case Else
        End Select
      End With
      lbElements.Add(w)
      Me.progressBar.Value += 1
      Me.Refresh()
      ' DoEvents keeps the progress bar drawn and lets a key press set abort while a large set is
      ' loading; the GoTo then skips all of the setup below.
      Application.DoEvents()
    Next
    If Not abort Then
      '  default accepted total is the count of pictures if not otherwise set
      If totalToAccept = 0 Then
        totalToAccept = lbElements.Count
      End If
      ' specChange makes default awards, builds the buttons and, when resequencing, draws the
      ' panel; the tests below make sure setPanel still runs at least once when resequencing is
      ' off.
      specChange()
      If optLBRemoveImage Then
        setReportSequence()
      End If
      '  redraw the panel
      If optLBRemoveImage Or Not optLBResequence Then
        setPanel()
      End If

      '  handle any changes in selection in the interface
      lbElemsSelected = AddressOf elemsSelected
      lbElemsDeSelected = AddressOf elemsDeSelected
      lbSelectionCleared = AddressOf selectionCleared

      '  Only build a control window is we're using the dual monitor setup
      '  otherwise modPresenter has already done it.
      If Not optLBNoControl And Not usingWeb Then
        lightboxControlForm = New frmLightboxControl
        With lightboxControlForm
          .displayForm = Me
          ' On two monitors the control window is modeless beside the lightbox; on one monitor
          ' ShowDialog blocks here until it closes, and the reference is cleared so endup does not
          ' close it again.
          If Not controlScreen() Is imageScreen() Then
            .Show()
          Else
            .ShowDialog()
            lightboxControlForm = Nothing
          End If
        End With
      End If
    End If
leave:
  End Sub

#Region " Dealing with specification changes and resize events "

  ''' <summary>
  ''' Passing reseq False redraws the panel without recomputing lbSeqNo, so the current order is
  ''' kept.
  ''' </summary>
  Friend Sub specChange(Optional reseq As Boolean = True)
    '  handle a change in the spec

    '  set the awards up for awards
    If optLBAssign = 0 Then
      ' Award mode with no awards on the class gets five defaults: First, Second and Third one
      ' each, Highly Commended and Commended 99 each, with report order 1 to 5 and score values 5
      ' down to 1.
      If Not currClass.hasAward Then
        setAward("First", 1, 1, 5)
        setAward("Second", 1, 2, 4)
        setAward("Third", 1, 3, 3)
        setAward("Highly Commended", 99, 4, 2)
        setAward("Commended", 99, 5, 1)
      End If
    End If

    setButtons()

    If optLBResequence Then
      If reseq Then
        setReportSequence()
      End If
      '  redraw the panel
      setPanel()
    End If


  End Sub

  ''' <summary>
  ''' Used when the images-per-row limit changes: every frame is resized to the new size before the
  ''' layout is redone.
  ''' </summary>
  Friend Sub maxRowChange()

    '  now recompute the frame size to fit on the panel
    getFrameSize()

    '  now redraw it
    For Each w In lbElements
      w.resizeFrame(frameSize)
    Next

    '  redraw the panel
    setPanel()

  End Sub

  ''' <summary>
  ''' Applies the same caption flags to every element; setPanel then calls setCaption on each to
  ''' show them.
  ''' </summary>
  Friend Sub titleLineChange(showTitle As Boolean, showName As Boolean, showID As Boolean, showScore As Boolean)
    '  manage a change of title in the lightbox
    '  loop through and change the offending lines


    For Each lb In lbElements
      With lb
        .showTitle = showTitle
        .showName = showName
        .showID = showID
        .showScore = showScore
      End With
    Next

    setPanel()
  End Sub

  ''' <summary>
  ''' Picks the largest frame that still leaves more slots on one screen than there are images:
  ''' starting at optLBMaxImagesPerRow columns it drops a column while the fitting slots exceed
  ''' imageSet.Count. Example with a 1000 x 600 client area (980 usable), 5 columns and 6 images: 5
  ''' columns give 190 px and 3 rows, 15 slots; 4 give 238 px, 2 rows, 8 slots; 3 give 320 px, 1
  ''' row, 3 slots, not over 6, so it stops at 238.
  ''' </summary>
  Private Sub getFrameSize()

    '  got to easier
    Dim pnlwidth As Integer = pnlBase.ClientRectangle.Width - 20
    '  start off with an assuumption
    frameSize = CInt(Fix(((pnlwidth - cGutter) / optLBMaxImagesPerRow) - cGutter))
    For colCount As Integer = optLBMaxImagesPerRow To 1 Step -1
      '  compute a frame size
      Dim sz As Integer = CInt(Fix(((pnlwidth - cGutter) / colCount) - cGutter))
      If (CInt(Fix((pnlBase.ClientRectangle.Height - cGutter) / sz)) * colCount) <= imageSet.Count Then
        If colCount <> 1 Then
          Exit For
        Else
          ' When the one-column test is the first to stop, a single frame takes the full panel
          ' height less two gutters.
          frameSize = Int(pnlBase.ClientRectangle.Height - (cGutter * 2))
          Exit Sub
        End If
      Else
        frameSize = sz
      End If
    Next

  End Sub

  ''' <summary>
  ''' Passes a detail request up to lightboxShowDetail listeners; showHideCommands sends Nothing
  ''' here when the commands are hidden.
  ''' </summary>
  Private Sub showDetail(ByVal elem As clsLightBoxElement)
    RaiseEvent lightboxShowDetail(elem)
  End Sub

#End Region

  ''' <summary>
  ''' Setting abort first also stops a build still running in Shown.
  ''' </summary>
  Private Sub cmdFinishClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
    abort = True
    endup()
  End Sub

  ''' <summary>
  ''' Closes the control window from Shown, which is only still held when it was shown modeless,
  ''' before closing the lightbox.
  ''' </summary>
  Public Sub endup()

    If lightboxControlForm IsNot Nothing Then
      lightboxControlForm.Close()
    End If

    Me.Close()
  End Sub

  Friend Sub setButtons()

    '  puts the buttons onto the screen for the right behaviour
    Dim lcount As Integer = 0
    '  remove any buttons that we've already put up

    While lcount < Me.Controls.Count
      ' Dragged controls are moved onto the form itself by awdBtnMouseDown and are removed here;
      ' the index only advances when nothing was removed, because removal shifts the later
      ' controls down one place.
      If TypeOf (Me.Controls(lcount)) Is Button Then
        Me.Controls.Remove(Me.Controls(lcount))
      Else
        lcount += 1
      End If
    End While

    pnlButtons.Controls.Clear()
    ' top is passed ByRef to each builder below, and each leaves it just below what it placed, so
    ' the buttons stack downward.
    Dim top As Integer = cGutter + 15

    ' The assignment mode picks the tools: 0 award buttons, 1 a pad up to the class maximum score,
    ' 2 a Hold button, 3 a 0 to 9 pad, 4 an Accept button; Hold and Accept carry no Tag, and
    ' handleAward reads none in those modes.
    Select Case optLBAssign
      Case 0
        setAwards(top)
      Case 1
        setNumberPad(top, currClass.MaxScore, currClass.UseHalfMarks)
      Case 2
        Dim b = makeButton(180, top, 14, False)
        b.Text = "Hold"
        AddHandler b.MouseDown, AddressOf awdBtnMouseDown
        AddHandler b.MouseUp, AddressOf awdBtnMouseUp
      Case 3
        setNumberPad(top, 9, False)
      Case 4
        Dim b = makeButton(180, top, 14, False)
        b.Text = "Accept"
        AddHandler b.MouseDown, AddressOf awdBtnMouseDown
        AddHandler b.MouseUp, AddressOf awdBtnMouseUp
    End Select

    '  add the "action" buttons
    cmdRemove = makeButton(150, top, 14, True)
    ' Action buttons follow the tools; those that need a selection are hidden by showHideCommands
    ' until an element is picked.
    With cmdRemove
      .Text = "Remove"
      AddHandler .Click, AddressOf cmdRemoveClick
    End With
    If currComp.IsExhibition Then
      cmdDisqualify = makeButton(150, top, 14, True)
      With cmdDisqualify
        .Text = "Disqualify"
        AddHandler .Click, AddressOf cmdDisqualifyClick
      End With
    End If
    cmdShowLast = makeButton(150, top, 14, True)
    With cmdShowLast
      .Text = "Restore Last"
      .Visible = (lbRemoved.Count > 0)
      AddHandler .Click, AddressOf cmdShowLastClick
    End With
    If optLBRemoveImage Then
      '  add a restire all
      cmdShowAssignedAll = makeButton(150, top, 14, True)
      With cmdShowAssignedAll
        .Text = "Show All"
        AddHandler .Click, AddressOf cmdShowAssignedAllClick
      End With
    End If
    cmdMoveToTop = makeButton(150, top, 14, True)
    With cmdMoveToTop
      .Text = "Move to Top"
      AddHandler .Click, AddressOf cmdMoveToTopClick
    End With
    showHideCommands(False)

    '  make sure we're not bumping into the image count label
    If top < pnlButtons.Height - 43 - 32 Then
      ' The count label sits 75 px above the bottom, one row over the Finish position, and is only
      ' made when the stacked buttons end above it; setPanel skips the text when lblImageCount is
      ' Nothing.
      lblImageCount = New Label()
      pnlButtons.Controls.Add(lblImageCount)
      With lblImageCount
        .Size = New Size(150, 22)
        .Font = New Font(Me.Font.FontFamily.Name, 11)
        .ForeColor = SystemColors.Window
        .TextAlign = ContentAlignment.MiddleCenter
        Dim left As Integer = (pnlButtons.Width - 20 - 150) / 2
        .Location = New Point(left, pnlButtons.Height - 43 - 32)
      End With
    End If

    'If we are doing web scoring, we don't want a finish button at all, the user
    'should be using the scoring screens or the browser "are you sure you want to quit" feature
    If Not optWebScoring Then
      ' Finish goes 43 px from the bottom, or lower if the stack already reaches past that point;
      ' as CancelButton it also answers the Escape key.
      Dim cmdFinish As Button = makeButton(150, IIf(top > pnlButtons.Height - 43, top, pnlButtons.Height - 43), 14, True)
      With cmdFinish
        .Text = "Finish"
        AddHandler .Click, AddressOf cmdFinishClick
      End With
      CancelButton = cmdFinish
    End If
    'make a little space at the end of the buttons
    Dim lbl As New Label()
    pnlButtons.Controls.Add(lbl)
    lbl.Top = pnlButtons.Height - lbl.Height + 1
  End Sub


  ''' <summary>
  ''' y is ByRef: the button is placed at y, then y moves down by its height plus 20, so 33 px
  ''' buttons start 53 px apart. Buttons are centred in the panel width less 20.
  ''' </summary>
  Private Function makeButton(w As Integer, ByRef y As Integer, Optional fontsize As Integer = 14, Optional isAction As Boolean = False) As Button

    '  Makes the specified size button at the specified y location. Leaves a little space for the next button
    makeButton = New Button()
    With makeButton
      pnlButtons.Controls.Add(makeButton)
      .Size = New Drawing.Size(w, 33)
      Dim left As Integer = ((pnlButtons.Width - 20) - w) / 2
      .Location = New Point(left, y)
      y += .Height + 20
      .Font = New Drawing.Font(cFontFamily, fontsize)

      ' Action buttons keep the system look; award and mode buttons are dark grey with dark red
      ' text.
      If isAction Then
        .UseVisualStyleBackColor = True
        .ForeColor = Drawing.SystemColors.ControlText
      Else
        .BackColor = Color.DarkGray
        .ForeColor = Color.DarkRed
      End If

    End With

    Return makeButton

  End Function


  ''' <summary>
  ''' The caption is the award name, plus the count left in brackets when 2 to 9 remain, e.g.
  ''' "Commended [3]"; 1, or 10 and more, show no count.
  ''' </summary>
  Private Sub setButtonCaption(ByVal btn As Button, awd As clsAward)

    Dim caption As String = awd.decodeName(currClass)
    If awd.Available > 1 And awd.Available < 10 Then
      caption += " [" & awd.Available & "]"
    End If
    Dim fontSize As Integer = 14
    btn.Font = New Drawing.Font(cFontFamily, fontSize)

    Dim g As Drawing.Graphics = CreateGraphics()

    ' Shrinks the font a point at a time from 14 while the text is wider than the button less 12
    ' px; the loop can stop at 7 at the lowest, and at 10 or below a tooltip keeps the full
    ' caption readable.
    While g.MeasureString(caption, btn.Font).Width > btn.Width - 12 And fontSize >= 8
      fontSize -= 1
      btn.Font = New Drawing.Font(cFontFamily, fontSize)
    End While

    If fontSize <= 10 Then
      ToolTip.SetToolTip(btn, caption)
    End If

    btn.Text = caption

  End Sub

  ''' <summary>
  ''' Only awards with some left get a button; Tag holds the award so handleAward can assign it when
  ''' the button is released. Names over 15 characters start at 12 points, and 50 px extra gap
  ''' follows the awards.
  ''' </summary>
  Private Sub setAwards(ByRef top As Integer)


    '  And finally the award options
    For Each a As clsAward In currClass.AwardList
      If a.Available > 0 Then
        Dim b = makeButton(180, top, IIf(a.decodeName(currClass).Length > 15, 12, 14), False)
        setButtonCaption(b, a)
        b.Tag = a
        AddHandler b.MouseDown, AddressOf awdBtnMouseDown
        AddHandler b.MouseUp, AddressOf awdBtnMouseUp
      End If
    Next
    top += 50


  End Sub

  Dim numberButtonSize As Size = Nothing
  Dim numberFont As Drawing.Font = Nothing
  Const numberButtonGutter As Integer = 5
  ''' <summary>
  ''' Builds a grid of clickable labels, one per mark from 1 up to maxScore, in halves when
  ''' useHalfMarks is set, with 0 centred beneath; each label's Tag holds its mark. A maximum under
  ''' 1, or over 100 (50 with halves), builds nothing and leaves top unchanged.
  ''' </summary>
  Public Sub setNumberPad(ByRef top As Integer, maxScore As Single, useHalfMarks As Boolean)


    numberFont = New Drawing.Font("Microsoft Sans Serif", 14)

    If maxScore < 1 Or maxScore > 100 / IIf(useHalfMarks, 2, 1) Then
      Exit Sub
    End If

    Dim g = Me.CreateGraphics
    Dim sz As New SizeF
    Dim srcScore As Single = maxScore + IIf(useHalfMarks, 0.5, 0)
    sz = g.MeasureString(formatScore(srcScore, True), numberFont)
    ' Every pad button takes the size of the widest text, measured on the highest value.
    numberButtonSize = New Size(sz.Width + numberButtonGutter * 0.9, sz.Height + 1.5)

    '  now make a new panel to insert
    Dim pnl = New Panel()

    pnlButtons.Controls.Add(pnl)
    Dim columns As Integer = 0
    Dim rows As Integer = 0
    '  cpmvert the max mark to 0.5 increments
    Dim cstep = maxScore * IIf(useHalfMarks, 2, 1)
    ' cstep counts the non-zero buttons. Despite the names, rows is how many buttons go across (it
    ' sets Left) and step4Rows how many lines go down. Example: maxScore 10 without halves gives
    ' cstep 10, 2 across and (10 + 0.999) / 2 = 5.4995, rounded to 5 lines; maxScore 15 with
    ' halves gives cstep 30, 3 across and 10 lines.
    If cstep <= 5 Then
      columns = Int((cstep * 20 + 19) / 20)
      rows = 1
    ElseIf cstep <= 20 Then
      columns = Int((cstep * 20 + 19) / 20)
      rows = 2
    Else
      columns = Int((cstep * 10 + 9) / 10)
      rows = 3
    End If
    Dim step4Rows As Integer = (columns + 0.999) / rows

    Dim cnt As Integer = 1
    Dim padButton As New Label()
    Dim lTab = 0
    For a As Integer = 1 To step4Rows

      For b As Integer = 1 To rows
        ' Stops once every mark has a button, so the last line may be only part filled.
        If cnt > cstep Then
          Exit For
        End If
        padButton = makePadButton(pnl, cnt, useHalfMarks)
        With padButton
          .TabIndex = lTab
          .Top = (((a - 1) * (.Height + 10))) + cGutter
          .Left = (((b - 1) * (.Width + 10))) + cGutter
          If cnt = 100 Then .Text = "="
        End With
        cnt += 1
        lTab += 1
      Next
      If cnt > cstep Then
        Exit For
      End If
    Next
    ' add a ZERO
    padButton = makePadButton(pnl, 0, useHalfMarks)
    With padButton
      .TabIndex = lTab
      ' The 0 goes one line below the grid, centred across the panel width.
      .Top = (step4Rows * (.Height + 10)) + cGutter
      '  position in the middle of the last row
      .Left = (((rows * (numberButtonSize.Width + 10)) + cGutter) - .Width) / 2
      If cnt = 100 Then .Text = "="
    End With

    '  centre the pad in the space
    With pnl
      ' The panel height leaves two lines beyond the grid, one of them for the 0 button.
      .Width = (rows * (numberButtonSize.Width + 10)) + cGutter
      .Height = ((step4Rows + 2) * (numberButtonSize.Height + 10)) + 7
      .Left = (pnlButtons.ClientRectangle.Width - 20 - .Width) / 2
      .Top = top
      top += .Height + 20
    End With

    pnlButtons.Controls.Add(pnl)


  End Sub

  ''' <summary>
  ''' Labels act as pad buttons and share the award button drag handlers, with Tag as the value
  ''' handleAward assigns.
  ''' </summary>
  Private Function makePadButton(pnl As Panel, ndx As Integer, useHalfMarks As Boolean) As Label


    Dim lbl As New Label()
    pnl.Controls.Add(lbl)
    With lbl
      AddHandler .MouseDown, AddressOf awdBtnMouseDown
      AddHandler .MouseUp, AddressOf awdBtnMouseUp

      .Size = numberButtonSize
      .Font = numberFont
      .BorderStyle = BorderStyle.FixedSingle
      .TextAlign = ContentAlignment.MiddleCenter
      ' With half marks ndx counts halves: ndx 7 shows "3½" with Tag 3.5, ndx 4 shows "2 " with
      ' Tag 2, and ndx 0 shows a space with Tag 0.
      If useHalfMarks Then
        .Text = IIf(Fix(ndx / 2) = 0, "", Fix(ndx / 2)) & IIf(ndx Mod 2 = 0, " ", "½")
        .Tag = ndx / 2
      Else
        .Text = ndx
        .Tag = ndx
      End If

    End With

    Return lbl

  End Function

  ''' <summary>
  ''' Runs when the selection grows; the Remove caption names the undo cmdRemoveClick will apply to
  ''' the element just picked, and the selection commands are shown.
  ''' </summary>
  Private Sub elemsSelected(ByVal elem As clsLightBoxElement)

    If lbSelectedElements.Count > 0 AndAlso elem IsNot Nothing Then

      RaiseEvent lightboxSelectionChanged(elem)

      With cmdRemove
        If optLBAssign = LBASSIGNMENT.AWARD AndAlso elem.entry.hasAward() Then
          .Text = "Remove award"
        ElseIf optLBAssign = LBASSIGNMENT.HELD AndAlso elem.entry.held Then
          .Text = "Release"
        ElseIf optLBAssign = LBASSIGNMENT.ACCEPT AndAlso elem.entry.IsAccepted Then
          .Text = "Un-accept"
        Else
          .Text = "Remove"
        End If
      End With

      showHideCommands(elem IsNot Nothing)

    End If

  End Sub

  Private Sub elemsDeSelected(ByVal elem As clsLightBoxElement)
    If lbSelectedElements.Count > 0 AndAlso elem IsNot Nothing Then
      RaiseEvent lightboxSelectionDeSelected(elem)
    End If

  End Sub
  ''' <summary>
  ''' Runs when the selection is emptied: clears the last-clicked element, hides the commands, tells
  ''' listeners with Nothing and redraws at the same scroll position.
  ''' </summary>
  Private Sub selectionCleared()
    lastLBelementClicked = Nothing
    showHideCommands(False)
    RaiseEvent lightboxSelectionChanged(Nothing)
    setPanel(preserveScroll:=True)
  End Sub

  ''' <summary>
  ''' For each selected element an existing assignment is undone, and an element with nothing to
  ''' undo moves to lbRemoved, off the panel. assignChanged is set True once before the loop and
  ''' stays False from the first undo on, so later elements in that pass are not removed. Score mode
  ''' undoes nothing, and rank mode clears the rank without checking it.
  ''' </summary>
  Private Sub cmdRemoveClick(sender As System.Object, e As System.EventArgs)
    ' initiate an award action
    Dim assignChanged As Boolean = True
    Dim msg As String = ""
    For Each lbitm In lbSelectedElements
      With lbitm.entry
        Select Case optLBAssign
          Case LBASSIGNMENT.AWARD
            If .award IsNot Nothing Then
              .removeAward(.award, True)
              ' Rebuilds the buttons so the award buttons reflect the removal.
              setButtons()
              assignChanged = False
            End If
          Case LBASSIGNMENT.HELD
            If .flagState Then
              .flagState = False
              assignChanged = False
            End If

          Case LBASSIGNMENT.SCORE
          Case LBASSIGNMENT.RANK
            .userRank = 0
            assignChanged = False
          Case LBASSIGNMENT.ACCEPT
            If .IsAccepted Then
              .IsAccepted = False
              assignChanged = False
              acceptedCount -= 1
            End If
          Case Else

        End Select
      End With
      If assignChanged Then
        lbRemoved.Add(lbitm)
        lbElements.Remove(lbitm)
        msg += lbitm.entry.ID & " "
      Else
        lbitm.showName = False
      End If
    Next
    If msg <> "" Then
      RaiseEvent lightboxSelectionRemoved(msg)
    End If

    cmdShowLast.Visible = (lbRemoved.Count > 0)

    lbDeSelectAll()

    If optLBResequence Then
      setReportSequence()
    End If

  End Sub


  ''' <summary>
  ''' Opens the disqualify dialog for each selected entrant in turn, and Cancel skips the rest.
  ''' Afterwards every disqualified element on the panel, selected or not, moves to lbRemoved; the
  ''' index only advances when nothing was removed at it.
  ''' </summary>
  Private Sub cmdDisqualifyClick(sender As System.Object, e As System.EventArgs)
    For Each lbitm In lbSelectedElements
      Dim dfrm As New frmDisqualifyEntry
      dfrm.entrant = lbitm.entry.entrant
      dfrm.ShowDialog()
      If dfrm.DialogResult = Windows.Forms.DialogResult.Cancel Then Exit For

    Next
    Dim cnt As Integer = 0
    While cnt < lbElements.Count
      Dim elem = lbElements(cnt)
      If elem.entry.Disqualified Then
        lbRemoved.Add(elem)
        lbElements.RemoveAt(cnt)
      Else
        cnt += 1
      End If
    End While
    showHideCommands(False)
    lbDeSelectAll()

    setReportSequence()

  End Sub

  ''' <summary>
  ''' Takes back the most recent removal, a last-in first-out undo. lbSeqNo 0 is below the 1-based
  ''' numbers setPanel hands out; the element is then selected and elemsSelected updates the
  ''' commands.
  ''' </summary>
  Private Sub cmdShowLastClick(sender As System.Object, e As System.EventArgs)
    '  show the last removed image
    If lbRemoved.Count = 0 Then Exit Sub
    Dim w = lbRemoved(lbRemoved.Count - 1)
    lbRemoved.RemoveAt(lbRemoved.Count - 1)
    '  return it to the lbElements collection
    w.lbSeqNo = 0
    lbElements.Add(w)
    setPanel(True)

    lbDeSelectAll()
    lastLBelementClicked = w
    lbSelectedElements.Add(w)
    w.showSelected()
    elemsSelected(w)

  End Sub

  ''' <summary>
  ''' A toggle keyed on the button text. Show All appends every removed element numbered after the
  ''' current ones, so with 10 on the panel they get 11, 12 and on, and turns names on; the other
  ''' state pulls each assigned element into lbRemoved, replacing what was there.
  ''' </summary>
  Private Sub cmdShowAssignedAllClick(sender As System.Object, e As System.EventArgs)

    '  adds back just assigned images
    If cmdShowAssignedAll.Text = "Show All" Then
      '  adds back assigned images
      Dim lb As Integer = lbElements.Count + 1
      For Each lbelem As clsLightBoxElement In lbRemoved
        lbelem.lbSeqNo = lb
        lb += 1
        lbElements.Add(lbelem)
      Next
      For Each lbelem As clsLightBoxElement In lbElements
        lbelem.showName = True
      Next
      lbRemoved.Clear()
      cmdShowAssignedAll.Text = "Unassigned"
    Else
      lbRemoved = lbElements.FindAll(Function(ab) hasAssigment(ab))
      lbElements.RemoveAll(Function(ac) hasAssigment(ac))
      cmdShowAssignedAll.Text = "Show All"
    End If

    setReportSequence()
    setPanel(True)

  End Sub

  ''' <summary>
  ''' Whether an element counts as assigned in the current mode; modes not listed count nothing as
  ''' assigned.
  ''' </summary>
  Private Function hasAssigment(ByVal lbelem As clsLightBoxElement)

    With lbelem
      Select Case optLBAssign
        Case LBASSIGNMENT.AWARD
          Return .entry.award IsNot Nothing
        Case LBASSIGNMENT.SCORE
          Return .entry.score > 0
        Case LBASSIGNMENT.HELD
          Return .entry.held
        Case LBASSIGNMENT.RANK
          Return .entry.userRank > 0
        Case LBASSIGNMENT.ACCEPT
          Return .entry.IsAccepted
        Case Else
          Return False
      End Select
    End With


  End Function
  Private Sub cmdMoveToTopClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    '  shifts all selected items to the top
    Dim lcount As Integer = 0

    Dim selseq As Integer = 0
    ' With every image removed there is nothing to move. Every element is pushed down by the
    ' selection size, and the selection takes over the first element's number. With 3 selected
    ' and the first at 1, all numbers rise by 3 and the selection takes 1, 2 and 3.
    If lbElements.Count = 0 Then Exit Sub
    selseq = lbElements(lcount).lbSeqNo

    '  push everything else down
    For lcount2 As Integer = lcount To lbElements.Count - 1
      With lbElements(lcount2)
        .lbSeqNo += lbSelectedElements.Count()
      End With
    Next

    '  now assign

    For Each w In lbSelectedElements
      w.lbSeqNo = selseq
      selseq += 1
    Next
    lcount += 1

    lbDeSelectAll()

  End Sub

  Private Sub moveToBottom()

    ' With every image removed there is nothing to move. It relies on setPanel leaving lbElements
    ' sorted, so the last element has the highest number.
    If lbElements.Count = 0 Then Exit Sub
    Dim selseq As Integer = lbElements(lbElements.Count - 1).lbSeqNo
    For Each lbitm As clsLightBoxElement In lbSelectedElements

      selseq += 1
      lbitm.lbSeqNo = selseq
    Next

    lbDeSelectAll()

  End Sub

  ''' <summary>
  ''' Hides the commands only once no element is left selected, then passes the element on to
  ''' listeners.
  ''' </summary>
  Private Sub elementDeselected(ByVal elem As clsLightBoxElement)
    If lbSelectedElements.Count = 0 Then
      showHideCommands(False)
    End If
    RaiseEvent lightboxSelectionDeSelected(elem)
  End Sub
  ''' <summary>
  ''' cmdDisqualify is only made for exhibitions, under the same test as in setButtons. Hiding also
  ''' sends Nothing to the detail listeners.
  ''' </summary>
  Private Sub showHideCommands(ByVal tf As Boolean)

    cmdMoveToTop.Visible = tf
    If currComp.IsExhibition Then cmdDisqualify.Visible = tf
    cmdRemove.Visible = tf
    Me.Refresh()

    If Not tf Then
      showDetail(Nothing)
    End If

  End Sub

  ''' <summary>
  ''' Escape sets abort and closes, also stopping a build still in progress. Z puts the cursor at
  ''' the centre of the control screen. A and H act only in their own mode, with no sender because
  ''' those modes read none.
  ''' </summary>
  Private Sub KeyUphandler(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

    Select Case e.KeyValue
      Case Keys.Escape
        abort = True
        endup()
      Case System.Windows.Forms.Keys.Z
        Cursor.Position = New Point(controlScreen.Bounds.X + ((controlScreen.Bounds.Right - controlScreen.Bounds.X) / 2), controlScreen.Bounds.Y + ((controlScreen.Bounds.Bottom - controlScreen.Bounds.Y) / 2))
      Case System.Windows.Forms.Keys.T
        cmdMoveToTopClick(Nothing, Nothing)
      Case System.Windows.Forms.Keys.B
        moveToBottom()
      Case System.Windows.Forms.Keys.R
        cmdRemoveClick(Nothing, Nothing)
      Case System.Windows.Forms.Keys.L, System.Windows.Forms.Keys.U
        cmdShowLastClick(Nothing, Nothing)
      Case Keys.A
        If optLBAssign = LBASSIGNMENT.ACCEPT Then
          handleAward(Nothing, lbSelectedElements)
        End If
      Case Keys.H
        If optLBAssign = LBASSIGNMENT.HELD Then
          handleAward(Nothing, lbSelectedElements)
        End If
      Case Keys.Tab
        'If we have both screens on the same screen we want to minimize when we press Tab
        If controlScreen() Is imageScreen() Then WindowState = FormWindowState.Minimized

    End Select

    '  avoid any sounds those keys naturall strike
    e.Handled = True

  End Sub

  ''' <summary>
  ''' Highlights the element whose entry has the given ID and scrolls it into view; an unknown ID
  ''' does nothing.
  ''' </summary>
  Public Sub findByID(id As Integer)
    Dim w As clsLightBoxElement = lbElements.Find(Function(l) l.entry.ID = id)
    If w Is Nothing Then Exit Sub
    w.showSelected()
    pnlBase.ScrollControlIntoView(w.frame)

  End Sub

  ''' <summary>
  ''' Rebuilds the grid: sorts lbElements and renumbers lbSeqNo 1, 2, 3 in that order, so the large
  ''' offsets from setReportSequence disappear, then places the frames row by row.
  ''' </summary>
  Private Sub setPanel(Optional showName As Boolean = False, Optional preserveScroll As Boolean = False)

    '  makes a change to the panel after a resquence
    '  set up positions
    Dim top As Integer = 0
    Dim left As Integer = cGutter
    ' AutoScrollPosition reads back negative, so it is negated here and written back positive
    ' below to restore the view after Controls.Clear.
    Dim locY As Integer = pnlBase.AutoScrollPosition.Y * -1

    Cursor = Cursors.WaitCursor

    pnlBase.Controls.Clear()
    lbElements.Sort()

    For lcount = 0 To lbElements.Count - 1
      With lbElements(lcount)
        .lbSeqNo = lcount + 1
        .setCaption()
        .setLocation(left, top)
        ' Wraps when the next frame would pass the right edge. With a 1000 px client width, frame
        ' 238 and gutter 5, frames start at 5, 248, 491 and 734; the next left would be 977, and
        ' 977 + 238 + 5 = 1220 > 1000, so four fit on each row.
        left = left + (frameSize + cGutter)
        If left + frameSize + cGutter > pnlBase.ClientRectangle.Width() Then
          left = cGutter : top = top + frameSize + cGutter : End If
        .show()
      End With


    Next
    If lblImageCount IsNot Nothing Then
      If optLBAssign = LBASSIGNMENT.ACCEPT Then
        lblImageCount.Text = accText & " " & acceptedCount & " from " & setPlural(totalToAccept, "image", "", True, False)
      Else
        lblImageCount.Text = IIf(lbElements.Count = 0, "", setPlural(lbElements.Count, "image", "", True, False))
      End If
    End If

    If preserveScroll Then
      pnlBase.AutoScrollPosition = New Point(0, locY)
    End If

    cmdShowLast.Visible = (lbRemoved.Count > 0)
    Cursor = Cursors.Default
  End Sub

  Dim mouseStartPoint As Point
  ''' <summary>
  ''' Starts a press or drag: the screen point is kept to tell a click from a drag, and the control
  ''' moves from pnlButtons onto the form so it can travel above the lightbox.
  ''' </summary>
  Private Sub awdBtnMouseDown(ByVal sender As Object, e As MouseEventArgs)

    mouseStartPoint = Cursor.Position
    mouseX = e.X
    mouseY = e.Y
    lastAwdBtnClicked = sender
    pnlButtons.Controls.Remove(sender)
    Me.Controls.Add(sender)
    sender.BringToFront()

    If Not optLBDragDisable Then
      timMove.Start()
    End If


  End Sub

  ''' <summary>
  ''' Ends the press. droplist is a copy, so later changes to the shared selection do not alter it.
  ''' A press without movement applies to the selection plus any frame under the pointer; a drag
  ''' drops the selection so only the frame under the pointer gets the assignment.
  ''' </summary>
  Private Sub awdBtnMouseUp(ByVal sender As Object, e As MouseEventArgs)

    timMove.Stop()

    Dim droplist As New List(Of clsLightBoxElement)(lbSelectedElements)
    Dim pt = pnlBase.PointToClient(Cursor.Position)
    '  if the mouse has actually moved position on the screen, then asume they've moved the mouse
    '  and want to abandon the selection
    If Cursor.Position <> mouseStartPoint Then
      ' Any cursor movement, even one pixel, counts as a drag.
      lbDeSelectAll()
      droplist.Clear()
    End If

    For Each w In lbElements

      If w.frame.Bounds.Contains(pt) Then
        droplist.Add(w)
        Exit For
      End If
    Next

    handleAward(sender, droplist)

    '  replacec the original location and layout
    Me.Controls.Remove(sender)
    ' setButtons builds a fresh set, which replaces the dragged control now removed from the form.
    setButtons()
    setPanel(preserveScroll:=True)

  End Sub

  ''' <summary>
  ''' Applies the current mode's assignment to each target: awards come from the sender's Tag and
  ''' ask before replacing an existing one, and score and rank take the pad label's Tag. With
  ''' removal on, each target moves to lbRemoved and the IDs are raised together; otherwise, outside
  ''' mode 2 and accept mode, captions reset and the order is recomputed when resequencing.
  ''' </summary>
  Private Sub handleAward(ByVal sender As Object, ByVal targetList As List(Of clsLightBoxElement))

    Dim msg As String = ""
    For Each lbelem As clsLightBoxElement In targetList
      With lbelem.entry
        Select Case optLBAssign
          Case LBASSIGNMENT.HELD
            .held = True
          Case LBASSIGNMENT.ACCEPT
            .IsAccepted = True
            acceptedCount += 1
          Case LBASSIGNMENT.AWARD
            Dim awd As clsAward = sender.tag
            If .hasAward Then
              If MsgBox("""" & .Text & """ already has """ & .award.Name & """", vbOKCancel, appTitle) = vbOK Then
                .assignAward(awd, True)
              End If
            Else
              .assignAward(awd, True)
            End If

          Case LBASSIGNMENT.SCORE
            .score = sender.tag
          Case LBASSIGNMENT.RANK
            .userRank = sender.tag
        End Select
        ' An optional full-screen preview on the image screen, shown modally for each target in
        ' turn.
        If optLBShowFullScreen Then
          '  we will assume it's on the image screen
          Dim tmpForm As New frmShowImageFullScreen(imageScreen())
          If optLBFSblack Then
            tmpForm.CMimage.BackColor = Color.Black
            tmpForm.lblTitle.BackColor = Color.Black
          End If
          If optLBFStitle Then
            tmpForm.showTitle = optLBTitleElem = "T"
            tmpForm.showEntrant = (optLBTitleElem = "E" Or optLBShowEntrant)
            tmpForm.showID = optLBTitleElem = "I"
          End If
          tmpForm.entry = lbelem.entry
          tmpForm.ShowDialog()
        End If

        If optLBRemoveImage Then
          lbRemoved.Add(lbelem)
          lbElements.Remove(lbelem)
          msg += lbelem.entry.ID & " "
        Else
          If Not (optLBAssign = 2 Or optLBAssign = LBASSIGNMENT.ACCEPT) Then

            lbelem.showTitle = optLBTitleElem = "T"
            lbelem.showName = optLBTitleElem = "E"
            lbelem.showID = optLBTitleElem = "I"
            If optLBResequence Then setReportSequence()
          End If
        End If
      End With
    Next
    If msg <> "" Then RaiseEvent lightboxSelectionRemoved(msg)

    lbDeSelectAll()

  End Sub

  ''' <summary>
  ''' Writes sort keys into lbSeqNo for setPanel to sort on and renumber. Awarded entries take their
  ''' award's report order and others add 1000, so with the defaults First to Commended come 1 to 5
  ''' ahead of the rest. Held and accepted entries subtract 10000 to move ahead while keeping their
  ''' relative order.
  ''' </summary>
  Private Sub setReportSequence()

    If optLBAssign = LBASSIGNMENT.RANK Then
      currClass.rankEntries(False)
    End If


    For Each lbelem As clsLightBoxElement In lbElements
      '  re-number.

      With lbelem
        Select Case optLBAssign
          Case LBASSIGNMENT.AWARD
            If .entry.award IsNot Nothing Then
              .lbSeqNo = .entry.award.ReportSeq
            Else
              .lbSeqNo += 1000
            End If
          Case LBASSIGNMENT.SCORE
            ' The key is twice the gap from the maximum, so higher scores come first: with a
            ' maximum of 20, a 20 gets 0, 18.5 gets 3 and an unscored entry 40. The check keeps a
            ' set with no scores from collapsing onto one key.
            If entriesHaveScores() Then
              .lbSeqNo = (currClass.MaxScore * 2) - (.entry.score * 2)
            End If
          Case LBASSIGNMENT.HELD
            If .entry.held Then
              .lbSeqNo = -10000 + .lbSeqNo
            End If
          Case LBASSIGNMENT.RANK
            ' Ranked entries use the rank from rankEntries; unranked ones follow, ordered by ID
            ' plus 1000.
            If .entry.rank < Integer.MaxValue Then
              .lbSeqNo = CInt(.entry.rank)
            Else
              .lbSeqNo = .entry.ID + 1000
            End If
          Case LBASSIGNMENT.ACCEPT
            If .entry.IsAccepted Then
              .lbSeqNo = -10000 + .lbSeqNo
            End If
          Case Else
        End Select

      End With

    Next lbelem

  End Sub

  Private Function entriesHaveScores() As Boolean
    'Not very effecient but robust
    For Each le In lbElements
      If le.entry.score > 0 Then
        Return True
      End If
    Next
    Return False

  End Function

  'create an award object hard coded
  Private Sub setAward(name As String, ByVal max As Integer, ByVal seq As Integer, ByVal value As Integer)
    Dim awd = New clsAward(Nothing)
    awd.Name = name
    awd.MaxAwards = max
    ' Available starts equal to MaxAwards, so the 99 given to Highly Commended and Commended shows
    ' no count on their buttons.
    awd.Available = max
    awd.ReportSeq = seq
    awd.scoreValue = value
    currClass.AwardList.Add(awd)

  End Sub

  ''' <summary>
  ''' Each tick places the dragged control so the grab point recorded on mouse down stays under the
  ''' cursor.
  ''' </summary>
  Private Sub timMove_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timMove.Tick

    Dim pt = Me.PointToClient(Cursor.Position)
    lastAwdBtnClicked.Left = pt.X - mouseX
    lastAwdBtnClicked.Top = pt.Y - mouseY


  End Sub


End Class

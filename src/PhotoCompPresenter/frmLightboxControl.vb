' Acts as the control panel for a frmLightbox display form. Load copies the shared opt* lightbox
' settings into the controls, and later control changes copy them back through gather() before
' telling the display form to redraw with specChange, maxRowChange or titleLineChange. The display
' form raises selection and detail events that this form shows in pnlCurrent. The initialised flag
' keeps Load's own control settings from causing redraws, and displayForm must be set before any
' change after Load, since the handlers call it directly.
Option Compare Text

Public Class frmLightboxControl
    ''' <summary>
    ''' Set True only at the end of Load. Setting Checked or SelectedIndex during Load fires the
    ''' change handlers, and this flag makes them skip gather and redraw until then.
    ''' </summary>
    Private initialised As Boolean = False
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on the lightbox events below bind to whichever
    ''' form the displayForm property assigns.
    ''' </summary>
    Private WithEvents _displayForm As frmLightbox = Nothing
    Public WriteOnly Property displayForm() As frmLightbox
        Set(ByVal value As frmLightbox)
            _displayForm = value
        End Set
    End Property


    Private Sub frmLightboxControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'do not space these out - Lightbox crashes if the number imagePerRow is larger than it should be
        btnLBAssignAcceptRank.Text = IIf(currComp.IsExhibition, "Acceptances", "Rank")
        ' On a separate control screen this form fills that screen; on a shared screen it keeps
        ' its designed size and is shortened at the end of Load.
        If controlScreen() IsNot imageScreen() Then
            Me.Bounds = controlScreen().Bounds
        End If

        cboLBStartUp.Items.Add("-")
        ' The upper bound Count-1-1 lists every score pass but the last, after the "-" entry. With
        ' 4 passes the items are "-", 1, 2, 3. imageSet(0) must exist.
        For i As Integer = 0 To imageSet(0).ScorePassList.Count - 1 - 1
            cboLBStartUp.Items.Add(i + 1)
        Next

        cboLBStartUp.SelectedIndex = 0

        ' The index is one less than the stored value, and gather reads it back with CInt(Text),
        ' so item n-1 must read n for the setting to round-trip.
        cboLBMaxImagesPerRow.SelectedIndex = optLBMaxImagesPerRow - 1
        ' The index is stored directly; 0 selects "-".
        cboLBStartUp.SelectedIndex = optLBShowScoreFromPass
        chkLBShowFullScreen.Checked = optLBShowFullScreen
        chkLBshowEntrant.Checked = optLBShowEntrant

        ' These characters match the ones gather writes. Any other value leaves all three title
        ' buttons unchecked.
        Select Case optLBTitleElem
            Case "E"c : btnShowName.Checked = True
            Case "I"c : btnShowEntryID.Checked = True
            Case "T"c : btnShowTitle.Checked = True
        End Select
        chkLBremoveImage.Checked = optLBRemoveImage
        chkLBreSequence.Checked = optLBResequence

        ' Values 3 and 4 share one button. Value 4 is marked only by the caption "Acceptances",
        ' which overrides the caption chosen from IsExhibition and is what gather checks.
        Select Case optLBAssign
            Case 0 : btnLBAssignAward.Checked = True
            Case 1 : btnLBAssignScore.Checked = True
            Case 2 : btnLBAssignHold.Checked = True
            Case 3 : btnLBAssignAcceptRank.Checked = True
            Case 4
                btnLBAssignAcceptRank.Checked = True
                btnLBAssignAcceptRank.Text = "Acceptances"
        End Select


        'now position the pnlScores and pnlawards on the pnlCurrent
        Dim leftPos As Integer = lblTitle.Left 'as would be the case if neither score nor award
        'all formatting of the current one has already been done.
        If currClass.MaxScore > 0 Then
            pnlScore.Visible = True
            leftPos += pnlScore.Width + 5
        End If
        If currClass.hasAward Then
            pnlAward.Left = leftPos
            leftPos += pnlAward.Width + 5
        End If
        ' With neither panel shown, this sets the height to pnlScore.Top and cuts off the row
        ' where the panels would sit.
        If leftPos = lblTitle.Left Then
            'no scores or awards (so not an acceptance class?
            pnlCurrent.Height -= pnlCurrent.Height - pnlScore.Top
        End If

        ' Centres pnlOptions horizontally, and centres pnlOptions and pnlCurrent vertically as one
        ' stack with a 10 pixel gap.
        pnlOptions.Left = (Me.ClientRectangle.Width - pnlOptions.Width) / 2
        pnlOptions.Top = (Me.ClientRectangle.Height - (pnlOptions.Height + pnlCurrent.Height + 10)) / 2


        pnlCurrent.Left = pnlOptions.Left
        pnlCurrent.Top = pnlOptions.Top + pnlOptions.Height + 10
        ' Stays hidden until lbshowDetail receives an element.
        pnlCurrent.Visible = False

        initialised = True
        ' The caption set here later chooses what cmdEnd does.
        If controlScreen() Is imageScreen() Then
            cmdEnd.Text = "Close"
            Me.Height -= pnlCurrent.Height 'make the remaining screen small ...     
        Else
            cmdEnd.Text = "Finish"
        End If
    End Sub
    ''' <summary>
    ''' Every close saves the current control state to the options, whether or not anything changed.
    ''' </summary>
    Private Sub frmLightboxControl_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'gather up the options 
        gather()
    End Sub
    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        ' "Finish" hands ending to the display form; "Close" closes only this panel.
        If cmdEnd.Text = "Finish" Then
            _displayForm.Endup()
        Else
            Me.Close()
        End If
    End Sub


    Private Sub cmdAwards_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAwards.Click
        Dim frmU As New frmUpdateAwards
        frmU.StartPosition = FormStartPosition.CenterParent
        ' The dialog is modal, so specChange runs once after all award edits rather than during
        ' them.
        frmU.ShowDialog()
        frmU.Dispose()
        'so that we don't do it multiple times while it's open ...
        _displayForm.specChange(True)

    End Sub


    Private Sub chkLBremoveImage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLBremoveImage.CheckedChanged
        pnlNotRemoved.Visible = Not chkLBremoveImage.Checked
        If initialised Then
            gather()
            _displayForm.specChange(True)
        End If
    End Sub


    ''' <summary>
    ''' Selecting a new radio button fires CheckedChanged twice, once as the old button unchecks and
    ''' once as the new one checks. This toggle lets only every second call redraw. It also flips
    ''' during Load, before initialised, so those calls count toward the pairing too.
    ''' </summary>
    Private specChangeToggle As Boolean = False
    Private Sub btnLBAssignAward_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLBAssignAcceptRank.CheckedChanged, btnLBAssignAward.CheckedChanged,
                                                                                                            btnLBAssignHold.CheckedChanged, btnLBAssignScore.CheckedChanged

        'THIS IS CALLED TWICE IN ITS CURRENT CONFIGURATION
        chkLBshowEntrant.Enabled = Not (btnLBAssignHold.Checked Or btnLBAssignAcceptRank.Checked)
        chkLBreSequence.Enabled = chkLBshowEntrant.Enabled

        If initialised And specChangeToggle Then
            Me.Cursor = Cursors.WaitCursor
            gather()
            _displayForm.specChange(True)
            Me.Cursor = Cursors.Default
        End If
        specChangeToggle = Not specChangeToggle
    End Sub


    Private Sub cboLBMaxImagesPerRow_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLBMaxImagesPerRow.SelectedIndexChanged
        If initialised Then
            Me.Cursor = Cursors.WaitCursor
            gather()
            ' Changing images per row uses maxRowChange instead of a full specChange.
            _displayForm.maxRowChange()
            Me.Cursor = Cursors.Default
        End If
    End Sub


    Private Sub chkLBShowFullScreen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLBShowFullScreen.CheckedChanged, chkLBreSequence.CheckedChanged, chkLBshowEntrant.CheckedChanged
        If initialised Then
            Me.Cursor = Cursors.WaitCursor
            gather()
            _displayForm.specChange(True)
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub btnShowTitle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowTitle.CheckedChanged, btnShowEntryID.CheckedChanged, chkShowScore.CheckedChanged
        If initialised Then
            ' The title choices go straight to the display form. optLBTitleElem changes only at
            ' the next gather.
            _displayForm.titleLineChange(btnShowTitle.Checked, btnShowName.Checked, btnShowEntryID.Checked, chkShowScore.Checked)
        End If
    End Sub
    ''' <summary>
    ''' Reads every option control back into the shared settings. Where several checks could match,
    ''' the later one wins.
    ''' </summary>
    Private Sub gather()
        'this should work now that the buttons are arranged in index function value order
        If btnLBAssignAward.Checked Then optLBAssign = 0
        If btnLBAssignScore.Checked Then optLBAssign = 1
        If btnLBAssignHold.Checked Then optLBAssign = 2
        If btnLBAssignAcceptRank.Checked Then
            If btnLBAssignAcceptRank.Text = "Acceptances" Then
                optLBAssign = 4
            Else
                optLBAssign = 3
            End If
        End If
        ' Throws if the combo text is not a whole number.
        optLBMaxImagesPerRow = CInt(cboLBMaxImagesPerRow.Text)
        optLBShowScoreFromPass = cboLBStartUp.SelectedIndex
        optLBShowFullScreen = chkLBShowFullScreen.Checked
        optLBRemoveImage = chkLBremoveImage.Checked
        optLBShowEntrant = chkLBshowEntrant.Checked
        If btnShowName.Checked Then
            ' Name takes priority over Entry ID, and Title is the fallback.
            optLBTitleElem = "E"c
        ElseIf btnShowEntryID.Checked Then
            optLBTitleElem = "I"c
        Else
            optLBTitleElem = "T"c
        End If
        optLBResequence = chkLBreSequence.Checked
    End Sub


    ''' <summary>
    ''' A change of selected image goes through the same display path as an explicit show-detail
    ''' request.
    ''' </summary>
    Private Sub lightbox_selectionChanged(ByVal elem As clsLightBoxElement) Handles _displayForm.lightboxSelectionChanged
        'gets called whenever the image that's checked changes
        lbshowDetail(elem)
    End Sub
    Private Sub lbshowDetail(ByVal elem As clsLightBoxElement) Handles _displayForm.lightboxShowDetail
        ' Nothing, meaning no element, hides the detail panel.
        If elem Is Nothing Then
            Me.pnlCurrent.Visible = False

        Else

            With elem.entry
                ' In interclub competitions the club name is appended, for example "Name (12) -
                ' Club".
                Me.lblEntrant.Text = .entrant.QualFullName & " (" & .EntrantID & ")" & IIf(currComp.IsInterclub, " - " & .entrant.ClubName, "")
                Me.lblTitle.Text = .QualText & " (" & .ID & ")"
                Me.lblScore.Text = .formattedScore(True)
                If .hasAward Then
                    pnlAward.Visible = True
                    lblAward.Text = .award.Name
                Else
                    pnlAward.Visible = False
                End If


                ' lblHeld's visibility follows the entry's held flag.
                lblHeld.Visible = .held

            End With


            Me.pnlCurrent.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Public, so the owner chooses when the tooltips are attached.
    ''' </summary>
    Public Sub setToolTips()
        Me.ToolTip.SetToolTip(Me.btnLBAssignAward, "The default awards are one ach of First, Second, Third and many Highly Commended and Commended" & vbCrLf & "  Set different awards with the Creator program")
        Me.ToolTip.SetToolTip(Me.lblMaxPerRow, "Controls the size of the images on the lightbox")
        Me.ToolTip.SetToolTip(Me.lblStartUp, "Sets the current awards/scores etc. to the awards/scores etc. of a prevoius score pass")

    End Sub

    Private Sub KeyUphandler(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        ' Pressing Z moves the mouse pointer to the top-left corner of the image screen.
        If e.KeyValue = Keys.Z Then
            Cursor.Position = New Point(imageScreen.Bounds.X, imageScreen.Bounds.Y)
            e.Handled = True
        End If
    End Sub
End Class

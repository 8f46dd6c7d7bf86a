' Lets the user filter competition entries by medium, class and a set of yes, no or any criteria,
' then runs the selection. On load it fills the medium and class combos, registers classChanged as
' the class-change callback and restores the saved medium and class. Each class change rebuilds
' the score-limit combos, shows only the criteria panels that apply and reloads the saved choices
' into the radio buttons. On select, getSelection writes the controls back into currUPEselType as
' one-character codes, the sort keys are saved, and selectEntries decides whether the dialog
' closes with OK. Option Compare Text makes string comparisons such as the one against "All"
' case-insensitive.
Option Compare Text

Public Class frmSelectEntries

    Private Sub frmSelectEntries_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'display medium combos with handler for class change
        modSelection.setCombos(cboMedium, cboClass, True, True, Nothing, New modSelection.clsChangeCallBackDelegate(AddressOf classChanged), Nothing, False, False)

        'set output sequence combos
        setSequenceCombos(Me)

        'set current selection in combos
        modCommon.setCboFromValue(cboMedium, currUPEselType.SelMedium)
        modCommon.setCboFromValue(cboClass, currUPEselType.SelClass)


    End Sub

    Private Sub classChanged()

        ' maxScore stays 0 when no class in scope has a score, and setSelectionPanel then hides
        ' the score panel and leaves the score combos empty.
        Dim maxScore As Integer = 0
        Dim hasAward As Boolean = False

        cboScoreLimitLow.Items.Clear()
        cboScoreLimitHigh.Items.Clear()

        ' When "All" classes is chosen, the loop scans the classes of the chosen medium and of any
        ' medium named "All". It keeps the largest MaxScore and notes whether any class has an
        ' award; for example, classes with MaxScore 5 and 10 give 10.
        If cboClass.Text = "All" Then
            For Each mdm In currComp.MediumList
                If mdm.Name = "All" Or mdm.Name = cboMedium.Text Then
                    For Each cls In mdm.ClassList
                        If cls.MaxScore > maxScore Then maxScore = CInt(cls.MaxScore)
                        If cls.hasAward = True Then hasAward = True
                    Next
                End If
            Next
        Else
            ' For a single class, the values come from currClass instead.
            maxScore = CInt(currClass.MaxScore)
            hasAward = currClass.hasAward
        End If

        setSelectionPanel(maxScore, hasAward)

        ' This runs after the panel is rebuilt because a saved score range can only be restored
        ' once the score combos hold items.
        setSelection()

    End Sub

    Private Sub setSelectionPanel(ByVal maxScore As Integer, ByVal hasAward As Boolean)

        Dim ctrlTop As Integer

        Me.SuspendLayout()

        ' Every panel is first made visible so that each rebuild starts from the same state before
        ' hiding panels. Each child of pnlSelectionCriteria must be a Panel, or the cast in this
        ' loop fails.
        For Each ctl As Panel In pnlSelectionCriteria.Controls
            ctl.Visible = True
        Next

        ' In an exhibition, the age panel shows only when AskAge is non-zero. Otherwise the
        ' accepted, age and forwarding panels are all hidden.
        If currComp.IsExhibition Then
            pnlAgeLimit.Visible = IIf(currComp.AskAge = 0, False, True)
        Else
            'hide irrelevant fields
            pnlAccepted.Visible = False
            pnlAgeLimit.Visible = False
            pnlForward.Visible = False
        End If
        pnlScore.Visible = IIf(maxScore > 0, True, False)
        pnlAward.Visible = hasAward

        If maxScore > 0 Then
            For mx As Integer = 1 To maxScore
                cboScoreLimitLow.Items.Add(mx)
                cboScoreLimitHigh.Items.Add(mx)
            Next
            ' The combos list 1 to maxScore, so index i holds score i+1. With maxScore 10, low
            ' gets index 7 (score 8) and high gets index 9 (score 10). With maxScore 2, low is
            ' clamped to index 0 (score 1).
            cboScoreLimitLow.SelectedIndex = Math.Max(maxScore - 3, 0)
            cboScoreLimitHigh.SelectedIndex = maxScore - 1
        End If

        ctrlTop = 5
        ' Visible panels are stacked in collection order, starting 5 pixels down with 5-pixel
        ' gaps. The criteria panel is sized to the running total, and the group box is made 9
        ' pixels taller than that.
        For Each ctl As Panel In pnlSelectionCriteria.Controls
            If ctl.Visible Then
                ctl.Top = ctrlTop
                ctrlTop += ctl.Height + 5
            End If
        Next
        pnlSelectionCriteria.Height = ctrlTop
        grpSelection.Height = pnlSelectionCriteria.Height + 9
        grpSelection.Visible = True

        Me.ResumeLayout()

    End Sub
    Private Sub cmdPublish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelect.Click

        '**********************************************
        'Purpose: Handler for OK button click
        'Inputs: 
        'Returns: 
        '**********************************************

        getSelection()

        'save sort keys
        currUPEselType.saveSortKeys(clsEntry.sortKeys)

        ' A False result keeps the form open so the user can loosen the criteria.
        If selectEntries(False) Then

            DialogResult = DialogResult.OK
            Me.Close()
        Else
            MsgBox("There are no entries that meet your criteria", MsgBoxStyle.Information, My.Application.Info.Title)
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        '**********************************************
        'Purpose: Handler for close
        'Inputs: 
        'Returns: 
        '**********************************************

        DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' A code of "Y" or "N" checks the matching button; any other code leaves both buttons as they
    ''' are. A score range is restored only for code "L" and only when the score combos are
    ''' populated.
    ''' </summary>
    Private Sub setSelection()

        '**********************************************
        'Purpose: initialise selection panel based on saved selection
        'Inputs: 
        'Returns: 
        '**********************************************

        Dim u As clsUPESelType

        u = currUPEselType

        With u

            If .SelAcc = "Y" Then btnAcceptedTrue.Checked = True
            If .SelAcc = "N" Then btnAcceptedFalse.Checked = True

            If .SelAward = "Y" Then btnHasAwardTrue.Checked = True
            If .SelAward = "N" Then btnHasAwardFalse.Checked = True
            chkIncludeCommendeds.Checked = .SelAwardCommended

            If .SelMember = "Y" Then btnClubMemberTrue.Checked = True
            If .SelMember = "N" Then btnClubMemberFalse.Checked = True

            If .SelAge = "Y" Then btnAgeUnder.Checked = True
            If .SelAge = "N" Then btnAgeOver.Checked = True

            If .SelFwd = "Y" Then btnForwardingTrue.Checked = True
            If .SelFwd = "N" Then btnForwardingFalse.Checked = True

            If .SelScore = "Y" Then btnHasScoreTrue.Checked = True
            If .SelScore = "N" Then btnHasScoreFalse.Checked = True
            If .SelScore = "L" AndAlso cboScoreLimitLow.Items.Count > 0 Then
                btnHasScoreLimits.Checked = True
                setCboFromValue(cboScoreLimitLow, CStr(u.SelScoreMin))
                setCboFromValue(cboScoreLimitHigh, CStr(u.SelScoreMax))
            End If

            If .SelHeld = "Y" Then btnHeldBackTrue.Checked = True
            If .SelHeld = "N" Then btnHeldBackFalse.Checked = True

            If .SelQual = "Y" Then btnQualifiedTrue.Checked = True
            If .SelQual = "N" Then btnQualifiedFalse.Checked = True

        End With

    End Sub

    ''' <summary>
    ''' Each criterion defaults to "A" and changes to "Y" or "N" when the matching button is
    ''' checked. SelEntAward is always written as "A".
    ''' </summary>
    Private Sub getSelection()

        '**********************************************
        'Purpose: Set selection parameters
        'Inputs: 
        'Returns: 
        '**********************************************

        Dim u As clsUPESelType

        u = currUPEselType

        With u

            .SelMedium = cboMedium.Text
            .SelClass = cboClass.Text

            .SelAcc = "A"c
            If btnAcceptedTrue.Checked Then .SelAcc = "Y"c
            If btnAcceptedFalse.Checked Then .SelAcc = "N"c

            .SelAward = "A"c
            If btnHasAwardTrue.Checked Then .SelAward = "Y"c
            If btnHasAwardFalse.Checked Then .SelAward = "N"c
            .SelAwardCommended = chkIncludeCommendeds.Checked

            .SelEntAward = "A"c


            .SelMember = "A"c
            If btnClubMemberTrue.Checked Then .SelMember = "Y"c
            If btnClubMemberFalse.Checked Then .SelMember = "N"c

            .SelAge = "A"c
            If btnAgeUnder.Checked Then .SelAge = "Y"c
            If btnAgeOver.Checked Then .SelAge = "N"c

            .SelFwd = "A"c
            If btnForwardingTrue.Checked Then .SelFwd = "Y"c
            If btnForwardingFalse.Checked Then .SelFwd = "N"c

            .SelScore = "A"c
            If btnHasScoreTrue.Checked Then .SelScore = "Y"c
            If btnHasScoreFalse.Checked Then .SelScore = "N"c
            ' A checked limits button overrides the score code with "L" and stores the combo texts
            ' as Single. With empty combos, SelScore stays "A" and the previous minimum and
            ' maximum are kept.
            If btnHasScoreLimits.Checked AndAlso cboScoreLimitLow.Items.Count > 0 Then
                .SelScore = "L"c
                .SelScoreMin = CSng(cboScoreLimitLow.Text)
                .SelScoreMax = CSng(cboScoreLimitHigh.Text)
            End If

            .SelHeld = "A"c
            If btnHeldBackTrue.Checked Then .SelHeld = "Y"c
            If btnHeldBackFalse.Checked Then .SelHeld = "N"c

            .SelQual = "A"c
            If btnQualifiedTrue.Checked Then .SelQual = "Y"c
            If btnQualifiedFalse.Checked Then .SelQual = "N"c

        End With

        ' The output sort order is taken from the sequence combos last, after all the criteria.
        setSortKeyFromCombo(Me)

    End Sub
End Class

' Shows one competition entry in a dialog and writes edits back to it when Apply is pressed. The
' caller sets Entry before the form loads, because Load lays out the panels and EntryUIset copies
' the entry into the controls. Switching score passes saves the shown pass through gatherScoreData
' before the next one is displayed. Apply runs EntryUIget, which validates, writes back and closes
' the form only on success. Award changes go to the entry as they are made, not through Apply.
Option Compare Text

Public Class frmEntryStatus
    Private _entry As clsEntry
    ''' <summary>
    ''' Entry must already be set, since the layout and EntryUIset both read _entry. Panels are
    ''' stacked downward from pnlAwards: each hidden panel is skipped and its height is taken off
    ''' the form, so pnlControls sits right under the last visible panel.
    ''' </summary>
    Private Sub frmEntryStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If Not optDebug Then
            Me.Text = My.Application.Info.Title
        End If
        If Not currComp.IsExhibition Then
            lblRound.Text = "Entry"
            pnlExhibition.Visible = False
        End If
        pnlAwards.Visible = _entry.compClass.AwardList.Count > 0
        Dim nextTop As Integer = pnlAwards.Top
        If pnlAwards.Visible Then
            nextTop = nextTop + pnlAwards.Height
        Else
            Me.Height = Me.Height - pnlAwards.Height
        End If
        pnlExhibition.Top = nextTop
        If pnlExhibition.Visible Then
            nextTop = nextTop + pnlExhibition.Height
        Else
            Me.Height = Me.Height - pnlExhibition.Height
        End If
        pnlControls.Top = nextTop
        EntryUIset()
    End Sub
    Public WriteOnly Property Entry As clsEntry
        Set(value As clsEntry)
            _entry = value
        End Set
    End Property
    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        If EntryUIget() Then
            _entry.wasUpdated = True
            Me.Close()
        End If
    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub cmdChangeAward_Click(sender As Object, e As EventArgs) Handles cmdChangeAward.Click
        ' The caption set by setAwardCombo picks the action. With awards present, the selected one
        ' is removed. Otherwise the assign dialog opens while this form is hidden.
        If cmdChangeAward.Text = "Remove" Then
            _entry.removeAward(_entry.awards(cboAwards.SelectedIndex), True)
        Else
            Dim frmAAward As New frmAssignAward
            frmAAward.Entry = _entry
            Me.Hide()
            frmAAward.ShowDialog()
            Me.Visible = True
        End If
        setAwardCombo()
    End Sub
    Private Sub EntryUIset()
        Dim entryX As clsEntry = _entry
        cboRound.Items.Clear()
        For j As Integer = 1 To entryX.compClass.MaxEntries
            cboRound.Items.Add(j)
        Next
        ' The clamp writes to the entry itself, even if the form is then cancelled. For example,
        ' MaxEntries 3 and Round 5 gives Round 3 and combo index 2.
        If entryX.Round > entryX.compClass.MaxEntries Then _
            entryX.Round = entryX.compClass.MaxEntries
        cboRound.SelectedIndex = entryX.Round - 1
        cboScorePass.Items.Clear()
        Dim c As Integer = entryX.ScorePassList.Count
        For i As Integer = 1 To c
            cboScorePass.Items.Add(i)
        Next
        If entryX.ScorePassList.Count > 0 Then
            ' Selecting index 0 fires cboScorePass_SelectedIndexChanged while prevScoreNdx is
            ' still -1, so the score fields are filled without saving anything first.
            cboScorePass.SelectedIndex = 0
        End If
        setAwardCombo()
        txtSeqNo.Text = entryX.SeqNo
        chkIsAccepted.Checked = entryX.IsAccepted
        chkForJudging.Checked = entryX.PreSelected
        chkDisqualified.Checked = entryX.Disqualified
        entryX = Nothing
    End Sub
    ''' <summary>
    ''' Index of the score pass whose values are in the score fields; it stays -1 until one has been
    ''' loaded.
    ''' </summary>
    Private prevScoreNdx As Integer = -1
    Private Sub cboScorePass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboScorePass.SelectedIndexChanged
        ' Returns early on the revert below, which sets the index back to prevScoreNdx and so
        ' fires this handler again.
        If cboScorePass.SelectedIndex = prevScoreNdx Then Return
        ' The shown pass's edits are saved before the fields switch. If they don't validate, the
        ' selection reverts so that nothing typed is lost.
        If prevScoreNdx = -1 OrElse gatherScoreData(prevScoreNdx) Then
            Dim scorePass As clsScorePass = _entry.ScorePassList(cboScorePass.SelectedIndex)
            txtScore.Text = scorePass.formattedScore
            txtUserRank.Text = scorePass.formattedUserRank
            chkHeldBack.Checked = scorePass.Held
            chkHasStar.Checked = scorePass.HasStar
            scorePass = Nothing
            prevScoreNdx = cboScorePass.SelectedIndex
        Else
            cboScorePass.SelectedIndex = prevScoreNdx
        End If
    End Sub
    Private Sub setAwardCombo()
        cboAwards.Items.Clear()
        For Each ae As clsAward In _entry.AwardList
            cboAwards.Items.Add(ae)
        Next
        ' Selects the last award, or -1 when there are none.
        cboAwards.SelectedIndex = cboAwards.Items.Count - 1
        cmdChangeAward.Text = CStr(IIf(cboAwards.Items.Count > 0, "Remove", "Add"))
    End Sub
    Private Function EntryUIget() As Boolean
        Dim entryX As clsEntry = _entry
        Dim scorePassNdx As Integer = cboScorePass.SelectedIndex
        Dim addedPass As Boolean = False
        ' SelectedIndex is -1 only when ScorePassList was empty at load, so the new pass is pass 0;
        ' an Apply refused for a wrong field removes it again.
        If scorePassNdx = -1 Then
            'we're adding a new score pass
            scorePassNdx = 0
            If entryX.ScorePassList.Count = 0 Then
                entryX.ScorePassList.Add(New clsScorePass(_entry, scorePassNdx))
                addedPass = True
            End If
        End If
        ' hasError is shared with isInvalid, and after the SeqNo check it decides whether SeqNo is
        ' stored and whether Apply succeeds. Round and the check boxes are written either way.
        hasError = Not gatherScoreData(scorePassNdx)
        entryX.Round = CInt(cboRound.SelectedItem)
        isInvalid(txtSeqNo.Text, "SeqNo", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False)
        If Not hasError Then
            entryX.SeqNo = parseInt(txtSeqNo.Text)
        End If
        entryX.IsAccepted = chkIsAccepted.Checked
        entryX.PreSelected = chkForJudging.Checked
        ' Only the change from not disqualified to disqualified acts here. The prior acceptance is
        ' kept in DisqualAcc, acceptance is cleared and every award is removed. The loop relies on
        ' removeAward shrinking AwardList.
        If (chkDisqualified.Checked And Not entryX.Disqualified) Then
            entryX.DisqualAcc = entryX.IsAccepted
            entryX.accepted = False
            entryX.Disqualified = True
            Do While entryX.AwardList.Count > 0
                entryX.removeAward(entryX.AwardList(0), False)
            Loop
        End If
        If hasError AndAlso addedPass Then entryX.ScorePassList.RemoveAt(scorePassNdx)
        entryX = Nothing
        Return Not hasError
    End Function

    Private Function gatherScoreData(ndx As Integer) As Boolean
        ' -1 means no pass has been shown yet, so there is nothing to save.
        If ndx = -1 Then
            Return True
        End If
        Dim scorePass As clsScorePass = _entry.ScorePassList(ndx)
        isInvalid(txtUserRank.Text, "The user rank", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, True)
        ' Or does not short-circuit, so setScoreFromString runs even when the rank check has
        ' failed.
        If hasError Or Not scorePass.setScoreFromString(txtScore.Text) Then
            Return False
        End If
        ' A blank rank is stored as Int32.MaxValue.
        If txtUserRank.Text.Trim = "" Then
            scorePass.UserRank = Int32.MaxValue
        Else
            scorePass.UserRank = Integer.Parse(txtUserRank.Text)
        End If
        scorePass.HasStar = chkHasStar.Checked
        scorePass.Held = chkHeldBack.Checked
        scorePass = Nothing
        Return True
    End Function
    Private Sub chkDisqualified_CheckedChanged(sender As Object, e As EventArgs) Handles chkDisqualified.CheckedChanged
        ' Checking this box also clears the for-judging box.
        If chkDisqualified.Checked Then chkForJudging.Checked = False
    End Sub
End Class

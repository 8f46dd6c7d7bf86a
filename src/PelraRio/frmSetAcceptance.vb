' Finds a score threshold that accepts about a target number or percentage of entries in the
' current class and round, then marks entries at or above it as accepted. Load gathers the
' qualifying entries. Find builds a cumulative count per score, locates the scores around the
' target and preselects a threshold. The threshold list and the two max-judge-score check boxes
' all feed setExtra, which reports the gap to the target. Accept rewrites each gathered entry's
' flag, stores the threshold, saves, and returns OK with the count in accepted. Option Compare
' Text makes the target-type text comparisons case-insensitive.
Option Compare Text
Public Class frmSetAcceptance
    Const cLitPercent As String = "percent"
    Const cLitTotal As String = "in total"
    Public ReadOnly Property target As Integer
    Public ReadOnly Property extra As Integer
    Public ReadOnly Property accepted As Integer
    ''' <summary>
    ''' Entries of the current class in the selected round, or in every round when currRound is -1;
    ''' Find and Accept work only on this list.
    ''' </summary>
    Private eList As New List(Of clsEntry)
    ''' <summary>
    ''' Counts from the last Find of entries with a max judge score, at or below the score one under
    ''' the preselected threshold; used by setExtra.
    ''' </summary>
    Dim bandWithMax As Integer = 0
    Dim anyWithMax As Integer = 0
    ''' <summary>
    ''' arrScores(s) holds how many entries scored s or more, indexed 0 to MaxScore.
    ''' </summary>
    Dim arrScores As Integer()

    Private Sub frmSetAcceptance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not optDebug Then Me.Text = My.Application.Info.Title & " : Set acceptance threshold"
        With cboTargetType
            .Items.Clear()
            .Items.Add(cLitPercent)
            .Items.Add(cLitTotal)
            .SelectedIndex = 0
        End With
        ' Item index equals the score, so SelectedIndex is used directly as a score elsewhere.
        For i As Integer = 0 To currClass.MaxScore
            cboThreshold.Items.Add(i)
        Next
        eList.Clear()
        For Each entry In currClass.compEntries
            ' currRound is zero-based while entry.Round starts at 1.
            If currRound = -1 Or currRound = entry.Round - 1 Then eList.Add(entry)
        Next
        setToolTips()
        pnlThreshold.Visible = False
        ' The panel stays hidden until Find; the height lost here is added back at the end of
        ' Find.
        Me.Height = Me.Height - pnlThreshold.Height
    End Sub

    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        Dim nEntries As Integer
        ' Shrink before recalculating so the height added at the end of Find is not added twice.
        If pnlThreshold.Visible Then
            Me.Height = Me.Height - pnlThreshold.Height
            pnlThreshold.Visible = False
        End If
        chkBandWithMax.Visible = False
        chkAnyWithMax.Visible = False
        chkBandWithMax.Checked = False
        chkAnyWithMax.Checked = False
        lblToTarget.Visible = False
        If cboTargetType.Text = cLitTotal Then
            If isInvalid(txtTarget.Text, "The target", True, False, False, 1, eList.Count, Nothing, Nothing, False, False, False, False, False, False) Then Exit Sub
        End If
        If cboTargetType.Text = cLitPercent Then
            If isInvalid(txtTarget.Text, "The target", True, False, False, 1, 100, Nothing, Nothing, False, False, False, False, False, False) Then Exit Sub
        End If

        If eList.Count > 0 Then
            ReDim arrScores(currClass.MaxScore)
            For Each entry In eList
                If entry.score(-1) > currClass.MaxScore Then
                    MsgBox("The score of " & entry.score(-1) & " is greater than the maximum for the class (" & currClass.MaxScore & ")",
                           MsgBoxStyle.Exclamation, appTitle)
                    Exit Sub
                End If
                ' Each entry adds one to every score up to its own, making the counts cumulative;
                ' a negative score counts only at 0. Scores 3, 5, 5 with MaxScore 5 give
                ' 3,3,3,3,2,2.
                For s As Integer = 0 To IIf(entry.score(-1) < 0, 0, entry.score(-1))
                    arrScores(s) += 1
                Next
                nEntries += 1
            Next

            Dim exactScore As Boolean = False
            Dim targetScore As Integer
            _target = parseInt(txtTarget.Text)
            ' Assigning to Integer rounds the count: 7 entries at 50% gives 3.5, stored as 4.
            If cboTargetType.Text = cLitPercent Then _target = nEntries * parseSng(txtTarget.Text) / 100
            ' Scans down from the top and stops at the highest score whose cumulative count
            ' reaches the target; exactScore records whether it equals it.
            For targetScore = currClass.MaxScore To 0 Step -1
                exactScore = (arrScores(targetScore) = _target)
                If arrScores(targetScore) >= _target Then Exit For
            Next
            lblTargetHigh.Text = ""
            lblTargetLow.Text = ""
            lblToTarget.Text = ""
            If targetScore <= currClass.MaxScore Then
                lblTargetHigh.Text = targetScore & " gives " & arrScores(targetScore) &
                    " (" & Format(arrScores(targetScore) / nEntries * 100, "0.0") & "%)"
            End If
            If targetScore < currClass.MaxScore _
                And Not exactScore Then 'Work out the next *lower* target unless we have an exact score match
                Dim newTargetScore As Integer
                ' The count at targetScore + 1 is below the target while the count at targetScore
                ' reaches it, so this stops at targetScore + 1, the threshold just short of the
                ' target.
                For newTargetScore = targetScore + 1 To 0 Step -1
                    If arrScores(newTargetScore) <> arrScores(targetScore) Then Exit For
                Next
                bandWithMax = 0
                anyWithMax = 0
                For Each entry In eList
                    ' Both counts are taken one below newTargetScore, where entries with a max
                    ' judge score may be let in to close the gap.
                    If entry.score(-1) = newTargetScore - 1 And entry.HasMaxJudgeScore(-1) Then bandWithMax += 1
                    If entry.score(-1) <= newTargetScore - 1 And entry.HasMaxJudgeScore(-1) Then anyWithMax += 1
                Next
                lblTargetLow.Text = newTargetScore & " gives " & arrScores(newTargetScore) &
                    " (" & Format(arrScores(newTargetScore) / nEntries * 100, "0.0") & "%)"
                ' Changing the index fires SelectedIndexChanged and so setExtra; the explicit call
                ' below also covers an unchanged index and the new counts.
                cboThreshold.SelectedIndex = newTargetScore
                If bandWithMax > 0 Then
                    chkBandWithMax.Text = "Include the " & setPlural(bandWithMax, "entry", "entries", True, False) & " scoring " & newTargetScore - 1 & " with a " & optJudgeMaxScore
                    chkBandWithMax.Visible = True
                End If
                If anyWithMax > 0 Then
                    chkAnyWithMax.Text = "Include the " & setPlural(anyWithMax, "entry", "entries", True, False) & " scoring " & newTargetScore - 1 & " or less with a " & optJudgeMaxScore
                    chkAnyWithMax.Visible = True
                End If
                setExtra()
            Else cboThreshold.SelectedIndex = targetScore
            End If
        Else
            MsgBox("No qualifying entries found", MsgBoxStyle.OkCancel, My.Application.Info.Title)
            Me.Close()
        End If
        pnlThreshold.Visible = True
        Me.Height = Me.Height + pnlThreshold.Height
    End Sub

    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(lblTarget, "Type a target number and choose percentage or total." &
                        vbCr & "Then click Find to show the scores that bracket your target.")
            .SetToolTip(lblThreshold, "Select a threshold and click Accept to select these entries" &
                        vbCr & "Then accept any other entries you require with the buttons on the main form")
            .SetToolTip(cmdAccept, "Marks as accepted those entries that have a score equal to or greater than the threshold")
        End With
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdAccept_Click(sender As Object, e As EventArgs) Handles cmdAccept.Click
        Dim Threshold As Integer
        If MsgBox("This will mark as accepted all entries in " &
            currClass.nameLit(False) & " " & currMedium.Abbrev(False) &
           IIf(currRound = -1, " all rounds", " round " & currRound + 1) &
           " that have a score equal to or greater than " & cboThreshold.Text &
           IIf(chkBandWithMax.Checked, " or scored " & CInt(cboThreshold.Text) - 1 & " with a " & optJudgeMaxScore, "") &
           IIf(chkAnyWithMax.Checked, " or scored less than " & CInt(cboThreshold.Text) & " with a " & optJudgeMaxScore, "") &
            " - continue?", MsgBoxStyle.OkCancel,
            My.Application.Info.Title) = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        Threshold = CInt(cboThreshold.Text)
        Me.Cursor = Cursors.WaitCursor
        _accepted = 0
        For Each entry As clsEntry In eList
            ' Every gathered entry's flag is overwritten, so entries below the threshold lose any
            ' earlier acceptance.
            entry.accepted = entry.score(-1) >= Threshold
            If chkBandWithMax.Checked AndAlso entry.score(-1) = Threshold - 1 AndAlso entry.HasMaxJudgeScore(-1) Then entry.accepted = True
            ' No score limit applies, but entries at or above the threshold are already accepted,
            ' so this only adds lower ones.
            If chkAnyWithMax.Checked AndAlso entry.HasMaxJudgeScore(-1) Then entry.accepted = True
            If entry.IsAccepted Then _accepted += 1
        Next
        currClass.AcceptanceThreshold = Threshold
        saveEntrantData(lblStatus, Nothing)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub setExtra()
        ' A positive result is how many more to accept, a negative one how many to drop: target
        ' 10, 8 at the threshold and 1 band entry checked gives 1.
        _extra = target - arrScores(cboThreshold.SelectedIndex) -
            IIf(chkBandWithMax.Checked, bandWithMax, 0) -
            IIf(chkAnyWithMax.Checked, anyWithMax, 0)
        If extra > 0 Then
            lblToTarget.Text = "You would need to accept another " & extra & " entries to meet your target"
        Else
            lblToTarget.Text = "You would need to reject " & -extra & " entries to meet your target"
        End If
        lblToTarget.Visible = extra <> 0
    End Sub

    Private Sub chkBandWithMax_CheckedChanged(sender As Object, e As EventArgs) Handles chkBandWithMax.CheckedChanged
        setExtra()
        ' Unchecking the other box fires its handler, which calls setExtra again with the final
        ' state of both boxes.
        If chkBandWithMax.Checked Then chkAnyWithMax.Checked = False
    End Sub

    Private Sub chkAnyWithMax_CheckedChanged(sender As Object, e As EventArgs) Handles chkAnyWithMax.CheckedChanged
        setExtra()
        If chkAnyWithMax.Checked Then chkBandWithMax.Checked = False
    End Sub

    Private Sub cboThreshold_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboThreshold.SelectedIndexChanged
        setExtra()
    End Sub
End Class

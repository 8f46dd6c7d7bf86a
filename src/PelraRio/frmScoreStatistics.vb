''' <summary>
''' Builds a score-frequency table for the entries handed in through selectedEntries, which must be
''' set before the form loads because the Load handler reads it. Each score gets two slots in a
''' doubled array: an even slot for the plain score and an odd slot for entries that also hold a
''' maximum judge score. Counts are filled first; a downward pass then adds cumulative totals and
''' writes the rows through setRow. The handler finishes by showing the accepted percentage and
''' unscored count, then calling sizeFormToDGV to fit the form to the filled grid and centre the
''' labels.
''' </summary>
Public Class frmScoreStatistics
    Private _selectedEntries As List(Of clsEntry)

    Public WriteOnly Property selectedEntries As List(Of clsEntry)
        Set(value As List(Of clsEntry))
            _selectedEntries = value
        End Set
    End Property

    '   build/display a frequency chart of scores
    Private Sub frmScoreStatistics_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With nothing to show, the grid is emptied, but the form is still sized and the labels
        ' centred below.
        If _selectedEntries Is Nothing OrElse _selectedEntries.Count = 0 Then
            lblAccepted.Text = "No entries selected"
            dgvStats.Rows.Clear()
        Else
            '   there is at least one entry to looch at
            Dim intMaxScore As Integer = IIf(modPresentation_Options.optKeypadAverageScores,
                                             modPresentation_Options.optJudgeMaxScore,
                                             modPCS_Common.currClass.MaxScore)
            Dim intAccepted As Integer = 0
            '   elements of array are [score,num achieving the score] then [cumulative]
            '   [ndx,0]     = number achieving [ndx] score
            '   [ndx,1]     = cumulative total at [ndx] score
            Dim intScoreChart(intMaxScore * 2, 1) As Integer

            '   build chart
            For Each CurrEnt As clsEntry In _selectedEntries
                ' Score 7 maps to slot 14, or to slot 15 when the step below adds one. Negative
                ' scores and zero both land in slot 0, which the unscored label reports.
                Dim iScore As Integer = IIf(CurrEnt.Score < 0, 0, CurrEnt.Score * 2)
                '   check for max score
                If CurrEnt.Score <= (modPresentation_Options.optJudgeMaxScore - 1) * CurrEnt.ReviewList.Count AndAlso CurrEnt.hasMaxJudgeScore(modPCS_Common.currScorePass) Then
                    iScore += 1
                End If
                ' The load stops here with the grid unfilled, so the rows and labels are not set.
                If CurrEnt.Score > intMaxScore Then
                    MsgBox("The score of " & CurrEnt.Score & " is greater than the maximum for the class (" & intMaxScore & ")", MsgBoxStyle.Exclamation, modCommon.appTitle)
                    Exit Sub
                End If
                intScoreChart(iScore, 0) += 1
                If CurrEnt.IsAccepted Then intAccepted += 1
            Next
            '   get the first > 0 and start there
            Dim lowestScore As Integer = 1
            ' Slot 0 is skipped, so unscored entries never set the starting point.
            For iScore As Integer = 1 To intScoreChart.GetUpperBound(0)
                If intScoreChart(iScore, 0) <> 0 Then
                    lowestScore = IIf(iScore = 0, 0, iScore + 1)
                    Exit For
                End If
            Next
            ' The pass runs from the top score down, so each cumulative value is this slot's count
            ' plus the slot above. That total is the number of entries scoring at this level or
            ' higher. For counts 2 at slot 16 and 3 at slot 14, with 0 at slot 15, the totals are
            ' 2, 2 and 5.
            For iScore As Integer = intScoreChart.GetUpperBound(0) To lowestScore - 1 Step -1
                intScoreChart(iScore, 1) = If(iScore = intScoreChart.GetUpperBound(0),
                    intScoreChart(iScore, 0),
                    intScoreChart(iScore + 1, 1) + intScoreChart(iScore, 0))

                ' Even slots are plain scores and always get a row.
                If (iScore Mod 2) = 0 Then
                    setRow(intScoreChart, iScore)
                Else
                    ' An odd slot gets a row only if it is within the judge limit and at least one
                    ' entry reached it.
                    Select Case True
                        Case Math.Truncate(iScore / 2) > (modPresentation_Options.optJudgeMaxScore - 1) * modPresentation_Options.optJudgeCount
                            '   ignore rows greater than the max score achievable by the subset of judges
                        Case intScoreChart(iScore, 0) > 0
                            setRow(intScoreChart, iScore)
                    End Select
                End If
            Next
            If intAccepted = 0 Then
                lblAccepted.Text = "No entries accepted"
            Else
                lblAccepted.Text = "Accepted = " & Format(intAccepted / _selectedEntries.Count, "0.0%")
            End If
            lblUnscored.Text = modCommon.setPlural(intScoreChart(0, 0), "entry is", "entries are", True, True) & " unscored"
        End If
        sizeFormToDGV(Me, dgvStats)
        lblUnscored.Left = (Me.Width - lblUnscored.Width) / 2
        lblAccepted.Left = (Me.Width - lblAccepted.Width) / 2
    End Sub

    '   set input row
    Private Sub setRow(arr(,) As Integer, ndx As Integer)
        With dgvStats
            ' Column 0 shows half the slot index, so slot 15 reads "7 + max". Both percentages
            ' divide by every selected entry, unscored ones included.
            Dim r As Integer = .Rows.Add(New DataGridViewRow)
            .Rows(r).Cells(0).Value = Math.Truncate(ndx / 2) & IIf(ndx Mod 2 = 1, " + max", "")
            .Rows(r).Cells(1).Value = arr(ndx, 0)
            .Rows(r).Cells(2).Value = Format((arr(ndx, 0) / _selectedEntries.Count), "0.0%")
            .Rows(r).Cells(3).Value = arr(ndx, 1)
            .Rows(r).Cells(4).Value = Format((arr(ndx, 1) / _selectedEntries.Count), "0.0%")
        End With
    End Sub

    '   size the form to fit the grid, limited to the screen's working area
    Friend Sub sizeFormToDGV(frm As Form, dgv As DataGridView)
        ' Static, so the grid's width on the first call is kept and later calls start from it.
        ' Without it, the 20-pixel widening below would add up on each call.
        Static firstWidth As Integer = -1
        With dgv
            ' Unanchoring lets the form be resized without the grid stretching with it.
            .Anchor = AnchorStyles.None
            Dim otherHeight As Integer = frm.Height - .Height
            If firstWidth = -1 Then
                firstWidth = .Width
            End If
            .Width = firstWidth
            Dim gridHeight As Integer = .ColumnHeadersHeight + 3
            Dim formHeight, maxHeight As Integer
            For r As Integer = 0 To .RowCount - 1
                gridHeight += .Rows(r).Height
            Next
            formHeight = otherHeight + gridHeight
            ' The form height is capped at the working-area height, less the form's non-client
            ' height and 4 pixels.
            maxHeight = Screen.FromControl(frm).WorkingArea.Height - (frm.Height - frm.ClientRectangle.Height + 4)
            If formHeight > maxHeight Then
                .Height = maxHeight - otherHeight
                formHeight = maxHeight
                .Width += 20
                frm.Left = (Screen.FromControl(frm).WorkingArea.Width - frm.Width) / 2
            Else
                .Height = gridHeight
            End If
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            frm.Height = formHeight
            frm.MinimumSize = New Size(frm.Width, frm.MaximumSize.Height)
            frm.Top = (Screen.FromControl(frm).WorkingArea.Height - frm.Height) / 2
            frm.Left = (Screen.FromControl(frm).WorkingArea.Width - frm.Width) / 2
        End With
    End Sub
End Class

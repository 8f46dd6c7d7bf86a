' Lists the current class's entries in a grid for scoring prints, one row per entry plus a
' trailing placeholder row that opens the new-entry dialogs. When the form is shown, entries are
' ranked and loaded by setEntries, and each row keeps its clsEntry in Tag so that amendEntry,
' reRank and setRowRank can read it back. Clicking a row, or Start, goes through showRow, which
' either adds an entry or amends entries in turn, optionally auto-advancing. lblSequence's text
' doubles as state: it names the order the Sequence button will switch to, so the rank caption
' means the grid is in original order. A timer refreshes the clock label and the unscored count.
Option Compare Text
Imports PhotoCompPresenter.clsEntry


Public Class frmPrintScoring
    Inherits System.Windows.Forms.Form

    Private Const cNew As String = "New"

    Private Const cLitRank As String = "Show in rank sequence"
    Private Const cLitOriginal As String = "Show in original sequence"
    ''' <summary>
    ''' Set when the form loads; the elapsed-time display measures from here.
    ''' </summary>
    Private startTime As Date
    Private secondEsc As Boolean = False

    Private Sub frmScoring_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In debug mode the title shows the form name. The round suffix is 1-based: currRound 0
        ' with MaxEntries 3 gives " round 1 of 3", and -1 omits it.
        Me.Text =
            IIf(optDebug, Me.Name, My.Application.Info.Title) & " : " &
            currMedium.Name & " " &
            currClass.Name &
            IIf(currRound = -1, "", " round " & CStr(currRound + 1) & " of " & CStr(currClass.MaxEntries))

        lblClockTime.Visible = optPrintClock Or optPrintTimer
        pnlSequence.Visible = currClass.isMarked And Not showControl.holdBackOnly

        chkAutoAdvance.Visible = Not showControl.awards And showControl.useKeypads
        ' The box is ticked only if it is shown and the option is on; any change fires
        ' chkAutoAdvance_CheckedChanged, which copies the value into showControl.autoAdvance.
        chkAutoAdvance.Checked = chkAutoAdvance.Visible And optKeypadAutoAdvance

        startTime = Now
    End Sub


    Private Sub frmSPGScoring_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Ranking runs before the grid loads so that the rank cells have values.
        currClass.rankEntries(False)
        setEntries()
        ' Start sits where Finish is, and showRow hides Start and shows Finish, so the two swap in
        ' the same spot.
        cmdStart.Location = cmdFinish.Location
        lblStatus.Visible = False
    End Sub
    Private Sub setEntries()
        Try
            ' The form is disabled during the rebuild; Finally resizes it and re-enables it even
            ' when the error is rethrown.
            Me.Enabled = False

            Dim r As Rectangle = controlScreen.Bounds
            Me.Left = r.Left + 10

            With Me.dgvPrints
                .Rows.Clear()
                Dim rx As Integer = 0
                ' Rows follow imageSet's current order, which cmdSequence_Click and reRank set by
                ' sorting.
                For Each er In imageSet
                    rx = dgvPrints.Rows.Add
                    setEntry(er, dgvPrints.Rows(rx))
                Next

                ' This is the placeholder row: colID -1 and no Tag. showRow treats it as a new
                ' entry, and reRank skips it.
                rx = Me.dgvPrints.Rows.Add
                .Rows(rx).Cells("colID").Value = -1   'new entry

                ' A count above 1 means at least one real entry exists besides the placeholder.
                If Me.dgvPrints.Rows.Count > 1 Then setRowSelect(dgvPrints.Rows(0), True)
            End With

        Catch ex As Exception
            Throw

        Finally
            resizeToList(Me, 0)
            Me.Enabled = True
        End Try
    End Sub

    Private Sub setEntry(er As clsEntry, row As DataGridViewRow)
        With row
            .Cells("colID").Value = er.ID
            ' In In/Out mode the score column shows flagState and the rank cell is left unset.
            If showControl.keypadInOut Then
                .Cells("colScore").Value = IIf(er.flagState, "In", "Out")
            Else
                setRowRank(row, er)
                ' A zero value shows blank; otherwise it is shown as an integer.
                .Cells("colScore").Value = IIf(er(-1) = 0, "", CStr(CInt(er(-1))))
            End If
            .Cells("colEntrant").Value = er.entrant.QualSortName
            .Cells("colTitle").Value = er.QualText
            .Tag = er
        End With
    End Sub


    Private Sub dgvPrints_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPrints.CellContentClick
        ' Header clicks arrive with RowIndex -1.
        If e.RowIndex > -1 Then
            showRow(e.RowIndex)
        End If

    End Sub

    ''' <summary>
    ''' Any error writes a report to the desktop and asks Retry/Cancel; Retry reruns the whole block
    ''' from the same index, and Cancel ends the loop.
    ''' </summary>
    Private Sub showRow(ndx As Integer)
        Dim retry As Boolean
        Do
            Try
                retry = False
                cmdStart.Visible = False
                cmdFinish.Visible = True

                Dim row = Me.dgvPrints.Rows(ndx)
                setRowSelect(row, True)

                If row.Cells("colID").Value = -1 Then
                    newEntry()
                Else
                    ' Each accepted amendment moves on one row. With 3 entries plus the
                    ' placeholder (count 4), amending row 2 moves to row 3, leaves it unselected
                    ' and exits. Without auto-advance it stops after one amendment, with the next
                    ' row highlighted.
                    Do While amendEntry(row)
                        setRowSelect(row, False)
                        If row.Index < Me.dgvPrints.Rows.Count - 1 Then row = Me.dgvPrints.Rows(row.Index + 1)
                        setRowSelect(row, row.Index < Me.dgvPrints.Rows.Count - 1)
                        If Not showControl.autoAdvance Then Exit Do
                        If row.Index >= Me.dgvPrints.Rows.Count - 1 Then Exit Do
                    Loop
                End If

                ' Only in original order are ranks refreshed in place after scoring; the grid
                ' order is not changed.
                If showControl.rankAfterScore And lblSequence.Text = cLitRank Then
                    reRank(row)
                End If

                Me.pnlSequence.Visible = currClass.isMarked And Not showControl.holdBackOnly
                Me.Refresh()

            Catch ex As System.Exception
                writeAllText(IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "PhotEx_Error_Report.txt"), ex.ToString, False)
                retry = MsgBox("An error has occurred. PhotEx has placed an error report on the desktop - please send this to support@helpdesk.example" & vbCr &
                                "Click Retry, or Cancel to exit", MsgBoxStyle.RetryCancel, appTitle) = MsgBoxResult.Retry
            End Try
        Loop While retry

    End Sub

    Private Sub newEntry()
        Dim fe As New frmNewPrintEntry
        ' Any result other than Cancel goes on to the detail dialog.
        If fe.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then

            Dim fp As New frmPrintEntry
            fp.entryRecord = fe.entry


            ' The index is taken before the dialog, so the new row goes just above the
            ' placeholder, which stays last.
            Dim insertPoint As Integer = Me.dgvPrints.Rows.Count - 1
            If fp.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' A row is added only on OK.
                Me.dgvPrints.Rows.Insert(insertPoint)
                setEntry(fp.entryRecord, dgvPrints.Rows(insertPoint))
            End If
            fp.Dispose()
        End If
        fe.Dispose()
    End Sub

    Private Function amendEntry(row As DataGridViewRow) As Boolean

        row.DefaultCellStyle.BackColor = Color.LightBlue
        Dim er As clsEntry = row.Tag

        Dim f As New frmPrintEntry
        f.entryRecord = er
        Dim result As System.Windows.Forms.DialogResult = f.ShowDialog()
        f.Dispose()
        ' Cancel leaves the row unchanged and returns False, which ends showRow's auto-advance
        ' loop.
        If result = System.Windows.Forms.DialogResult.Cancel Then Return False

        With row
            If showControl.keypadInOut Then
                .Cells("colScore").Value = IIf(er.flagState, "In", "Out")
            Else
                .Cells("colScore").Value = er.formattedScore(True)
            End If
            .Cells("colEntrant").Value = er.entrant.QualSortName
            .Cells("colTitle").Value = er.QualText
        End With

        ' Brings the checkbox back in step with showControl.autoAdvance after the dialog.
        Me.chkAutoAdvance.Checked = showControl.autoAdvance

        Return True
    End Function

    Private Sub reRank(Optional selRow As DataGridViewRow = Nothing)
        ' In/Out mode has no ranks.
        If showControl.keypadInOut Then Exit Sub
        currClass.rankEntries(False)

        ' Any caption other than the rank one means the grid shows rank order, so imageSet is
        ' re-sorted by rank and rebuilt. Otherwise the rank cells are updated in place, and the
        ' selection is restored by matching the entry id.
        If lblSequence.Text <> cLitRank Then
            'Re-sort the list and re-display
            clsEntry.setSortKey({cskRank})
            Call imageSet.Sort()
            setEntries()
        Else
            For Each rw In Me.dgvPrints.Rows
                If rw.Tag IsNot Nothing Then
                    setRowRank(rw, CType(rw.Tag, clsEntry))
                    If selRow IsNot Nothing AndAlso selRow.Tag IsNot Nothing Then
                        setRowSelect(rw, rw.Tag.id = selRow.Tag.id)
                    Else
                        setRowSelect(rw, False)
                    End If
                End If
            Next
            ' With no row to restore, the first real entry is selected.
            If selRow Is Nothing AndAlso Me.dgvPrints.Rows.Count > 1 Then setRowSelect(Me.dgvPrints.Rows(0), True)
        End If

    End Sub

    Private Sub setRowRank(row As DataGridViewRow, er As clsEntry)
        With row
            ' The suffix is * for an award and H for held; an award wins when both apply.
            If er.hasAward(False) Then
                .Cells("colRank").Value = er.formattedRank & "*"
            ElseIf er.held(-1) Then
                .Cells("colRank").Value = er.formattedRank & "H"
            Else
                .Cells("colRank").Value = er.formattedRank
            End If
        End With
    End Sub

    Private Sub timClockSeq_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timClockSeq.Tick
        If optPrintClock Then
            ' H:mm is 24-hour time without a leading zero, e.g. 9:05.
            Me.lblClockTime.Text = Format(Now, "H:mm")
        ElseIf optPrintTimer Then
            Dim x As TimeSpan = Now.Subtract(startTime)
            ' Only the Minutes component is used, so the timer wraps past an hour: 1h 2m 5s shows
            ' 2:05.
            Me.lblClockTime.Text = Format(x.Minutes, "#0") & ":" & Format(x.Seconds, "00")
        Else
            Me.lblClockTime.Text = ""
        End If

        If optPrintImageCount Then
            Dim unscoredCount As Integer = 0
            For Each er In imageSet
                ' This is the same zero test that setEntry uses to show a blank score.
                If er(-1) = 0 Then unscoredCount += 1
            Next

            If unscoredCount = 0 Then
                Me.lblUnscored.Text = ""
            Else
                Me.lblUnscored.Text = setPlural(unscoredCount, "entry", "entries", True, False) & " of " & imageSet.Count & setPlural(unscoredCount, " is", " are", False, False) & " unscored"
            End If
        End If


    End Sub


    Private Sub cmdSequence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSequence.Click
        ' In rank order the grid switches to original order by re-sorting on sequence number;
        ' otherwise reRank sorts by rank.
        If Me.lblSequence.Text = cLitRank Then
            Me.lblSequence.Text = cLitOriginal
            reRank()
        Else
            'Re-sort the list and re-display
            clsEntry.setSortKey({cskSeqNo})
            Call imageSet.Sort()

            Me.lblSequence.Text = cLitRank
            setEntries()
        End If
    End Sub


    Private Sub cmdStart_Click(sender As Object, e As EventArgs) Handles cmdStart.Click
        ' With no entries, row 0 is the placeholder, so this opens the new-entry dialog.
        showRow(0)
    End Sub

    Private Sub cmdFinish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFinish.Click
        Me.Cursor = Cursors.WaitCursor
        Me.Close()
    End Sub

    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click

        ' Both Cancel and a blank answer exit, since InputBox returns an empty string for either.
        Dim x As String = InputBox("Enter the start of the title", My.Application.Info.Title)
        If x = "" Then Exit Sub

        For Each row As DataGridViewRow In dgvPrints.Rows
            With row
                ' Every matching title is selected and every other one deselected; the placeholder
                ' row has no title and is skipped.
                If .Cells("colTitle").Value IsNot Nothing Then setRowSelect(row, .Cells("colTitle").Value.StartsWith(x, StringComparison.OrdinalIgnoreCase))
            End With
        Next

    End Sub

    Private Sub setRowSelect(row As DataGridViewRow, tf As Boolean)
        row.Selected = tf
        row.DefaultCellStyle.BackColor = IIf(tf, Color.LightBlue, Color.White)
        ' The selected row is scrolled to second from the top; rows 0 and 1 cause no scrolling.
        If tf And row.Index > 1 Then row.DataGridView.FirstDisplayedScrollingRowIndex = row.Index - 1
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        showAbout("Printscoring.htm")
    End Sub
    Private Sub dgvPrints_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvPrints.ColumnHeaderMouseClick
        ' Keeps the caption in step with a header sort: clicking the rank column marks the grid as
        ' being in rank order.
        Me.lblSequence.Text = IIf(e.ColumnIndex = colRank.Index, cLitOriginal, cLitRank)
    End Sub

    Private Sub chkAutoAdvance_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoAdvance.CheckedChanged
        ' showRow reads this flag to decide whether to move on after each amendment.
        showControl.autoAdvance = Me.chkAutoAdvance.Checked
    End Sub

End Class

' Edits how a competition's PDI classes are reviewed: the review intent, each reviewer's maximum
' score, the instructions, the title and own-image flags, and the reviewer list. Load copies the
' shared modPCS_Common.currComp into the controls and the reviewers grid. Apply validates the
' controls, writes them back, rebuilds ReviewerList from the grid rows and stamps every PDI class.
' It then saves and, if the user agrees, uploads. Grid rows are filled and edited in place by
' frmReviewerUpdate through its row property. Whether pnlMaxScore is visible decides whether Apply
' checks and stores the maximum score.
Option Compare Text
Option Explicit On

Imports cmImageCode.PhotoCompEntries.modPCS_Common
Imports cmImageCode.PhotoCompEntries.modReviewSupport
Imports cmImageCode.PhotoCompEntries.modApplicationSpecific_Options
Imports cmImageCode.PhotoCompEntries.modFormControl
Imports cmImageCode.modCommon

Public Class frmCreateReview

    Private Const maxImageWidth As Integer = 1400
    Private Const maxImageheight As Integer = 1050

    Private newComp As clsCompetition = Nothing
    Private newEntrantList As List(Of clsEntrant) = Nothing

    Private Sub frmCreateReview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim currComp As clsCompetition = modPCS_Common.currComp

        For Each CompMedium As clsMedium In currComp.MediumList

            For Each CompClass As clsClass In CompMedium.ClassList
                ' Only the last class of a PDI medium sets the option, since each pass overwrites the
                ' previous one. Intent "R" has no case, so the designer default "Review only"
                ' stays checked. Option Compare Text makes these matches ignore case.
                If CompMedium.asPDI Then
                    Select Case CompClass.ReviewIntent
                        Case "H", "I"
                            btnHoldBack.Checked = True
                        Case "P"
                            btnScore.Checked = True
                        Case "S"
                            btnScoreAll.Checked = True
                        Case "A"
                            btnAwards.Checked = True
                    End Select
                    ' A stored maximum of 0 falls back to optJudgeMaxScore. Like the intent, the value
                    ' shown comes from the last class of a PDI medium.
                    txtMaxScore.Text = IIf(CompClass.ReviewMaxScore = 0, optJudgeMaxScore, CompClass.ReviewMaxScore)
                End If

                ' Classes of every medium count here, not only PDI ones. Nothing here disables the
                ' button, so when no class has awards it keeps the state set in the designer.
                If CompClass.AwardList.Count > 0 Then
                    btnAwards.Enabled = True
                End If
                CompClass = Nothing
            Next
        Next

        ' Instructions are stored with "<p />" as the line break, so "A<p />B" is shown as two
        ' lines; Apply turns CRLF back into "<p />".
        txtInstructions.Text = currComp.ReviewInstructions.Replace("<p />", vbCrLf)
        chkReviewTitles.Checked = currComp.ReviewTitles
        chkOwnImage.Checked = currComp.ReviewOwnImage
        'Set up reviewers grid
        For Each comp_reviewer As clsReviewer In currComp.ReviewerList
            ' Rows are added in ReviewerList order. Apply later numbers reviewers by their row
            ' position, so the grid order decides each reviewer's number.
            Dim nRow As Integer = dgvReviewers.Rows.Add()
            With dgvReviewers.Rows(nRow)
                .Cells("colFirstName").Value = comp_reviewer.FirstName
                .Cells("colLastName").Value = comp_reviewer.LastName
                .Cells("colEmail").Value = comp_reviewer.Email
                .Cells("colThreshold").Value = comp_reviewer.Threshold
            End With
        Next
        currComp = Nothing
        lblStatus.Text = ""

        ' Tooltips are set after the controls are filled, once per load.
        setToolTips()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        ' The score is only checked, and later stored, when a scoring intent has made the panel
        ' visible, with bounds 1 and 100 passed to isInvalid.
        If pnlMaxScore.Visible Then
            If isInvalid(txtMaxScore.Text, "The maximum score", True, False, False, 1, 100) Then
                Exit Sub
            End If
        End If
        ' Counts the grid rows copied into ReviewerList. The count builds Judges and the total
        ' maximum score.
        Dim Reviewers As Integer = 0
        With currComp
            .ReviewInstructions = txtInstructions.Text.Replace(vbCrLf, "<p />")
            .ReviewTitles = chkReviewTitles.Checked
            .ReviewOwnImage = chkOwnImage.Checked
            ' The list is rebuilt from scratch, so reviewers whose rows were removed from the grid
            ' are dropped and the rest are renumbered.
            .ReviewerList.Clear()
            For Each row As DataGridViewRow In dgvReviewers.Rows
                Dim newReviewer As New clsReviewer(currComp)
                newReviewer.FirstName = row.Cells("colFirstName").Value
                newReviewer.LastName = row.Cells("colLastName").Value
                newReviewer.Email = row.Cells("colEmail").Value
                newReviewer.Threshold = parseInt(CStr(row.Cells("colThreshold").Value))

                Reviewers += 1
                .ReviewerList.Add(newReviewer)
            Next

            For Each compMedium As clsMedium In .MediumList
                If compMedium.asPDI Then
                    For Each compClass As clsClass In compMedium.ClassList
                        If pnlMaxScore.Visible Then
                            compClass.ReviewMaxScore = CInt(txtMaxScore.Text)
                        End If

                        ' "R" is the fallback. Each checked button below then overwrites it in
                        ' turn, so if several were checked, the last test, "A", would win.
                        compClass.ReviewIntent = "R"
                        ' Every reviewer reviews the class: the judges' score sheet reads them from
                        ' Judges by their place in the list, "|1|2|" for two.
                        compClass.Judges = "|" & String.Join("|", Enumerable.Range(1, Reviewers)) & "|"

                        If btnHoldBack.Checked Then
                            compClass.ReviewIntent = "H"
                        End If

                        If btnScore.Checked Then
                            compClass.ReviewIntent = "P"
                        End If

                        If btnScoreAll.Checked Then
                            compClass.ReviewIntent = "S"
                        End If

                        If btnAwards.Checked Then
                            compClass.ReviewIntent = "A"
                        End If

                        If compClass.ReviewIntent = "P" Or compClass.ReviewIntent = "S" Then
                            ' The class total is one reviewer's maximum times the number of
                            ' reviewers, and at least one reviewer counts. With 3 reviewers and 10
                            ' each it is 30; with no reviewers it is 10. The user is asked
                            ' separately for each class whose MaxScore differs.
                            Dim maxComp As Integer = System.Math.Max(Reviewers, 1) * compClass.ReviewMaxScore
                            If compClass.MaxScore <> maxComp Then
                                If MsgBox("Change the maximum score for " & compClass.className(False) & " from " & compClass.MaxScore & " to " & maxComp & "?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                                    compClass.MaxScore = maxComp
                                End If
                            End If
                        End If
                        compClass = Nothing
                    Next
                End If
            Next

            Dim ok As Boolean = True

            ' Saving before the upload prompt keeps the edits on disk even if the upload then
            ' fails. The second save only adds the ReviewUploaded flag.
            .save()
            If MsgBox("Do you want to upload the changes now", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                ' If the upload is declined, ok stays True, and the form is saved without being
                ' marked as uploaded and closed. On failure the form stays open.
                ok = upload(lblStatus, pgrBar)
                If ok Then .ReviewUploaded = True
            End If
            If ok Then
                .save()
                Me.Close()
            Else
                Me.Cursor = Cursors.Default
            End If
        End With
    End Sub

    Private Sub cmdMakeLink_Click(sender As Object, e As EventArgs) Handles cmdMakeLink.Click
        Dim currComp As clsCompetition = modPCS_Common.currComp
        Dim link As String
        ' Only spaces in the competition name are encoded, so "Spring Open" becomes
        ' comp=Spring%20Open. Other reserved characters pass through unchanged.
        link = optPCSServer & "/" & optOrgID & "/Review.aspx?org=" & optOrgID & "&comp=" & currComp.Name.Replace(" ", "%20")

        If Not link.StartsWith("http://", StringComparison.InvariantCultureIgnoreCase) AndAlso Not link.StartsWith("https://", StringComparison.InvariantCultureIgnoreCase) Then
            link = "http://" & link
        End If

        Dim linkText As String = InputBox("Enter the text for the visible part of the link", appTitle, "here")

        ' An empty answer, which includes pressing Cancel in the InputBox, copies the bare URL.
        ' Otherwise an HTML anchor around the entered text is copied, ready to paste into an
        ' email.
        If linkText = "" Then
            Clipboard.SetText(link)
        Else
            Clipboard.SetText("<a href='" & link & "'>" & linkText & "</a>")
        End If

        currComp = Nothing
    End Sub

    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(btnReview, "The reviewer can only look at the images")
            .SetToolTip(btnHoldBack, "The reviewer can mark images as Held back, and these can be selected when you show the competition with PhotoCompPresenter")
            .SetToolTip(btnScore, "The reviewer can give a score to each image")
            .SetToolTip(btnScoreAll, "The reviewer can assign an award from the class's award list")
            .SetToolTip(lblInstructions, "You can enter text to be shown on the introduction page of the review web site, giving a description of the competition and additional instructions" & vbCrLf &
                                      "You can include HTML markup (for example, <br> for a new line) in the text")
            .SetToolTip(lblMaxReview, "The maximum score that each reviewer can assign")
            .SetToolTip(lblMakeLink, "Puts a link to the review website on the clipboard so you can paste it into an email etc.")
        End With
    End Sub

    Private Sub lnkShowAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkShowAbout.LinkClicked
        showAbout("")
    End Sub

    ''' <summary>
    ''' One handler serves all five intent buttons, so the panel follows any change of intent,
    ''' including the ones Load makes.
    ''' </summary>
    Private Sub btnReview_CheckedChanged(sender As Object, e As EventArgs) Handles btnReview.CheckedChanged, btnScore.CheckedChanged, btnScoreAll.CheckedChanged, btnHoldBack.CheckedChanged, btnAwards.CheckedChanged
        pnlMaxScore.Visible = btnScore.Checked Or btnScoreAll.Checked
    End Sub

    Private Sub dgvReviewers_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvReviewers.CellContentClick
        ' Header cells report RowIndex -1, so Update and Remove are only enabled after content in
        ' a data row is clicked.
        cmdRemove.Enabled = e.RowIndex > -1
        cmdUpdate.Enabled = cmdRemove.Enabled
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' The empty row is added before the dialog opens so that frmReviewerUpdate can fill it in
        ' place. It is removed again if the dialog is cancelled.
        Dim nRow As Integer = dgvReviewers.Rows.Add()
        Dim frm As New frmReviewerUpdate()
        frm.row = dgvReviewers.Rows(nRow)
        If showForm(frm, True) = DialogResult.Cancel Then
            dgvReviewers.Rows.RemoveAt(nRow)
        End If
    End Sub

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        Dim frm As New frmReviewerUpdate()
        ' The selected row is edited directly, with no copy and no undo here. The button is only
        ' enabled after a data row was clicked.
        frm.row = dgvReviewers.SelectedRows(0)
        showForm(frm, False)
    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        dgvReviewers.Rows.Remove(dgvReviewers.SelectedRows(0))
        ' Both buttons stay disabled until another row's content is clicked, so SelectedRows(0) is
        ' never read with nothing chosen through this path.
        cmdRemove.Enabled = False
        cmdUpdate.Enabled = cmdRemove.Enabled
    End Sub
End Class

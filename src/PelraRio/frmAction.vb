' Runs the review workflow for the current competition. On show, the form fills the
' recent-competitions combo, listens for competitionRead and closes if waitUntilOnline fails.
' After each read, the handler downloads data and sets the action buttons from the review results
' held in webEntrantList. The buttons open the prepare, apply or reset forms, using the exhibition
' versions when currComp.IsExhibition is set. Finishing saves the recent-competitions list before
' closing.
Option Compare Text

Public Class frmAction

    Private Sub frmAction_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' display the version number
        lblVersion.Text = getApplicationVersion()

        ' competitionReadHandler runs on every competitionRead event. It is attached before the
        ' combo is filled.
        AddHandler competitionRead, AddressOf competitionReadHandler
        setRecentCompetitonsCombo(cboComps, lblStatus, ToolTip, True, Nothing)
        ' This stays True until enableForm clears it at the end of the first completed read.
        bypassSaveCurrent = True

        setToolTips()

        If waitUntilOnline() = False Then
            endUp()
        End If

    End Sub

    Private Sub competitionReadHandler()
        ' For exhibitions, appFamily is switched and the options are imported before Download
        ' runs.
        If currComp.IsExhibition Then
            appFamily = "PhotEx"
            importPCSoptions(Nothing)
        End If
        UseWaitCursor = True
        ' enableForm runs whether or not Download succeeds, and it sets cmdApply again. So if
        ' enableActions enabled Apply but currComp.ReviewUploaded is False, Apply ends up
        ' disabled.
        If Download() Then enableActions()

        enableForm(True)
        UseWaitCursor = False
    End Sub


    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click

        endUp()

    End Sub


    Private Sub cmdPrepare_Click(sender As Object, e As EventArgs) Handles cmdPrepare.Click

        ' check the current competition
        If checkValid() Then
            If currComp.IsExhibition Then
                showForm(New frmCreateReviewEX, True)
            Else
                showForm(New frmCreateReview, True)
            End If
        End If

        ' endUp runs even when checkValid fails, so Prepare always closes this form.
        endUp()

    End Sub


    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click


        ' apply review files

        Cursor = Cursors.WaitCursor

        Dim frm As Form
        If currComp.IsExhibition Then
            frm = New frmApplyReviewEX
        Else
            frm = New frmApplyReview
        End If

        showForm(frm, True)

        Dim msg As String = ""

        ' offer to delete review images
        If frm.DialogResult = DialogResult.OK AndAlso hasWebImages() Then

            If currComp.IsExhibition Then
                msg = "Have you finished judging all images in all classes?"
            Else
                msg = "Is the review complete?"
            End If

            If MsgBox(msg & vbCr & vbCr & "If so, the image files will be deleted from the web (the entrant data will remain untouched)", vbYesNo, appTitle) = vbYes Then
                deleteReviewImages()
            End If
        End If

        Cursor = Cursors.Default

    End Sub

    Private Sub cmdComments_Click(sender As Object, e As EventArgs) Handles cmdComments.Click
        Me.Cursor = Cursors.WaitCursor
        exportComments(lblStatus)
        lblStatus.Text = ""
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdReset_Click(sender As Object, e As EventArgs) Handles cmdReset.Click

        showForm(New frmResetReload, True)

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        ' closeAllowClose is set before Close, the same way endUp does it.
        closeAllowClose = True
        Me.Close()

    End Sub
    Private Sub endUp()
        closeAllowClose = True

        ' With an empty list, no recent-competitions export is made.
        If RecentCompList.Count > 0 Then
            exportProperties(RecentCompList, appFamilyFolder("Recent_Competitions.xml"), False, False, False)
        End If

        Me.Close()
    End Sub

    Private Sub enableActions()
        ' if there are any review results, enable functions
        cmdApply.Enabled = False
        cmdComments.Enabled = False

        ' Apply and Reset are enabled at the first entry that has reviews. The scan stops at the
        ' first review with a non-blank comment, because all three buttons are settled by then.
        ' cmdReset is never disabled here.
        For Each webEntrant In webEntrantList
            For Each entry In webEntrant.entries

                If entry.ReviewList.Count > 0 Then
                    cmdApply.Enabled = True
                    cmdReset.Enabled = True

                    For Each rev In entry.ReviewList
                        If rev.Comment <> "" Then
                            cmdComments.Enabled = True
                            Exit Sub
                        End If
                    Next

                End If

            Next
        Next
    End Sub

    Private Sub setToolTips()

        With ToolTip

            .SetToolTip(cmdPrepare, "Set the parameters for the review, and optionally upload to the website")
            .SetToolTip(cmdApply, "Apply the results of the review")
            .SetToolTip(cmdComments, "Export review comments to Word")
            .SetToolTip(cmdReset, "Reset the review on the web and this computer")

        End With
    End Sub

    Private Sub enableForm(tf As Boolean)

        cmdPrepare.Enabled = tf
        ' Apply needs the form to be enabled and the review to be uploaded.
        cmdApply.Enabled = tf AndAlso currComp.ReviewUploaded

        bypassSaveCurrent = False

    End Sub

End Class

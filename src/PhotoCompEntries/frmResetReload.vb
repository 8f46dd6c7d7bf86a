Option Explicit On


''' <summary>
''' Resets review data online and locally, clears reviewer setup and deletes online images, or in
''' Reload mode re-uploads missing images.
''' </summary>
Public Class frmResetReload

    ''' <summary>
    ''' Clears the designer's placeholder text.
    ''' </summary>
    Private Sub frmReset_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        lblStatus.Text = ""
    End Sub

    ''' <summary>
    ''' The reset options and Reload are exclusive, because pnlOptions is disabled exactly when
    ''' chkUpload is checked. Steps run web, local, clear, then images, since the local reset walks
    ''' ReviewerList, which clearReviewData empties.
    ''' </summary>
    Private Sub cmdReset_Click(sender As Object, e As System.EventArgs) Handles cmdReset.Click
        'define what is to be reset (Whether reviewing has completed (all reviewers have done their work), is in progress, or has not yet begun)
        'At this competition you can reset:
        'I) when reviewing is complete
        '   a) review data on the web and on my computer (use when reviewing has completed)
        'II) when reviewing is in progress ...
        '   1) review data on the web (The reviewers will likely want to keep the data I've downloaded).
        '   2 review data on my computer
        'III) when reviewing is completed: See all entries on my computer.

        Dim comp As clsCompetition = currComp

        'If the options are enabled, get rid of all reviewer data
        If pnlOptions.Enabled Then
            'the options are enabled, the user has requested to reset the data

            If MsgBox("This cannot easily be undone. Do you want to continue with resetting " & currComp.Name & "?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                Cursor = Cursors.WaitCursor
                'Firstly the data on the web needs to be dealt with
                If chkWeb.Checked AndAlso getSvcRef() Then
                    'delete all the reviewer comments etc in reviewEntries.text for that competition. Rewrite file with empty fields.
                    getSvcResult(svcEntrant.resetReview(comp.PCSEntryFTPUserID, comp.PCSEntryDirectory, comp.PCSEntryFTPPassword))
                End If
                'now the data on the local computer
                If chkLocal.Checked Then resetReview()


                'that's all for the reset. Now to clear the review data
                If chkClear.Checked Then clearReviewData()

                'Now the images for currComp can be removed from the web
                If chkImages.Checked Then deleteReviewImages()

            End If 'delete all the review data
        Else

            ' Only reached in Reload mode. The FTP password is decrypted with the user ID before
            ' uploading.
            If chkUpload.Checked Then
                'ensure username and password are ready for the FTP server.

                NetCredentials = New System.Net.NetworkCredential(comp.PCSEntryFTPUserID, Decrypt(comp.PCSEntryFTPPassword, comp.PCSEntryFTPUserID))
                uploadMissingImages(lblStatus, pgrBar)
            End If
        End If 'pnlOptions=enabled

        comp = Nothing

        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        abort = True
        Me.Close()
    End Sub
    'this procedure resets reviews of each entry and reviewer so that the competition can start from the beginning again
    Private Sub resetReview()
        'reset entrant, medium, classes, entries in currCompetition
        For Each entrant In currEntrantList

            For Each med In entrant.MediumList
                For Each cls In med.ClassList
                    For Each entry In cls.EntryList
                        ' Clears ratings, scores, awards and hold-back so every entry looks
                        ' unreviewed.
                        entry.ReviewList.Clear()
                        entry.score = 0
                        entry.judgeScores.Clear()
                        entry.isHeldBack = False
                        entry.AwardList.Clear()
                    Next 'entry
                Next 'class
            Next 'medium
        Next 'entrant

        'all the reviewing has been reset.
        'All that remains is to reset the competition's reviewerList
        'reset reviewer lastViewed
        For Each rev In currComp.ReviewerList
            rev.LastViewed = #1/1/1900#

        Next


        'rewrites all the information with the fields for review reset.
        saveEntrantData(Nothing, Nothing)
        ' Both saves are needed so entrant and reviewer changes persist; without them the reset
        ' stays in memory only.
        currComp.save() 'save reviewer data 
    End Sub
    ''' <summary>
    ''' Returns reviewer setup to defaults: no reviewers, no instructions, titles shown, and a
    ''' maximum score of 5 for every class.
    ''' </summary>
    Private Sub clearReviewData()

        With currComp
            'clear the reviewerList for the competition. 
            .ReviewerList.Clear()
            .ReviewInstructions = ""
            .ReviewTitles = True
            .ReviewDynamic = False
            For Each med In currComp.MediumList
                For Each cls In med.ClassList
                    cls.ReviewIntent = ""
                    cls.ReviewMaxScore = 5 'default value
                Next
            Next
            .save()
        End With

    End Sub

    Private Sub chkUpload_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkUpload.CheckedChanged
        ' Checking Upload disables the reset options and relabels the button, so one click does
        ' either a reset or a reload, never both.
        pnlOptions.Enabled = Not chkUpload.Checked
        cmdReset.Text = If(chkUpload.Checked, "Reload", "Reset")
    End Sub

End Class

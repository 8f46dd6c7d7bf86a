' Sends either acknowledgement emails or a typed message, with optional attachments, to a chosen
' set of recipients. The checked radio button picks the path: acknowledgement options go through
' sendAck and the other options through sendMessage. Both gather email IDs into a list and pass it
' to sendBatchEmails with a category name. Files picked for attachment build up in attList and go
' with the message. Choosing the all or unacknowledged acknowledgement option hides the text
' panel, and choosing a message option shows it, resizing the form each time.
Option Compare Text
Option Explicit On
Public Class frmSendEmail
    ''' <summary>
    ''' Holds the file paths added by cmdAddAttachment_Click. Nothing on this form removes entries,
    ''' so every file added goes with the message.
    ''' </summary>
    Dim attList As New List(Of String)

    Private Sub frmSendEmail_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' AndAlso skips reading hasEntry when no competition is loaded, so the entrant options
        ' stay disabled instead of failing.
        btnAllEntrants.Enabled = currComp IsNot Nothing AndAlso currComp.hasEntry
        btnSpecificEntrants.Enabled = btnAllEntrants.Enabled
        setTooltips()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSend_Click(sender As Object, e As EventArgs) Handles cmdSend.Click
        ' Acknowledgements close the form straight away, even if the selector was cancelled. The
        ' message path closes the form itself only after a successful send.
        If btnAckAll.Checked Or btnAckUnack.Checked Or btnAckSpecific.Checked Then
            sendAck()
            Me.Close()
        Else : sendMessage()
        End If
    End Sub

    Private Sub sendAck()
        ' toAck is declared outside this form and is reset here on each send.
        toAck = New List(Of String)
        If btnAckSpecific.Checked Then
            Dim selector As New frmSelectEntrant
            selector.selectWithEmail = True
            selector.selectEntrants = True
            selector.selectMembers = False
            selector.multipleSelect = True
            selector.ShowDialog()
            If selector.DialogResult = DialogResult.Cancel Then Exit Sub
            If selector.selectedentrant IsNot Nothing Then
                For Each entrant As clsEntrant In selector.selectedentrants
                    toAck.Add(entrant.emailID)
                Next
            End If
            selector = Nothing
        Else
            For Each entrant As clsEntrant In currEntrantList
                ' "All" includes every entrant. Otherwise only entrants whose AcknowledgedOn still
                ' equals the date compared here are included.
                If btnAckAll.Checked Or entrant.AcknowledgedOn = #1/1/1900# Then toAck.Add(entrant.emailID)
            Next
        End If
        ' This call is made even when toAck is empty, and no count is reported afterwards, unlike
        ' in sendMessage.
        sendBatchEmails("acknowledgement", toAck, "", "", Nothing, "", Nothing, Nothing)
    End Sub

    Private Sub sendMessage()
        ' Both fields are checked before hasError is tested below, so that flag alone decides
        ' whether anything is sent.
        isInvalid(txtSubject.Text, "The Subject", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, True)
        isInvalid(txtText.Text, "Message text", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False)
        If Not hasError Then
            Dim recips As New List(Of String)
            If btnSpecificMembers.Checked Or btnSpecificEntrants.Checked Then
                Dim selector As New frmSelectEntrant
                selector.selectWithEmail = True
                selector.selectEntrants = btnSpecificEntrants.Checked
                selector.selectMembers = btnSpecificMembers.Checked
                selector.multipleSelect = True
                selector.ShowDialog()
                ' Cancelling returns with the form still open and sends nothing.
                If selector.DialogResult = DialogResult.Cancel Then Exit Sub
                If selector.selectedentrant IsNot Nothing Then
                    For Each entrant As clsEntrant In selector.selectedentrants
                        recips.Add(entrant.emailID)
                    Next
                End If
                sendBatchEmails(CStr(IIf(btnSpecificMembers.Checked, "members", "general")), recips, txtText.Text, txtSubject.Text, attList, "", Nothing, Nothing)
                selector = Nothing
            ElseIf btnAllClubMembers.Checked Then
                For Each member As clsEntrant In membersList
                    ' Members without an email address are skipped.
                    If member.Email <> "" Then recips.Add(member.emailID)
                Next
                sendBatchEmails("members", recips, txtText.Text, txtSubject.Text, attList, "", Nothing, Nothing)
            Else
                For Each entrant As clsEntrant In currEntrantList
                    ' An entrant needs both an email address and at least one entry to be
                    ' included.
                    If entrant.Email <> "" AndAlso entrant.hasEntry Then recips.Add(entrant.emailID)
                Next
                sendBatchEmails("general", recips, txtText.Text, txtSubject.Text, attList, "", Nothing, Nothing)
            End If
            ' sendBatchEmails has already been called by this point, even with an empty list. The
            ' form stays open so the user can change the choice.
            If recips.Count = 0 Then MsgBox("No matching recipients found", , My.Application.Info.Title) : Exit Sub
            MsgBox(setPlural(recips.Count, "message", "", False, False) & " sent to " & setPlural(recips.Count, "recipient", "", True, False), , My.Application.Info.Title)
            Me.Close()
        End If
    End Sub

    Private Sub cmdAddAttachment_Click(sender As Object, e As EventArgs) Handles cmdAddAttachment.Click
        Dim opener As New OpenFileDialog
        opener.CheckFileExists = True
        opener.DereferenceLinks = True
        opener.Title = My.Application.Info.Title
        If opener.ShowDialog = DialogResult.Cancel Then Exit Sub
        attList.Add(opener.FileName)
        lblAttachment.Text = CStr(IIf(attList.Count = 0, "", "There " & setPlural(attList.Count, "is", "are", False, False) & " " & setPlural(attList.Count, "attachment", "", True, False)))
        opener = Nothing
    End Sub

    Private Sub setTooltips()
        ToolTip.SetToolTip(lblAck, "Select who you want to send or resend acknowledgements to")
        ToolTip.SetToolTip(lblSpecifc, "Select who you want to send a message to and type the text below")
        ToolTip.SetToolTip(btnSpecificMembers, "You select the names when you click Send")
        ToolTip.SetToolTip(lblSubject, "The message subject")
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub

    Private Sub btnAckAll_CheckedChanged(sender As Object, e As EventArgs) Handles btnAckAll.CheckedChanged, btnAckUnack.CheckedChanged
        ' The visibility test stops a second hiding from shrinking the form twice when moving
        ' between the two acknowledgement options.
        If pnlText.Visible And (btnAckAll.Checked Or btnAckUnack.Checked) Then setPage(False)
    End Sub

    Private Sub btnSpecificEntrants_CheckedChanged(sender As Object, e As EventArgs) Handles btnSpecificMembers.CheckedChanged, btnSpecificEntrants.CheckedChanged, btnAllEntrants.CheckedChanged, btnAllClubMembers.CheckedChanged
        If Not pnlText.Visible And (btnSpecificEntrants.Checked Or btnAllEntrants.Checked Or btnSpecificMembers.Checked Or btnAllClubMembers.Checked) Then setPage(True)
    End Sub

    Private Sub setPage(hasText As Boolean)
        pnlText.Visible = hasText
        ' The height changes by the panel's height. For example, a 400-high form with a 150-high
        ' panel grows to 550 and returns to 400.
        resizeToForm(Me.Width, Me.Height + pnlText.Height * IIf(hasText, 1, -1), False)
    End Sub
End Class

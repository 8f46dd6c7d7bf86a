' Builds certificate files for competition entrants into a temporary folder and emails them,
' either as one test message to the competition's query address or to each qualifying entrant. The
' checkboxes and score panel decide which awards qualify, and selectEntrants, sendCerts and
' makeCerts each apply those same checks separately. Before each makeCerts, deleteCerts() must
' empty or create the folder so that GetFiles returns only that entrant's certificates.
' deleteCerts(True) removes the folder at the end. Text comparison makes string tests such as the
' first-letter checks in getTestEntry case-insensitive.
Option Compare Text
Imports System.IO

Public Class frmCertificates
    ''' <summary>
    ''' Every certificate is written into this subfolder of the user's temp directory, and whatever
    ''' GetFiles finds there becomes the email attachments.
    ''' </summary>
    Dim diAttach As New DirectoryInfo(Path.GetTempPath & "PhotoComp_Certs")

    Private Sub frmCertificates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Exhibitions use acceptances, so the acceptance option is shown; other competitions
        ' instead get a minimum-score option, and the medal option is relabelled.
        If currComp.IsExhibition Then
            chkAcceptances.Visible = True
        Else
            pnlScore.Visible = True
            chkMedals.Text = "Place or awards"
        End If
    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' sendCerts checks abort before each entrant and resets it to False at the start of each
        ' run.
        abort = True
        Me.Close()
    End Sub
    Private Sub cmdTest_Click(sender As Object, e As EventArgs) Handles cmdTest.Click
        If validateData() Then
            Dim entList As New List(Of clsEntrant)
            ' The test entrant has no parent, and its email is the competition's own query
            ' address, so the test mail never reaches a real entrant.
            currEntrant = New clsEntrant(Nothing)
            With currEntrant
                .FirstName = "Test"
                .LastName = "Entrant"
                .Honours = "hons"
                .Email = currComp.QueryEmail
            End With
            getTestEntrantAward(currEntrant)
            If chkMedals.Checked Then
                ' getTestEntry branches on the first letter only: "P" for places or awards, "C"
                ' for commended, "A" for acceptance and "s" for score.
                getTestEntry(currEntrant, "Place or awards")
            End If
            If chkCommendations.Checked Then
                getTestEntry(currEntrant, "Commended")
            End If
            If chkAcceptances.Visible And chkAcceptances.Checked Then
                getTestEntry(currEntrant, "Acceptance")
            End If
            If pnlScore.Visible And chkScore.Checked Then
                getTestEntry(currEntrant, "score of " & txtScore.Text & " or more")
            End If
            entList.Add(currEntrant)
            ' Clears the folder, or creates it if missing, so only the test certificates get
            ' attached.
            deleteCerts()
            Dim templateBody As String = getTemplate("certificate", "", Nothing)
            makeCerts(currEntrant)
            ' No files means none of the ticked options matched anything copied onto the test
            ' entrant.
            If diAttach.GetFiles.Length > 0 Then
                Dim fileString As New List(Of String)
                For Each fi As FileInfo In diAttach.GetFiles
                    fileString.Add(fi.FullName)
                Next
                Call sendEmail(currComp.QueryEmail, emailCompileText(templateBody, Nothing, False), _
               emailCompileText(templateSubject, Nothing, False), fileString, "", True, False, False)
            Else
                MsgBox("These options do not produce a certificate")
            End If
            ' sendCerts hides the test button, so it is shown again here.
            cmdTest.Visible = True
            deleteCerts(True)
        End If
    End Sub
    Private Sub cmdSend_Click(sender As Object, e As EventArgs) Handles cmdSend.Click

        If validateData() Then
            ' Disabled during sending so a second click cannot start another run while this one is
            ' in progress.
            cmdSend.Enabled = False
            sendCerts(selectEntrants)
            cmdSend.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Skips entrants with a blank email. An entrant qualifies through any entrant-level award,
    ''' through an entry award that matches a ticked option (commended or ribbon under
    ''' commendations, anything else under medals), or, for an entry with no awards, through
    ''' acceptance or a score at or above the target.
    ''' </summary>
    Private Function selectEntrants() As List(Of clsEntrant)
        'Read through the list of entrants and create a list of those that need a certificate
        Dim fEntrantList As New List(Of clsEntrant)
        For Each thisEntrant As clsEntrant In currEntrantList
            If thisEntrant.Email <> "" Then
                ' Starts True when the entrant has its own awards, because makeCerts makes those
                ' certificates whatever the checkboxes say.
                Dim qualifies As Boolean = thisEntrant.AwardList.Count > 0
                'might have a medal
                For Each thisM In thisEntrant.MediumList
                    For Each thisC In thisM.ClassList
                        For Each thisEr In thisC.EntryList
                            'Medals or awards directly assigned to the entry
                            If thisEr.AwardList.Count > 0 Then
                                For Each thisAwd As clsAward In thisEr.AwardList
                                    If thisAwd.isCommended Or thisAwd.isRibbon Then
                                        'Commended or acceptance
                                        If chkCommendations.Checked Then
                                            qualifies = True
                                        End If
                                    Else
                                        'Medal or award
                                        If chkMedals.Checked Then
                                            qualifies = True
                                        End If
                                    End If
                                Next
                            Else
                                'Only an award level for the entry, not a medal
                                If chkAcceptances.Visible AndAlso chkAcceptances.Checked AndAlso thisEr.IsAccepted Then
                                    'Accepted
                                    qualifies = True
                                ElseIf pnlScore.Visible AndAlso chkScore.Checked AndAlso thisEr.scoreTotal(-1) >= parseInt(txtScore.Text) Then
                                    'Scored
                                    qualifies = True
                                End If
                            End If
                        Next
                    Next
                Next
                If qualifies Then
                    fEntrantList.Add(thisEntrant)
                End If
            End If
        Next

        'Allow selection of certificate recipients if option set
        If btnSendSelected.Checked Then
            ' The user may prune the list in a selection form; the list left in its entrantList
            ' property replaces the computed selection.
            Dim frmCSel As New frmCertSelect
            frmCSel.entrantList = fEntrantList
            showForm(frmCSel, True)
            fEntrantList = frmCSel.entrantList
        End If
        selectEntrants = fEntrantList
    End Function

    Private Sub sendCerts(entrantList As List(Of clsEntrant))
        ' An empty selection, including one the user emptied in the selection form, stops here
        ' without touching the folder.
        If entrantList.Count = 0 Then
            MsgBox("There are no qualifying entrants", , appTitle)
            Exit Sub
        End If
        ' Counts certificates using the same conditions as makeCerts, so the progress maximum
        ' matches the number of progress calls. An entry that both meets the score target and
        ' holds an award counts twice.
        Dim totCerts As Integer = 0
        'Count the number of certificates
        For Each thisEntrant As clsEntrant In entrantList
            For Each thisAwd In thisEntrant.AwardList
                totCerts += 1
            Next
            For Each thisM In thisEntrant.MediumList
                For Each thisC In thisM.ClassList
                    For Each thisEr In thisC.EntryList
                        If pnlScore.Visible AndAlso chkScore.Checked AndAlso thisEr.scoreTotal(-1) >= parseInt(txtScore.Text) Then
                            totCerts += 1
                        End If
                        If thisEr.AwardList.Count > 0 Then
                            For Each thisAwd As clsAward In thisEr.AwardList
                                If thisAwd.isCommended Or thisAwd.isRibbon Then
                                    If chkCommendations.Checked Then
                                        totCerts += 1
                                    End If
                                Else
                                    If chkMedals.Checked Then
                                        totCerts += 1
                                    End If
                                End If
                            Next
                        ElseIf chkAcceptances.Visible AndAlso chkAcceptances.Checked AndAlso thisEr.IsAccepted Then
                            totCerts += 1
                        End If
                    Next
                Next
            Next
        Next
        ' Resetting abort here keeps an earlier Cancel from stopping this run.
        cmdTest.Visible = False
        abort = False
        setProgress(pgrBar, totCerts)
        'Make the certs for each entrant and send as attachments
        For Each thisEntrant As clsEntrant In entrantList
            If abort Then
                Exit For
            End If
            ' Each entrant starts from an emptied folder, so their emails carry only their own
            ' certificates.
            deleteCerts()
            makeCerts(thisEntrant)
            If diAttach.GetFiles.Length > 0 Then
                'Limit number of Certs per email to 5
                Dim fi() As IO.FileInfo
                fi = diAttach.GetFiles
                ' Ceiling of files divided by five. For example, 12 files gives (11\5)+1 = 3
                ' emails holding files 1–5, 6–10 and 11–12, while 5 files gives (4\5)+1 = 1 email.
                Dim totMail As Integer = ((fi.Length - 1) \ 5) + 1
                Dim currMail As Integer = 1
                Dim fCount As Integer = 1
                Dim fileString As New List(Of String)
                While fCount <= fi.Length
                    fileString.Add(fi(fCount - 1).FullName)
                    ' fCount is 1-based (hence fi(fCount - 1)). A batch is sent once it holds five
                    ' files or when the last file is reached.
                    If fCount Mod 5 = 0 OrElse fCount = fi.Length Then
                        Dim templateBody As String = getTemplate("certificate", "", thisEntrant)
                        ' When the certificates span more than one email, the body and subject get
                        ' a suffix such as "Part 2 of 3"; a single email has no suffix.
                        Call sendEmail(thisEntrant.Email, emailCompileText(templateBody, thisEntrant, False) & IIf(totMail > 1, _
                    "<p>[Part " & currMail & " of " & totMail & "]", ""), _
                    emailCompileText(templateSubject, thisEntrant, False) & IIf(totMail > 1, _
                    " - Part " & currMail & " of " & totMail, ""), fileString, "", False, False, True)
                        ' The batch list is cleared after sending, so the next email starts with
                        ' the next file.
                        currMail += 1
                        fileString.Clear()
                    End If
                    fCount += 1
                End While
            End If
        Next
        ' Runs after the loop, including after an abort, removing the files and the folder before
        ' closing.
        deleteCerts(True)
        Me.Close()
    End Sub
    ''' <summary>
    ''' With delTemp False, the folder is emptied, or created if missing, ready for makeCerts. With
    ''' delTemp True, it is emptied and then removed, and a missing folder is left missing.
    ''' </summary>
    Private Sub deleteCerts(Optional delTemp As Boolean = False)
        'Delete previous and temp files
        If Directory.Exists(diAttach.FullName) Then
            For Each temFile As FileInfo In diAttach.GetFiles
                temFile.Delete()
            Next
            If delTemp Then
                Directory.Delete(diAttach.FullName)
            End If
        Else
            If Not delTemp Then
                diAttach.Create()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes one file per qualifying item and advances the progress bar once per item.
    ''' Entrant-level awards are always included; entry-level items depend on the visible, ticked
    ''' options.
    ''' </summary>
    Private Sub makeCerts(ent As clsEntrant)
        For Each thisAwd As clsAward In ent.AwardList
            'Attach a cert for entrant award
            makeEntrantCert(ent, diAttach, thisAwd)
            progress(pgrBar)
        Next
        For Each thisM In ent.MediumList
            For Each thisC In thisM.ClassList
                For Each thisEr In thisC.EntryList
                    ' The score check is independent of the award branch below, so a high-scoring
                    ' entry with an award can produce two certificates.
                    If pnlScore.Visible AndAlso chkScore.Checked AndAlso thisEr.scoreTotal(-1) >= parseInt(txtScore.Text) Then
                        makeEntryCert(thisEr, diAttach, Nothing)
                        progress(pgrBar)
                    End If
                    If thisEr.AwardList.Count > 0 Then
                        'Attach only for the qualification in the qualifying checkboxes
                        For Each thisAwd In thisEr.AwardList
                            If thisAwd.isCommended Or thisAwd.isRibbon Then
                                If chkCommendations.Checked Then
                                    makeEntryCert(thisEr, diAttach, thisAwd)
                                    progress(pgrBar)
                                End If
                            Else
                                If chkMedals.Checked Then
                                    makeEntryCert(thisEr, diAttach, thisAwd)
                                    progress(pgrBar)
                                End If
                            End If
                        Next
                    Else
                        'Attach only for qualification in the qualifying checkboxes
                        If chkAcceptances.Visible AndAlso chkAcceptances.Checked AndAlso thisEr.IsAccepted Then
                            makeEntryCert(thisEr, diAttach, Nothing)
                            progress(pgrBar)
                        End If
                    End If
                Next
            Next
        Next
    End Sub
    Private Function validateData() As Boolean
        Dim invalid As Boolean
        ' The target score is validated only when the score option is in use. Its allowed range
        ' runs from 0 to the highest class MaxScore in the competition; for example, classes with
        ' maximums of 20 and 30 allow 0–30.
        If pnlScore.Visible AndAlso chkScore.Checked Then
            'If ticked, check it is within range
            Dim topScore As Integer = 0
            For Each thisMed In currComp.MediumList
                For Each thisCl In thisMed.ClassList
                    If thisCl.MaxScore > topScore Then topScore = CInt(thisCl.MaxScore)
                Next
            Next
            invalid = isInvalid(txtScore.Text, "The target score", True, False, False, 0, topScore, Nothing, Nothing, False, False, False, False, False, False)
            validateData = Not invalid
        Else
            validateData = True
        End If
    End Function
    ''' <summary>
    ''' Copies only the first entrant-level award from the first entrant that has any, so at most
    ''' one such certificate appears in the test.
    ''' </summary>
    Private Sub getTestEntrantAward(tEnt As clsEntrant)
        'Adds the first award found in the awardList to the testEntrant. Will not include medals
        For Each thisEnt In currEntrantList
            If thisEnt.AwardList.Count > 0 Then
                tEnt.AwardList.Add(thisEnt.AwardList.Item(0))
                Exit For
            End If
        Next
    End Sub
    Private Sub getTestEntry(tEnt As clsEntrant, awdType As String)
        'Adds an entry to testEntrant with an entryType determined by awdType string
        For Each thisEnt In currEntrantList
            ' Only the first medium with images is searched for each entrant.
            Dim thisMed As clsMedium = thisEnt.MediumList.Find(Function(m) m.hasImages)
            If thisMed IsNot Nothing Then
                For Each thisC In thisMed.ClassList
                    For Each thisEr In thisC.EntryList
                        ' Acceptance needs IsAccepted; the award loop below is skipped for it.
                        If awdType.Substring(0, 1) = "A" Then
                            If thisEr.IsAccepted Then
                                addTestEr(tEnt, thisEr)
                                Exit Sub
                            End If
                        Else
                            For Each thisAwd In thisEr.AwardList
                                Select Case awdType.Substring(0, 1)
                                    Case "M", "P"
                                        ' Any award that is not commended matches here, so a
                                        ' ribbon can be picked for the medal test.
                                        If Not thisAwd.isCommended Then
                                            addTestEr(tEnt, thisEr)
                                            Exit Sub
                                        End If
                                    Case "C"
                                        If thisAwd.isCommended Then
                                            addTestEr(tEnt, thisEr)
                                            Exit Sub
                                        End If
                                End Select
                            Next
                            ' Checked after the award loop, so an entry can be chosen for score
                            ' even if it also holds awards.
                            If awdType.Substring(0, 1) = "S" AndAlso thisEr.scoreTotal(-1) >= parseSng(txtScore.Text) Then
                                addTestEr(tEnt, thisEr)
                                Exit Sub
                            End If
                        End If
                    Next
                Next
            End If
        Next
        ' Reached only when no entry matched; the test still continues with whatever else was
        ' added.
        MsgBox("You have no entry with a " & awdType, , appTitle)
    End Sub
    Private Sub addTestEr(entrant As clsEntrant, er As clsEntry)
        ' Clones the entry's medium with the test entrant as the new parent, so makeCerts can walk
        ' medium, class and entry on the test entrant. The entry itself is added as the same
        ' object.
        entrant.MediumList.Add(CType(er.parent.parent, clsMedium).clone(entrant, False))
        ' The class clone and the entry both go into the first medium and its first class.
        entrant.MediumList(0).ClassList.Add(er.entryClass.clone(entrant.MediumList(0), False))
        entrant.MediumList(0).ClassList(0).EntryList.Add(er)
    End Sub
    Private Sub txtScore_TextChanged(sender As Object, e As EventArgs) Handles txtScore.TextChanged
        ' Typing a target score ticks the score option, and clearing the box unticks it.
        chkScore.Checked = Not txtScore.Text.Trim = ""
    End Sub
    Private Sub btnSendAll_CheckedChanged(sender As Object, e As EventArgs) Handles btnSendAll.CheckedChanged
        ' When send-all is unchecked, the button reads "Select" because pressing it first shows
        ' the selection form in selectEntrants.
        cmdSend.Text = IIf(btnSendAll.Checked, "Send", "Select")
    End Sub
End Class

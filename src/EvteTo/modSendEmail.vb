' Sends email in two ways. sendEmail builds a single clsEmailMessage and sends it directly.
' sendBatchEmails writes a batch file under local application data and starts an external utility,
' passing the file's name. The batch file holds a pipe-delimited header, optional T, A and F
' lines, and a final R line of recipients. Recipients come from one entrant, else an explicit
' list, else a list chosen by msgtype that is filtered by email and selector.
' emailGetQualifyingCount applies that same filter to count entrants, and Option Compare Text
' makes the msgtype cases match regardless of letter case.
Option Compare Text

Module modSendEmail

    Function sendEmail(recipient As String,
                                     txt As String,
                                     Optional subject As String = "",
                                     Optional attList As List(Of String) = Nothing,
                                     Optional attach As String = "",
                                     Optional showMsg As Boolean = True,
                                     Optional copyMe As Boolean = False,
                                     Optional log As Boolean = True) As Boolean

        Dim subjectText As String = subject
        ' A blank subject becomes the current competition's display name, and stays blank when
        ' there is no current competition.
        If subjectText = "" AndAlso currComp IsNot Nothing Then subjectText = currComp.DisplayName


        Dim mail As New clsEmailMessage(optOrgID, recipient, subjectText, txt, False, log, copyMe)
        If attList IsNot Nothing Then
            mail.addAttachments(attList)
        End If
        mail.showSentMessage = showMsg

        If attach <> "" Then mail.addAttachment(attach)

        Return mail.send()
    End Function


    ''' <summary>
    ''' Returns True for an entrant that should receive the batch.
    ''' </summary>
    Public Delegate Function selectionDelegate(emailEntrant As clsEntrant) As Boolean

    Sub sendBatchEmails(msgtype As String,
                        Optional recipients As List(Of String) = Nothing,
                        Optional template As String = "",
                        Optional subject As String = "",
                        Optional attachments As List(Of String) = Nothing,
                        Optional attachmentFolder As String = "",
                        Optional entrant As clsEntrant = Nothing,
                        Optional selector As selectionDelegate = Nothing)

        Dim entrantAddresses As String = ""
        If entrant IsNot Nothing Then
            ' Entrant addresses end with a trailing pipe; an explicit recipient list is joined
            ' with no trailing pipe.
            entrantAddresses = entrant.emailID & "|"
        ElseIf recipients IsNot Nothing AndAlso recipients.Count > 0 Then
            entrantAddresses = String.Join("|", recipients)
        Else

            Dim sourceList As New List(Of clsEntrant)
            ' An unrecognised msgtype leaves sourceList empty, which ends with the "No qualifying
            ' entrants" message.
            Select Case msgtype
                Case "Invitation", "Reminder"
                    '+++ Kluge Dec 2021. previous entrants should not be permanently retained
                    ' in currPastEntrantList. Only current entrants should be written back in the
                    ' comp_exhibition folder.
                    '+++ next line is Kluge.

                    EntrantList.Clear()
                    ' A failed import only warns; the batch then goes on with whatever EntrantList
                    ' holds.
                    If Not importProperties(currComp.pastEntrantsFilePath) Then
                        MsgBox("import Failed")
                    End If

                    ' sourceList refers to the shared EntrantList itself, not a copy.
                    sourceList = EntrantList ' These will be entrants from last time


                Case "Acknowledgement", "Result"
                    saveEntrantData(Nothing, Nothing)
                    sourceList = currEntrantList ' These will be current entrants

                Case "Members"
                    sourceList = membersList
            End Select
            For Each ent As clsEntrant In sourceList
                ' Entrants without an email are dropped before the selector is called, so the
                ' selector never sees them.
                If ent.Email <> "" Then
                    If selector Is Nothing OrElse selector(ent) Then entrantAddresses &= ent.emailID & "|"
                End If
            Next
        End If

        If entrantAddresses.Length = 0 Then
            MsgBox("No qualifying entrants", vbOKOnly, appTitle)
            Return
        End If

        ' Set up email batch
        Dim emailPath As New IO.DirectoryInfo(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "IXRORIO\Batch_Email"))

        If Not emailPath.Exists Then emailPath.Create()
        ' Day, hour, minute, second and tenth of a second: on the 5th at 14:03:07.2 the name is
        ' B051403072.
        Dim fileName As String = "B" & Format(Now, "ddHHmmssf")

        Dim emailText As String
        With currComp
            ' The header reads user ID|competition path|msgtype|subject, followed by four Y/N
            ' flags and the circuit accept and reject values from setFlags, which supplies its own
            ' leading pipe.
            emailText = .PCSEntryFTPUserID & "|" & .CompFilePath & "|" & msgtype & "|" & subject & setFlags() & vbNewLine
        End With
        ' CRs are removed and LFs become pipes, so the template fits on one line: "a" CR LF "b"
        ' gives "Ta|b".
        If template <> "" Then emailText &= "T" & template.Replace(vbCr, "").Replace(vbLf, "|") & vbNewLine
        If attachments IsNot Nothing AndAlso
            attachments.Count > 0 Then emailText &= "A" & String.Join("|", attachments) & vbNewLine
        If attachmentFolder <> "" Then emailText &= "F" & attachmentFolder & vbNewLine
        ' The recipient line is written last, with no newline after it.
        emailText &= "R" & entrantAddresses

        writeAllText(IO.Path.Combine(emailPath.FullName, fileName), emailText, False)

        ' Outside debug mode the utility always starts; in debug mode it starts only when the user
        ' answers Yes.
        If optDebug = False OrElse MsgBox("Start VelraRia to send emails automatically?", vbYesNo, appTitle) = vbYes Then
            Dim exePath As String = IO.Path.Combine(optProgramFilesFolder, "IXRORIO_Utility\VelraRia.exe")
            Dim info As New ProcessStartInfo(exePath)
            ' Only the bare file name is passed, so the utility must know the batch folder itself.
            info.Arguments = fileName
            info.WorkingDirectory = IO.Path.GetDirectoryName(exePath)
            info.UseShellExecute = False
            Process.Start(info)
        End If
    End Sub

    ''' <summary>
    ''' With all four options true, the result is "|Y|Y|Y|Y|" followed by optCircuitAccept, a pipe
    ''' and optCircuitReject.
    ''' </summary>
    Private Function setFlags() As String
        Return setYN(optEmailUseEnglish) &
               setYN(optEmailShowAccepted) &
               setYN(optEmailResultsImages) &
               setYN(optCircuit) & "|" &
               optCircuitAccept & "|" &
               optCircuitReject
    End Function

    Private Function setYN(opt As Boolean) As String
        Return "|" & IIf(opt, "Y", "N")

    End Function

    ''' <summary>
    ''' With no selector every entrant with an email counts. With one, only entrants
    ''' with an email that it accepts count.
    ''' </summary>
    Function emailGetQualifyingCount(ByVal entList As List(Of clsEntrant), selector As selectionDelegate) As Integer
        ' AndAlso stops the selector from being called for entrants with a blank email, matching
        ' the filter in sendBatchEmails.
        If selector Is Nothing Then
            Return entList.Where(Function(e) e.Email <> "").Count
        Else
            Dim n As Integer = 0
            For Each ent As clsEntrant In entList
                If ent.Email <> "" AndAlso selector(ent) Then n += 1
            Next
            Return n
        End If
    End Function

End Module

Option Compare Text
Imports System.IO
Imports System.Threading

''' <summary>
''' Sends one batch written by modSendEmail.sendBatchEmails. Its first line is
''' orgID|CompFilePath|msgtype|subject|UseEnglish|ShowAccepted|ResultsImages|Circuit|circAccept|circReject
''' (the four flags Y or N); then come a T line (the template, "|" for each line end), an A line
''' (attachments, "|" between them), an F line (a folder of attachments named emailID_n) and R lines
''' (the recipients' email IDs, "|" after each).
''' </summary>
Public Class frmProgress
    Public fiBatch As FileInfo

    Private Sub frmProgress_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Started with a batch name on the command line (see frmStart); the name is a file in
        ' diBatchFolder.
        If fiBatch Is Nothing Then fiBatch = New FileInfo(Path.Combine(diBatchFolder.FullName, Environment.GetCommandLineArgs()(1)))
        ' The mutex is named after the batch file, as frmAction's Delete expects: while it is held
        ' the batch is neither deleted nor sent a second time.
        Dim owned As Boolean = False
        Using batchMutex As New Mutex(True, fiBatch.Name, owned)
            If owned Then
                Try
                    sendBatch()
                Finally
                    batchMutex.ReleaseMutex()
                End Try
            End If
        End Using
        Close()
    End Sub

    Private Sub sendBatch()
        Dim lines() As String = appExtensions.linesToArray(FileIO.FileSystem.ReadAllText(fiBatch.FullName), True)
        Dim hdr() As String = lines(0).Split("|")
        Dim msgType As String = hdr(2), template As String = "", attachFolder As String = ""
        Dim attachments As New List(Of String), ids As New List(Of String)
        For l = 1 To lines.Length - 1
            Dim txt As String = lines(l).Substring(1)
            Select Case lines(l)(0)
                Case "T" : template = txt.Replace("|", vbCrLf)
                Case "A" : attachments.AddRange(txt.Split("|"))
                Case "F" : attachFolder = txt
                Case "R" : ids.AddRange(txt.Split({"|"}, StringSplitOptions.RemoveEmptyEntries))
            End Select
        Next
        optEmailUseEnglish = hdr(4) = "Y"
        optEmailShowAccepted = hdr(5) = "Y"
        optEmailResultsImages = hdr(6) = "Y"
        optCircuit = hdr(7) = "Y"
        optCircuitAccept = hdr(8)
        optCircuitReject = hdr(9)

        ' The competition and the list that sendBatchEmails took the recipients from
        CompetitionList.Clear()
        If Not importComp(hdr(1)) Then Exit Sub
        currComp.CompFilePath = hdr(1)
        EntrantList.Clear()
        Select Case msgType
            Case "Invitation", "Reminder" : importProperties(currComp.pastEntrantsFilePath)
            ' The members list where the sending program keeps it (getMembersPath): beside the
            ' competition, else in its family folder of the PCS group, not of VelraRia's group.
            Case "Members"
                Dim members = getMembersPath()
                importProperties(If(members.Exists, members.FullName, Path.Combine(pcsPath, If(currComp.IsExhibition, "PhotEx", "PhotoComp"), "Members.xml")))
            Case Else : importProperties(currComp.entrantsFilePath)
        End Select
        currEntrantList = New List(Of clsEntrant)(EntrantList)

        clsEmailMessage.initialise(hdr(0))
        pbSend.Maximum = ids.Count
        For Each id As String In ids
            lblStatus.Text = "Sending " & pbSend.Value + 1 & " of " & ids.Count & " to " & getEmailFromID(id)
            Refresh()
            currEntrant = findEntrantByEmailID(id)
            Dim body As String = template, subject As String = hdr(3), atts As New List(Of String)(attachments)
            If body = "" Then
                body = getTemplate(If(msgType = "Result" AndAlso currEntrant IsNot Nothing, resultsMessageType(currEntrant), msgType), "", currEntrant)
                If subject = "" Then subject = templateSubject
                atts.AddRange(templateAttachmentList)
            End If
            If subject = "" Then subject = currComp.DisplayName
            If attachFolder <> "" AndAlso currEntrant IsNot Nothing Then
                Dim entrantFiles() As String = Directory.GetFiles(attachFolder, id & "_*")
                currEntrant.emailAttachmentCount = entrantFiles.Length
                atts.AddRange(entrantFiles)
            End If
            body = emailCompileText(body, currEntrant)
            Dim mail As New clsEmailMessage(hdr(0), getEmailFromID(id), emailCompileText(subject, currEntrant), body, True, True)
            mail.addAttachments(atts)
            mail.messagesInBatch = ids.Count
            mail.send()
            pbSend.Value += 1
        Next
        fiBatch.Delete()
    End Sub
End Class

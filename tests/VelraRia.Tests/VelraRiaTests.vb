Imports System.IO
Imports System.Threading
Imports Xunit

''' <summary>
''' One test a job of the batch e-mailer (VelraRia), on batches made by the core's sendBatchEmails.
''' The tests share the program's module state, so they run one at a time.
''' </summary>
<Collection("VelraRia")>
Public Class VelraRiaTests

    ''' <summary>
    ''' A sandbox (settings of the calling program and of VelraRia pointing at the sink) with the
    ''' saved test competition and its acknowledgement template.
    ''' </summary>
    Private Function setUp(sink As TestServer) As String
        Dim root As String = newSandbox(sink.Port)
        ' VelraRia's own settings (group IXRORIO); with a log that exists and a retirement age no log
        ' location is asked for.
        Dim velraRiaFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "IXRORIO")
        Directory.CreateDirectory(velraRiaFolder)
        File.WriteAllText(Path.Combine(root, "email.log"), "")
        File.WriteAllText(appCommonFolder("EmailSettings.xml"), File.ReadAllText(appCommonFolder("EmailSettings.xml")).Replace("<EmailHost>", "<EmailLogRetireAt>30</EmailLogRetireAt><EmailHost>"))
        File.Copy(appCommonFolder("EmailSettings.xml"), Path.Combine(velraRiaFolder, "EmailSettings.xml"))
        makeCompetition(Path.Combine(root, "comp"))
        currComp.PCSEntryFTPUserID = "club"
        currComp.save()
        Directory.CreateDirectory(Path.Combine(currComp.directory, "Email_Text"))
        File.WriteAllText(Path.Combine(currComp.directory, "Email_Text", "Acknowledgement.txt"),
                          "Sub:%Competition entries" & vbLf & "<p>Dear %FirstName,</p><p>we have your entries: %Entries</p>")
        Return root
    End Function

    Private Function newSink() As TestServer
        Return TestServer.smtpSink(Path.Combine(Path.GetTempPath(), "vr-mail-" & Guid.NewGuid.ToString("N")))
    End Function

    Private Function waitFor(done As Func(Of Boolean)) As Boolean
        For i As Integer = 1 To 600
            Application.DoEvents()
            If done() Then Return True
            Thread.Sleep(100)
        Next
        Return False
    End Function

    Private Function batchFolder() As DirectoryInfo
        Return New DirectoryInfo(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "IXRORIO", "Batch_Email"))
    End Function

    <Fact>
    Public Sub SendBatchEmailsStartsVelraRiaWhichMailsEachEntrantTheCompiledText()
        Using sink As TestServer = newSink()
            install(setUp(sink))

            sendBatchEmails("Acknowledgement")

            Assert.True(waitFor(Function() sink.mails().Count = 3 AndAlso batchFolder().GetFiles().Length = 0))
            For Each ent As clsEntrant In currEntrantList
                Dim mail As String = sink.mails().Single(Function(m) m.Contains("To: " & ent.Email))
                Assert.Contains("Subject: Test Salon entries", mail)
                Assert.Contains("Dear " & ent.FirstName & ",", mail)
                Assert.Contains(ent.MediumList(0).ClassList(0).EntryList(0).Text, mail)
            Next
        End Using
    End Sub

    ''' <summary>The install layout: IXRORIO_Utility in the programs folder is VelraRia's build folder.</summary>
    Private Sub install(root As String)
        optProgramFilesFolder = Path.Combine(root, "programs")
        Directory.CreateDirectory(optProgramFilesFolder)
        Process.Start("ln", "-s """ & AppDomain.CurrentDomain.BaseDirectory & """ """ & Path.Combine(optProgramFilesFolder, "IXRORIO_Utility") & """").WaitForExit()
    End Sub

    ''' <summary>
    ''' The e-mail to all club members: the members are kept where the entries program keeps them
    ''' (its family folder), and each mail is compiled for its member.
    ''' </summary>
    <Fact>
    Public Sub TheMembersBatchIsCompiledForEachMember()
        Using sink As TestServer = newSink()
            install(setUp(sink))
            membersList = New List(Of clsEntrant) From {New clsEntrant(Nothing) With {.FirstName = "Dee", .LastName = "Dunn", .Email = "dee@example.org"}}
            exportMembers()

            sendBatchEmails("members", New List(Of String) From {membersList(0).emailID}, "Dear %FirstName", "Club news")

            Assert.True(waitFor(Function() sink.mails().Count = 1 AndAlso batchFolder().GetFiles().Length = 0))
            Assert.Contains("Dear Dee", sink.mails()(0))
        End Using
    End Sub

    <Fact>
    Public Sub WaitingBatchesAreListedAndOneIsSentAndOneDeleted()
        Using sink As TestServer = newSink()
            Dim root As String = setUp(sink)
            ' VelraRia is not installed where the core looks for it, so the batches wait.
            optProgramFilesFolder = Path.Combine(root, "none")
            For Each ent As clsEntrant In {Nothing, currEntrantList(1)}
                Try
                    sendBatchEmails("Acknowledgement", entrant:=ent)
                Catch ex As ComponentModel.Win32Exception
                End Try
                Thread.Sleep(200)
            Next
            ' From here on as VelraRia, started with no argument (frmStart)
            appGroup = "IXRORIO"
            settingsPath = ""
            diBatchFolder = batchFolder()
            batchList.Clear()
            batchList.AddRange(diBatchFolder.GetFiles())

            Using frm As New frmAction
                frm.Show()
                Application.DoEvents()
                Dim rows As DataGridViewRowCollection = frm.dgvBatches.Rows
                Assert.Equal(2, rows.Count)
                Assert.Equal("Test Salon", rows(0).Cells("colComp").Value)
                Assert.Equal("Acknowledgement", rows(0).Cells("colType").Value)
                Dim counts As List(Of Integer) = rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("colCount").Value)).ToList()
                Dim toDelete As String = rows(counts.IndexOf(3)).Tag

                clickCell(frm, "colSend", counts.IndexOf(1))
                Assert.True(waitFor(Function() sink.mails().Count = 1 AndAlso batchFolder().GetFiles().Length = 1))
                Assert.Contains("To: bob@example.org", sink.mails()(0))
                Assert.Equal(toDelete, rows.Cast(Of DataGridViewRow).Single().Tag)

                Using New DialogAnswers("Yes")
                    clickCell(frm, "colDelete", 0)
                End Using
                Assert.False(File.Exists(toDelete))
                Assert.Equal(1, sink.mails().Count)
                ' With no batch left the list closes.
                Assert.True(frm.IsDisposed OrElse Not frm.Visible)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ABatchWithItsOwnTextSendsItLineByLineWithTheAttachmentToEachRecipient()
        Using sink As TestServer = newSink()
            Dim root As String = setUp(sink)
            optProgramFilesFolder = Path.Combine(root, "none")
            Dim attachment As String = Path.Combine(root, "Rules.txt")
            File.WriteAllText(attachment, "rules")
            Try
                sendBatchEmails("general", New List(Of String) From {currEntrantList(1).emailID, currEntrantList(2).emailID}, "Hello %FirstName" & vbCrLf & "Results soon",
                                "News from %Competition", New List(Of String) From {attachment})
            Catch ex As ComponentModel.Win32Exception
            End Try
            appGroup = "IXRORIO"
            settingsPath = ""
            diBatchFolder = batchFolder()

            ' A file still held by the first send would be reported in use (Cancel) and then left out (Ignore).
            Using answers As New DialogAnswers("Cancel", "Ignore"), frm As New frmProgress With {.fiBatch = diBatchFolder.GetFiles().Single()}
                frm.Show()
                Assert.True(waitFor(Function() sink.mails().Count = 2 AndAlso diBatchFolder.GetFiles().Length = 0))
            End Using
            Assert.All(sink.mails(), Sub(m) Assert.Contains("Rules.txt", m))
            Dim mail As String = sink.mails().Single(Function(m) m.Contains("To: cy@example.org"))
            Assert.Contains("Subject: News from Test Salon", mail)
            Assert.Contains("Hello Cy<br>Results soon", mail)
        End Using
    End Sub

    ''' <summary>Clicks the button in the column of the row, as a user does.</summary>
    Private Sub clickCell(frm As frmAction, column As String, row As Integer)
        GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(frm.dgvBatches, {New DataGridViewCellEventArgs(frm.dgvBatches.Columns(column).Index, row)})
    End Sub

End Class

Imports System.IO
Imports Xunit

''' <summary>
''' The interclub e-mail of PhotoCompResults, sent through the local SMTP sink.
''' </summary>
<Collection("PhotoCompResults")>
Public Class InterClubTests

    ''' <summary>
    ''' Send: the address given for replies when asked is in the mail of the club that has an address.
    ''' </summary>
    <Fact>
    Public Sub InterclubEmailGivesTheReplyAddress()
        Using sink As TestServer = TestServer.smtpSink(Path.Combine(Path.GetTempPath(), "pcs-mail-" & Guid.NewGuid.ToString("N").Substring(0, 8)))
            Dim root As String = newSandbox(sink.Port)
            File.WriteAllText(Path.Combine(root, "email.log"), "")
            importEmailSettings(appCommonFolder("EmailSettings.xml"))
            optOrgID = "testclub"
            makeJudgedCompetition(Path.Combine(root, "comp"))
            File.WriteAllText(Path.Combine(currComp.directory, "Clubs.xml"),
                "<Community Name=""Intercomp""><Club Name=""Alpha CC"" />" &
                "<Club Name=""Beta PS""><RepEmail>bea@example.org</RepEmail></Club></Community>")
            Dim main As New Form
            main.Show()
            showFirstForm(main, Nothing)
            Dim frm As New frmInterClub With {.action = frmInterClub.actions.email}
            showForm(frm)
            Using New DialogAnswers("OK", "OK", "replies@club.example|OK", "OK")
                frm.cmdAction.PerformClick()
            End Using

            Assert.Contains("replies@club.example", sink.mails().Single)
        End Using
    End Sub

End Class

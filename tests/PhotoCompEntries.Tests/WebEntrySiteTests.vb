Imports System.IO
Imports Xunit
Imports PhotoCompEntries

''' <summary>
''' The web-entry site's upload group (checkCompName, deleteComp, refreshCompetition,
''' reloadEntrants) through the program's own uploadPCSStoWeb, against the stand-in and a real FTP
''' server started by the test.
''' </summary>
<Collection("PhotoCompEntries")>
Public Class WebEntrySiteTests

    <Fact>
    Public Sub UploadReplacesAnOlderCompetitionOfTheSameNameAndLoadsTheNewOne()
        Dim root As String = newSandbox()
        Dim pcss As String = makeCompetition(Path.Combine(root, "comp")).CompFilePath
        ' currComp is cleared so the With block below edits the competition this import loads, not
        ' one left by an earlier test in the shared collection.
        currComp = Nothing
        importCompetition(pcss)
        Dim org As String = Path.Combine(root, "web", "club")
        ' An older competition folder under the club's FTP root, holding the same competition
        ' file, gives the upload a duplicate of the same name to find.
        Dim old As String = Directory.CreateDirectory(Path.Combine(org, "OldSalon", "Site")).FullName
        File.Copy(pcss, Path.Combine(old, "Competition.pcss"))
        With currComp
            .PCSEntryFTPUserID = "club"
            ' The password is kept encrypted with the user ID, while the FTP server is started
            ' with the plain one, so the two must match after decryption.
            .PCSEntryFTPPassword = Encrypt("secret", "club")
            .PCSEntryDirectory = "TestSalon"
        End With
        optOrgID = "club"
        optFTPServer = "127.0.0.34"
        optUseHTTPS = False

        Using ftp = TestServer.ftp(org, "club", "secret", optFTPServer), site = TestServer.webEntry(Path.Combine(root, "web")),
              program = showInProgram(New Form)
            optPCSServer = "localhost:" & site.Port
            ' The duplicate-competition form holds up uploadPCSStoWeb, so a timer checks every 100
            ' ms and answers it once it is visible.
            Dim closer As New Timer With {.Interval = 100}
            AddHandler closer.Tick, Sub()
                                        Dim dup = Application.OpenForms.OfType(Of frmChkDupComp).FirstOrDefault
                                        If dup Is Nothing OrElse Not dup.Visible Then Return
                                        ' The timer stops before the click, so a later tick cannot
                                        ' press Delete a second time.
                                        closer.Stop()
                                        Using d As New DialogAnswers("Yes")
                                            dup.cmdDelete.PerformClick()
                                        End Using
                                    End Sub
            closer.Start()
            Assert.True(uploadPCSStoWeb(currComp))
        End Using

        ' After the upload the older folder is gone, and the new folder holds the competition file
        ' under its name plus an identical site copy.
        Assert.False(Directory.Exists(Path.Combine(org, "OldSalon")))
        Assert.True(File.Exists(Path.Combine(org, "TestSalon", "Test Salon.pcss")))
        Assert.Equal(File.ReadAllText(pcss), File.ReadAllText(Path.Combine(org, "TestSalon", "Site", "Competition.pcss")))
    End Sub

End Class

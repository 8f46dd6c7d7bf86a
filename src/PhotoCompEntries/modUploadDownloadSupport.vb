Module modUploadDownloadSupport

    Friend abortDownload As Boolean
    Friend processedCount As Integer = 0
    'send an email to the Administrator
    Friend Sub sendAdminMessage(ByVal txt As String)

        Call sendEmail(optAdminEmailAddress, txt, "Administration of " & currComp.Organiser & " - " & currComp.Name, Nothing, "", True, False, True)

    End Sub
    'return true if there is an active.txt file and it is less than 1 hour old
    Friend Function webEntrantIsActive(ByVal entrantID As String) As Boolean

        Dim c As String
        Dim txt As String

        ' A missing status file means inactive, with no download attempted.
        If Not FTPfileExists(currComp.webCompetitionFolder & "/" & entrantID & "/active.txt") Then webEntrantIsActive = False : Exit Function

        c = System.IO.Path.Combine(System.IO.Path.GetTempPath, "active.txt")

        If downloadFile(currComp.webCompetitionFolder & "/" & entrantID, c, Nothing) Then

            txt = FileIO.FileSystem.ReadAllText(c)
            ' The copy is deleted before the date check, so the same temp file name is reused on
            ' every call.
            FileIO.FileSystem.DeleteFile(c, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            'now compare the date to now
            If parseDate(txt, False).AddHours(1) > Date.UtcNow Then
                'entry is active
                webEntrantIsActive = True
                Exit Function

            End If

        End If

        ' Reached when the download fails or the stamp is an hour old or more, so any failure
        ' reports the entrant as inactive.
        webEntrantIsActive = False

    End Function

End Module

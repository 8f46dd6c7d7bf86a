' Clears out a finished competition held in oldComp, which the caller must set before the form is
' shown. When the form appears, tidyUp runs and its result becomes the DialogResult: OK for True,
' Cancel for False. tidyUp first checks FTP access and deletes the competition's web folder. It
' then removes the local download/backup folder and offers to delete the image files and
' thumbnails. Status text and the progress bar are updated along the way.
Option Compare Text

Imports System.IO

Public Class frmRemoveOldComp

    Friend oldComp As clsCompetition

    Private Sub frmRemoveOldComp_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' remove the competition from the web
        ' and ask the user if thumbnails and images should be removed

        Me.DialogResult = IIf(tidyUp(), DialogResult.OK, DialogResult.Cancel)


        ' The form closes by itself, so the caller only reads DialogResult.
        Close()

    End Sub

    Private Function tidyUp()

        Dim fileCount As Integer
        Dim fileSize As Single


        setStatus(lblStatus, "Accessing the web", Nothing)

        With oldComp

            ' We also need to delete the competition from the website

            Try

                setNetCredentials()

                ' Access fails only when the organisation folder is not found and
                ' FTPcatastrophicError holds a message; an empty error string lets the removal
                ' continue.
                If Not FTPFolderExists(.webOrganisationFolder) AndAlso FTPcatastrophicError <> "" Then
                    MsgBox("No access to the FTP folder : " & .webOrganisationFolder, , appTitle)
                    Return False
                End If

            Catch ex As Exception
                Dim errMsg = ""
                ' The report carries the current competition's name and FTP user ID, or "No
                ' currcomp" when none is loaded, followed by the error message.
                If currComp Is Nothing Then
                    errMsg = "No currcomp"
                Else
                    With currComp
                        errMsg = .Name & " " & .PCSEntryFTPUserID
                    End With
                End If

                errMsg &= " " & ex.Message
                sendEmail("support@contest-helper.example", errMsg, "Old comp removal", Nothing, "", False, False, False)
                ' Any exception while checking the FTP folder closes the form and reports the
                ' failure, so nothing local is deleted.
                Close()
                Return False
            End Try

            setStatus(lblStatus, setCompOrEx("Deleting the old competition from the web"), Nothing)

            If FTPFolderExists(.webCompetitionFolder) Then
                If Not deleteFTPFolderRecursive(.webCompetitionFolder) Then
                    ' If the user answers Yes, the local clean-up still runs even though the web
                    ' copy may remain.
                    If MsgBox("Error deleting the old competition from the web" & vbCr & FTPcatastrophicError & vbCr & "Continue?", vbYesNo, appTitle) = MsgBoxResult.No Then
                        Return False
                    End If
                End If
            End If

            fileCount = 0
            fileSize = 0

            Dim dirInfo As New IO.DirectoryInfo(.ImageFolder)

            ' Images are counted and sized first so the prompt can show both figures and the
            ' progress bar can be sized; for example, a 3,145,728-byte file adds 3.00 MB.
            For Each fileFound As FileInfo In dirInfo.GetFiles

                If isImageFileType(fileFound.FullName) Then
                    fileCount += 1
                    fileSize += fileFound.Length / 1024 / 1024
                End If
            Next

            ' remove the old download and backup files

            Dim downloadBackup As New DirectoryInfo(Path.Combine(optDownloadBackupFolder, .fileName))

            setStatus(lblStatus, "Deleting the old download/backup data", Nothing)

            ' The backup folder and everything in it are deleted before the image question,
            ' whatever the user answers there.
            If downloadBackup.Exists Then downloadBackup.Delete(True)

            If fileCount > 0 Then

                ' now ask about the images

                If MsgBox("Do you want to delete the " & setPlural(fileCount, "image file", "", True, False) & " (" & Format(fileSize, "0.00") & "MB from the old competition (the entrant data will be left).", vbYesNo, appTitle) = MsgBoxResult.Yes Then

                    setStatus(lblStatus, "Deleting files", Nothing)
                    setProgress(pgrBar, fileCount)

                    ' The folder is listed again with the same image filter, so the progress steps
                    ' match the fileCount used to size the bar.
                    For Each fileFound As FileInfo In dirInfo.GetFiles

                        If isImageFileType(fileFound.FullName) Then
                            fileFound.Delete()
                            progress(pgrBar)

                        End If

                    Next

                    setProgress(pgrBar, 0)
                    setStatus(lblStatus, "Deleting thumbnails", Nothing)

                    ' The variable is reused for the Thumbnails subfolder, which is removed only
                    ' when the user agrees to delete the images.
                    downloadBackup = New DirectoryInfo(Path.Combine(.ImageFolder, "Thumbnails"))

                    If downloadBackup.Exists Then downloadBackup.Delete(True)

                End If

            End If

        End With

        ' Returns True even when the user keeps the images.
        Return True

    End Function

End Class

' Holds module-level state for making next year's competitions from last year's. It also checks
' that the current competition's paths leave room for file names. setDownloadPathLength tests the
' image folder and the download/backup path against a 260-character limit. It asks the user to
' locate the backup folder if none is set. It then sets currComp.MaxFileNameLength.
Option Explicit On
Option Strict On

Imports System.IO
Imports cmImage
Imports Ookii.Dialogs.WinForms

Imports System.Windows.Forms.Application

Module modPhotoComp_MakeNext

    Friend newCompsFolder As DirectoryInfo
    Friend compFolderList As New List(Of DirectoryInfo)  'list of folders containing groups of image folders
    Friend nextYearFolderPath As String = ""
    ' True while next year's competitions are made from last year's (Next on frmMakeComp makes each
    ' new one); False while the summary edits those already made.
    Friend makeAllComps As Boolean = False

    Friend Function setDownloadPathLength() As Boolean

        Dim imageFoldersError As Boolean = False
        Dim downloadFoldersError As Boolean = False

        ' At least 10 characters must remain under 260. A 252-character folder leaves 8, so it is
        ' rejected.
        If 260 - currComp.ImageFolder.Length < 10 Then
            MsgBox("The path to the dowload/backup folder is too long -" & vbCr & currComp.ImageFolder)
            imageFoldersError = True
        End If

        If optDownloadBackupFolder Is Nothing Then
            MsgBox("Locate or create a download/backup folder", MsgBoxStyle.OkOnly, appTitle)
            ' The user may still not choose a folder, so the option is tested again afterwards.
            downloadBackupDirectory("", False)
            If optDownloadBackupFolder Is Nothing Then
                downloadFoldersError = True
            End If
        End If

        Dim fp As String = ""
        If Not downloadFoldersError Then
            fp = Path.Combine(optDownloadBackupFolder, currComp.fileName)
        End If
        ' This test is skipped when there is no backup folder, so fp stays "" and is never
        ' combined with Nothing.
        If Not downloadFoldersError AndAlso 260 - fp.Length < 10 Then
            MsgBox("The path to the dowload/backup folder is too long -" & vbCr & optDownloadBackupFolder)
            downloadFoldersError = True
        End If

        ' Both checks run before returning, so the user sees every path message at once.
        If imageFoldersError Or downloadFoldersError Then
            Return False
        End If

        ' With an image folder of 40 characters and fp of 60, the limit is 255-60=195. If both are
        ' under 20 characters, it is 255-20=235.
        currComp.MaxFileNameLength = 255 - (Math.Max(Math.Max(currComp.ImageFolder.Length, fp.Length), 20))

        Return True

    End Function

End Module

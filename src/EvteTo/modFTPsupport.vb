Option Compare Text

Imports FluentFTP
Imports System.IO
Imports System.IO.Path
Imports System.Net.Security
Module modFTPsupport

    ''' <summary>
    ''' Set by ftp() when connecting fails and by reportWebException. Nothing here clears it.
    ''' </summary>
    Friend FTPcatastrophicError As String = ""  'returned in case there is a network failure

    ''' <summary>
    ''' Builds a new client from optFTPServer and the user name and password in NetCredentials for
    ''' each call. An exception from AutoConnect is stored, and the client is returned anyway.
    ''' </summary>
    Private Function ftp() As FtpClient

        '---------------- create an FTP object and connect to it --------------

        Dim client As New FtpClient(optFTPServer, NetCredentials.UserName, NetCredentials.Password)
        With client
            AddHandler .ValidateCertificate, AddressOf validateCert
            .Config = New FtpConfig()
            With .Config
                ' Both timeouts are in milliseconds, so 60000 is one minute.
                .ConnectTimeout = 60000
                .ReadTimeout = 60000
            End With
            Try
                .AutoConnect()
            Catch ex As Exception
                FTPcatastrophicError = ex.Message
            End Try
        End With

        Return client

    End Function

    Private Sub validateCert(ByVal ctl As FtpClient, ByVal e As FtpSslValidationEventArgs)
        ' A server certificate is accepted only when SSL validation reported no policy errors.
        e.Accept = (e.PolicyErrors = SslPolicyErrors.None)
    End Sub

    Friend Sub FTPdeleteFile(ByVal path As String)

        Using client As FtpClient = ftp()
            client.DeleteFile(reformFTPaddress(path))
        End Using

    End Sub

    Friend Function FTPFolderExists(ByVal path As String) As Boolean
        Using client As FtpClient = ftp()
            Return client.DirectoryExists(reformFTPaddress(path))
        End Using
    End Function

    Friend Function makeFTPFolder(ByVal path As String) As Boolean

        Using client As FtpClient = ftp()
            ' The caller gets CreateDirectory's own result, so it can tell whether the folder was
            ' newly created.
            Return client.CreateDirectory(reformFTPaddress(path))          '--- return true if the folder was created
        End Using

    End Function

    Friend Sub removeFTPFolder(ByVal path As String)

        Using client As FtpClient = ftp()
            client.DeleteDirectory(reformFTPaddress(path))
        End Using

    End Sub

    Friend Function deleteFTPFolderRecursive(ByVal path As String) As Boolean      ' not needed. Leaving already coded in case it is needed in the future
        removeFTPFolder(reformFTPaddress(path))
        Return True
    End Function

    Friend Function FTPfileExists(ByVal fpath As String) As Boolean

        Using client As FtpClient = ftp()
            Return client.FileExists(reformFTPaddress(fpath))
        End Using

    End Function

    Friend Function getFTPsiteContent(ByVal path As String) As String

        Using client As FtpClient = ftp()
            Dim list As String = ""
            ' The names are separated by "/", as the callers split them, and an empty folder
            ' yields "".
            For Each dir As String In client.GetNameListing(reformFTPaddress(path))
                list &= IIf(list = "", "", "/") & dir
            Next
            Return list
        End Using

    End Function

    ''' <summary>
    ''' Returns False without connecting if the local file is missing. An existing remote file of
    ''' the same name is overwritten.
    ''' </summary>
    Friend Function uploadFile(ByVal filePath As String, ByVal webPath As String, Optional ByVal newName As String = "") As Boolean        '--- upload inclusive upload of missing folders - also rename the file if required

        If Not FileIO.FileSystem.FileExists(filePath) Then Return False

        If newName = "" Then newName = GetFileName(filePath)

        ' The name is appended to webPath, so "club/img" with "C:\a\b.jpg" gives "club/img/b.jpg".
        ' An empty webPath gives just "b.jpg".
        Dim path As String = IIf(webPath = "", "", webPath & "/") & newName

        Using client As FtpClient = ftp()
            client.UploadFile(filePath, reformFTPaddress(path), FtpRemoteExists.Overwrite)
        End Using

        Return True

    End Function

    ''' <summary>
    ''' newName "~" names the remote folder after the local one, so "C:\x\photos" into "club" gives
    ''' "club/photos". An empty newName uploads into webPath itself.
    ''' </summary>
    Friend Function uploadFolder(ByVal folderPath As String, ByVal webPath As String, Optional ByVal newName As String = "~") As Boolean          '-- upload inclusive upload of missing folders - also rename the file if required
        ' An empty local path counts as success, with nothing uploaded.
        If folderPath = "" Then Return True
        If Not FileIO.FileSystem.DirectoryExists(folderPath) Then Return False

        Dim dirInfo As DirectoryInfo = getDirectoryInfo(folderPath)
        Dim newPath As String = webPath

        If newName <> "" Then newPath &= "/" & IIf(newName = "~", dirInfo.Name, newName)

        Using client As FtpClient = ftp()
            client.UploadDirectory(folderPath, reformFTPaddress(newPath))
        End Using

        Return True

    End Function

    Friend Function downloadFile(ByVal webPath As String, ByVal toPath As String, Optional ByRef missingFiles As String = Nothing) As Boolean

        Dim path As String = webPath

        ' A webPath without an extension is treated as a folder and the local file name is added
        ' to it. "club/out" with "C:\t\r.csv" becomes "club/out\r.csv", and reformFTPaddress then
        ' turns it into "club/out/r.csv".
        If System.IO.Path.GetExtension(webPath) = "" Then path = Combine(webPath, GetFileName(toPath))

        Using client As FtpClient = ftp()
            ' A missing remote file gives False before any local file is written.
            If Not client.FileExists(reformFTPaddress(path)) Then Return False
            client.DownloadFile(toPath, (reformFTPaddress(path)))
        End Using

        Return True

    End Function

    Friend Function downloadFolder(ByVal webPath As String, ByVal toFolder As String, Optional ByVal deleteRemoteFolder As Boolean = False, Optional ByRef missingFiles As String = Nothing) As Boolean       '--- werbpath must be a folder at present

        Using client As FtpClient = ftp()
            If Not client.DirectoryExists(reformFTPaddress(webPath)) Then Return False
            client.DownloadDirectory(toFolder, reformFTPaddress(webPath))
            ' The remote folder is deleted only after DownloadDirectory has returned.
            If deleteRemoteFolder Then client.DeleteDirectory(reformFTPaddress(webPath))
        End Using

        Return True

    End Function

    Friend Function reformFTPaddress(ByVal txt As String) As String
        '-------------------------------------------------
        ' converts \ to / and removes www. and ftp: 
        '-------------------------------------------------
        txt = txt.Trim.Replace("\", "/")
        If txt.StartsWith("ftp:", StringComparison.OrdinalIgnoreCase) Then txt = txt.Substring(4)
        If txt.StartsWith("ftps:", StringComparison.OrdinalIgnoreCase) Then txt = txt.Substring(5)

        'remove any double slash
        If txt.StartsWith("//") Then txt = txt.Substring(2)
        If txt.StartsWith("www.", StringComparison.OrdinalIgnoreCase) Then txt = txt.Substring(4)

        Return txt

    End Function

    Friend Sub reportWebException(ByVal webErrMessage As String, ByVal path As String, Optional ByVal showMessage As Boolean = False)
        Dim msg As String = webErrMessage

        ' The reply code is found by searching the message text. A 530 replaces the message
        ' entirely, while a 550 keeps it and adds the path and a case-sensitivity note.
        If webErrMessage.Contains("(530)") Then
            msg = "The server rejected your user name and/or password for " & path
        ElseIf webErrMessage.Contains("(550)") Then
            msg &= vbCr & Space(5) & path & vbCr & "Note: the FTP site name may be case sensitive"
        End If

        ' A message box appears only in debug mode or when asked for, but the message is always
        ' stored in FTPcatastrophicError.
        If optDebug Or showMessage Then
            MsgBox(msg, MsgBoxStyle.Exclamation, appTitle)
        End If

        FTPcatastrophicError = msg

    End Sub

End Module

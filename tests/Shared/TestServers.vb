Imports System.IO
Imports System.Net.Sockets

''' <summary>
''' Real servers from Debian started by a test on 127.0.0.1 and stopped when disposed: an SMTP sink
''' (aiosmtpd, mails written to a maildir), a static web folder (http.server) and the suite's FTP
''' server (pyftpdlib).
''' </summary>
Friend Class TestServer
    Implements IDisposable
    Private ReadOnly proc As Process
    Friend ReadOnly Port As Integer
    Friend ReadOnly Folder As String

    Private Sub New(args As String, port As Integer, folder As String, Optional host As String = "127.0.0.1", Optional program As String = "/usr/bin/python3")
        Me.Port = port
        Me.Folder = folder
        Directory.CreateDirectory(folder)
        proc = Process.Start(New ProcessStartInfo(program, args) With {.UseShellExecute = False, .WorkingDirectory = folder})
        For i As Integer = 1 To 100
            Try
                Using c As New TcpClient(host, port)
                    Return
                End Using
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Friend Shared Function freePort() As Integer
        Dim l As New TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        freePort = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
    End Function

    ''' <summary>An SMTP sink; each mail received becomes a file in Folder\new.</summary>
    Friend Shared Function smtpSink(folder As String) As TestServer
        Dim p As Integer = freePort()
        For Each d In {"tmp", "new", "cur"}
            Directory.CreateDirectory(Path.Combine(folder, d))
        Next
        Return New TestServer("-m aiosmtpd -n -l 127.0.0.1:" & p & " -c aiosmtpd.handlers.Mailbox """ & folder & """", p, folder)
    End Function

    ''' <summary>A web server serving the files in folder.</summary>
    Friend Shared Function webFolder(folder As String) As TestServer
        Dim p As Integer = freePort()
        Return New TestServer("-m http.server " & p & " --bind 127.0.0.1", p, folder)
    End Function

    ''' <summary>
    ''' An FTP server on host:21 (the programs name no port) with one user whose home is folder. Each
    ''' test project takes its own loopback address, e.g. 127.0.0.14.
    ''' </summary>
    Friend Shared Function ftp(folder As String, user As String, password As String, host As String) As TestServer
        Return New TestServer("-m pyftpdlib -i " & host & " -p 21 -w -d """ & folder & """ -u " & user & " -P " & password, 21, folder, host)
    End Function

    ''' <summary>The web-entry stand-in (stubs/WebEntryServer) keeping its data in folder.</summary>
    Friend Shared Function webEntry(folder As String) As TestServer
        Dim exe As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "WebEntryServer", "bin", "Debug", "net48", "WebEntryServer.exe"))
        Dim p As Integer = freePort()
        Return New TestServer("""" & exe & """ """ & folder & """ " & p, p, folder, program:="mono")
    End Function

    ''' <summary>The text of every mail the sink has received.</summary>
    Friend Function mails() As List(Of String)
        Dim d As String = Path.Combine(Folder, "new")
        If Not Directory.Exists(d) Then Return New List(Of String)
        Return Directory.GetFiles(d).Select(Function(f) File.ReadAllText(f)).ToList()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not proc.HasExited Then proc.Kill()
        proc.WaitForExit()
    End Sub
End Class

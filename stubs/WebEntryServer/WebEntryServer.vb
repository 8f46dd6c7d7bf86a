' Stand-in for the web entry site's SOAP services (WSEntrant.asmx and WSMember.asmx), which can't be
' had. A small HttpListener console program, run under Mono, that answers the SOAP 1.1
' document/literal wrapped calls of the suite's proxies with only the operations that the suite
' calls. The data lives in a folder on disk that the local FTP server serves too (SiteData.vb).
' Usage: mono WebEntryServer.exe DATA_FOLDER [PORT]   (port 8099 when none is given)
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml.Linq

Module WebEntryServer

    Private ReadOnly soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"

    Sub Main(args() As String)
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: WebEntryServer.exe DATA_FOLDER [PORT]")
            Environment.Exit(2)
        End If
        Dim site As New SiteData(Path.GetFullPath(args(0)))
        Dim port As Integer = If(args.Length > 1, CInt(args(1)), 8099)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://localhost:" & port & "/")
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("Web entry stand-in listening on port " & port & ", data in " & site.Root)
        Do
            Dim ctx As HttpListenerContext = listener.GetContext()
            Try
                handle(ctx, site)
            Catch ex As Exception
                Console.Error.WriteLine(ex.ToString)
                Try
                    ctx.Response.Abort()
                Catch
                End Try
            End Try
        Loop
    End Sub

    Private Sub handle(ctx As HttpListenerContext, site As SiteData)
        Dim service As String = Path.GetFileNameWithoutExtension(ctx.Request.Url.AbsolutePath)
        If ctx.Request.HttpMethod <> "POST" Then
            ' A browser or a connection test gets a plain page naming the services.
            send(ctx, 200, "text/plain; charset=utf-8", "Web entry stand-in: WSEntrant.asmx and WSMember.asmx (SOAP 1.1)")
            Return
        End If

        Dim op As XElement
        Using rd As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
            op = XDocument.Load(rd).Root.Element(soap + "Body").Elements.First
        End Using
        ' Wrapped literal style: each argument is a child element named after the parameter. An
        ' argument sent as Nothing has no element.
        Dim args As New Dictionary(Of String, String)(StringComparer.Ordinal)
        For Each a In op.Elements
            args(a.Name.LocalName) = a.Value
        Next

        Dim result As Object
        Try
            result = site.Invoke(service, op.Name.LocalName, args)
        Catch ex As Exception
            Console.WriteLine(service & "." & op.Name.LocalName & " -> fault: " & ex.Message)
            Dim fault As New XElement(soap + "Fault",
                                      New XElement("faultcode", "soap:" & If(TypeOf ex Is ArgumentException, "Client", "Server")),
                                      New XElement("faultstring", ex.Message))
            send(ctx, 500, "text/xml; charset=utf-8", envelope(fault))
            Return
        End Try
        Console.WriteLine(service & "." & op.Name.LocalName & " -> " & describe(result))

        ' The reply uses the namespace of the request, as the proxies name it.
        Dim ns As XNamespace = op.Name.Namespace
        Dim response As New XElement(ns + (op.Name.LocalName & "Response"))
        ' A Nothing result has no element, which the proxy reads back as Nothing.
        If result IsNot Nothing Then response.Add(New XElement(ns + (op.Name.LocalName & "Result"), xmlValue(result)))
        send(ctx, 200, "text/xml; charset=utf-8", envelope(response))
    End Sub

    Private Function xmlValue(result As Object) As String
        If TypeOf result Is Byte() Then Return Convert.ToBase64String(DirectCast(result, Byte()))
        If TypeOf result Is Boolean Then Return If(DirectCast(result, Boolean), "true", "false")
        Return CStr(result)
    End Function

    Private Function describe(result As Object) As String
        If result Is Nothing Then Return "(nothing)"
        If TypeOf result Is Byte() Then Return DirectCast(result, Byte()).Length & " bytes"
        Dim s As String = xmlValue(result)
        Return If(s.Length > 80, s.Length & " characters", """" & s & """")
    End Function

    Private Function envelope(content As XElement) As String
        Dim doc As New XDocument(New XElement(soap + "Envelope",
                                              New XAttribute(XNamespace.Xmlns + "soap", soap.NamespaceName),
                                              New XElement(soap + "Body", content)))
        Return "<?xml version=""1.0"" encoding=""utf-8""?>" & doc.ToString(SaveOptions.DisableFormatting)
    End Function

    Private Sub send(ctx As HttpListenerContext, status As Integer, contentType As String, text As String)
        Dim bytes As Byte() = New UTF8Encoding(False).GetBytes(text)
        With ctx.Response
            .StatusCode = status
            .ContentType = contentType
            .ContentLength64 = bytes.Length
            .OutputStream.Write(bytes, 0, bytes.Length)
            .Close()
        End With
    End Sub

End Module

' Sends an XML request packet over HTTPS to a server-side agent endpoint and reports whether the
' reply signals an error. The class constructor wraps the caller's XML in a packet element and
' hands it to Request.Sendit. Sendit posts the bytes with login headers, then reads the reply and
' validates it against an output schema fetched from the same host. The reply's outer XML becomes
' the class's value, which getTag scans as plain text for status, errcode and errtext. Hostname,
' Login, Password, Protocol and XmlSchemaValidation are module fields read during each call, so
' they must be set before any instance is constructed.
Option Compare Text

Imports System.Xml
Imports System.Xml.Schema
Imports System.Net
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.Text

Module modPleskIF

    Public Hostname As String = "panel.server.example"
    Public Login As String = "admin"
    Public Password As String = "<password>"
    ''' <summary>
    ''' Used as a path segment in both schema URLs, so it must match a schema folder on the server.
    ''' </summary>
    Public Protocol As String = "1.6.7.0"

    ''' <summary>
    ''' When Nothing, validation errors raise an exception during parsing, which the constructor
    ''' turns into a failed result.
    ''' </summary>
    Public XmlSchemaValidation As ValidationEventHandler

    Public Class clspleskIF

        ''' <summary>
        ''' Holds the whole reply as text; getTag searches only this string, not a parsed document.
        ''' </summary>
        Private _value As String = ""
        Private _failed As Boolean = False
        Private _code As Integer = 0
        Private _errmsg As String = ""

        Public ReadOnly Property value As String

            Get
                Return _value
            End Get

        End Property

        Public ReadOnly Property failed As Boolean

            Get
                Return _failed
            End Get

        End Property

        Public ReadOnly Property code As Integer

            Get
                Return _code
            End Get

        End Property

        Public ReadOnly Property errmsg As String

            Get
                Return _errmsg
            End Get

        End Property

        ''' <summary>
        ''' Runs the whole round trip synchronously. On any exception, failed is True, errmsg holds
        ''' the exception text and code stays 0.
        ''' </summary>
        Public Sub New(requestXml As String)

            ' ServicePointManager is process-wide, so this callback applies to every later HTTPS
            ' request in the application, not just this one.
            ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf RemoteCertificateValidation)

            Dim vReq As New Request()

            Dim packet As String = "<?xml version='1.0' encoding='UTF-8' ?>" & "<packet>" & requestXml & "</packet>"

            Try
                Dim result As XmlDocument = vReq.Sendit(packet)
                Console.WriteLine(result.OuterXml)
                _value = result.OuterXml

                ' Only the first status element in the reply is checked, even if the packet held
                ' several operations.
                If getTag("status") = "error" Then
                    ' The String result is converted to Integer implicitly; an empty or
                    ' non-numeric errcode throws and lands in the Catch below.
                    _code = getTag("errcode")
                    _errmsg = getTag("errtext")
                    _failed = True
                Else
                    _code = 0
                    _errmsg = ""
                    _failed = False
                End If
            Catch ex As Exception
                _errmsg = ex.Message
                _failed = True
            End Try

        End Sub

        Friend Function RemoteCertificateValidation(sender As Object, certificate As X509Certificate, chain As X509Chain, sslPolicyErrors As SslPolicyErrors) As Boolean

            If sslPolicyErrors = SslPolicyErrors.None Then
                Return True
            Else
                Console.WriteLine("Certificate error: {0}", sslPolicyErrors)
                Return False
            End If

        End Function

        ''' <summary>
        ''' Returns the text between the first "&lt;tag&gt;" at or after start and its matching
        ''' close tag; with sep, every occurrence is appended followed by sep. Only bare tags match,
        ''' not tags with attributes. For "&lt;id&gt;1&lt;/id&gt;&lt;id&gt;2&lt;/id&gt;",
        ''' getTag("id", sep:=",") yields "1,2,". With subtag, the inner search starts just past the
        ''' opening tag.
        ''' </summary>
        Friend Function getTag(tag As String, Optional subtag As String = "", Optional sep As String = "", Optional start As Integer = 0) As String

            Dim startx As Integer = start
            Dim result As String = ""

            Do While startx < _value.Length

                Dim sx As Integer = _value.IndexOf("<" & tag & ">", startx, StringComparison.CurrentCultureIgnoreCase)
                If sx = -1 Then Exit Do
                Dim ex As Integer = _value.IndexOf("</" & tag & ">", sx + tag.Length, StringComparison.CurrentCultureIgnoreCase)

                If ex > -1 Then

                    ' tag.Length + 2 skips "<", the name and ">"; for "id" found at 0, the content
                    ' starts at index 4.
                    Dim substr As String = _value.Substring(sx + tag.Length + 2, ex - (sx + tag.Length + 2))

                    If Not subtag = "" Then substr = getTag(subtag, start:=sx + tag.Length + 2)

                    ' Catering for first occurence only

                    If sep = "" Then
                        result &= substr
                        Exit Do
                    Else
                        result = result & substr & sep
                        ' tag.Length + 3 skips "</", the name and ">", so the next search begins
                        ' after this closing tag.
                        startx = ex + tag.Length + 3
                    End If

                End If

            Loop

            Return result

        End Function
    End Class

    Public Class Request

        Public ReadOnly Property AgentEntryPoint As String
            Get
                Return "https://" & Hostname & ":8443/enterprise/control/agent.php"
            End Get
        End Property

        Public ReadOnly Property InputValidationSchema As String
            Get
                Return "https://" & Hostname & ":8443/schemas/rpc/" & Protocol & "/agent_input.xsd"
            End Get
        End Property

        Public ReadOnly Property OutputValidationSchema As String
            Get
                Return "https://" & Hostname & ":8443/schemas/rpc/" & Protocol & "/agent_output.xsd"
            End Get
        End Property

        ' send request and read response
        Public Function Sendit(packet As String) As XmlDocument
            ' The body is written inside SendRequest; the server's answer is only read in
            ' GetResponse.
            Return GetResponse(SendRequest(packet))
        End Function

        ' creates request object for sending to the server
        Private Function SendRequest(message As String) As HttpWebRequest
            Dim request As HttpWebRequest = DirectCast(WebRequest.Create(AgentEntryPoint), HttpWebRequest)
            request.Method = "POST"
            ' Credentials travel as custom headers taken from the module fields, not as HTTP
            ' authentication.
            request.Headers.Add("HTTP_AUTH_LOGIN", Login)
            request.Headers.Add("HTTP_AUTH_PASSWD", Password)
            request.ContentType = "text/xml"
            ' UTF-8 encoding may use several bytes per character, so the length is taken from the
            ' encoded bytes.
            Dim encoding As New UTF8Encoding(False)
            Dim byte1 As Byte() = encoding.GetBytes(message)
            ' Must equal the number of bytes written below, or the request stream rejects the
            ' write.
            request.ContentLength = byte1.Length

            Using requestStream As Stream = request.GetRequestStream()
                requestStream.Write(byte1, 0, byte1.Length)
            End Using

            Return request
        End Function

        Private Function makePacket(xml As String) As String
            Return "<?xml version=""1.0"" encoding=""UTF-8"" ?><packet>" & xml & "</packet>"
        End Function

        ' parse xml and validate against schema
        Private Function ParseAndValidate(xml As TextReader, schemaUri As String) As XmlDocument
            Dim schemas As New XmlSchemaSet()
            ' The schema is loaded from its URI on every parse, which means an extra download per
            ' request.
            schemas.Add(Nothing, schemaUri)

            Dim settings As New XmlReaderSettings()

            If XmlSchemaValidation IsNot Nothing Then
                ' Binds to the delegate held at this moment; reassigning the module field later
                ' does not affect this parse.
                AddHandler settings.ValidationEventHandler, AddressOf XmlSchemaValidation.Invoke
            End If

            settings.ValidationType = ValidationType.Schema
            ' Lets schemaLocation hints inside the reply add further schemas.
            settings.ValidationFlags = settings.ValidationFlags Or XmlSchemaValidationFlags.ProcessSchemaLocation
            settings.Schemas = schemas
            Dim dom As New XmlDocument()

            Using schemaReader As XmlReader = XmlReader.Create(xml, settings)
                dom.Load(schemaReader)
            End Using

            Return dom
        End Function

        ' parse response from server
        Private Function GetResponse(request As HttpWebRequest) As XmlDocument
            ' The nested Using blocks dispose the reader, stream and response even when validation
            ' throws. An HTTP error status throws a WebException here, which reaches the
            ' constructor's Catch.
            Using response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)

                Using responseStream As Stream = response.GetResponseStream()

                    Using responseReader As TextReader = New StreamReader(responseStream)

                        Return ParseAndValidate(responseReader, OutputValidationSchema)
                    End Using
                End Using
            End Using
        End Function

    End Class
End Module

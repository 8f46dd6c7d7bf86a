' Sends XML API requests to the hosting control panel over HTTPS and exposes the result. Creating
' a clspleskIF wraps the fragment in a packet element and passes it to Request.Sendit. Sendit
' POSTs it with login headers to the agent endpoint built from the module-level Hostname, then
' parses the reply while validating it against the output schema fetched from the same host for
' Protocol. The reply is kept as raw text and read with getTag, a substring search that ignores
' case, to set failed, code and errmsg. Any exception along the way, whether network, HTTP status,
' certificate or validation, is caught in the constructor and becomes failed with the exception
' message.
Option Compare Text
Imports System.Xml.Schema
Imports System.Xml
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Net
Imports System.Text
Imports System.Net.Security

Namespace LanvaDex
Module modPleskIF
    ''' <summary>
    ''' Optional handler attached to each validating reader. When it is Nothing, a schema violation
    ''' throws during loading, and the clspleskIF constructor reports that as a failure.
    ''' </summary>
    Public XmlSchemaValidation As ValidationEventHandler

    ' REMEMBER TO CHANGE THESE IF YOU CHANGE SERVER
    Public Hostname As String = "plesk.server.example"
    Public Login As String = "admin"
    Public Password As String = "PLESK_PASSWORD_PLACEHOLDER"
    ''' <summary>
    ''' Used only as the version folder in the two schema URLs.
    ''' </summary>
    Public Protocol As String = "1.6.7.0"

    ''' <summary>
    ''' Each instance makes exactly one request, in its constructor; afterwards the result is only
    ''' read through value, failed, code and errmsg.
    ''' </summary>
    Public Class clspleskIF
        ' send request to plesk.  
        Sub New(requestXml As String)
            ' accept only valid certificates
            ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf RemoteCertificateValidation)

            Dim requestor As Request = New Request
            Dim packet As String
            ' The fragment must be one or more complete operation elements, since the packet root
            ' is added here.
            packet = "<?xml version='1.0' encoding='UTF-8' ?><packet>" & requestXml & "</packet>"
            Try
                Dim reply As XmlDocument = requestor.Sendit(packet)
                ' The full reply is written to the console for diagnosis.
                System.Console.WriteLine(reply.OuterXml)
                _value = reply.OuterXml

                ' The first status tag in the reply decides the outcome, so in a packet with
                ' several operations the later statuses are not checked. If errcode is missing or
                ' not numeric, CInt throws and the Catch records that message instead.
                If getTag("status") = "error" Then
                    _code = CInt(getTag("errcode"))
                    _errmsg = getTag("errtext")
                    _failed = True
                Else
                    _code = 0
                    _errmsg = ""
                    _failed = False
                End If
            Catch ex As Exception
                ' After an exception, code keeps 0 and value holds the reply only if it was stored
                ' before the throw.
                _errmsg = ex.Message
                _failed = True
            End Try
        End Sub

        ''' <summary>
        ''' The constructor installs this callback process-wide, so it also decides later HTTPS
        ''' connections. A certificate is accepted only when there are no policy errors; otherwise
        ''' the error is logged and the connection fails.
        ''' </summary>
        Friend Function RemoteCertificateValidation(sender As Object, certificate As X509Certificate, chain As X509Chain, policyErrors As SslPolicyErrors) As Boolean

            If policyErrors = SslPolicyErrors.None Then
                Return True
            Else
                System.Console.WriteLine("Certificate error: {0}", policyErrors)
                Return False

            End If

        End Function

        ''' <summary>
        ''' Returns the text between &lt;tag&gt; and &lt;/tag&gt;, searching from start and ignoring
        ''' case. With sep empty only the first match is returned; otherwise every match is
        ''' appended, each followed by sep. With subtag, each match is replaced by the first subtag
        ''' found searching from the outer tag's position. For example, status in
        ''' "&lt;status&gt;ok&lt;/status&gt;" has tagpos 0, content starting at 0+6+2 = 8 and endpos
        ''' 10, giving "ok". If nothing matches, the result is "".
        ''' </summary>
        Friend Function getTag(tag As String, Optional subtag As String = "", Optional sep As String = "", Optional start As Integer = 0) As String
            Dim ptr As Integer = start
            Dim res As String = ""

            While ptr < _value.Length
                Dim tagpos As Integer = _value.IndexOf("<" & tag & ">", ptr, StringComparison.CurrentCultureIgnoreCase)
                If tagpos = -1 Then
                    Exit While
                End If

                Dim endpos = _value.IndexOf("</" & tag & ">", tagpos + tag.Length, StringComparison.CurrentCultureIgnoreCase)
                If endpos > -1 Then
                    Dim v As String = _value.Substring(tagpos + tag.Length + 2, endpos - (tagpos + tag.Length + 2))
                    ' if no sep then only one entry so return what we have found
                    If subtag <> "" Then
                        v = getTag(subtag, , , tagpos)
                    End If
                    If sep = "" Then
                        res = res & v
                        Exit While
                    Else
                        res = res & v & sep
                        ' Moves past the closing tag, whose length is tag.Length + 3 for "</" and
                        ' ">".
                        ptr = endpos + tag.Length + 3
                    End If
                End If
            End While

            Return res
        End Function

        Public ReadOnly Property value() As String
            Get
                Return _value
            End Get
        End Property

        Private _value As String = ""

        Public ReadOnly Property failed() As Boolean
            Get
                Return _failed
            End Get
        End Property

        Private _failed As Boolean = False

        Public ReadOnly Property code() As Integer
            Get
                Return _code
            End Get
        End Property

        Private _code As Integer = 0

        Public ReadOnly Property errmsg() As String
            Get
                Return _errmsg
            End Get
        End Property

        Private _errmsg As String = ""

    End Class
    Public Class Request
        ''' <summary>
        ''' Plesk Manager Constructor
        ''' </summary>
        Public Sub New()
        End Sub

        Public ReadOnly Property AgentEntryPoint() As String
            Get
                ' Port 8443 and the agent path are fixed; only Hostname varies.
                Return "https://" & Hostname & ":8443/enterprise/control/agent.php"
            End Get
        End Property
        Public ReadOnly Property InputValidationSchema() As String
            Get
                Return "https://" & Hostname & ":8443/schemas/rpc/" & Protocol & "/agent_input.xsd"
            End Get
        End Property
        Public ReadOnly Property OutputValidationSchema() As String
            Get
                Return "https://" & Hostname & ":8443/schemas/rpc/" & Protocol & "/agent_output.xsd"
            End Get
        End Property

        ''' <summary>
        ''' SendRequest writes the request body and GetResponse completes the HTTP exchange, so they
        ''' must run in this order.
        ''' </summary>
        Public Function Sendit(packet As String) As XmlDocument
            Dim myRequest As HttpWebRequest = SendRequest(packet)
            Return GetResponse(myRequest)
        End Function


        ''' <summary>
        ''' Sends request to use ras a defined command
        ''' </summary>
        ''' <param name="message">message input by user to send to Plesk</param>
        ''' <returns>Status of message</returns>
        Private Function SendRequest(message As String) As HttpWebRequest
            Dim httpRequest As HttpWebRequest = WebRequest.Create(AgentEntryPoint)

            httpRequest.Method = "POST"
            ' The login travels in custom headers on each request rather than through HTTP
            ' authentication.
            httpRequest.Headers.Add("HTTP_AUTH_LOGIN", Login)
            httpRequest.Headers.Add("HTTP_AUTH_PASSWD", Password)
            httpRequest.ContentType = "text/xml"
            ' ContentLength must equal the UTF-8 byte count written below, not the character
            ' count, or any non-ASCII text would not match.
            httpRequest.ContentLength = Encoding.UTF8.GetByteCount(message)

            ' write post data to request stream
            Dim bytes = Encoding.UTF8.GetBytes(message)
            Using requestStream As Stream = httpRequest.GetRequestStream()
                requestStream.Write(bytes, 0, bytes.Length)
            End Using

            Return httpRequest
        End Function



        Private Function makePacket(xml As String) As String
            Return "<?xml version=""1.0"" encoding=""UTF-8"" ?>" & "<packet>" & xml & "</packet>"
        End Function

        ''' <summary>
        ''' Parses through a TextReader object
        ''' </summary>
        ''' <param name="xml">method to parse with</param>
        ''' <param name="schemaUri">validates the parser</param>
        ''' <returns></returns>
        Private Function ParseAndValidate(xml As TextReader, schemaUri As String) As XmlDocument
            Dim schema As New XmlSchemaSet()
            ' Passing Nothing takes the target namespace from the schema itself, and the schema is
            ' downloaded from the server on each call.
            schema.Add(Nothing, schemaUri)

            Dim settings = New XmlReaderSettings()
            If XmlSchemaValidation IsNot Nothing Then
                AddHandler settings.ValidationEventHandler, XmlSchemaValidation
            End If

            settings.ValidationType = ValidationType.Schema
            ' Also loads any schemas named by schemaLocation hints in the reply.
            settings.ValidationFlags = settings.ValidationFlags Or XmlSchemaValidationFlags.ProcessSchemaLocation
            settings.Schemas = schema

            Dim doc As New XmlDocument()
            Using reader As XmlReader = XmlReader.Create(xml, settings)
                doc.Load(reader)
            End Using
            Return doc
        End Function


        ''' <summary>
        ''' Gets a response of the message that was sent
        ''' </summary>
        ''' <param name="httpRequest">object to request the response</param>
        ''' <returns>response of the request</returns>
        Private Function GetResponse(httpRequest As HttpWebRequest) As XmlDocument
            ' A non-success HTTP status makes GetResponse throw a WebException, which is caught in
            ' the clspleskIF constructor.
            Using response = CType(httpRequest.GetResponse(), HttpWebResponse)
                Using answerStream As Stream = response.GetResponseStream()
                    Using answerReader As TextReader = New StreamReader(answerStream)
                        ' Returning from inside the Using blocks still disposes the reader, stream
                        ' and response once parsing ends.
                        Return ParseAndValidate(answerReader, OutputValidationSchema)
                    End Using
                End Using
            End Using
        End Function
    End Class


End Module
End Namespace

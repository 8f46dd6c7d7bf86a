' Sends XML RPC packets to a server agent over HTTPS and reports the outcome. Module-level
' settings supply the host, credentials and protocol version that Request uses to build the agent
' URL, auth headers and schema URLs. clspleskIF wraps the caller's XML in a packet and sends it
' through Request.Sendit, which posts the bytes, then reads and schema-validates the reply.
' clspleskIF keeps the reply text and scans it with getTag to set failed, code and errmsg.
Option Compare Text

Module modPleskIF

    ''' <summary>
    ''' When set, this handler receives schema validation events for responses instead of having
    ''' them raised as exceptions.
    ''' </summary>
    Public XmlSchemaValidation As Xml.Schema.ValidationEventHandler
    Public Hostname As String = "panel.vps.example"
    Public Login As String = "admin"
    Public Password As String = "<PASSWORD>"
    Public Protocol As String = "1.6.7.0"

    Public Class clspleskIF
        Public ReadOnly Property value As String = ""
        Public ReadOnly Property failed As Boolean = False
        Public ReadOnly Property code As Integer = 0
        Public ReadOnly Property errmsg As String = ""
        ''' <summary>
        ''' The certificate callback is process-wide, so setting it here affects every HTTPS request
        ''' the process makes afterwards.
        ''' </summary>
        Public Sub New(requestXml As String)
            ' Validate the server certificate when communicating with Plesk
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf RemoteCertificateValidation

            ' standard plesk request boilerplate
            Dim r As New Request
            Dim req As String = "<?xml version='1.0' encoding='UTF-8' ?><packet>" & requestXml & "</packet>"
            Try
                Dim xml As Xml.XmlDocument = r.Sendit(req)
                Console.WriteLine(xml.OuterXml)
                _value = xml.OuterXml
                ' Only the first status tag in the reply decides failure. An errcode that CInt
                ' cannot parse throws, which the Catch turns into a failure with that message.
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
                ' Transport, parse and validation errors all land here; code keeps its earlier
                ' value, and value keeps whatever was stored before the exception.
                _errmsg = ex.Message
                _failed = True
            End Try
        End Sub

        ''' <summary>
        ''' Accepts the server certificate only when the framework reported no policy errors, and
        ''' logs the error kind otherwise.
        ''' </summary>
        Friend Function RemoteCertificateValidation(ByVal sender As Object,
                            ByVal certificate As System.Security.Cryptography.X509Certificates.X509Certificate,
                            ByVal chain As System.Security.Cryptography.X509Certificates.X509Chain,
                            ByVal sslPolicyErrors As System.Net.Security.SslPolicyErrors) _
                            As Boolean
            ' policy handler for certificate errors
            ' if your https connection does not work, inspect sslPolicyErrors, chain.ChainStatus and certificate in order to find out what's wrong and how to fix it
            If sslPolicyErrors <> System.Net.Security.SslPolicyErrors.None Then
                Console.WriteLine("Certificate error: {0}", sslPolicyErrors)
                Return False
            End If
            Return True
        End Function
        ''' <summary>
        ''' Scans the raw reply text rather than the DOM and matches only the exact form
        ''' "&lt;tag&gt;", without attributes, ignoring case. With no sep it returns the first
        ''' match's inner text. With sep it returns every match, each followed by sep. For example,
        ''' on "&lt;a&gt;&lt;b&gt;1&lt;/b&gt;&lt;/a&gt;&lt;a&gt;&lt;b&gt;2&lt;/b&gt;&lt;/a&gt;",
        ''' calling getTag("a", "b", ",") gives "1,2,".
        ''' </summary>
        Friend Function getTag(tag As String, Optional subtag As String = "", Optional sep As String = "", Optional start As Integer = 0) As String
            Dim line As String
            Dim retValue As String = ""
            Dim p As Integer = start
            While p < _value.Length
                Dim s As Integer = _value.IndexOf("<" & tag & ">", p, StringComparison.CurrentCultureIgnoreCase)
                If s = -1 Then Exit While
                Dim f As Integer = _value.IndexOf("</" & tag & ">", s + tag.Length, StringComparison.CurrentCultureIgnoreCase)
                If f > -1 Then
                    line = _value.Substring(s + tag.Length + 2, f - (s + tag.Length + 2))
                    If Not subtag = "" Then
                        ' The subtag search starts at this tag's opening and takes the first
                        ' subtag found from there on.
                        line = getTag(subtag, "", "", s)
                    End If
                    If sep = "" Then
                        retValue &= line
                        Exit While
                    Else
                        retValue &= line & sep
                        ' Skips past the closing tag, whose length is tag.Length + 3.
                        p = f + tag.Length + 3
                    End If
                End If
            End While
            Return retValue
        End Function
    End Class

	Public Class Request
		Public ReadOnly Property AgentEntryPoint() As String
			Get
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
		''' The request body is written before the response is read, and both happen synchronously.
		''' </summary>
		Public Function Sendit(packet As String) As Xml.XmlDocument
            Dim request As Net.HttpWebRequest = SendRequest(packet)

            Return GetResponse(request)
        End Function
		Private Function SendRequest(ByVal message As String) As Net.HttpWebRequest
			Dim Request As Net.HttpWebRequest = Net.HttpWebRequest.Create(AgentEntryPoint)

			' Specify the connection options and credentials 
			Request.Method = "POST"
			Request.Headers.Add("HTTP_AUTH_LOGIN", Login)
			Request.Headers.Add("HTTP_AUTH_PASSWD", Password)

			' Write the XML input to the request stream as UTF-8-encoded octets. 

			Request.ContentType = "text/xml"
			' False leaves out the UTF-8 byte order mark, so the body begins with the XML
			' declaration itself.
			Dim encoding As Text.UTF8Encoding = New Text.UTF8Encoding(False)

			' A character may take more than one byte, so ContentLength is the byte count.
			Dim encodedBytes() As Byte = encoding.GetBytes(message)
			' ContentLength must be set before GetRequestStream is called.
			Request.ContentLength = encodedBytes.Length

			Using RequestStream As IO.Stream = Request.GetRequestStream()
				RequestStream.Write(encodedBytes, 0, encodedBytes.Length)
			End Using

			Return Request
		End Function
        Private Function makePacket(xml As String) As String
            Return "<?xml version=""1.0"" encoding=""UTF-8"" ?><packet>" & xml & "</packet>"
        End Function
		Private Function ParseAndValidate(ByVal xml As IO.TextReader, ByVal schemaUri As String) As Xml.XmlDocument

			' Load the required XML validation schema.

			Dim schema As New Xml.Schema.XmlSchemaSet

			' The schema is fetched from the server URL on every parse.
			schema.Add(Nothing, schemaUri)

			' Parse the specified XML text, returning the created XML document if it is
			' valid, and raising an error if it does not validate against the schema.

			Dim settings As New Xml.XmlReaderSettings

			If XmlSchemaValidation IsNot Nothing Then
				' Without a handler, validation errors raise XmlSchemaValidationException and
				' abort the load; with a handler, they are reported and loading continues.
				AddHandler settings.ValidationEventHandler, AddressOf XmlSchemaValidation.Invoke
			End If

			settings.ValidationType = System.Xml.ValidationType.Schema
			settings.ValidationFlags = settings.ValidationFlags Or System.Xml.Schema.XmlSchemaValidationFlags.ProcessSchemaLocation

			settings.Schemas = schema

			Dim doc As New Xml.XmlDocument

			Using reader As Xml.XmlReader = System.Xml.XmlReader.Create(xml, settings)

				doc.Load(reader)

			End Using

			Return doc

		End Function
		Private Function GetResponse(ByVal request As Net.HttpWebRequest) As Xml.XmlDocument
			' The nested Using blocks dispose the response, stream and reader even though the
			' parsed document is returned from inside them.
			Using Response As Net.HttpWebResponse = request.GetResponse()
				Using stream As IO.Stream = Response.GetResponseStream()
					Using reader As IO.TextReader = New IO.StreamReader(stream)
						Return ParseAndValidate(reader, OutputValidationSchema)
					End Using
				End Using
			End Using
		End Function
	End Class
End Module

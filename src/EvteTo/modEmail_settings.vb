Option Compare Text

''' <summary>
''' The e-mail settings shared by every program of the family (appCommonFolder("EmailSettings.xml")):
''' the e-mail log and the mail host that postMarkClient sends through.
''' </summary>
Public Module modEmail_settings

    ''' <summary>
    ''' Keeps the e-mail log and mail host settings in module-level fields that start at their
    ''' defaults. importEmailSettings passes each element of the file to setEmailSettingsTags.
    ''' exportEmailSettings writes back only the fields that differ from those defaults, so a tag
    ''' missing from the file leaves its field as it was before the read.
    ''' </summary>
    Friend EmailLogFile As String = ""
    Friend EmailLogRetireAt As Integer = 0
    Friend EmailLogAll As Boolean = False
    Friend EmailHost As String = "smtp.postmarkapp.com"
    Friend EmailPort As Integer = 587
    Friend EmailSSL As Boolean = True

    Public Sub importEmailSettings(ByVal fPath As String)
        readXMLFile(fPath, AddressOf setEmailSettingsTags, Nothing, optDebug, False)
    End Sub

    Private Function setEmailSettingsTags(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean) As Boolean
        ' Outside debug mode, a failed conversion, such as CInt on non-numeric text, jumps to
        ' bad_tag. A tag with no case below is ignored and still returns True.
        If Not debug Then On Error GoTo bad_tag
        Select Case tag
            Case "EmailLogFile" : EmailLogFile = value
            Case "EmailLogRetireAt" : EmailLogRetireAt = CInt(value)
            Case "EmailLogAll" : EmailLogAll = parseTF(value)
            Case "EmailHost" : EmailHost = value
            Case "EmailPort" : EmailPort = CInt(value)
            Case "EmailSSL" : EmailSSL = parseTF(value)
        End Select
        Return True
bad_tag:
        Return badXMLTagMessage(tag)
    End Function

    Public Sub exportEmailSettings(ByVal fPath As String)
        Dim xw As New clsXMLwriter(fPath, False)
        xw.WriteStartElement("EmailSettings")
        If EmailLogFile <> "" Then xw.WriteElementString("EmailLogFile", EmailLogFile)
        If EmailLogRetireAt <> 0 Then xw.WriteElementString("EmailLogRetireAt", CStr(EmailLogRetireAt))
        If EmailLogAll Then xw.WriteElementString("EmailLogAll", "True")
        ' The literals here repeat the field initializers, so an omitted tag reads back as the
        ' same value on the next start.
        If EmailHost <> "smtp.postmarkapp.com" Then xw.WriteElementString("EmailHost", EmailHost)
        If EmailPort <> 587 Then xw.WriteElementString("EmailPort", CStr(EmailPort))
        If Not EmailSSL Then xw.WriteElementString("EmailSSL", "False")
        xw.WriteEndElement()
        xw.WriteEndDocument()
    End Sub

End Module

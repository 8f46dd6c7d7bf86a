' Reads an XML file or string and streams its elements to caller-supplied callbacks: setXMLTag
' receives each element's name, text and lower-cased attributes, and endXMLTag receives each
' closing name. An element's data is buffered in module fields and handed over when the next start
' tag, its own end tag or its self-closing form is reached. Input is wrapped in pcs_root and given
' a fresh declaration so that fragments parse. The xmlSection and xmlParent stacks are reset on
' each import for the callbacks' use, and the message helpers use the top section and the file
' name to ask the user whether to continue.
Option Compare Text

Module modReadWriteXML

    ''' <summary>
    ''' Set only by readXMLFile, so a string import reports the name of the last file read.
    ''' </summary>
    Private fileName As String = ""

    Private elemName As String = ""
    Private elemValue As String = ""
    ''' <summary>
    ''' Keys are stored lower-cased, and getXMLparm lower-cases its lookup name, so attribute
    ''' lookups ignore case.
    ''' </summary>
    Private elemAttr As New Dictionary(Of String, String)

    Friend Function readXMLFile(ByRef fPath As String, actionTag As setXMLTag, actionEndTag As endXMLTag, Optional debug As Boolean = False, Optional copyCD As Boolean = False) As Boolean

        fileName = IO.Path.GetFileName(fPath)

        If Not FileIO.FileSystem.FileExists(fPath) Then Return False

        If (IO.File.GetAttributes(fPath) And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
            ' The flag is known to be set here, so Xor clears it.
            IO.File.SetAttributes(fPath, IO.File.GetAttributes(fPath) Xor IO.FileAttributes.ReadOnly)
        End If

        Dim XML As String = ""

        Try
            XML = FileIO.FileSystem.ReadAllText(fPath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, appTitle)
            Return False
        End Try

        Return importPropertiesFromString(XML, actionTag, actionEndTag, fPath, debug)

    End Function

    Friend Function importPropertiesFromString(XML As String, actionTag As setXMLTag, actionEndTag As endXMLTag, fPath As String, Optional debug As Boolean = False) As Boolean

        ' xmlParent starts with Nothing so top-level callbacks can Peek without checking for an
        ' empty stack.
        xmlSection = New Stack(Of String)
        xmlParent = New Stack(Of Object)
        xmlParent.Push(Nothing)
        elemName = ""
        elemValue = ""
        elemAttr.Clear()

        ' Drops the existing declaration, so it is removed before a fresh one is added below.
        Dim declStart As Integer = XML.IndexOf("<?xml ")
        If declStart > -1 Then
            Dim declEnd As Integer = XML.IndexOf("?>", declStart)
            If declEnd > -1 Then
                ' The +2 covers "?>": for <?xml version="1.0"?> at index 0, declEnd is 19 and 21
                ' characters are removed.
                XML = XML.Remove(declStart, declEnd + 2 - declStart)
            End If
        End If

        If Not XML.Contains("<pcs_root>") Then
            ' A single root lets input with several top-level elements parse.
            XML = "<pcs_root>" & XML & "</pcs_root>"
        End If

        XML = "<?xml version=""1.0"" encoding=""UTF-8""?>" & XML

        Dim xmlTextReader As New Xml.XmlTextReader(New IO.StringReader(XML))
        ' No external entities or DTDs are fetched while parsing.
        xmlTextReader.XmlResolver = Nothing
        ' In debug mode exceptions reach the caller or debugger; otherwise they become a message
        ' and a False result.
        If debug Then
            parseXML(xmlTextReader, actionTag, actionEndTag, debug)
        Else
            Try
                parseXML(xmlTextReader, actionTag, actionEndTag, debug)
            Catch ex As Exception
                MsgBox("Error parsing " & IO.Path.GetFileName(fPath) & " : " & ex.ToString)
                Return False
            End Try
        End If
        xmlTextReader.Close()
        Return True

    End Function

    Friend Sub parseXML(XmlTextReader As Xml.XmlTextReader, actionTag As setXMLTag, actionEndTag As endXMLTag, debug As Boolean)

        With XmlTextReader
            .WhitespaceHandling = Xml.WhitespaceHandling.None
            Do While .Read()
                Select Case .NodeType
                    Case Xml.XmlNodeType.Element
                        ' For <a x="1"><b>2</b></a>, a is handed over with value "" and attribute
                        ' x when <b> starts. b goes out with "2" at its end tag, then endXMLTag
                        ' runs for "b" and then for "a".
                        If elemName <> "" Then
                            setTag(actionTag, debug)
                        End If
                        elemName = .Name
                        ' Read before moving to the attributes, because IsEmptyElement is false
                        ' while the reader sits on an attribute.
                        Dim isempty As Boolean = .IsEmptyElement

                        'Save any attributes for processing
                        While .MoveToNextAttribute()
                            elemAttr.Add(.Name.ToLower, .Value)
                        End While

                        If isempty Then
                            ' A self-closing element produces no EndElement node, so it is
                            ' delivered and ended at once.
                            actionTag(elemName, elemValue, elemAttr, debug)
                            If actionEndTag IsNot Nothing Then
                                'If pending End Tag action
                                actionEndTag(elemName)
                            End If
                            elemName = ""
                            elemValue = ""
                            elemAttr.Clear()
                        End If

                    Case Xml.XmlNodeType.Text
                        'Save the text for processing
                        elemValue = .Value

                    Case Xml.XmlNodeType.EndElement
                        If elemName <> "" Then
                            setTag(actionTag, debug)
                        End If
                        'End of the element - if there is a pending End Tag action then resolve it
                        If actionEndTag IsNot Nothing Then
                            actionEndTag(.Name)
                        End If

                End Select

            Loop
        End With

    End Sub

    Private Sub setTag(actionTag As setXMLTag, debug As Boolean)

        ' The callback's Boolean result is not used here.
        actionTag(elemName, elemValue, elemAttr, debug)
        elemName = ""
        elemValue = ""
        elemAttr.Clear()

    End Sub

    Public xmlSection As Stack(Of String)
    Public xmlParent As Stack(Of Object)

    Friend Delegate Function setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean) As Boolean
    Friend Delegate Sub endXMLTag(Tag As String)

    Friend Function getXMLparm(parms As Dictionary(Of String, String), name As String) As String

        ' A missing attribute and an empty one both give "".
        If parms.ContainsKey(name.ToLower) Then
            Return parms(name.ToLower)
        Else
            Return ""
        End If

    End Function

    Friend Function misplacedXMLTagMessage(tag As String) As Boolean

        ' Both helpers return False so a callback can return their result directly.
        xmlErrrorMessage("Misplaced " & tag.ToUpper & " tag")

        Return False

    End Function

    Friend Function badXMLTagMessage(tag As String) As Boolean

        xmlErrrorMessage("Error caused by " & tag.ToUpper & " tag")

        Return False

    End Function

    Private Sub xmlErrrorMessage(msg As String)

        Dim section = ""
        If xmlSection.Count > 0 Then
            ' Gives messages such as "Misplaced FOO tag in BAR of file.xml - continue?".
            section = xmlSection.Peek.ToUpper & " of "
        End If
        If MsgBox(msg & " in " &
                  section & fileName & " - continue?", vbYesNo, My.Application.Info.Title) _
            = vbNo Then
            End
        End If

    End Sub

End Module

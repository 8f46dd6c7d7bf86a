' Reads an XML file and hands its elements one by one to callbacks supplied by the caller.
' readXMLFile finds the file, moves it off a CD-ROM to a folder the user picks if needed, clears
' its read-only flag and loads the text. importPropertiesFromString then resets the shared state
' and puts the text under a single root, and parseXML walks its nodes. Module fields hold the
' element being assembled and the file name, and the error-message helpers read the top of
' xmlSection.
Option Compare Text

Imports System.Xml

Module modReadWriteXML
    Friend xmlSection As Stack(Of String)
    Friend xmlParent As Stack(Of Object)
    Private fileName As String = ""
    Private elemName As String = ""
    Private elemValue As String = ""
    Private elemAttr As New Dictionary(Of String, String)

    Friend Delegate Function setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean) As Boolean

    Friend Delegate Sub endXMLTag(ByVal Tag As String)

    ''' <summary>
    ''' fPath is ByRef, so after a CD-ROM copy the caller sees the new hard-drive path. Returns
    ''' False when the file is missing, the copy is cancelled, or reading or parsing fails.
    ''' </summary>
    Friend Function readXMLFile(ByRef fPath As String, ByVal actionTag As setXMLTag, ByVal actionEndTag As endXMLTag, Optional ByVal debug As Boolean = False, Optional ByVal copyCD As Boolean = False) As Boolean
        fileName = IO.Path.GetFileName(fPath)

        If Not FileIO.FileSystem.FileExists(fPath) Then
            Return False
        End If
        Dim isCDrom As Boolean = False
        If Not IO.Path.GetPathRoot(fPath).StartsWith("\\") Then
            isCDrom = (New IO.DriveInfo(IO.Path.GetPathRoot(fPath)).DriveType = IO.DriveType.CDRom)
            If isCDrom Then ' need to copy data from CD to hard drive
                Dim newPath As String = copyToHardDrive(fPath)
                If newPath = "" Then
                    Return False
                Else
                    fPath = newPath
                    isCDrom = False
                End If
            End If
        End If
        If Not isCDrom Then
            ' XOR clears only the read-only bit and leaves the other attributes as they were.
            If (IO.File.GetAttributes(fPath) And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
                IO.File.SetAttributes(fPath, IO.File.GetAttributes(fPath) Xor IO.FileAttributes.ReadOnly)
            End If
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

    Friend Function importPropertiesFromString(ByVal XML As String, ByVal actionTag As setXMLTag, ByVal actionEndTag As endXMLTag, ByVal fPath As String, Optional ByVal debug As Boolean = False) As Boolean
        xmlSection = New Stack(Of String)
        xmlParent = New Stack(Of Object)
        ' Starts with one Nothing, so a callback peeking at the parent at top level gets Nothing
        ' rather than an empty-stack exception.
        xmlParent.Push(Nothing)
        elemName = ""
        elemValue = ""
        elemAttr.Clear()

        ' Drops the existing declaration, so it is removed before a fresh one is added below.
        Dim declStart As Integer = XML.IndexOf("<?xml ")
        If declStart > -1 Then
            Dim declEnd As Integer = XML.IndexOf("?>", declStart)
            If declEnd > -1 Then
                ' The removed length runs through the closing '?>': for "<?xml
                ' version='1.0'?><a/>", declStart is 0 and declEnd is 19, so 21 characters go.
                XML = XML.Remove(declStart, declEnd + 2 - declStart)
            End If
        End If

        ' Wrapping gives a single root when the text holds several top-level elements. pcs_root is
        ' then reported to actionTag like any other element.
        If Not XML.Contains("<pcs_root>") Then
            XML = "<pcs_root>" & XML & "</pcs_root>"
        End If

        XML = "<?xml version=""1.0"" encoding=""UTF-8""?>" & XML

        Dim reader As XmlTextReader = New XmlTextReader(New IO.StringReader(XML))

        ' In debug mode, exceptions from parsing or from the callbacks reach the caller instead of
        ' becoming a message box and False.
        If debug Then
            parseXML(reader, actionTag, actionEndTag, debug)
        Else
            Try
                parseXML(reader, actionTag, actionEndTag, debug)
            Catch ex As Exception
                MsgBox("Error parsing " & IO.Path.GetFileName(fPath) & " : " & ex.ToString)
                Return False
            End Try
        End If
        reader.Close()
        Return True
    End Function

    ''' <summary>
    ''' An element is reported late, when the next element starts (with empty text) or when its end
    ''' tag arrives (with the last text read). Empty elements are reported at once. E.g. &lt;a
    ''' x='1'&gt;&lt;b&gt;hi&lt;/b&gt;&lt;/a&gt; calls actionTag(a, '', {x:1}), then actionTag(b,
    ''' 'hi', {}), then endTag b and endTag a.
    ''' </summary>
    Friend Sub parseXML(ByVal XmlTextReader As XmlTextReader, ByVal actionTag As setXMLTag, ByVal actionEndTag As endXMLTag, ByVal debug As Boolean)
        With XmlTextReader
            .WhitespaceHandling = WhitespaceHandling.None
            Do While .Read
                Select Case .NodeType
                    Case XmlNodeType.Element
                        If elemName <> "" Then
                            setTag(actionTag, debug)
                        End If
                        elemName = .Name
                        ' This is read before moving onto the attributes, because afterwards the
                        ' reader sits on an attribute node.
                        Dim isEmptyElement As Boolean = .IsEmptyElement
                        Do While .MoveToNextAttribute
                            ' Keys are lower-cased, so two attributes that differ only in case
                            ' make Add throw.
                            elemAttr.Add(.Name.ToLower, .Value)
                        Loop
                        If isEmptyElement Then
                            ' Both callbacks fire now because no EndElement node follows an empty
                            ' element.
                            actionTag(elemName, elemValue, elemAttr, debug)
                            If Not actionEndTag Is Nothing Then
                                actionEndTag(elemName)
                            End If
                            elemName = ""
                            elemValue = ""
                            elemAttr.Clear()
                        End If
                    Case XmlNodeType.Text
                        elemValue = .Value
                    Case XmlNodeType.EndElement
                        If elemName <> "" Then
                            setTag(actionTag, debug)
                        End If
                        If Not actionEndTag Is Nothing Then
                            actionEndTag(.Name)
                        End If
                End Select
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Clearing all three fields keeps one element's text and attributes from carrying over into
    ''' the next.
    ''' </summary>
    Private Sub setTag(ByVal actionTag As setXMLTag, ByVal debug As Boolean)
        actionTag(elemName, elemValue, elemAttr, debug)
        elemName = ""
        elemValue = ""
        elemAttr.Clear()
    End Sub

    ''' <summary>
    ''' Lower-cases the name to match the keys parseXML stores. A missing attribute gives an empty
    ''' string.
    ''' </summary>
    Friend Function getXMLparm(ByVal parms As Dictionary(Of String, String), ByVal name As String) As String
        Return If(parms.ContainsKey(name.ToLower), parms(name.ToLower), "")
    End Function

    ''' <summary>
    ''' Reopens the folder dialog until a folder that is not on a CD is accepted, and Cancel returns
    ''' an empty string. The whole folder holding cdPath is copied into the chosen folder, and the
    ''' same file name under it is returned.
    ''' </summary>
    Private Function copyToHardDrive(ByRef cdPath As String) As String
        MsgBox("You need to copy the data from the CD to your hard drive", , My.Application.Info.Title)
        Dim fbd As New Windows.Forms.FolderBrowserDialog
        Dim abort As Boolean = False
        Do
            abort = False
            With fbd
                .Description = "Create or select the folder to which you would like the data copied"
                .SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                .ShowNewFolderButton = True
            End With
            If fbd.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Return ""
            End If
            If New IO.DriveInfo(IO.Path.GetPathRoot(fbd.SelectedPath)).DriveType <> IO.DriveType.CDRom Then
                ' A file at the drive root means the whole disc is copied, so only an empty folder
                ' is accepted. Otherwise an existing folder is deleted with all its contents once
                ' the user agrees.
                If FileIO.FileSystem.GetParentPath(cdPath) = IO.Path.GetPathRoot(cdPath) Then
                    If getDirectoryInfo(fbd.SelectedPath).GetFiles.Length > 0 Or getDirectoryInfo(fbd.SelectedPath).GetDirectories.Length > 0 Then
                        MsgBox("Create or select an empty folder", , My.Application.Info.Title)
                        abort = True
                    End If
                Else
                    If FileIO.FileSystem.DirectoryExists(fbd.SelectedPath) Then
                        If MsgBox("Overwrite the existing folder " & fbd.SelectedPath & "?", MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.No Then
                            abort = True
                        Else
                            FileIO.FileSystem.DeleteDirectory(fbd.SelectedPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
                        End If
                    End If
                End If
                If Not abort Then
                    Exit Do
                End If
            End If
        Loop
        FileIO.FileSystem.CopyDirectory(FileIO.FileSystem.GetParentPath(cdPath), fbd.SelectedPath)
        Return IO.Path.Combine(fbd.SelectedPath, FileIO.FileSystem.GetName(cdPath))
    End Function

    ''' <summary>
    ''' Returns False so a callback can report the error and return in one statement.
    ''' </summary>
    Friend Function misplacedXMLTagMessage(ByVal tag As String) As Boolean
        xmlErrrorMessage("Misplaced " & tag.ToUpper & " tag")
        Return False
    End Function

    Friend Function badXMLTagMessage(ByVal tag As String) As Boolean
        xmlErrrorMessage("Error caused by " & tag.ToUpper & " tag")
        Return False
    End Function

    Private Sub xmlErrrorMessage(ByVal msg As String)
        Dim stk As String = ""
        If xmlSection.Count > 0 Then
            ' The innermost section name, upper-cased, comes before the file name set by the last
            ' readXMLFile call.
            stk = xmlSection.Peek.ToUpper & " of "
        End If
        ' Answering No ends the whole application at once.
        If MsgBox(msg & " in " & stk & fileName & " - continue?", MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.No Then
            End
        End If
    End Sub
End Module

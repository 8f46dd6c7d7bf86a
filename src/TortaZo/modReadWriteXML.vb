' Parses XML from a file or a string and feeds it, element by element, to delegates supplied by
' the caller. readXMLFile resolves the path, copying a file found on a CD-ROM to a folder the user
' chooses, then reads the text and passes it to importPropertiesFromString. That function
' normalizes the text and runs parseXML over an XmlTextReader. An element's name, text and
' attributes are held in module fields until the next start or end tag shows it is complete, then
' handed to the start delegate. The xmlSection and xmlParent stacks are reset for every import and
' are maintained by the delegates themselves.
Option Compare Text
Option Explicit On

Imports System.Xml

Module modReadWriteXML
    Friend Delegate Function setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean) As Boolean
    Friend Delegate Sub endXMLTag(Tag As String)
    ''' <summary>
    ''' Name of the file last read, shown in the error prompts.
    ''' </summary>
    Private fileName As String = ""
    Private elemName As String = ""
    Private elemValue As String = ""
    Private elemAttr As New Dictionary(Of String, String)
    ''' <summary>
    ''' Shared with the tag handlers: the tag names and the objects of the sections currently open.
    ''' </summary>
    Public xmlSection As Stack(Of String)
    Public xmlParent As Stack(Of Object)

    Friend Function readXMLFile(ByRef fPath As String, actionTag As setXMLTag, actionEndTag As endXMLTag,
                                Optional ByVal debug As Boolean = False, Optional copyCD As Boolean = False) As Boolean

        fileName = IO.Path.GetFileName(fPath)

        If Not FileIO.FileSystem.FileExists(fPath) Then
            Return False
        End If

        Dim cdRom As Boolean = False

        'if path root starts with "\", we're looking at a network PC
        If Not (IO.Path.GetPathRoot(fPath)).StartsWith("\") Then
            ' Only local drives are checked for CD-ROM type. The copy's path replaces fPath, which
            ' is ByRef, so the caller ends up with the copied path.
            cdRom = (FileIO.FileSystem.GetDriveInfo(IO.Path.GetPathRoot(fPath)).DriveType = IO.DriveType.CDRom)
            If cdRom Then
                Dim str As String = copyToHardDrive(fPath)
                If str = "" Then
                    Return False
                Else
                    fPath = str
                    cdRom = False
                End If
            End If
        End If

        If Not cdRom Then
            ' Xor removes the read-only flag here only because this test shows it is set.
            If (IO.File.GetAttributes(fPath) And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
                IO.File.SetAttributes(fPath, IO.File.GetAttributes(fPath) Xor IO.FileAttributes.ReadOnly)
            End If
        End If

        Dim XML As String = ""

        Try
            XML = FileIO.FileSystem.ReadAllText(fPath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "PhotoComp")
            Return False
        End Try

        Return importPropertiesFromString(XML, actionTag, actionEndTag, fPath, debug)

    End Function
    Friend Function importPropertiesFromString(XML As String, actionTag As setXMLTag, actionEndTag As endXMLTag,
                                               fPath As String, Optional ByVal debug As Boolean = False) As Boolean

        xmlSection = New Stack(Of String)
        xmlParent = New Stack(Of Object)
        ' A Nothing at the bottom lets handlers Peek a parent even for top-level elements.
        xmlParent.Push(Nothing)
        elemName = ""
        elemValue = ""
        elemAttr.Clear()

        ' Drops the existing declaration, so it is removed before a fresh one is added below.
        Dim declStart As Integer = XML.IndexOf("<?xml ")
        ' Example: for <?xml version="1.0"?><a/>, declStart is 0 and "?>" is at 19, so 21
        ' characters are removed and <a/> remains.
        If declStart > -1 Then
            Dim declEnd As Integer = XML.IndexOf("?>", declStart)
            If declEnd > -1 Then
                XML = XML.Remove(declStart, declEnd + 2 - declStart)
            End If
        End If
        ' Wrapping gives fragments with several top-level elements the single root that
        ' XmlTextReader needs; the check is an exact-text match.
        If Not XML.Contains("<pcs_root>") Then XML = "<pcs_root>" & XML & "</pcs_root>"
        XML = "<?xml version=""1.0"" encoding=""UTF-8""?>" & XML

        Dim XmlTextReader As XmlTextReader
        XmlTextReader = New XmlTextReader(New IO.StringReader(XML))
        ' Clearing the resolver stops the reader from fetching external DTDs or entities.
        XmlTextReader.XmlResolver = Nothing

        ' In debug mode, parse errors propagate to the caller instead of becoming a message and a
        ' False result.
        If debug Then

            parseXML(XmlTextReader, actionTag, actionEndTag, debug)

        Else

            Try
                parseXML(XmlTextReader, actionTag, actionEndTag, debug)
            Catch ex As Exception
                MsgBox("Error parsing " & IO.Path.GetFileName(fPath) & " : " & ex.ToString)
                Return False
            End Try

        End If

        XmlTextReader.Close()

        Return True

    End Function

    Friend Sub parseXML(XmlTextReader As XmlTextReader, actionTag As setXMLTag, actionEndTag As endXMLTag, debug As Boolean)

        With XmlTextReader
            .WhitespaceHandling = WhitespaceHandling.None
            While .Read()
                Select Case .NodeType
                    Case XmlNodeType.Element

                        ' A pending element is flushed with no text when a child starts, so a
                        ' container reaches the handler before its children.
                        If elemName <> "" Then
                            setTag(actionTag, debug)
                        End If

                        elemName = .Name

                        Dim emptyElem As Boolean = .IsEmptyElement

                        'Retrieve attributes
                        While .MoveToNextAttribute
                            ' Names are lowercased to match getXMLparm; two attributes that differ
                            ' only in case make Add throw.
                            elemAttr.Add(.Name.ToLower, .Value)
                        End While

                        ' An empty element produces no EndElement node, so both delegates are
                        ' called here at once.
                        If emptyElem Then
                            actionTag(elemName, elemValue, elemAttr, debug)
                            If actionEndTag IsNot Nothing Then
                                actionEndTag(elemName)
                            End If
                            elemName = ""
                            elemValue = ""
                            elemAttr.Clear()
                        End If

                    Case XmlNodeType.Text

                        ' The text is kept until the closing tag flushes the element.
                        elemValue = .Value

                    Case XmlNodeType.EndElement

                        ' Only a leaf element can still be pending here, because a container was
                        ' flushed when its first child started.
                        If elemName <> "" Then
                            setTag(actionTag, debug)
                        End If

                        If actionEndTag IsNot Nothing Then

                            actionEndTag(.Name)

                        End If

                End Select

            End While
        End With

    End Sub

    Private Sub setTag(actionTag As setXMLTag, debug As Boolean)

        ' The handler's Boolean result is discarded, so a False does not stop the parse.
        actionTag(elemName, elemValue, elemAttr, debug)
        elemName = ""
        elemValue = ""
        elemAttr.Clear()

    End Sub

    Friend Function getXMLparm(parms As Dictionary(Of String, String), name As String) As String
        ' A missing attribute yields an empty string rather than an error.
        If parms.ContainsKey(name.ToLower) Then
            Return parms(name.ToLower)
        Else
            Return ""
        End If
    End Function


    Private Function copyToHardDrive(ByRef cdPath As String) As String

        MsgBox("You need to copy the data from the CD to your hard drive",
               , My.Application.Info.Title)

        Dim backupFld As FolderBrowserDialog = New FolderBrowserDialog

        Dim abort As Boolean = False
        ' Repeats until the user cancels, which returns "", or picks a destination not on a CD-ROM
        ' that passes the checks below. Choosing a CD-ROM folder just reopens the dialog.
        Do
            abort = False
            With backupFld
                .Description = "Create or select the folder to which you would like the data copied"
                .SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                .ShowNewFolderButton = True
                If .ShowDialog = DialogResult.Cancel Then
                    Return ""
                End If
                If Not FileIO.FileSystem.GetDriveInfo(IO.Path.GetPathRoot(.SelectedPath)).DriveType = IO.DriveType.CDRom Then

                    ' The whole parent folder is copied later, so when the file sits at the drive
                    ' root the entire disc is copied and an empty target is required.
                    If FileIO.FileSystem.GetParentPath(cdPath) = IO.Path.GetPathRoot(cdPath) Then
                        'this is the root of a CD, or the root of a subfolder

                        If (FileIO.FileSystem.GetDirectoryInfo(.SelectedPath).GetFiles.Length > 0) _
                              Or (FileIO.FileSystem.GetDirectoryInfo(.SelectedPath).GetDirectories.Length > 0) Then
                            MsgBox("Create or select an empty folder", , My.Application.Info.Title)
                            abort = True
                        End If

                    Else
                        'this is a file, being copied to the root of a folder
                        If FileIO.FileSystem.DirectoryExists(.SelectedPath) Then
                            If MsgBox("Overwrite the existing folder " & .SelectedPath & "?",
                                      MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.No Then
                                abort = True
                                'we can get away with this, because any directories under the backup folder
                                'can be safely less restrictive than the inbound root directory (folder/folder rather than folder/softwarefile)
                            Else
                                ' Answering Yes deletes the chosen folder and everything in it
                                ' before the copy.
                                FileIO.FileSystem.DeleteDirectory(.SelectedPath,
                                                      FileIO.DeleteDirectoryOption.DeleteAllContents)
                            End If
                        End If
                    End If
                    If Not abort Then Exit Do
                End If
            End With
        Loop

        ' Copies the file's whole folder, then returns the file's path inside the copy.
        FileIO.FileSystem.CopyDirectory(FileIO.FileSystem.GetParentPath(cdPath), backupFld.SelectedPath)
        Return IO.Path.Combine(backupFld.SelectedPath, FileIO.FileSystem.GetName(cdPath))

    End Function


    Friend Function misplacedXMLTagMessage(tag As String) As Boolean

        xmlErrrorMessage("Misplaced " & tag.ToUpper & " tag")
        Return False

    End Function

    Friend Function badXMLTagMessage(tag As String) As Boolean

        xmlErrrorMessage("Error caused by " & tag.ToUpper & " tag")
        Return False

    End Function

    Private Sub xmlErrrorMessage(msg As String)

        Dim sectionMsg As String = ""
        ' The innermost open section's tag name is added for context, for example "COMPONENT of ".
        If xmlSection.Count > 0 Then
            sectionMsg = xmlSection.Peek.ToUpper & " of "
        End If

        ' Answering No runs End, which stops the whole application at once.
        If MsgBox(msg & " in " & sectionMsg & fileName & " - continue?",
                      MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.No Then
            End
        End If

    End Sub


End Module

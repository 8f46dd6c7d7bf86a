' Builds indented XML text in memory and saves it to a file. Each start tag is held open in
' elemLine so attributes can still be added. The next start tag, element string or end call closes
' it with '>' and deepens the indent, unless WriteEndElement comes first and closes it as a
' self-closing tag. elemStack holds the open tag names, and WriteEndDocument writes out the
' finished text.
Option Compare Text

Public Class clsXMLwriter
    Private _xml As New System.Text.StringBuilder
    Private Const inInc As Integer = 5
    Private offset As Integer = 0
    Private elemStack As New Stack
    Private elemLine As String = ""
    Private currTag As String = ""
    Private _path As String = ""
    Private _append As Boolean = False
    ''' <summary>
    ''' Shared by all writers: when set, indent and newline both return empty strings, so output
    ''' becomes one unbroken line.
    ''' </summary>
    Friend Shared xmlOutputCompact As Boolean = False

    Public ReadOnly Property xml As String
        Get
            Return _xml.ToString
        End Get
    End Property

    Public Sub New(Optional ByVal path As String = "", Optional ByVal append As Boolean = False)
        _path = path
        _append = append
        offset = 0
    End Sub

    ''' <summary>
    ''' A still-pending parent tag is flushed first, so this child nests one level deeper.
    ''' </summary>
    Friend Sub WriteStartElement(ByVal tag As String)
        setElemLine()
        elemLine = indent() & "<" & tag
        elemStack.Push(tag)
        currTag = tag
    End Sub

    Friend Sub WriteAttributeString(ByVal lit As String, ByVal value As String)
        elemLine &= " " & lit & "=""" & convertValue(value) & """"
    End Sub

    Friend Sub WriteElementString(ByVal lit As String, ByVal value As String)
        setElemLine()
        _xml.Append(indent() & "<" & lit & ">" & convertValue(value) & "</" & lit & ">" & newline())
        currTag = ""
    End Sub

    ''' <summary>
    ''' '&amp;' is replaced first so the ampersands of entities added afterwards are not escaped
    ''' again.
    ''' </summary>
    Private Function convertValue(ByVal v As String) As String
        Return v.Replace("&", "&amp;").Replace(">", "&gt;").Replace("<", "&lt;").Replace("""", "&quot;")
    End Function

    Friend Sub WriteEndElement()
        If elemStack.Count > 0 Then
            ' The stack top still equals currTag only if nothing was written since that start tag.
            ' E.g. Start a, Start b, End, End gives '<a>', '     <b />', '</a>'.
            If currTag = elemStack.Peek Then
                _xml.Append(elemLine & " />" & newline())
                elemStack.Pop()
                elemLine = ""
            Else
                setElemLine()
                ' Offset drops before indenting so the closing tag lines up with its start tag.
                offset -= 1
                _xml.Append(indent() & "</" & elemStack.Pop() & ">" & newline())
            End If
        End If
        currTag = ""
    End Sub

    ''' <summary>
    ''' With a path and content, writes through outputWriter, adding the XML declaration only when
    ''' not appending. With nothing built, a non-appending writer sends any existing file at the
    ''' path to the recycle bin.
    ''' </summary>
    Friend Sub WriteEndDocument()
        If _path <> "" And _xml.Length > 0 Then
            Try
                Dim p As New outputWriter("", ".csv", "", _path, _append, "", False)
                If Not p.OK Then
                    Exit Sub
                End If
                If Not _append Then
                    p.writeLine("<?xml version=""1.0"" encoding=""UTF-8""?>")
                End If
                p.write(_xml.ToString)
                p.close()
                p = Nothing
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, appTitle)
            End Try
        Else
            If Not _append Then
                If FileIO.FileSystem.FileExists(_path) Then
                    FileIO.FileSystem.DeleteFile(_path, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                End If
            End If
        End If
    End Sub

    Private Function indent() As String
        If offset > 0 Then
            ' Five spaces per level, e.g. depth 3 gives 15 spaces.
            Return IIf(xmlOutputCompact, "", Space(inInc * offset))
        Else
            Return ""
        End If
    End Function

    Private Function newline() As String
        Return IIf(xmlOutputCompact, "", vbCrLf)
    End Function

    Private Sub setElemLine()
        If elemLine <> "" Then
            _xml.Append(elemLine & ">" & newline())
            offset += 1
            elemLine = ""
        End If
    End Sub
End Class

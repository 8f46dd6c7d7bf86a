' Builds indented XML text in memory through start-element, attribute, text-element and
' end-element calls, then WriteEndDocument saves it to a file. A start tag is held open in
' elemLine so attributes can still be added. The next child, text element or end call closes it,
' either with ">" (raising the indent) or as a self-closing "/>" when nothing was written inside.
' A stack of open tag names supplies the closing tags. Calls must follow XML nesting, with
' attributes coming straight after their start element.
Option Compare Text

Public Class clsXMLwriter

    Public ReadOnly Property xml As String
        Get
            Return _xml.ToString
        End Get
    End Property

    Private _xml As New System.Text.StringBuilder
    ''' <summary>
    ''' Spaces per nesting level, so at offset 2 a line is indented by 10 spaces.
    ''' </summary>
    Private Const inInc = 5
    Private offset As Integer = 0
    Private elemStack As New Stack
    ''' <summary>
    ''' Pending start tag plus its attributes, not yet appended to _xml because it is unknown
    ''' whether it will be self-closing.
    ''' </summary>
    Private elemLine As String = ""
    ''' <summary>
    ''' Last started tag, cleared once anything else is written, which lets WriteEndElement spot an
    ''' element with no content.
    ''' </summary>
    Private currTag As String = ""
    Private _path As String = ""
    Private _append As Boolean = False

    Sub New(Optional path As String = "", Optional append As Boolean = False)
        _path = path
        _append = append
        offset = 0
    End Sub

    Friend Sub WriteStartElement(tag As String)
        setElemLine()
        elemLine = indent() & "<" & tag
        elemStack.Push(tag)
        currTag = tag
    End Sub

    Friend Sub WriteAttributeString(lit As String, value As String)
        ' Only takes effect between WriteStartElement and the next write, while the start tag is
        ' still pending.
        elemLine &= " " & lit & "=""" & convertValue(value) & """"
    End Sub

    Friend Sub WriteElementString(lit As String, value As String)
        setElemLine()
        _xml.Append(indent() & "<" & lit & ">" & convertValue(value) & "</" & lit & ">" & vbCrLf)
        currTag = ""
    End Sub

    Private Function convertValue(v As String) As String
        Return v.Replace("&", "&amp;").Replace(">", "&gt;").Replace("<", "&lt;").Replace("""", "&quot;")
    End Function

    Friend Sub WriteEndElement()
        If elemStack.Count > 0 Then
            ' Start "a" then End gives "<a />"; Start "a", Start "b", End, End gives "<a>", "
            ' <b />", "</a>".
            If currTag = elemStack.Peek Then
                _xml.Append(elemLine & " />" & vbCrLf)
                elemStack.Pop()
                elemLine = ""
            Else
                ' Flushes any pending start tag first, then steps the indent back so the closing
                ' tag lines up with its start tag.
                setElemLine()
                offset -= 1
                _xml.Append(indent() & "</" & elemStack.Pop & ">" & vbCrLf)
            End If
        End If
        currTag = ""
    End Sub

    Friend Sub WriteEndDocument()

        ' With a path and some content the text is written out, and the declaration is added only
        ' when starting a new file rather than appending.
        If _path <> "" And _xml.Length > 0 Then
            Dim writer As outputWriter = Nothing
            Try
                writer = New outputWriter("", ".csv",
                                   "", _path,
                                   _append,
                                   "", False)
                If Not writer.OK Then Return
                If _append = False Then
                    writer.writeLine("<?xml version=""1.0"" encoding=""UTF-8""?>")
                End If
                writer.write(_xml.ToString)
                writer.close()
                writer = Nothing
            Catch ex As Exception
                ' The writer is closed on failure, ignoring any error from the close itself, and
                ' the original error is shown.
                If writer IsNot Nothing Then
                    Try
                        writer.close()
                    Catch
                    End Try
                End If
                MsgBox(ex.Message, MsgBoxStyle.Critical, appTitle)
            End Try
        Else
            ' With no content and no append, an existing file at the path is sent to the recycle
            ' bin, so no stale output remains.
            If _append = False AndAlso FileIO.FileSystem.FileExists(_path) Then
                FileIO.FileSystem.DeleteFile(_path, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
            End If
        End If

    End Sub

    Private Function indent() As String
        If offset > 0 Then
            Return Space(inInc * offset)
        Else
            Return ""
        End If
    End Function

    Private Sub setElemLine()

        ' The pending tag gets content, so it is closed with ">" and everything after it is
        ' indented one level deeper.
        If elemLine <> "" Then
            _xml.Append(elemLine & ">" & vbCrLf)
            offset += 1
            elemLine = ""
        End If

    End Sub

End Class

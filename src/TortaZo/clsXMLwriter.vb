' Builds indented XML text in a StringBuilder through calls shaped like an XmlWriter, then can
' save it to a file. Each start tag is held open in elemLine so attributes can still be added. It
' is flushed with ">" only when a child is written, or closed as " />" if the element ends with
' nothing inside. elemStack, currTag and offset track the open elements, the empty-element case
' and the nesting depth.
Option Compare Text
Option Explicit On

Public Class clsXMLwriter
    Private _xml As New Text.StringBuilder
    ''' <summary>
    ''' Number of spaces per nesting level, so at offset 2 each line is indented 10 spaces.
    ''' </summary>
    Private Const inInc As Integer = 5
    Private offset As Integer = 0
    Private elemStack As New Stack
    Private elemLine As String = ""
    ''' <summary>
    ''' Name of the element started most recently with nothing written inside it yet. Any child
    ''' write or end clears it, which is how WriteEndElement knows whether to self-close.
    ''' </summary>
    Private currTag As String = ""
    Private _path As String = ""
    Private _append As Boolean = False

    Public ReadOnly Property xml As String
        Get
            Return _xml.ToString
        End Get
    End Property

    Public Sub New(Optional path As String = "",
                   Optional append As Boolean = False)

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

        elemLine &= " " & lit & "=""" & convertValue(value) & """"

    End Sub

    Friend Sub WriteElementString(lit As String, value As String)

        setElemLine()
        _xml.Append(indent() & "<" & lit & ">" & convertValue(value) & "</" & lit & ">" & vbCrLf)
        currTag = ""

    End Sub

    Private Function convertValue(v As String) As String

        ' The ampersand is replaced first so the entities added by the later replacements are not
        ' escaped a second time.
        Return v.Replace("&", "&amp;").Replace(">", "&gt;").Replace("<", "&lt;").Replace("""", "&quot;")

    End Function

    Friend Sub WriteEndElement()

        If elemStack.Count > 0 Then
            ' Example: start "a", attribute x=1, then end gives <a x="1" />. With
            ' WriteElementString("b","v") in between it gives <a x="1">, then <b>v</b> indented
            ' one level, then </a>.
            If currTag = elemStack.Peek Then
                _xml.Append(elemLine & " />" & vbCrLf)
                elemStack.Pop()
                elemLine = ""

            Else
                setElemLine()
                ' The depth was raised when this element's start line was flushed, so it is
                ' lowered before the closing tag is indented; self-closed elements never changed
                ' it.
                offset -= 1
                _xml.Append(indent() & "</" & elemStack.Pop & ">" & vbCrLf)
            End If
        End If

        currTag = ""

    End Sub

    Friend Sub WriteEndDocument()

        If _path <> "" And _xml.Length > 0 Then

            Try
                Dim outfile = New outputWriter("", ".csv", "", _path, _append, "", False)
                If Not outfile.OK Then Exit Sub
                ' The declaration is written only for a fresh file, since appended text continues
                ' a file that already has one.
                If Not _append Then outfile.writeLine("<?xml version=""1.0"" encoding=""UTF-8""?>")
                outfile.write(_xml.ToString)
                outfile.close()
                outfile = Nothing
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "PhotoComp")
            End Try

        Else
            ' With no path or nothing buffered, and not appending, any existing file at _path is
            ' sent to the recycle bin, so no earlier output is left in place.
            If Not _append Then
                If FileIO.FileSystem.FileExists(_path) Then
                    FileIO.FileSystem.DeleteFile(_path, FileIO.UIOption.OnlyErrorDialogs,
                                                    FileIO.RecycleOption.SendToRecycleBin)
                End If
            End If
        End If

    End Sub

    Private Function indent() As String
        If offset > 0 Then
            Return Space(offset * inInc)
        Else
            Return ""
        End If
    End Function

    Private Sub setElemLine()
        If elemLine <> "" Then
            _xml.Append(elemLine & ">" & vbCrLf)
            offset += 1
            elemLine = ""
        End If
    End Sub

End Class

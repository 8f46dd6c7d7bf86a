Option Compare Text
''' <summary>
''' Writes a comma or tab delimited file that the user names, starting from name: add puts one
''' field on the line (with delim between fields), writeLine ends it. cancel is True when no file
''' was chosen.
''' </summary>
Public Class clsCSVexporter
    Public ReadOnly Property delim As String
    Public ReadOnly Property cancel As Boolean
    Private ReadOnly writer As outputWriter
    Private lineStarted As Boolean = False

    Public Sub New(name As String, delim As String)
        _delim = delim
        writer = New outputWriter(name, If(delim = vbTab, ".txt", ".csv"), "MyDocuments")
        _cancel = Not writer.OK
    End Sub

    Public Sub write(text As String)
        writer.write(text)
        lineStarted = True
    End Sub

    Public Sub writeLine(text As String)
        writer.writeLine(text)
        lineStarted = False
    End Sub

    ''' <summary>
    ''' Adds a field. In a comma file asText quotes it, so that a spreadsheet keeps a value such as a
    ''' phone number as it is; other values are quoted only when they hold the delimiter, a quote or
    ''' a line break. A tab file holds values as they are: its reader (readCSV) keeps quotes.
    ''' </summary>
    Public Sub add(value As String, asText As Boolean)
        If value Is Nothing Then value = ""
        If _delim <> vbTab AndAlso (asText OrElse value.Contains(_delim) OrElse value.Contains("""") OrElse value.Contains(vbCr) OrElse value.Contains(vbLf)) Then
            value = """" & value.Replace("""", """""") & """"
        End If
        write(If(lineStarted, _delim, "") & value)
    End Sub

    Public Sub close()
        writer.close()
    End Sub
End Class

' Reads a delimited text file into a list of rows, each a list of field strings, and can report
' the largest field count of any row. Line ends are normalised, the separator is taken from a
' leading sep= line or guessed from the first line holding a tab or comma, and fields are split
' outside quotes and then unquoted.
Option Compare Text

Module modReadCSV
    Friend Function readCSV(ByVal filePath As String, Optional ByVal trim As Boolean = True) As List(Of List(Of String))
        ' Overload for callers that do not need the column count.
        Dim columns As Integer = 0
        Return readCSV(filePath, columns, trim)
    End Function

    Friend Function readCSV(ByVal filePath As String, ByRef elemCount As Integer, Optional ByVal trim As Boolean = True) As List(Of List(Of String))
        ' Matches a comma only when the quotes after it pair up, so commas inside quoted fields
        ' stay: a,"b,c",d splits into a, "b,c" and d.
        Dim regex As New System.Text.RegularExpressions.Regex(",(?=(?:[^" & Chr(34) & "]*" & Chr(34) & "[^" & Chr(34) & "]*" & Chr(34) & ")*(?![^" & Chr(34) & "]*" & Chr(34) & "))")
        Dim table As New List(Of List(Of String))
        elemCount = 0
        ' A file reported in use gives an empty table.
        If fileInUse(filePath, True, True) Then Return table
        ' Lines are recognised by CR, and every LF is dropped first; a file without any CR has
        ' LF line ends, which become CR.
        Dim strtext As String = FileIO.FileSystem.ReadAllText(filePath, System.Text.Encoding.UTF8)
        strtext = If(strtext.Contains(vbCr), strtext.Replace(vbLf, ""), strtext.Replace(vbLf, vbCr))
        Dim sp() As Char = {ControlChars.Cr}
        ' RemoveEmptyEntries drops blank lines.
        Dim strlines As String() = strtext.Split(sp, StringSplitOptions.RemoveEmptyEntries)
        If strlines.Length = 0 Then Return table
        Dim startLine As Integer = 0
        ' The character after sep= becomes the separator, and that line is not read as data.
        If strlines(0).ToLower.StartsWith("sep=") Then
            sp(0) = CChar(strlines(0).Substring(4, 1))
            startLine = 1
            ' Fields are split on that separator, outside quotes.
            regex = New System.Text.RegularExpressions.Regex(System.Text.RegularExpressions.Regex.Escape(sp(0)) & regex.ToString.Substring(1))
        Else
            ' The first line with a tab or comma decides; if none has either, sp stays CR, the
            ' comma pattern still runs and each line becomes one field.
            For i As Integer = 0 To strlines.Length - 1
                If strlines(i).Contains(vbTab) Then
                    sp(0) = ControlChars.Tab
                    Exit For
                ElseIf strlines(i).Contains(",") Then
                    sp(0) = ","c
                    Exit For
                End If
            Next
        End If
        For i As Integer = startLine To strlines.Length - 1
            Dim parts As String()
            If sp(0) = vbTab Then
                parts = strlines(i).Split(ControlChars.Tab)
            Else
                parts = regex.Split(strlines(i))
            End If
            Dim row As New List(Of String)
            For Each s As String In parts
                If sp(0) <> vbTab AndAlso sp(0) <> vbCr Then
                    ' Outer quotes are removed and doubled quotes become single ones in files
                    ' with a separator other than tab.
                    If s.Length > 1 AndAlso s.StartsWith(Chr(34)) AndAlso s.EndsWith(Chr(34)) Then s = s.Substring(1, s.Length - 2)
                    s = s.Replace(Chr(34) & Chr(34), Chr(34))
                End If
                ' Trimming happens after unquoting, so spaces inside quotes are removed too, and a
                ' quoted field with spaces outside its quotes keeps its quotes.
                If trim Then
                    row.Add(s.Trim)
                Else
                    row.Add(s)
                End If
            Next
            table.Add(row)
            ' elemCount takes the longest row; shorter rows are not padded.
            If parts.Length > elemCount Then elemCount = parts.Length
        Next
        Return table
    End Function
End Module

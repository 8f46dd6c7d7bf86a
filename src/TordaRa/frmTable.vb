''' <summary>
''' Asks for the size of a table to insert into the text; tableHTML is its empty markup, one cell
''' per row and column, with a border when chosen.
''' </summary>
Public Class frmTable

    Public ReadOnly Property tableHTML() As String
        Get
            Dim html As String = "<table border='" & IIf(chkBorder.Checked, 1, 0) & "' cellpadding='4'>"
            For r As Integer = 1 To CInt(nudRows.Value)
                html &= "<tr>" & String.Concat(Enumerable.Repeat("<td>&nbsp;</td>", CInt(nudColumns.Value))) & "</tr>"
            Next
            Return html & "</table>"
        End Get
    End Property

End Class

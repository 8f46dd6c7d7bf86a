Option Compare Text
''' <summary>
''' Reads a comma or tab delimited file that the user chooses, one row at a time: read moves to the
''' next row and elems holds its fields. cancel is True when no file was chosen.
''' </summary>
Public Class clsCSVimporter
    Public ReadOnly Property cancel As Boolean = True
    Private ReadOnly rows As New List(Of List(Of String))
    Private rowNo As Integer = -1

    ''' <summary>
    ''' filter is the file dialog's filter; empty offers .csv and .txt files.
    ''' </summary>
    Public Sub New(filter As String)
        Using dlg As New OpenFileDialog With {.CheckFileExists = True, .Title = appTitle,
                .Filter = If(filter = "", "Comma or tab delimited files|*.csv;*.txt|All files|*.*", filter)}
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            rows = readCSV(dlg.FileName)
        End Using
        _cancel = False
    End Sub

    Public ReadOnly Property canRead As Boolean
        Get
            Return rowNo + 1 < rows.Count
        End Get
    End Property

    Public Sub read()
        rowNo += 1
    End Sub

    ''' <summary>
    ''' The fields of the row last read.
    ''' </summary>
    Public Function elems() As List(Of String)
        Return rows(rowNo)
    End Function
End Class

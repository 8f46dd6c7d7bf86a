' Opens a UTF-8 text file for writing, at a given path or one chosen in a save dialog, and lets
' callers write to it. The constructor builds the dialog filter from a comma-separated extension
' list, deletes any existing file unless appending, and retries the open until it works or the
' user cancels. OK reports whether a writer was opened; write and writeLine do nothing otherwise.
Option Compare Text

Imports System.IO
Imports System.Threading

Public Class outputWriter
    Dim _textWriter As TextWriter = Nothing
    Dim _filePath As String = ""
    Public ReadOnly Property OK() As Boolean
        Get
            Return _textWriter IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property filePath() As String
        Get
            Return _filePath
        End Get
    End Property
    Public ReadOnly Property fileName() As String
        Get
            If _filePath = "" Then Return ""
            Return IO.Path.GetFileName(filePath)
        End Get
    End Property

    Public Sub New(Optional ByVal fileName As String = "", Optional ByVal ext As String = ".csv", Optional ByVal initDir As String = "", Optional ByVal filePath As String = "", Optional ByVal append As Boolean = False, Optional ByVal title As String = "", Optional ByVal silent As Boolean = False)
        Dim filter As String = ""
        ' Each extension gets a dot if missing and a filter pair, so "csv,.txt" becomes
        ' "*.csv|*.csv|*.txt|*.txt".
        Dim eList As New List(Of String)(ext.Split(","c))
        If eList.Count = 0 Then eList.Add(".csv")
        For Each e In eList
            If e.Trim <> "" Then
                If Not e.StartsWith(".") Then e = "." & e
                filter &= IIf(filter = "", "", "|") & "*" & e & "|*" & e
            End If
        Next

        If filePath <> "" Then
            _filePath = filePath
        Else
            If title = "" Then title = appTitle

            Dim id As String = initDir
            ' Only MyDocuments and Desktop are mapped to folders; any other value, or one with a
            ' slash, is used as given.
            If initDir.Contains("/") = False Then
                Select Case initDir
                    Case "MyDocuments"
                        id = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                    Case "Desktop"
                        id = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                End Select
            End If

            Dim dlg As New SaveFileDialog

            With dlg
                .CheckPathExists = True
                ' No prompt, since an existing file is deleted below or appended to.
                .OverwritePrompt = False
                .InitialDirectory = id
                .FileName = fileName
                .AddExtension = True
                .DefaultExt = eList(0)
                .Filter = filter & "|All files|*.*"
                .Title = title

                Dim ans As DialogResult = .ShowDialog()
                ' On cancel no writer is opened, so OK stays False.
                If ans = DialogResult.Cancel Then
                    Exit Sub
                End If
                _filePath = .FileName
            End With
        End If

        If append = False Then deleteFile(_filePath, silent)

        Do
            Try
                _textWriter = FileIO.FileSystem.OpenTextFileWriter(_filePath, append, System.Text.Encoding.UTF8)
                Exit Do
            Catch ex As Exception
                ' Silent mode passes the error to the caller; otherwise Retry loops and Cancel
                ' leaves the writer Nothing.
                If silent Then Throw
                Dim ans As MsgBoxResult = MsgBox(ex.Message & vbCr & "attempting to write: " & _filePath, MsgBoxStyle.RetryCancel, appTitle)
                If ans = MsgBoxResult.Cancel Then
                    Me.close()
                    Exit Do
                End If
            End Try
        Loop

    End Sub

    Public Sub writeLine(Optional l As String = "")
        Me.write(l & vbCrLf)
    End Sub
    Public Sub write(Optional l As String = "")
        If _textWriter IsNot Nothing Then
            Try
                ' The lock keeps calls from several threads from mixing within one write; Finally
                ' releases it even when Write throws.
                Monitor.Enter(_textWriter)
                _textWriter.Write(l)
            Catch ex As Exception
                Throw
            Finally
                Monitor.Exit(_textWriter)
            End Try
        End If
    End Sub
    Private Function deleteFile(fpath As String, silent As Boolean) As Boolean
        Dim fi As New System.IO.FileInfo(fpath)
        If fi.Exists Then
            ' A file in use sets the shared abort flag and is kept, yet the constructor still goes
            ' on to open it.
            If fileInUse(fpath, Not silent, False) Then
                abort = True
                Return False
            End If

            fi.Delete()
        End If
        Return True
    End Function

    Public Sub close()
        ' Does nothing when no writer was opened; the field is not reset, so OK still reports True
        ' afterwards.
        _textWriter?.Close()
    End Sub

End Class

Option Compare Text
Imports System.Globalization
Imports System.IO

Module modTortaZo

    Friend Const appTitle As String = "PhotoComp"
    ''' <summary>
    ''' Returned by parseDate and parseDateEx for empty or unreadable input, so callers compare
    ''' against this date rather than testing for Nothing.
    ''' </summary>
    Friend Const cNoDate As Date = #1/1/1900#

    ''' <summary>
    ''' Set True by outputWriter when an existing target file stays locked; nothing in this module
    ''' resets it.
    ''' </summary>
    Friend abort As Boolean = False
    Friend currSection As clsSection = Nothing
    Friend coloursList As New List(Of String)

    ''' <summary>
    ''' Get system folder for data output
    ''' </summary>
    ''' <param name="fld">Name of optional sub-directory</param>
    ''' <returns></returns>
    Friend Function appDataFolder(ByVal fld As String) As String
        ' Path.Combine with an empty fld returns the base data folder itself.
        Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\IXRORIO", fld)
    End Function
    ''' <summary>
    ''' Check whether folders/files have been created for photo extraction
    ''' </summary>
    ''' <returns></returns>
    Friend Function hasPhotEx() As Boolean
        ' Only the folder's existence is checked, not its contents.
        Return FileIO.FileSystem.DirectoryExists(appDataFolder("PhotEx"))
    End Function
    ''' <summary>
    ''' Check whether folders/files have been created for photo comparison
    ''' </summary>
    ''' <returns></returns>
    Friend Function hasPhotoComp() As Boolean
        Return FileIO.FileSystem.DirectoryExists(appDataFolder(appTitle))
    End Function

    ''' <summary>
    ''' Populate list of colours from icon files
    ''' </summary>
    Friend Sub setColoursList()
        ' Cleared first so calling this again does not duplicate entries.
        coloursList.Clear()
        ' The Icons folder must sit beside the executable; if it is missing, GetFiles throws
        ' DirectoryNotFoundException.
        Dim dir As New DirectoryInfo(Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "Icons"))
        For Each fi As FileInfo In dir.GetFiles
            ' Every file counts, whatever its type. The colour is the file name less its first
            ' three characters and any ".png": "abcRed.png" gives "Red". A name shorter than three
            ' characters throws.
            coloursList.Add(fi.Name.Substring(3).Replace(".png", ""))
        Next
    End Sub
    ''' <summary>
    ''' Convert a string to an integer
    ''' </summary>
    ''' <param name="s"></param>
    ''' <returns></returns>
    Public Function parseInt(ByVal s As String) As Integer
        ' Empty, Nothing or non-numeric input gives 0 rather than an error.
        If s Is Nothing OrElse s = "" OrElse Not IsNumeric(s) Then Return 0
        ' Int rounds toward negative infinity before conversion: "3.7" gives 3 and "-3.7" gives
        ' -4. Values outside the Integer range throw OverflowException.
        Return CInt(Int(s))
    End Function
    ''' <summary>
    ''' Convert a string to a single
    ''' </summary>
    ''' <param name="s"></param>
    ''' <returns></returns>
    Public Function parseSng(ByVal s As String) As Single
        If s Is Nothing OrElse s.Trim = "" Then Return 0
        ' Both separators are mapped to the current culture's decimal separator, so "1.5" and
        ' "1,5" both read as 1.5 on any machine. A value holding both, such as "1,234.5", ends up
        ' with two decimal separators and yields 0.
        If NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "," Then
            s = s.Replace(".", ",")
        Else
            s = s.Replace(",", ".")
        End If
        If Not IsNumeric(s) Then Return 0
        ' Single.Parse uses the current culture, which matches the separator chosen above.
        Return Single.Parse(s)
    End Function
    ''' <summary>
    ''' Convert a string to a point
    ''' </summary>
    ''' <param name="s"></param>
    ''' <returns></returns>
    Public Function parsePoint(ByVal s As String) As Point
        Dim pt As New Point(0, 0)
        ' Expects the Point layout "{X=10,Y=20}". The parts "{X=10" and "Y=20}" lose "{X=", "Y="
        ' and the closing brace, giving (10, 20). Any other number of commas gives (0, 0), and
        ' Nothing throws.
        Dim sSplit() As String = s.Split(",")
        If sSplit.Length = 2 Then
            pt.X = parseInt(sSplit(0).Substring(3))
            pt.Y = parseInt(sSplit(1).Substring(2, sSplit(1).Length - 3))
        End If
        Return pt
    End Function
    ''' <summary>
    ''' Convert a string to a pointF
    ''' </summary>
    ''' <param name="s"></param>
    ''' <returns></returns>
    Public Function parsePointF(ByVal s As String) As PointF
        Dim pt As New PointF(0, 0)
        ' Expects "{X=a,Y=b}" with no space after the comma, as parsePoint does; each part is read
        ' through parseSng.
        Dim sSplit() As String = s.Split(",")
        If sSplit.Length = 2 Then
            pt.X = parseSng(sSplit(0).Substring(3))
            pt.Y = parseSng(sSplit(1).Substring(2, sSplit(1).Length - 3))
        End If
        Return pt
    End Function
    ''' <summary>
    ''' Convert a string to a size
    ''' </summary>
    ''' <param name="s"></param>
    ''' <returns></returns>
    Public Function parseSize(ByVal s As String) As Size
        Dim sz As New Size(0, 0)
        ' Expects "{Width=10, Height=20}". The first part drops "{Width=". The second is trimmed
        ' of its leading space, then drops "Height=" and the closing brace. The result is 10 by
        ' 20. Any other comma count gives an empty size.
        Dim sSplit() As String = s.Split(",")
        If sSplit.Length = 2 Then
            sz.Width = parseInt(sSplit(0).Substring(7))
            sz.Height = parseInt(sSplit(1).Trim.Substring(7, sSplit(1).Trim.Length - 8))
        End If
        Return sz
    End Function
    ''' <summary>
    ''' Convert a string to a sizeF
    ''' </summary>
    ''' <param name="s"></param>
    ''' <returns></returns>
    Public Function parseSizeF(ByVal s As String) As SizeF
        Dim sz As New SizeF(0, 0)
        ' Same layout as parseSize, with each part read through parseSng.
        Dim sSplit() As String = s.Split(",")
        If sSplit.Length = 2 Then
            sz.Width = parseSng(sSplit(0).Substring(7))
            sz.Height = parseSng(sSplit(1).Trim.Substring(7, sSplit(1).Trim.Length - 8))
        End If
        Return sz
    End Function
    ''' <summary>
    ''' Convert a string to a date
    ''' </summary>
    ''' <param name="s"></param>
    ''' <param name="invariantCulture"></param>
    ''' <returns></returns>
    Public Function parseDate(ByVal s As String, Optional ByVal invariantCulture As Boolean = False) As Date
        ' The sentinel date is turned into text here and parsed back. 1 January reads the same
        ' day-first or month-first, so it survives the round trip.
        If s Is Nothing OrElse s = "" Then s = cNoDate
        Try
            ' Parsed as en-GB, so text is day-first whatever the machine's culture: "03/04/2020"
            ' is 3 April. Any parse failure returns the sentinel date.
            Return DateTime.Parse(s, System.Globalization.CultureInfo.GetCultureInfo("en-GB"))
        Catch ex As Exception
            Return Date.Parse(cNoDate)
        End Try
    End Function
    ''' <summary>
    ''' Convert a string to a date
    ''' </summary>
    ''' <param name="s"></param>
    ''' <param name="invariantCulture"></param>
    ''' <returns></returns>
    Public Function parseDateEx(ByVal s As String, Optional ByVal invariantCulture As Boolean = False) As Date
        ' Behaves exactly as parseDate.
        If s Is Nothing OrElse s = "" Then s = cNoDate
        Try
            Return DateTime.Parse(s, System.Globalization.CultureInfo.GetCultureInfo("en-GB"))
        Catch ex As Exception
            Return Date.Parse(cNoDate)
        End Try
    End Function
    ''' <summary>
    ''' Convert a string to a boolean
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns></returns>
    Public Function parseTF(ByVal value As String) As Boolean
        ' Any non-empty prefix of "true" counts as True: "t", "tr", "tru" or "true". Option
        ' Compare Text makes this case-insensitive, so "T" also counts. The length tests run first
        ' so Substring never reaches past four characters. "false", "yes" or "1" give False, and
        ' Nothing throws.
        Return value.Length > 0 AndAlso value.Length < 5 AndAlso value = "true".Substring(0, value.Length)
    End Function

    ''' <summary>
    ''' Write text to file
    ''' </summary>
    ''' <param name="fPath"></param>
    ''' <param name="txt"></param>
    ''' <param name="append"></param>
    ''' <returns></returns>
    Friend Function writeAllText(ByVal fPath As String, ByVal txt As String, Optional ByVal append As Boolean = False) As Boolean
        ' Returns False without writing when the target is locked and the user cancels the prompt.
        If fileInUse(fPath, True) Then Return False
        FileIO.FileSystem.WriteAllText(fPath, txt, append, System.Text.Encoding.UTF8)
        Return True
    End Function
    ''' <summary>
    ''' Determine whether given file is open by another program.
    ''' </summary>
    ''' <param name="fi"></param>
    ''' <param name="msg"></param>
    ''' <returns></returns>
    Friend Function fileInUse(ByVal fi As FileInfo, Optional ByVal msg As Boolean = False) As Boolean
        Return fileInUse(fi.FullName, msg)
    End Function
    ''' <summary>
    ''' Determine whether given file is open by another program.
    ''' All output files must be closed with outputWriter.close() and FileClose()
    ''' </summary>
    ''' <param name="sFile"></param>
    ''' <param name="msg"></param>
    ''' <returns></returns>
    Friend Function fileInUse(ByVal sFile As String, Optional ByVal msg As Boolean = False) As Boolean
        ' A file that does not exist cannot be held by another program.
        If Not File.Exists(sFile) Then Return False
        Dim F As Short = FreeFile()
        Do
            Try
                ' Opening with an exclusive read/write lock succeeds only if no other handle is
                ' open on the file.
                FileOpen(F, sFile, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
                FileClose(F)
                Return False
            Catch
                ' With msg, the user may retry until the file is released, or cancel to get True.
                ' Without msg, the open error is thrown to the caller instead of being returned.
                If msg Then
                    If MsgBox("The file" & vbCr & sFile & vbCr & "is in use by another program: please close it.", vbRetryCancel, appTitle) = vbCancel Then Return True
                Else : Throw
                End If
            End Try
        Loop
    End Function
    ''' <summary>
    ''' Class for writing generalised output to file
    ''' </summary>
    Partial Public Class outputWriter
        ''' <summary>
        ''' A writer whose dialog or open was cancelled has no text writer. OK is then False and
        ''' write calls do nothing.
        ''' </summary>
        Private _textWriter As System.IO.TextWriter = Nothing
        Private _filePath As String = ""

        Public ReadOnly Property OK As Boolean
            Get
                Return _textWriter IsNot Nothing
            End Get
        End Property

        Public ReadOnly Property filePath As String
            Get
                Return _filePath
            End Get
        End Property

        Public ReadOnly Property fileName As String
            Get
                ' Empty until a path is chosen in the dialog or passed in.
                If _filePath = "" Then Return ""
                Return System.IO.Path.GetFileName(filePath)
            End Get
        End Property

        ''' <summary>
        ''' Create file pathname for output file.
        ''' </summary>
        ''' <param name="fileName">file name to save to</param>
        ''' <param name="ext">comma-separated list of possible file extensions</param>
        ''' <param name="initDir">initial directory: "MyDocuments": user's document folder; "Desktop": user's desktop
        ''' folder; otherwise the folder given</param>
        ''' <param name="filePath">file path for output file (overrides fileName, ext, initDir, title)</param>
        ''' <param name="append">append flag</param>
        ''' <param name="title">title prefix for error messages/dialogs</param>
        ''' <param name="silent">abort rather than inform user of any error</param>
        Public Sub New(Optional ByVal fileName As String = "", Optional ByVal ext As String = ".csv",
                                    Optional ByVal initDir As String = "",
                                    Optional ByVal filePath As String = "",
                                    Optional ByVal append As Boolean = False,
                                    Optional ByVal title As String = "",
                                    Optional ByVal silent As Boolean = False)

            Dim flt As String = ""
            Dim xl As New List(Of String)(ext.Split(","))
            If xl.Count = 0 Then xl.Add(".csv")

            'construct file extension filter from list .csv --> "*.csv|*.csv"
            For Each x As String In xl
                ' Blank entries are skipped and a missing leading dot is added, so ".csv,txt"
                ' gives the filter "*.csv|*.csv|*.txt|*.txt".
                If x.Trim <> "" Then
                    If Not x.StartsWith(".") Then x = "." & x
                    flt &= IIf(flt = "", "", "|") & "*" & x & "|*" & x
                End If
            Next x
            'determine filepath for saving file; ask for user approval
            If filePath <> "" Then
                Me._filePath = filePath
            Else
                If title = "" Then title = appTitle
                Dim initialDirectory As String = initDir
                ' Only a value without "/" is checked against the keywords, and Option Compare
                ' Text lets "desktop" match "Desktop". Any other value is used as the folder
                ' itself.
                If Not initDir.Contains("/") Then
                    Select Case initDir
                        Case "MyDocuments"
                            initialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                        Case "Desktop"
                            initialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                        Case Else ' do nothing
                    End Select
                End If

                Dim sfd As New SaveFileDialog
                sfd.CheckPathExists = True
                'use system dialog as it automatically handles appending file types
                sfd.OverwritePrompt = False
                sfd.InitialDirectory = initialDirectory
                sfd.FileName = fileName
                sfd.AddExtension = True
                'provide default extension
                sfd.DefaultExt = xl(0)
                ' The extra "All files" pair lets the user save under any extension.
                sfd.Filter = flt & "|All files|*.*"
                sfd.Title = title
                Dim res As DialogResult = sfd.ShowDialog
                If res = DialogResult.Cancel Then
                    ' Cancelling leaves no file path and no writer, so OK is False.
                    Exit Sub
                Else : Me._filePath = sfd.FileName
                End If
                sfd = Nothing
            End If
            ' When not appending, a locked existing file prompts the user (unless silent) and sets
            ' abort if it stays locked. The open below is still attempted.
            If Not append Then deleteFile(Me._filePath, silent)
            Do
                Try
                    ' With append False the writer replaces any existing content of the file.
                    Me._textWriter = FileIO.FileSystem.OpenTextFileWriter(Me._filePath, append, System.Text.Encoding.UTF8)
                    Exit Do
                Catch ex As Exception
                    ' In silent mode the open error goes straight to the caller, with no prompt.
                    If silent Then Throw
                    Dim res As MsgBoxResult = MsgBox(ex.Message & vbCr & "attempting to write: " & Me._filePath, vbRetryCancel, appTitle)
                    If res = vbCancel Then
                        ' Cancelling leaves the writer unset, so OK reports False.
                        Me.close()
                        Exit Do
                    End If
                End Try
            Loop
        End Sub

        Public Sub writeLine(Optional ByVal l As String = "")
            ' Lines always end in CR LF.
            write(l & ControlChars.CrLf)
        End Sub

        Public Sub write(Optional ByVal l As String = "")
            ' Writes to a cancelled or failed writer are dropped silently.
            If Me._textWriter Is Nothing Then Exit Sub
            Try
                ' Locking on the writer keeps writes from different threads from interleaving.
                Threading.Monitor.Enter(_textWriter)
                Me._textWriter.Write(l)
            Catch ex As Exception
                Throw
            Finally
                Threading.Monitor.Exit(_textWriter)
            End Try
        End Sub

        Private Function deleteFile(ByVal fpath As String, ByVal silent As Boolean) As Boolean
            Dim fi As New FileInfo(fpath)
            If fi.Exists Then
                ' Prompts only when not silent.
                If fileInUse(fpath, Not silent) Then
                    abort = True
                    Return False
                End If
            Else
                fi.Delete()
            End If
            Return True
        End Function

        'repeat of dispose to avoid IDisposable
        Public Sub close()
            _textWriter?.Close()
        End Sub
    End Class
End Module

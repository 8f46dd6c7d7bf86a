' Stand-in for NetOffice.WordApi (automation of Microsoft Word, a host program that can't be had
' here). Only the members that clsWordExport calls. Word is not installed: creating the
' Application throws, and the caller then writes a .txt file, as it does when the registry has no
' word.application key.
Namespace NetOffice.WordApi

    Public Class Application
        Public Sub New()
            Throw New NotSupportedException("Word is not installed")
        End Sub
        Public ReadOnly Property Version As String = ""
        Public Property Visible As Boolean
        Public ReadOnly Property Documents As New Documents
        Public ReadOnly Property Options As New Options
        Public ReadOnly Property Selection As New Selection
        Public Sub Quit()
        End Sub
        Public Sub Dispose()
        End Sub
    End Class

    Public Class Documents
        Public Function Add(Optional Template As Object = Nothing) As Document
            Return New Document
        End Function
    End Class

    Public Class Document
        Public ReadOnly Property Styles As New Styles
        Public Function Range(Optional Start As Object = Nothing, Optional [End] As Object = Nothing) As Range
            Return New Range
        End Function
        Public Sub ExportAsFixedFormat(OutputFileName As String, ExportFormat As Integer)
        End Sub
        Public Sub SaveAs(Optional FileName As Object = Nothing, Optional FileFormat As Object = Nothing, Optional LockComments As Object = Nothing,
                          Optional Password As Object = Nothing, Optional AddToRecentFiles As Object = Nothing)
        End Sub
        Public Sub Close(Optional SaveChanges As Object = Nothing)
        End Sub
    End Class

    Public Class Range
        Public Property Text As String = ""
    End Class

    Public Class Style
        Public Property NameLocal As String = ""
    End Class

    Public Class Styles
        Default Public ReadOnly Property Item(Index As Object) As Style
            Get
                ' Any name or index yields a style here, while Word raises an error for a style
                ' that does not exist.
                Return New Style With {.NameLocal = CStr(Index)}
            End Get
        End Property
    End Class

    Public Class Selection
        Public Property Style As Object
        ''' <summary>
        ''' Typed text is discarded and Range.Text stays empty, unlike Word, where the text enters
        ''' the document.
        ''' </summary>
        Public Sub TypeText(Text As String)
        End Sub
        Public Sub TypeParagraph()
        End Sub
    End Class

    Public Class Options
        Public Property CheckGrammarAsYouType As Boolean
        Public Property CheckGrammarWithSpelling As Boolean
        Public Property ContextualSpeller As Boolean
        Public Property CheckSpellingAsYouType As Boolean
    End Class

End Namespace

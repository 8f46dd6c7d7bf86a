' Stand-in for mshtml (the type library of Internet Explorer's HTML engine, behind WebBrowser's
' Document.DomDocument; it can't be had here). Only the members that the HTML editors call. Nothing
' here implements them: on Windows the browser hands them in; elsewhere the editors' HTML text mode
' carries the job.
Namespace mshtml

    Public Interface IHTMLDocument2
        ''' <summary>"On" makes the document editable, "Off" read-only.</summary>
        Property designMode As String
        ReadOnly Property selection As IHTMLSelectionObject
    End Interface

    Public Interface IHTMLSelectionObject
        ''' <summary>"None", "Text" or "Control".</summary>
        ReadOnly Property type As String
        ''' <summary>A text range (IHTMLTxtRange) over the selection.</summary>
        Function createRange() As Object
        Sub clear()
    End Interface

    Public Interface IHTMLTxtRange
        Sub pasteHTML(html As String)
        Sub collapse(Optional Start As Boolean = True)
        Function expand(Unit As String) As Boolean
        Sub [select]()
    End Interface

End Namespace

Module modPrintString
    Private stringToPrint As String
    Friend Sub initialiseStringPrinter(Optional preview As Boolean = False)

        ' The layout function takes no parameter, but VB's relaxed delegate conversion lets it
        ' stand in for the layout delegate; it draws through the module's page graphics.
        initialisePrinter(AddressOf docList_PrintPage, 1.5, 1.5,, , measurementUnits.cm,, "")
    End Sub
    Friend Sub PrintString(str As String, Optional preview As Boolean = False)

        stringToPrint = str
        printDocument(preview)
    End Sub
    ''' <summary>
    ''' Lays out one page of the string being printed.
    ''' </summary>
    ''' <returns>
    ''' False, when there are no more pages with content.
    ''' </returns>
    Private Function docList_PrintPage() As Boolean

        Dim paraFormat As New StringFormat With {.Trimming = StringTrimming.Word}
        setDefaultFonts(New Font("Arial", 12))
        Dim charFitted, linesFilled As Integer
        ' Whatever fits is printed now and the remainder becomes the next page's text. If 5000
        ' characters are given and 1800 fit, the next page starts with the other 3200.
        measureString(stringToPrint, baseFont, printAreaWidth, paraFormat, charFitted, linesFilled)
        printParagraph(stringToPrint.Substring(0, charFitted), paraFormat)
        If (charFitted < stringToPrint.Length) Then
            stringToPrint = stringToPrint.Substring(charFitted)
            Return True    '   There are more pages
        End If
        Return False
    End Function

End Module

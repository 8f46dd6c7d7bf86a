Imports PelleZa
Imports Xunit

''' <summary>A list saved by the program's own XML writer.</summary>
Public Class SavedListTests

    ''' <summary>
    ''' Two recent competitions are written into the string; parsing it as one document with both as
    ''' root children shows they share one root.
    ''' </summary>
    <Fact>
    Public Sub AListSavedUnderOneRootIsOneDocument()
        Dim xml As String = ""
        exportProperties(New List(Of clsRecentComp) From {New clsRecentComp(Nothing) With {.Name = "Spring"}, New clsRecentComp(Nothing) With {.Name = "Autumn"}}, xml, True, False, True)
        Dim doc As New Xml.XmlDocument
        doc.LoadXml(xml)
        Assert.Equal(2, doc.DocumentElement.ChildNodes.Count)
    End Sub

End Class

Imports Xunit

''' <summary>A list saved by the program's own XML writer.</summary>
<Collection("TortaZo")>
Public Class SavedListTests

    <Fact>
    Public Sub AListSavedUnderOneRootIsOneDocument()
        Dim xml As String = ""
        ' Two sections are written into the string. Loading them only succeeds if both sit under a
        ' single root, which then has exactly two children.
        exportProperties(New List(Of clsSection) From {New clsSection(Nothing) With {.Name = "PhotoComp"}, New clsSection(Nothing) With {.Name = "PhotEx"}}, xml, True, False, True)
        Dim doc As New Xml.XmlDocument
        doc.LoadXml(xml)
        Assert.Equal(2, doc.DocumentElement.ChildNodes.Count)
    End Sub

End Class

Option Compare Text
''' <summary>
''' Data class for each class to be included in a slide show
''' </summary>
''' <remarks></remarks>
Public Class clsSlideShowClassBase

#Region "Properties"
    ''' <summary>
    ''' MediumName and ClassName are written as attributes of the SlideShowClass element, not as
    ''' child elements, so setXMLTag has no case for them.
    ''' </summary>
    Public Overridable Property MediumName As String = ""
    Public Overridable Property ClassName As String = ""
    ''' <summary>
    ''' The four Show flags default to True, and writeData writes only a False value. A missing
    ''' element must therefore read back as True, so keep these defaults in step with writeData.
    ''' </summary>
    Public Overridable Property ShowAwardWinners As Boolean = True
    Public Overridable Property ShowHC As Boolean = True
    Public Overridable Property ShowC As Boolean = True
    Public Overridable Property ShowOthers As Boolean = True
    Public Overridable Property ClassHeader As String = ""
    Public Overridable Property AwardsHeader As String = ""
    Public Overridable Property HcHeader As String = ""
    Public Overridable Property CHeader As String = ""

    Public Property parent As Object = Nothing
#End Region

#Region "Methods"
    Public Sub New(Optional parent As Object = Nothing)
        Me.parent = parent
    End Sub
    ''' <summary>
    ''' create a new instance and copy all properties to that instance
    ''' </summary>
    ''' <param name="parent"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsSlideShowClass
        ' This always returns a clsSlideShowClass, whatever the runtime type of the object being
        ' cloned.
        Dim newObject As New clsSlideShowClass(parent)
        newObject.updateFrom(Me, children)
        Return newObject
    End Function
    ''' <summary>
    ''' update this object with the properties from a different object
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <remarks></remarks>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        ' obj is late-bound. Any object with these property names works, and a missing member
        ' fails only at run time.
        Dim c = obj
        MediumName = c.MediumName
        ClassName = c.ClassName
        ShowAwardWinners = c.ShowAwardWinners
        ShowHC = c.ShowHC
        ShowC = c.ShowC
        ShowOthers = c.ShowOthers
        ClassHeader = c.ClassHeader
        AwardsHeader = c.AwardsHeader
        HcHeader = c.HcHeader
        CHeader = c.CHeader
        c = Nothing
    End Sub

    ''' <summary>
    ''' Set attributes of this object from the XML data
    ''' </summary>
    ''' <param name="tag"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        ' value is passed ByRef, so an override may change it as well as return a different value
        ' in v.
        Dim v As Object = Me.xmlPropertyValue(tag, value)

        ' Under Option Compare Text these tag matches ignore case, so "showhc" also sets ShowHC.
        ' Unknown tags are ignored.
        Select Case tag
            Case "ShowAwardWinners" : ShowAwardWinners = parseTF(v)
            Case "ShowHC" : ShowHC = parseTF(v)
            Case "ShowC" : ShowC = parseTF(v)
            Case "ShowOthers" : ShowOthers = parseTF(v)
            Case "ClassHeader" : ClassHeader = v
            Case "AwardsHeader" : AwardsHeader = v
            Case "HcHeader" : HcHeader = v
            Case "CHeader" : CHeader = v
        End Select
    End Sub

    ''' <summary>
    ''' create a new class instance and set local properties to that instance
    ''' </summary>
    ''' <param name="cls"></param>
    ''' <remarks></remarks>
    Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub
    ''' <summary>
    ''' transfer properties of this class (now reading from XML) up to the parent object
    ''' </summary>
    ''' <param name="parent"></param>
    ''' <remarks></remarks>
    Overridable Sub endXMLsection(cls As Object, parent As Object)
        ' parent is late-bound and must expose SlideShowClassList. Sections are appended in the
        ' order they are read, with no check for duplicates.
        parent.SlideShowClassList.add(cls)
    End Sub
    ''' <summary>
    ''' Override this procedure if the field in the XML object is to be produced (or calculated)
    ''' Otherwise just return the value being input
    ''' </summary>
    ''' <param name="tag"></param>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    ''' <summary>
    ''' write this XML object only
    ''' </summary>
    ''' <param name="xmlwriter"></param>
    ''' <remarks></remarks>
    Overridable Sub writeData(xmlwriter As clsXMLwriter)
        Dim x = xmlwriter

        x.WriteStartElement("SlideShowClass")

        x.WriteAttributeString("MediumName", xmlExportObject("MediumName", MediumName))
        x.WriteAttributeString("ClassName", xmlExportObject("ClassName", ClassName))
        ' Only values that differ from the defaults are written, which keeps the file short.
        ' Reading relies on the defaults to fill the gaps.
        If Not ShowAwardWinners Then x.WriteElementString("ShowAwardWinners", "False")
        If Not ShowHC Then x.WriteElementString("ShowHC", "False")
        If Not ShowC Then x.WriteElementString("ShowC", "False")
        If Not ShowOthers Then x.WriteElementString("ShowOthers", "False")
        ' In VB a Nothing string equals "", so an unset header is skipped just like an empty one.
        If ClassHeader <> "" Then x.WriteElementString("ClassHeader", xmlExportObject("ClassHeader", ClassHeader))
        If AwardsHeader <> "" Then x.WriteElementString("AwardsHeader", xmlExportObject("AwardsHeader", AwardsHeader))
        If HcHeader <> "" Then x.WriteElementString("HcHeader", xmlExportObject("HcHeader", HcHeader))
        If CHeader <> "" Then x.WriteElementString("CHeader", xmlExportObject("CHeader", CHeader))

        ' The callback runs before the end element, so whatever it writes lands inside this
        ' SlideShowClass element.
        If Me.writeDataCallback IsNot Nothing Then
            Me.writeDataCallback(xmlwriter)
        End If

        x.WriteEndElement()

        x = Nothing
    End Sub

    ''' <summary>
    ''' overload this method to test the value in an XML field (or to just return the value)
    ''' </summary>
    ''' <param name="tag"></param>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        Return obj
    End Function

    Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    ''' <summary>
    ''' optional code to be executed during the writeData method 
    ''' </summary>
    Public writeDataCallback As writeDataCallbackDelegate
#End Region
End Class

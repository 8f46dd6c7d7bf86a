Public Class clsFederationBase
    Public Overridable Property Name As String = ""
    Public Overridable Property Code As String = ""
    Public Overridable Property Country As String = ""

    Public Property parent As Object

    Sub New(Optional parent As Object = Nothing)
        Me.parent = parent
    End Sub

    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsFederation
        ' Always returns a clsFederation, even when called on a base instance.
        Dim newObj As New clsFederation(parent)
        newObj.updateFrom(Me, children)
        Return newObj
    End Function

    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            ' Writes the backing fields directly, so overridden Name, Code or Country setters in
            ' derived classes do not run. The access is late-bound, so obj must expose all three
            ' members or the call fails at run time.
            _Name = .Name
            _Code = .Code
            _Country = .Country
        End With
    End Sub
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim x = xmlPropertyValue(tag, value)
    End Sub
    ''' <summary>
    ''' clear a new XML section
    ''' </summary>
    ''' <param name="cls"></param>
    ''' <param name="parent"></param>
    Public Overridable Sub newXMLsection(cls As Object, parent As Object)
        'do nothing in base class
    End Sub

    ''' <summary>
    ''' end an XML section
    ''' </summary>
    ''' <param name="cls"></param>
    ''' <param name="parent"></param>
    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        ' Late-bound, so parent must expose FederationList with an add method.
        parent.FederationList.add(cls)
    End Sub

    ''' <summary>
    ''' set an XML object property
    ''' </summary>
    ''' <param name="tag">the name of the object to set</param>
    ''' <param name="value">the value of the object to set</param>
    ''' <returns>on return empty if the property has been handled or has an 'error' condition. Does not contain one of the standard tags</returns>
    Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)

        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)

    Public writeDataCallback As writeDataCallbackDelegate
    ''' <summary>
    ''' write the object to the XML file
    ''' </summary>
    ''' <param name="xmlwriter">the objec to export to</param>
    Overridable Sub writeData(xmlwriter As clsXMLwriter)

        'Export Federation
        xmlwriter.WriteStartElement("Federation")
        ' Attributes come from the backing fields, passed through the overridable xmlExportObject
        ' so a subclass can change the exported value.
        xmlwriter.WriteAttributeString("Name", xmlExportObject("Name", _Name))
        xmlwriter.WriteAttributeString("Code", xmlExportObject("Code", _Code))
        xmlwriter.WriteAttributeString("Country", xmlExportObject("Country", _Country))
        Dim x = xmlwriter
        ' Runs after the attributes and before the end element, so custom tags are nested inside
        ' Federation. Skipped when no callback is set.
        writeDataCallback?.Invoke(xmlwriter) 'call the text format for custom fields to add custom XML tags 

        x.WriteEndElement()
    End Sub

    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        Return obj
    End Function
End Class

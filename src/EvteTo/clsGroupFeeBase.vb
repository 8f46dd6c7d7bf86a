Option Compare Text

Imports ExcelApi
Public Class clsGroupFeeBase
    Public Sub New(Optional parent As Object = Nothing)
        _Parent = parent
    End Sub

    ''' <summary>
    ''' Always builds a clsGroupFee with the given parent; the children flag is passed on but
    ''' updateFrom copies only the four values.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsGroupFee
        clone = New clsGroupFee(parent)
        clone.updateFrom(Me, children)
    End Function

    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)

        ' Late bound, so obj needs Level, Threshold, Limit and Discount members. Writing the
        ' backing fields bypasses any overriding setters.
        With obj
            _Level = .Level
            _Threshold = .Threshold
            _Limit = .Limit
            _Discount = .Discount

        End With

    End Sub

    ''' <summary>
    ''' Level is not handled here because writeData stores it as an attribute, not an element.
    ''' </summary>
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim val As Object = xmlPropertyValue(tag, value)
        Select Case tag
            Case "Threshold" : _Threshold = parseInt(val)
            Case "Limit" : _Limit = parseInt(val)
            Case "Discount" : _Discount = parseSng(val)

        End Select
    End Sub


    'The following code is generic on the subject object
    Public Overridable Sub newXMLsection(cls As Object, parent As Object)


    End Sub

    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        ' The parent must expose GroupFeeList; the finished fee is added there.
        parent.GroupFeeList.add(cls)
    End Sub

    Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function


    Public Overridable Sub writeData(fPath As String, Optional append As Boolean = False)


        ' With append False the file is overwritten.
        Dim xmlstream As New clsXMLwriter(fPath, append)   ' This determines whether we overwrite the existing file, or append to it
        writeData(xmlstream)
        xmlstream.WriteEndDocument()

    End Sub


    Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)

    Public writeDataCallback As writeDataCallbackDelegate

    ''' <summary>
    ''' Writes the object to the output stream passed as a parameter
    ''' </summary>
    ''' <param name="xmlwriter"></param>
    ''' <remarks>Can be invoked for individual objects by creating a new xmlwriter and passing it to this function
    ''' Then the default writeData(fpath) needs to be overridden, so that the new xmlwriter can be used.</remarks>
    Public Overridable Sub writeData(xmlwriter As clsXMLwriter)


        With xmlwriter
            .WriteStartElement("GroupFee")
            .WriteAttributeString("Level", xmlExportObject("Level", _Level))
            ' For an Integer or Single, comparing with Nothing means comparing with 0, so zero
            ' values are not written and load back as the 0 defaults.
            If _Threshold <> Nothing Then .WriteElementString("Threshold", xmlExportObject("Threshold", _Threshold))
            If _Limit <> Nothing Then .WriteElementString("Limit", xmlExportObject("Limit", _Limit))
            If _Discount <> Nothing Then .WriteElementString("Discount", xmlExportObject("Discount", _Discount))
            ' Lets a caller add more content inside this element before it closes.
            If writeDataCallback IsNot Nothing Then writeDataCallback(xmlwriter)
            .WriteEndElement()

        End With

    End Sub

    ''' <summary>
    ''' Hook for derived classes; the base returns the value unchanged.
    ''' </summary>
    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        Return obj
    End Function


    Public Overridable Property Level As Integer = 1
    Public Overridable Property Threshold As Integer = 0
    Public Overridable Property Limit As Integer = 0
    Public Overridable Property Discount As Single = 0.0
    Public Property parent As Object

End Class

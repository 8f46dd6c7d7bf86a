Imports SoldeZo.modCommon
Imports SoldeZo.modConstants

''' <summary>
''' Base for label layouts; the XML reader drives newXMLsection, setXMLTag and endXMLsection.
''' </summary>
Public Class clsLabelSpecBase

    Public Overridable Property Name As String = ""
    Public Overridable Property UserIndex As Integer = 0
    Public ReadOnly Property LabelElementList As New System.Collections.Generic.List(Of clsLabelElement)
    Public Property parent As Object

    Public Sub New(Optional ByVal parent As Object = Nothing)
        Me.parent = parent
    End Sub

    ''' <summary>
    ''' Returns the derived clsLabelSpec. With children False its element list stays empty.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsLabelSpec
        clone = New clsLabelSpec(parent)
        clone.updateFrom(Me, children)
    End Function

    ' update this object from the object passed as an argument
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        ' obj is late bound; a missing member throws at run time.
        With obj
            ' Backing fields are written directly, so overridden setters in subclasses are not
            ' called.
            _Name = .Name
            _UserIndex = .UserIndex
            If children Then
                ' Cleared first so repeated updates do not duplicate elements.
                Me.LabelElementList.Clear()
                For Each chld As clsLabelElementBase In .LabelElementList
                    Me.LabelElementList.Add(chld.clone(Me, children))
                Next
            End If
        End With
    End Sub

    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim val As Object = xmlPropertyValue(tag, value)

        Select Case tag
        End Select
    End Sub

    Public Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        ' parent is late bound and must expose LabelSpecList.
        parent.LabelSpecList.add(cls)
    End Sub

    ''' <summary>
    ''' This can assign default values or translate value before being applied to object
    ''' In sub classes this can be overloaded to special case reading of custom properties
    ''' </summary>
    ''' <param name="tag">The property name (Tag in XML language)</param>
    ''' <param name="value">The string value read from the file to be translated into an object</param>
    ''' <returns>The object returned will be used to update the property - the value returned should be of the same type as the property. This is required so that the parseXXXXX methods can determine the type of object they are expected to translate into.</returns>
    Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    ''' <summary>
    ''' This is used to write the data from this object
    ''' </summary>
    ''' <param name="fPath">The path to the file to which the data is to be written</param>
    ''' <param name="append">If true then the data is appended to the existing file. If false then any existing contents are discarded (default = false)</param>
    Overridable Sub writeData(fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub


    ''' <summary>
    ''' This is used to write the data from this object
    ''' </summary>
    ''' <param name="xmlwriter">An instance of clsXMLwriter which the data should be written to.</param>
    Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("LabelSpec")
            ' Name and UserIndex are always written, even when empty or zero.
            .WriteAttributeString("Name", xmlExportObject("Name", _Name))
            .WriteAttributeString("UserIndex", xmlExportObject("UserIndex", _UserIndex))
            ' Child elements follow every attribute, as an XML writer cannot add attributes once
            ' content has started.
            For Each x In _LabelElementList
                x.writeData(xmlwriter)
            Next
            ' Runs before the end tag so the callback's output lands inside this element.
            If writeDataCallback IsNot Nothing Then writeDataCallback.Invoke(xmlwriter)
            .WriteEndElement()

        End With
    End Sub

    ''' <summary>
    ''' Subclass hook to convert a value before export; the base returns it unchanged.
    ''' </summary>
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function

    Public writeDataCallback As writeDataCallbackDelegate

    Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)

End Class

Option Compare Text

Public Class clsUEElemTypeBase
    ' properties
    Public Overridable Property Name As String = ""                             'the name of this specification
    Public Overridable Property Type As String = ""                             'the type of this specification
    Public Overridable Property ShowHeader As Boolean = True                    'flag whether to show header on export
    Public Overridable Property FirstColumn As Integer = 1                      'the number of the first column with which this element begins
    ''' <summary>
    ''' The list is read-only and cannot be replaced, only changed; updateFrom adds to it and never
    ''' clears it.
    ''' </summary>
    Public ReadOnly Property UEelementList As New List(Of clsUEelement)         'the collection of separate element specifications
    Public Property parent As Object = Nothing                                  'pointer to the parent of this object

    Public Sub New(Optional parent As Object = Nothing)
        Me.parent = parent
    End Sub

    ''' <summary>
    ''' The CType fails unless this object is a clsUEElemType.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsUEElemType
        Dim newElem As New clsUEElemType(parent)

        newElem.updateFrom(CType(Me, clsUEElemType), children)

        Return newElem
    End Function

    ''' <summary>
    ''' Child elements are appended to the existing list. Calling this on an object that already has
    ''' elements leaves both sets in place.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            _Name = .Name
            _Type = .Type
            _ShowHeader = .ShowHeader
            _FirstColumn = .FirstColumn
            If children Then
                For Each elem As clsUEelementBase In .UEelementList
                    UEelementList.Add(elem.clone(Me, children))
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Name and Type are not set here, and tags not listed are ignored.
    ''' </summary>
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim newVal As Object = xmlPropertyValue(tag, value)

        Select Case tag
            Case "ShowHeader"
                _ShowHeader = parseTF(newVal)
            Case "FirstColumn"
                _FirstColumn = parseInt(newVal)

        End Select

    End Sub

    Public Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    ''' <summary>
    ''' parent is late bound and must expose UEElemTypeList.
    ''' </summary>
    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        'now add the completed element type to the parent collection
        parent.UEElemTypeList.add(cls)
    End Sub

    Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String)
        Return value
    End Function

    Public Overridable Sub writeData(ByVal fPath As String, Optional append As Boolean = False)
        Dim writer As New clsXMLwriter(fPath, append)

        writeData(writer)

        writer.WriteEndDocument()               ' Ends the document.
    End Sub

    Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        With xmlwriter

            ' Write the start tag.
            .WriteStartElement("UEElemType")

            ' Name is always written, even when empty, unlike an element's Name.
            .WriteAttributeString("Name", xmlExportObject("Name", _Name))

            If _Type <> "" Then .WriteAttributeString("Type", xmlExportObject("Type", _Type))

            ' Defaults are left out (ShowHeader True, FirstColumn 1), so readers must apply the
            ' same defaults.
            If Not _ShowHeader Then .WriteElementString("ShowHeader", "False")           'only write ShowHeader when it is 'False'
            If _FirstColumn <> 1 Then .WriteElementString("FirstColumn", xmlExportObject("FirstColumn", _FirstColumn))

            ' Write the elements
            For Each elem As clsUEelement In _UEelementList
                ' Elements are nested inside this UEElemType in list order, not in sorted order.
                elem.writeData(xmlwriter)
            Next

            ' Callback content comes after all elements and before the end tag.
            If writeDataCallback IsNot Nothing Then writeDataCallback.Invoke(xmlwriter)

            ' Write the end tag for the root element.
            .WriteEndElement()
        End With

    End Sub

    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        Return obj
    End Function

    Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    Public writeDataCallback As writeDataCallbackDelegate

End Class

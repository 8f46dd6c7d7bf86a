' Holds one entry record of four values (an integer entrant, medium and class strings, and an
' integer entry number) and moves it between memory and XML. clone builds a clsPTXTSingleEntry and
' copies the four values through updateFrom. writeData emits them as attributes of a
' PTXTSingleEntry element, passing each through xmlExportObject first. When XML is read,
' endXMLsection files the finished object into PTXTSingleEntryList rather than into a list on
' parent.
Imports SoldeZo.modCommon
Imports SoldeZo.modConstants

Public Class clsPTXTSingleEntryBase
    Public Overridable Property eEntrant As Integer = 0

    Public Overridable Property eMedium As String = ""

    Public Overridable Property eClass As String = ""

    Public Overridable Property eEntry As Integer = 0

    Public Property parent As Object

    Public Sub New(Optional ByVal parent As Object = Nothing)
        Me.parent = parent
    End Sub

    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsPTXTSingleEntry
        clone = New clsPTXTSingleEntry(parent)
        clone.updateFrom(Me, children)
    End Function

    ''' <summary>
    ''' Reads obj late-bound, so obj only needs members with these names. The values go into the
    ''' backing fields, so overridden property setters do not run. The children flag has no effect
    ''' because there are no child lists to copy.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            _eEntrant = .eEntrant
            _eMedium = .eMedium
            _eClass = .eClass
            _eEntry = .eEntry
        End With
    End Sub

    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim val As Object = xmlPropertyValue(tag, value)

        Select Case tag
        End Select
    End Sub

    Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    Overridable Sub endXMLsection(cls As Object, parent As Object)
        PTXTSingleEntryList.Add(cls)
    End Sub

    Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    ''' <summary>
    ''' Ends the document after the element. The other overload leaves the document open, so an
    ''' entry can also be written inside a larger document.
    ''' </summary>
    Overridable Sub writeData(fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("PTXTSingleEntry")
            .WriteAttributeString("eEntrant", xmlExportObject("eEntrant", _eEntrant))
            .WriteAttributeString("eMedium", xmlExportObject("eMedium", _eMedium))
            .WriteAttributeString("eClass", xmlExportObject("eClass", _eClass))
            .WriteAttributeString("eEntry", xmlExportObject("eEntry", _eEntry))
            With xmlwriter
            If writeDataCallback IsNot Nothing Then writeDataCallback.Invoke(xmlwriter)
            .WriteEndElement()
            End With
        End With
    End Sub

    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function

    Public writeDataCallback As writeDataCallbackDelegate

    Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)

End Class

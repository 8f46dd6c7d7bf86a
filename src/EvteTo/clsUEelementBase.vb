Option Compare Text

Public Class clsUEelementBase

    ' properties
    Public Overridable Property Name As String = ""                       'the name of this element
    Public Overridable Property Column As Integer = 0                     'the column with which this element begins
    Public Overridable Property Columns As Integer = 1                    'the number of columns used by this element
    Public Overridable Property UseTFDefaults As Boolean = True           'flag indicating whether True/False default values will be used 
    Public Overridable Property TrueLit As String = ""                    'the literal used to represent a value of True
    Public Overridable Property FalseLit As String = ""                   'the literal used to represent a value of False
    Public Overridable Property Flag As Boolean = False                   'flag indicating whether or not the element is flagged
    Public Property parent As Object = Nothing                             'pointer to the parent of this object

    Public Sub New(Optional parent As Object = Nothing)
        Me.parent = parent
    End Sub

    ''' <summary>
    ''' children is passed on, but an element has no child list to copy.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsUEelement
        Dim newElem As New clsUEelement(parent)

        newElem.updateFrom(Me, children)
        Return newElem
    End Function

    ''' <summary>
    ''' obj is late bound and must expose all seven properties; parent is not copied, so the target
    ''' keeps its own.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            _Name = .Name
            _Column = .Column
            _Columns = .Columns
            _UseTFDefaults = .UseTFDefaults
            _TrueLit = .TrueLit
            _FalseLit = .FalseLit
            _Flag = .Flag

        End With

    End Sub

    ''' <summary>
    ''' Name and Column are not set here. Unknown tags are ignored.
    ''' </summary>
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim newVal As Object = xmlPropertyValue(tag, value)

        Select Case tag
            Case "Columns"
                _Columns = parseInt(newVal)
            Case "UseTFDefaults"
                _UseTFDefaults = parseTF(newVal)
            Case "TrueLit"
                _TrueLit = newVal
            Case "FalseLit"
                _FalseLit = newVal
            Case "Flag"
                _Flag = parseTF(newVal)
        End Select
    End Sub

    Public Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    ''' <summary>
    ''' parent is late bound and must expose UEelementList, or this fails at run time.
    ''' </summary>
    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        'now add the completed element to the parent collection
        parent.UEelementList.add(cls)
    End Sub

    ''' <summary>
    ''' Hook for subclasses; the base returns the text unchanged.
    ''' </summary>
    Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String)
        Return value
    End Function

    ''' <summary>
    ''' Writes this element alone as a document, appending to the file when append is True.
    ''' </summary>
    Public Overridable Sub writeData(ByVal fPath As String, Optional append As Boolean = False)
        Dim writer As New clsXMLwriter(fPath, append)

        writeData(writer)

        writer.WriteEndDocument()               ' Ends the document.
    End Sub

    Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        With xmlwriter

            ' Write the start tag.
            .WriteStartElement("UEelement")

            If _Name <> "" Then .WriteAttributeString("Name", xmlExportObject("Name", _Name))               'only write Name if it is not an empty string
            ' Column is always written, even when it is 0.
            .WriteAttributeString("Column", xmlExportObject("Column", _Column))

            ' Values equal to their defaults are left out (Columns 1, UseTFDefaults True, Flag
            ' False, empty literals). The reader must assume the same defaults, so the property
            ' defaults and these tests have to change together.
            If _Columns <> 1 Then .WriteElementString("Columns", xmlExportObject("Columns", _Columns))
            If Not _UseTFDefaults Then .WriteElementString("UseTFDefaults", "False")
            If _TrueLit <> "" Then .WriteElementString("TrueLit", xmlExportObject("TrueLit", _TrueLit))       'only write TrueLit if it is not an empty string
            If _FalseLit <> "" Then .WriteElementString("FalseLit", xmlExportObject("FalseLit", _FalseLit))       'only write FalseLit if it is not an empty string
            If _Flag Then .WriteElementString("Flag", "True")       'only write Flag when it is 'True'

            ' Extra content from the callback goes inside this element, before its end tag.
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

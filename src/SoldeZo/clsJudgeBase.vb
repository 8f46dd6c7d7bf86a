' Keeps one judge's identity and contact details, copies them between instances, loads them from
' parsed XML tags and saves them as a Judge XML element. When reading, setXMLTag receives each
' tag, passes its text through the overridable xmlPropertyValue hook and then stores it. A reader
' then calls endXMLsection, which adds the finished object to the parent's JudgeList. writeData
' sends each value through the xmlExportObject hook and raises writeDataCallback before it closes
' the element, so anything a handler writes lands inside it. Option Compare Text makes the tag
' matches and the empty-string tests case-insensitive.
Option Compare Text

Public Class clsJudgeBase
    Public Overridable Property ID As String = ""
    Public Overridable Property FirstName As String = ""
    Public Overridable Property LastName As String = ""
    Public Overridable Property Salut As String = "Mr."
    Public Overridable Property Country As String = ""
    Public Overridable Property Honours As String = ""
    Public Overridable Property Email As String = ""
    Public Overridable Property Phone As String = ""

    Public Property parent As Object

    ''' <summary>
    ''' Reads the backing fields, so an overriding FirstName or LastName in a subclass is not
    ''' consulted.
    ''' </summary>
    Public ReadOnly Property name As String
        Get
            Return _FirstName + " " + _LastName
        End Get
    End Property

    ''' <summary>
    ''' Honours is appended with no separator, so "First", "Last" and "Hon" give "First LastHon";
    ''' any spacing has to come from Honours itself.
    ''' </summary>
    Public ReadOnly Property fullName As String
        Get
            Return _FirstName + " " + _LastName + _Honours
        End Get
    End Property

    Public Sub New(Optional parent As Object = Nothing)
        Me.parent = parent
    End Sub

    ''' <summary>
    ''' Builds a clsJudge on the given parent and copies this object's fields into it; the children
    ''' flag is passed along, but this class has no child lists to copy.
    ''' </summary>
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsJudge
        Dim retval As New clsJudge(parent)
        retval.updateFrom(Me, children)
        Return retval
    End Function

    ''' <summary>
    ''' obj is late-bound, so any object that exposes these eight members works, and a missing
    ''' member fails at run time. The fields are set directly, bypassing any overriding setters.
    ''' </summary>
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        With obj
            _ID = .ID
            _FirstName = .FirstName
            _LastName = .LastName
            _Salut = .Salut
            _Country = .Country
            _Honours = .Honours
            _Email = .Email
            _Phone = .Phone
        End With
    End Sub

    ''' <summary>
    ''' Only these five tags are matched; ID, FirstName, LastName and any other tag fall through
    ''' with no effect. parms and debug are not used here.
    ''' </summary>
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        Dim obj = Me.xmlPropertyValue(tag, value)
        Select Case tag
            Case "Salut" : _Salut = obj
            Case "Country" : _Country = obj
            Case "Honours" : _Honours = obj
            Case "Email" : _Email = obj
            Case "Phone" : _Phone = obj
        End Select
    End Sub

    Public Event writeDataCallback(xmlwriter As clsXMLwriter)

    ''' <summary>
    ''' Empty hook, called when a Judge section opens.
    ''' </summary>
    Public Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    ''' <summary>
    ''' parent is late-bound and must expose JudgeList with an add method.
    ''' </summary>
    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        parent.JudgeList.add(cls)
    End Sub

    Public Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Return value
    End Function

    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        Me.writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    ''' <summary>
    ''' ID and the two names go out as attributes while the start tag is still open. Salut, Country
    ''' and Honours are always written, even when empty, while Email and Phone are skipped when
    ''' empty.
    ''' </summary>
    Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("Judge")
            .WriteAttributeString("ID", xmlExportObject("ID", _ID))
            .WriteAttributeString("FirstName", xmlExportObject("FirstName", _FirstName))
            .WriteAttributeString("LastName", xmlExportObject("LastName", _LastName))
            .WriteElementString("Salut", xmlExportObject("Salut", _Salut))
            .WriteElementString("Country", xmlExportObject("Country", _Country))
            .WriteElementString("Honours", xmlExportObject("Honours", _Honours))
            If _Email <> "" Then .WriteElementString("Email", xmlExportObject("Email", _Email))
            If _Phone <> "" Then .WriteElementString("Phone", xmlExportObject("Phone", _Phone))
            RaiseEvent writeDataCallback(xmlwriter)
            .WriteEndElement()
        End With
    End Sub

    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function
End Class

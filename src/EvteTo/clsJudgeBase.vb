' Holds one judge's name, title, country, honours and contact details as strings, and moves them
' to and from XML. Reading goes through setXMLTag, which first passes each child element's text
' through the overridable xmlPropertyValue hook, and then endXMLsection adds the finished object
' to the parent's JudgeList. Writing goes through writeData, which sends every value through the
' xmlExportObject hook. clone and updateFrom copy the eight stored fields between instances.
' Option Compare Text makes the string tests here case-insensitive, including the tag matching in
' setXMLTag.
Option Compare Text

Public Class clsJudgeBase

    Private _ID As String = ""
    Public Overridable Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = value
        End Set
    End Property

    Private _FirstName As String = ""
    Public Overridable Property FirstName() As String
        Get
            Return _FirstName
        End Get
        Set(ByVal value As String)
            _FirstName = value
        End Set
    End Property

    Private _LastName As String = ""
    Public Overridable Property LastName() As String
        Get
            Return _LastName
        End Get
        Set(ByVal value As String)
            _LastName = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other fields, this defaults to "Mr." rather than empty, and writeData always
    ''' emits it, so a judge never given a Salut is saved with "Mr.".
    ''' </summary>
    Private _Salut As String = "Mr."
    Public Overridable Property Salut() As String
        Get
            Return _Salut
        End Get
        Set(ByVal value As String)
            _Salut = value
        End Set
    End Property

    Private _Country As String = ""
    Public Overridable Property Country() As String
        Get
            Return _Country
        End Get
        Set(ByVal value As String)
            _Country = value
        End Set
    End Property

    Private _Honours As String = ""
    Public Overridable Property Honours() As String
        Get
            Return _Honours
        End Get
        Set(ByVal value As String)
            _Honours = value
        End Set
    End Property

    Private _Email As String = ""
    Public Overridable Property Email() As String
        Get
            Return _Email
        End Get
        Set(ByVal value As String)
            _Email = value
        End Set
    End Property

    Private _Phone As String = ""
    Public Overridable Property Phone() As String
        Get
            Return _Phone
        End Get
        Set(ByVal value As String)
            _Phone = value
        End Set
    End Property

    ''' <summary>
    ''' Untyped so that endXMLsection-style callers can reach members such as JudgeList by late
    ''' binding.
    ''' </summary>
    Private _Parent As Object
    Public Property parent() As Object
        Get
            Return _Parent
        End Get
        Set(ByVal value As Object)
            _Parent = value
        End Set
    End Property

    ''' <summary>
    ''' Always inserts one space, so an empty first name gives a leading space: "" and "Lee" give "
    ''' Lee".
    ''' </summary>
    Public ReadOnly Property name() As String
        Get
            Return _FirstName & " " & _LastName
        End Get
    End Property

    ''' <summary>
    ''' Honours is appended with no separator, so any spacing must be inside Honours itself: "Ann",
    ''' "Lee", " OBE" gives "Ann Lee OBE".
    ''' </summary>
    Public ReadOnly Property fullName() As String
        Get
            Return _FirstName & " " & _LastName & _Honours
        End Get
    End Property

    Public Sub New(Optional ByVal parent As Object = Nothing)
        _Parent = parent
    End Sub

    ''' <summary>
    ''' The copy gets the parent passed in, not this instance's parent.
    ''' </summary>
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsJudge
        Dim obj As New clsJudge(parent)
        obj.updateFrom(Me, children)
        Return obj
    End Function

    ''' <summary>
    ''' Reads obj's properties by late binding, so any object exposing these eight properties works;
    ''' a missing property fails at run time. Parent and writeDataCallback are not copied.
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
    ''' Only these five child tags are stored; any other tag leaves the object unchanged.
    ''' </summary>
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim obj As Object = xmlPropertyValue(tag, value)
        Select Case tag
            Case "Salut"
                _Salut = obj
            Case "Country"
                _Country = obj
            Case "Honours"
                _Honours = obj
            Case "Email"
                _Email = obj
            Case "Phone"
                _Phone = obj
        End Select
    End Sub

    Public Overridable Sub newXMLsection(cls As Object, parent As Object)
    End Sub

    ''' <summary>
    ''' Late-bound: parent must expose a JudgeList with an add method, or this fails at run time.
    ''' </summary>
    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        parent.JudgeList.add(cls)
    End Sub

    ''' <summary>
    ''' Identity hook: an override can transform the raw element text before setXMLTag stores it.
    ''' </summary>
    Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    ''' <summary>
    ''' When set, the callback lets a caller append extra content inside the Judge element.
    ''' </summary>
    Public writeDataCallback As writeDataCallbackDelegate

    ''' <summary>
    ''' Writes a whole document for this single judge. The end-document call must come after the
    ''' element has been closed.
    ''' </summary>
    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    ''' <summary>
    ''' The three attributes are written before any child element because an XML writer cannot add
    ''' attributes to an element once its content has started.
    ''' </summary>
    Public Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("Judge")
            .WriteAttributeString("ID", xmlExportObject("ID", _ID))
            .WriteAttributeString("FirstName", xmlExportObject("FirstName", _FirstName))
            .WriteAttributeString("LastName", xmlExportObject("LastName", _LastName))
            .WriteElementString("Salut", xmlExportObject("Salut", _Salut))
            .WriteElementString("Country", xmlExportObject("Country", _Country))
            .WriteElementString("Honours", xmlExportObject("Honours", _Honours))
            ' Email and Phone are left out when empty; Salut, Country and Honours are always
            ' written, even when empty.
            If _Email <> "" Then
                .WriteElementString("Email", xmlExportObject("Email", _Email))
            End If
            If _Phone <> "" Then
                .WriteElementString("Phone", xmlExportObject("Phone", _Phone))
            End If

            ' The callback runs before WriteEndElement, so anything it writes lands inside this
            ' Judge element.
            If writeDataCallback IsNot Nothing Then writeDataCallback.Invoke(xmlwriter)

            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Identity hook: an override can change each value before it is written.
    ''' </summary>
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function

End Class

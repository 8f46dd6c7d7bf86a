' Holds one club's name, code, country, representative details, club award text and a list of
' awards, and moves them between objects and XML. clone builds a clsClub and fills it through
' updateFrom, which copies the string fields and, when children is True, replaces the award list
' with clones of the source's awards. While loading, setXMLTag stores child element text by tag
' name, and endXMLsection adds the finished club to the parent's ClubList. writeData emits a Club
' element with three attributes, the non-empty representative fields, each award, then any
' callback output, before closing the element.
Option Compare Text

Imports System.Collections.Generic
Imports System.IO
Imports System.Windows.Forms
Imports System.Xml

Public Class clsClubBase
    ''' <summary>
    ''' Empty string means "not set": writeData leaves out any representative or award element whose
    ''' field is still empty.
    ''' </summary>
    Dim _Name As String = ""
    Dim _Code As String = ""
    Dim _Country As String = ""
    Dim _RepFirstName As String = ""
    Dim _RepLastName As String = ""
    Dim _RepHonours As String = ""
    Dim _RepEmail As String = ""
    Dim _RepPost As String = ""
    Dim _ClubAward As String = "" ' used in IXRORIO
    '
    Dim _AwardList As New List(Of clsAward)

    ''' <summary>
    ''' Owner object, typed Object and used late-bound; awards cloned in updateFrom get Me as their
    ''' parent instead.
    ''' </summary>
    Dim _Parent As Object
    ''' <summary>Use this to insert anything before the end of the Club element</summary>
    Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    '
    Public Overridable Property Name As String
        Get
            Return _Name
        End Get
        Set
            _Name = Value
        End Set
    End Property
    Public Overridable Property Code As String
        Get
            Return _Code
        End Get
        Set
            _Code = Value
        End Set
    End Property
    Public Overridable Property Country As String
        Get
            Return _Country
        End Get
        Set
            _Country = Value
        End Set
    End Property
    Public Overridable Property RepFirstName As String
        Get
            Return _RepFirstName
        End Get
        Set
            _RepFirstName = Value
        End Set
    End Property
    Public Overridable Property RepLastName As String
        Get
            Return _RepLastName
        End Get
        Set
            _RepLastName = Value
        End Set
    End Property
    Public Overridable Property RepHonours As String
        Get
            Return _RepHonours
        End Get
        Set
            _RepHonours = Value
        End Set
    End Property
    Public Overridable Property RepEmail As String
        Get
            Return _RepEmail
        End Get
        Set
            _RepEmail = Value
        End Set
    End Property
    Public Overridable Property RepPost As String
        Get
            Return _RepPost
        End Get
        Set
            _RepPost = Value
        End Set
    End Property
    Public Overridable Property ClubAward As String
        Get
            Return _ClubAward
        End Get
        Set
            _ClubAward = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the field itself, so callers add or remove awards on the live list; updateFrom
    ''' clears and refills this same instance.
    ''' </summary>
    ReadOnly Property AwardList As List(Of clsAward)
        Get
            Return _AwardList
        End Get
    End Property
    Property parent As Object
        Get
            Return _Parent
        End Get
        Set(value As Object)
            _Parent = value
        End Set
    End Property
    ''' <summary>
    ''' writeData invokes this after the awards and before the Club end tag, so whatever it writes
    ''' becomes the last children of the Club element.
    ''' </summary>
    Public writeDataCallback As writeDataCallbackDelegate

    Sub New(Optional parent As Object = Nothing)
        _Parent = parent
    End Sub
    ''' <summary>
    ''' The result is always a clsClub, whatever the runtime type of Me, and it carries over only
    ''' what updateFrom copies; with children False, its award list is not touched.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsClub
        Dim cls As New clsClub(parent)
        cls.updateFrom(Me, children)
        Return cls
    End Function
    ''' <summary>
    ''' obj is read late-bound through With, so any object exposing these property names works, and
    ''' a missing member fails at run time. Each of its awards must cast to clsAwardBase for the
    ''' loop.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            _Name = .Name
            _Code = .Code
            _Country = .Country
            _RepFirstName = .RepFirstName
            _RepLastName = .RepLastName
            _RepHonours = .RepHonours
            _RepEmail = .RepEmail
            _RepPost = .RepPost
            _ClubAward = .ClubAward
            '
            If children Then
                ' Clearing first makes a repeated update replace the awards rather than add to
                ' them. Each copy is cloned with Me as parent and the same children flag.
                AwardList.Clear()
                For Each sourceCls As clsAwardBase In .AwardList
                    AwardList.Add(sourceCls.clone(Me, children))
                Next
            End If
        End With
    End Sub
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        ' Every value passes through xmlPropertyValue first so an override can convert it. Tags
        ' outside the six cases, including Name, Code and Country, are ignored here.
        Dim obj As Object = xmlPropertyValue(tag, value)
        ' Under Option Compare Text these Case matches ignore case, so a tag of repemail also sets
        ' _RepEmail.
        Select Case tag
            Case "RepFirstName" : _RepFirstName = obj
            Case "RepLastName" : _RepLastName = obj
            Case "RepHonours" : _RepHonours = obj
            Case "RepEmail" : _RepEmail = obj
            Case "RepPost" : _RepPost = obj
            Case "ClubAward" : _ClubAward = obj
        End Select
    End Sub
    ''' <summary>Add new code to handle a new class introduced to the XML file</summary>
    ''' <param name="cls">the new class object</param>
    ''' <param name="parent">the parent class</param>
    Overridable Sub newXMLsection(cls As Object, parent As Object)
    End Sub
    ''' <summary>
    ''' parent is late-bound and must expose a ClubList with an add method. The club is added only
    ''' when its XML section ends, after its tags have been set.
    ''' </summary>
    Overridable Sub endXMLsection(cls As Object, parent As Object)
        parent.ClubList.add(cls)
    End Sub
    ''' <summary>
    ''' Because value is ByRef, an override can change the caller's string as well as return a
    ''' converted value; the base returns it unchanged.
    ''' </summary>
    Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function
    ''' <summary>Write the class as XML to the file provided. </summary>
    ''' <param name="fPath">Full path to file to be written to</param>
    ''' <param name="append">True will cause data to be appended to the file. 
    ''' <para>otherwise the file will be deleted first</para></param>
    Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
        ' append goes to clsXMLwriter, and WriteEndDocument runs after this single Club element
        ' has been written.
        Dim XMLwriter As New clsXMLwriter(fPath, append)
        writeData(XMLwriter)
        XMLwriter.WriteEndDocument()
    End Sub
    ''' <summary>
    ''' Name, Code and Country are always written as attributes, even when empty. The six optional
    ''' fields become child elements only when non-empty.
    ''' </summary>
    Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("Club")
            .WriteAttributeString("Name", xmlExportObject("Name", _Name))
            .WriteAttributeString("Code", xmlExportObject("Code", _Code))
            .WriteAttributeString("Country", xmlExportObject("Country", _Country))
            '
            If _RepFirstName <> "" Then .WriteElementString("RepFirstName", xmlExportObject("RepFirstName", _RepFirstName))
            If _RepLastName <> "" Then .WriteElementString("RepLastName", xmlExportObject("RepLastName", _RepLastName))
            If _RepHonours <> "" Then .WriteElementString("RepHonours", xmlExportObject("RepHonours", _RepHonours))
            If _RepEmail <> "" Then .WriteElementString("RepEmail", xmlExportObject("RepEmail", _RepEmail))
            If _RepPost <> "" Then .WriteElementString("RepPost", xmlExportObject("RepPost", _RepPost))
            If _ClubAward <> "" Then .WriteElementString("ClubAward", xmlExportObject("ClubAward", _ClubAward))
            ' Each award writes into the same writer before the end tag, so its output nests
            ' inside this Club element.
            For Each cls As clsAward In _AwardList
                cls.writeData(xmlwriter)
            Next


            'add extra XML data from call back 
            If writeDataCallback IsNot Nothing Then writeDataCallback(xmlwriter)

            .WriteEndElement() 'end class
        End With
    End Sub
    ''' <summary>Override this function to write the object to the export file in a format defined by the collagen export utility</summary>
    ''' <param name="tag">an identifier for the format to be used, when there are multiple possible export formats</param>
    ''' <returns>a Value variant object</returns>
    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        ' The base passes the value through unchanged for every tag, so export output matches the
        ' stored fields unless a subclass overrides this.
        Return obj
    End Function

End Class

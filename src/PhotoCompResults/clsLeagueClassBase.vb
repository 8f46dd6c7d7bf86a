''' <summary>
''' Represents one league class holding a list of competition-entrant records, with the same copy
''' and XML round trip as the other league objects. updateFrom copies the name and, when asked,
''' clones each entry with this instance as parent. writeData emits a LeagueClass element with Name
''' as an attribute and each entry nested inside it. endXMLsection attaches the finished object to
''' the parent's LeagueClassList.
''' </summary>
Public Class clsLeagueClassBase
    Private _Name As String = ""
    Public Overridable Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property
    Private _LeagueCompEntrantList As New List(Of clsLeagueCompEntrant)
    Public ReadOnly Property LeagueCompEntrantList() As List(Of clsLeagueCompEntrant)
        Get
            Return _LeagueCompEntrantList
        End Get
    End Property
    Private _Parent As Object
    Public Property parent() As Object
        Get
            Return _Parent
        End Get
        Set(ByVal value As Object)
            _Parent = value
        End Set
    End Property
    Public Sub New(Optional ByVal parent As Object = Nothing)
        _Parent = parent
    End Sub
    ''' <summary>
    ''' Builds a clsLeagueClass for the given parent and fills it via updateFrom; passing children
    ''' False copies only Name.
    ''' </summary>
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsLeagueClass
        Dim newClone As New clsLeagueClass(parent)
        newClone.updateFrom(Me, children)
        Return newClone
    End Function
    ''' <summary>
    ''' The source is late-bound. The list is cleared before refilling so the result mirrors the
    ''' source instead of adding to existing entries, and each clone is parented to Me rather than
    ''' to the source.
    ''' </summary>
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        With obj
            _Name = .Name
            If children Then
                LeagueCompEntrantList.Clear()
                For Each lce As clsLeagueCompEntrantBase In .LeagueCompEntrantList
                    LeagueCompEntrantList.Add(lce.clone(Me, children))
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Only the xmlPropertyValue hook runs here, and no tag changes any field; Name is written as
    ''' an attribute, not as an element.
    ''' </summary>
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        Dim xmlValue = xmlPropertyValue(tag, value)
        Select Case tag
        End Select
    End Sub
    Overridable Sub newXMLsection(ByVal cls As Object, ByVal parent As Object)
    End Sub
    Overridable Sub endXMLsection(ByVal cls As Object, ByVal parent As Object)
        parent.LeagueClassList.add(cls)
    End Sub
    Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Return value
    End Function
    Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub
    ''' <summary>
    ''' Entries are written before the callback, so callback output follows the last entry inside
    ''' LeagueClass and precedes its closing tag.
    ''' </summary>
    Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("LeagueClass")
            .WriteAttributeString("Name", xmlExportObject("Name", _Name))
            For Each child In _LeagueCompEntrantList
                child.writeData(xmlwriter)
            Next
            If Not writeDataCallback Is Nothing Then
                writeDataCallback(xmlwriter)
            End If
            .WriteEndElement()
        End With
    End Sub
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function
    Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)
    Public writeDataCallback As writeDataCallbackDelegate
End Class

' Holds one league's settings and its three child lists (class specs, entrants, competitions), and
' moves them to and from XML and into copies. While loading, each child element goes through
' setXMLTag, and endXMLsection attaches the finished league to its parent's LeagueList. Saving
' walks writeData down each child list in a fixed order. clone builds a clsLeague and fills it
' with updateFrom, which deep-copies the children when asked. The Overridable hooks
' xmlPropertyValue and xmlExportObject return values unchanged here, so derived classes can
' transform them.
Option Compare Text
Public Class clsLeagueBase
    Private _Name As String = ""
    Public Overridable Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property
    Private _ResultsPath As String = ""
    Public Overridable Property ResultsPath() As String
        Get
            Return _ResultsPath
        End Get
        Set(ByVal value As String)
            _ResultsPath = value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to True, and writeData emits ExcludeNonMembers only when it is False, so a file
    ''' without the element loads back as True. The same absent-means-default rule holds for
    ''' IsFrozen (default True, written only when False) and ExcludeNonPaidUpMembers (default False,
    ''' written only when True).
    ''' </summary>
    Private _ExcludeNonMembers As Boolean = True
    Public Overridable Property ExcludeNonMembers() As Boolean
        Get
            Return _ExcludeNonMembers
        End Get
        Set(ByVal value As Boolean)
            _ExcludeNonMembers = value
        End Set
    End Property
    Private _ExcludeNonPaidUpMembers As Boolean = False
    Public Overridable Property ExcludeNonPaidUpMembers() As Boolean
        Get
            Return _ExcludeNonPaidUpMembers
        End Get
        Set(ByVal value As Boolean)
            _ExcludeNonPaidUpMembers = value
        End Set
    End Property
    Private _IsFrozen As Boolean = True
    Public Overridable Property IsFrozen() As Boolean
        Get
            Return _IsFrozen
        End Get
        Set(ByVal value As Boolean)
            _IsFrozen = value
        End Set
    End Property
    ''' <summary>
    ''' The three child lists are created with the instance and exposed as read-only properties, so
    ''' callers can change their contents but never replace the list objects. updateFrom relies on
    ''' this by clearing and refilling them in place.
    ''' </summary>
    Private _LeagueClassSpecList As New List(Of clsLeagueClassSpec)
    Public ReadOnly Property LeagueClassSpecList() As List(Of clsLeagueClassSpec)
        Get
            Return _LeagueClassSpecList
        End Get
    End Property
    Private _LeagueEntrantList As New List(Of clsLeagueEntrant)
    Public ReadOnly Property LeagueEntrantList() As List(Of clsLeagueEntrant)
        Get
            Return _LeagueEntrantList
        End Get
    End Property
    Private _LeagueCompList As New List(Of clsLeagueComp)
    Public ReadOnly Property LeagueCompList() As List(Of clsLeagueComp)
        Get
            Return _LeagueCompList
        End Get
    End Property
    ''' <summary>
    ''' Untyped, so any owning object can be stored here; endXMLsection and the child clones reach
    ''' members on it by late binding.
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
    Public Sub New(Optional ByVal parent As Object = Nothing)
        _Parent = parent
    End Sub
    ''' <summary>
    ''' Creates a clsLeague owned by the given parent and copies this instance into it. With
    ''' children False, the copy gets the scalar settings but empty child lists.
    ''' </summary>
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsLeague
        Dim newClone As New clsLeague(parent)
        newClone.updateFrom(Me, children)
        Return newClone
    End Function
    ''' <summary>
    ''' obj is late-bound, so any object exposing these member names can be the source. Each child
    ''' is cloned with Me as parent, so the copies belong to this league rather than to the source.
    ''' Lists are cleared first so repeated calls do not pile up duplicates, and with children False
    ''' the existing lists are left as they are.
    ''' </summary>
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        With obj
            _Name = .Name
            _ResultsPath = .ResultsPath
            _ExcludeNonMembers = .ExcludeNonMembers
            _ExcludeNonPaidUpMembers = .ExcludeNonPaidUpMembers
            _IsFrozen = .IsFrozen
            If children Then
                LeagueClassSpecList.Clear()
                For Each lcs As clsLeagueClassSpecBase In .LeagueClassSpecList
                    LeagueClassSpecList.Add(lcs.clone(Me, children))
                Next
                LeagueEntrantList.Clear()
                For Each lec As clsLeagueEntrantBase In .LeagueEntrantList
                    LeagueEntrantList.Add(lec.clone(Me, children))
                Next
                LeagueCompList.Clear()
                For Each lc As clsLeagueCompBase In .LeagueCompList
                    LeagueCompList.Add(lc.clone(Me, children))
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Called once per child element while loading. Tag matching is case-insensitive under Option
    ''' Compare Text, and unknown tags, including Name, fall through with no effect. value first
    ''' passes through xmlPropertyValue, so an override can convert it before assignment.
    ''' </summary>
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        Dim xmlValue = xmlPropertyValue(tag, value)
        Select Case tag
            Case "ResultsPath"
                _ResultsPath = xmlValue
            Case "ExcludeNonMembers"
                _ExcludeNonMembers = parseTF(xmlValue)
            Case "ExcludeNonPaidUpMembers"
                _ExcludeNonPaidUpMembers = parseTF(xmlValue)
            Case "IsFrozen"
                _IsFrozen = parseTF(xmlValue)
        End Select
    End Sub
    Overridable Sub newXMLsection(ByVal cls As Object, ByVal parent As Object)
    End Sub
    ''' <summary>
    ''' Runs when a League section closes and appends the finished object to the parent's LeagueList
    ''' by late binding, so a league joins its parent only after all its content has been read.
    ''' </summary>
    Overridable Sub endXMLsection(ByVal cls As Object, ByVal parent As Object)
        parent.LeagueList.add(cls)
    End Sub
    Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Return value
    End Function
    ''' <summary>
    ''' Writes a single League element to a new writer on fPath and then ends the document.
    ''' </summary>
    Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub
    Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("League")
            ' Output order is fixed: Name as an attribute, then the settings elements, then class
            ' specs, entrants and competitions, then any callback output, all nested inside League
            ' before the closing WriteEndElement.
            .WriteAttributeString("Name", xmlExportObject("Name", _Name))
            .WriteElementString("ResultsPath", xmlExportObject("ResultsPath", _ResultsPath))
            If Not _ExcludeNonMembers Then
                .WriteElementString("ExcludeNonMembers", "False")
            End If
            If _ExcludeNonPaidUpMembers Then
                .WriteElementString("ExcludeNonPaidUpMembers", "True")
            End If
            If Not _IsFrozen Then
                .WriteElementString("IsFrozen", "False")
            End If
            For Each child In _LeagueClassSpecList
                child.writeData(xmlwriter)
            Next
            For Each child In _LeagueEntrantList
                child.writeData(xmlwriter)
            Next
            For Each child In _LeagueCompList
                child.writeData(xmlwriter)
            Next
            ' The optional callback lets a caller add extra elements inside this League element;
            ' when it is unset, nothing more is written.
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

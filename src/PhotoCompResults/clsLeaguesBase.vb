' Top-level container for all leagues plus a LastUsed string, using the same clone, XML load and
' XML save pattern as the objects it holds. writeData produces a Leagues element whose children
' are each league's own League element, so saving this one object writes the whole tree beneath
' it. updateFrom deep-copies the league list with this instance as the new parent.
Option Compare Text
Public Class clsLeaguesBase
    ''' <summary>
    ''' Written only when non-empty, so an empty value leaves no LastUsed element in the file and
    ''' loads back as the empty default.
    ''' </summary>
    Private _LastUsed As String = ""
    Public Overridable Property LastUsed() As String
        Get
            Return _LastUsed
        End Get
        Set(ByVal value As String)
            _LastUsed = value
        End Set
    End Property
    Private _LeagueList As New List(Of clsLeague)
    Public ReadOnly Property LeagueList() As List(Of clsLeague)
        Get
            Return _LeagueList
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
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsLeagues
        Dim newClone As New clsLeagues(parent)
        newClone.updateFrom(Me, children)
        Return newClone
    End Function
    ''' <summary>
    ''' Clears and rebuilds LeagueList from the late-bound source's LeagueList, cloning each league
    ''' with Me as parent. With children False, only LastUsed is copied and the current leagues stay
    ''' unchanged.
    ''' </summary>
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        With obj
            _LastUsed = .LastUsed
            If children Then
                LeagueList.Clear()
                For Each l As clsLeagueBase In .LeagueList
                    LeagueList.Add(l.clone(Me, children))
                Next
            End If
        End With
    End Sub
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        Dim xmlValue = xmlPropertyValue(tag, value)
        Select Case tag
            Case "LastUsed"
                _LastUsed = xmlValue
        End Select
    End Sub
    Overridable Sub newXMLsection(ByVal cls As Object, ByVal parent As Object)
    End Sub
    Overridable Sub endXMLsection(ByVal cls As Object, ByVal parent As Object)
        LeaguesList.Add(cls)
    End Sub
    Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Return value
    End Function
    ''' <summary>
    ''' Opens a writer on fPath, writes the Leagues element with every league beneath it, then ends
    ''' the document.
    ''' </summary>
    Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub
    ''' <summary>
    ''' LastUsed comes first, then every league in list order, then any callback output, all inside
    ''' the single Leagues element.
    ''' </summary>
    Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("Leagues")
            If Not _LastUsed = "" Then
                .WriteElementString("LastUsed", xmlExportObject("LastUsed", _LastUsed))
            End If
            For Each child In _LeagueList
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

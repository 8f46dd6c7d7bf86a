' Holds an entrant's numeric ID and that entrant's list of league entries, and copies or saves
' them as a LeagueCompEntrant element. clone and updateFrom build a fresh entry list whose items
' are reparented onto the copy. The XML hooks add a loaded entrant to its parent's
' LeagueCompEntrantList. writeData emits the ID attribute, then one element per entry in list
' order.
Imports System.Xml
Public Class clsLeagueCompEntrantBase

    Private _ID As Integer = 0
Private _LeagueEntryList As list(Of clsLeagueEntry) = New list(Of clsLeagueEntry)
    
Private _parent As Object

Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
Public writeDataCallback As writeDataCallbackDelegate

Public Overridable Property ID As Integer
    Get
      Return _ID
    End Get
    Set(value As Integer)
      _ID = value
    End Set
End Property

ReadOnly Property LeagueEntryList As list(Of clsLeagueEntry)
    Get
      Return (_LeagueEntryList)
    End Get
End Property


Public Property parent As Object
    Get
        Return _parent
    End Get
    Set(value As Object)
        _parent = value
    End Set
End Property

Public Sub New(Optional parent As Object = Nothing)

    _parent = parent

End Sub

Friend Function clone(ByVal parent As Object, Optional children As Boolean = True) As clsLeagueCompEntrant

    Dim newItem = New clsLeagueCompEntrant(parent)
    newItem.updateFrom(Me, children)

    Return (newItem)

End Function

Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)

    With obj

        _ID = .ID
        If children Then

            ' The list is emptied before copying so the result matches obj instead of accumulating
            ' entries. With children false, the existing entries are left untouched.
            LeagueEntryList.Clear()

            For Each child As clsLeagueEntryBase In .LeagueEntryList
            
                LeagueEntryList.Add(child.clone(Me, children))
            
            Next


        End If
    End With

End Sub

Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)

Dim val = xmlPropertyValue(tag, value)

End Sub

Public Overridable Sub newXMLsection(cls As Object, parent As Object)

End Sub

Public Overridable Sub endXMLsection(cls As Object, parent As Object)

parent.LeagueCompEntrantList.add(cls)

End Sub

Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object

Return (value)

End Function

Public Overridable Sub writeData(fPath As String, Optional append As Boolean = False)

Dim xmlwriter = New clsXMLwriter(fPath, append)
writeData(xmlwriter)
xmlwriter.WriteEndDocument()

End Sub

Public Overridable Sub writeData(xmlwriter As clsXMLwriter)

With xmlwriter

    .WriteStartElement("LeagueCompEntrant")
    ' ID is always written, including the default 0.
    .WriteAttributeString("ID", xmlExportObject("ID", _ID))
    For Each child In _LeagueEntryList
        child.writeData(xmlwriter)
    Next
    ' Runs after the entries, so any extra content lands at the end, still inside the entrant's
    ' element.
    If writeDataCallback IsNot Nothing Then writeDataCallback(xmlwriter)
    .WriteEndElement()

End With

End Sub

Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object

Return (obj)

End Function

End Class

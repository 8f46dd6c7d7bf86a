' Holds a league competition's name, path, date, missing-message flag and list of league classes,
' and moves that data to and from XML. When children is true, clone and updateFrom give the new
' competition a fresh, reparented copy of every class. Loading goes through setXMLTag and the
' section hooks, which hand the finished competition to its parent's LeagueCompList. Saving emits
' a LeagueComp element with its attributes, an optional flag element, then each class's own
' element. Option Compare Text makes string comparisons here case-insensitive, including the
' Select Case on tag names.
Option Compare Text

Imports System.Xml
Public Class clsLeagueCompBase

    Private _Name As String = ""
Private _Path As String = ""
''' <summary>
''' Default used until a date is set; writeData outputs CompDate even at this value.
''' </summary>
Private _CompDate As Date = #01/01/1900#
Private _ShowMissingMessage As Boolean = True
Private _LeagueClassList As list(Of clsLeagueClass) = New list(Of clsLeagueClass)
    
Private _parent As Object

Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
Public writeDataCallback As writeDataCallbackDelegate

Public Overridable Property Name As String
    Get
      Return _Name
    End Get
    Set(value As String)
      _Name = value
    End Set
End Property

Public Overridable Property Path As String
    Get
      Return _Path
    End Get
    Set(value As String)
      _Path = value
    End Set
End Property

Public Overridable Property CompDate As Date
    Get
      Return _CompDate
    End Get
    Set(value As Date)
      _CompDate = value
    End Set
End Property

Public Overridable Property ShowMissingMessage As Boolean
    Get
      Return _ShowMissingMessage
    End Get
    Set(value As Boolean)
      _ShowMissingMessage = value
    End Set
End Property

''' <summary>
''' Returned by reference, so callers add to or clear the live list; the reference itself never
''' changes.
''' </summary>
ReadOnly Property LeagueClassList As list(Of clsLeagueClass)
    Get
      Return (_LeagueClassList)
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

Friend Function clone(ByVal parent As Object, Optional children As Boolean = True) As clsLeagueComp

    Dim newItem = New clsLeagueComp(parent)
    newItem.updateFrom(Me, children)

    Return (newItem)

End Function

Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)

    With obj

        _Name = .Name
        _Path = .Path
        _CompDate = .CompDate
        _ShowMissingMessage = .ShowMissingMessage
        ' Clearing first stops repeated updates from duplicating classes. Each child is cloned
        ' with Me as parent, and children is passed on so the copy reaches the whole tree.
        If children Then

            LeagueClassList.Clear()

            For Each child As clsLeagueClassBase In .LeagueClassList
            
                LeagueClassList.Add(child.clone(Me, children))
            
            Next


        End If
    End With

End Sub

Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)

Dim val = xmlPropertyValue(tag, value)
' Only ShowMissingMessage is taken from a child element in this base class; other tags are
' ignored.
Select Case tag
    Case "ShowMissingMessage"
        _ShowMissingMessage = parseTF(val)
End Select

End Sub

Public Overridable Sub newXMLsection(cls As Object, parent As Object)

End Sub

Public Overridable Sub endXMLsection(cls As Object, parent As Object)

parent.LeagueCompList.add(cls)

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

    .WriteStartElement("LeagueComp")
    .WriteAttributeString("Name", xmlExportObject("Name", _Name))
    .WriteAttributeString("Path", xmlExportObject("Path", _Path))
    ' The invariant culture and fixed pattern keep the text the same whatever the machine's
    ' regional settings: day without padding, two-digit month, 24-hour time.
    .WriteAttributeString("CompDate", xmlExportObject("CompDate", _CompDate.ToString("d-MM-yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)))
    ' Written only when False, so a file without this element leaves the default True when loaded.
    If _ShowMissingMessage = False Then .WriteElementString("ShowMissingMessage", "False")
    For Each child In _LeagueClassList
        child.writeData(xmlwriter)
    Next
    If writeDataCallback IsNot Nothing Then writeDataCallback(xmlwriter)
    .WriteEndElement()

End With

End Sub

Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object

Return (obj)

End Function

End Class

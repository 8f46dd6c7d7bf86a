' Holds one league entry's score, rank, points and award name, and copies or saves it as a
' LeagueEntry element. The field defaults also mark a value as not set: writeData skips any
' attribute still at its default, so a loaded entry that lacks the attribute gets that default
' back. endXMLsection appends the loaded entry to its parent's LeagueEntryList.
Option Compare Text

Imports System.Xml
Public Class clsLeagueEntryBase

    Private _Score As Single = 0
''' <summary>
''' 99999 is the starting value and serves as the no-rank marker: writeData omits Rank while it
''' holds this value.
''' </summary>
Private _Rank As Integer = 99999
Private _Points As Single = 0
Private _Award As String = ""
    
Private _parent As Object

Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
Public writeDataCallback As writeDataCallbackDelegate

Public Overridable Property Score As Single
    Get
      Return _Score
    End Get
    Set(value As Single)
      _Score = value
    End Set
End Property

Public Overridable Property Rank As Integer
    Get
      Return _Rank
    End Get
    Set(value As Integer)
      _Rank = value
    End Set
End Property

Public Overridable Property Points As Single
    Get
      Return _Points
    End Get
    Set(value As Single)
      _Points = value
    End Set
End Property

Public Overridable Property Award As String
    Get
      Return _Award
    End Get
    Set(value As String)
      _Award = value
    End Set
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

Friend Function clone(ByVal parent As Object, Optional children As Boolean = True) As clsLeagueEntry

    Dim newItem = New clsLeagueEntry(parent)
    newItem.updateFrom(Me, children)

    Return (newItem)

End Function

''' <summary>
''' Copies all four values by late binding; there is no child list, so children is ignored.
''' </summary>
Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)

    With obj

        _Score = .Score
        _Rank = .Rank
        _Points = .Points
        _Award = .Award
    End With

End Sub

Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)

Dim val = xmlPropertyValue(tag, value)

End Sub

Public Overridable Sub newXMLsection(cls As Object, parent As Object)

End Sub

Public Overridable Sub endXMLsection(cls As Object, parent As Object)

parent.LeagueEntryList.add(cls)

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

    .WriteStartElement("LeagueEntry")
    ' Each test compares against the field's starting default. Example: Score 0, Rank 3, Points
    ' 2.5 and no award write only the Rank and Points attributes.
    If _Score <> 0 Then .WriteAttributeString("Score", xmlExportObject("Score", _Score))
    If _Rank <> 99999 Then .WriteAttributeString("Rank", xmlExportObject("Rank", _Rank))
    If _Points <> 0 Then .WriteAttributeString("Points", xmlExportObject("Points", _Points))
    If _Award <> "" Then .WriteAttributeString("Award", xmlExportObject("Award", _Award))
    ' Runs after the attributes and before the element closes, so a caller's extra content stays
    ' inside this entry.
    If writeDataCallback IsNot Nothing Then writeDataCallback(xmlwriter)
    .WriteEndElement()

End With

End Sub

Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object

Return (obj)

End Function

End Class

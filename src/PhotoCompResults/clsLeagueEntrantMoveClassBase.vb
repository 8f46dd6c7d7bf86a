' Records a league entrant's move from one class to another as two class-name strings, and copies
' or saves it as a LeagueEntrantMoveClass element. clone builds a clsLeagueEntrantMoveClass and
' fills it through updateFrom. On loading, endXMLsection hands the finished object to the parent's
' LeagueEntrantMoveClassList, and the parent must expose that list.
Imports System.Xml
Public Class clsLeagueEntrantMoveClassBase

    Private _FromClass As String = ""
Private _ToClass As String = ""
    
Private _parent As Object

Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
Public writeDataCallback As writeDataCallbackDelegate

Public Overridable Property FromClass As String
    Get
      Return _FromClass
    End Get
    Set(value As String)
      _FromClass = value
    End Set
End Property

Public Overridable Property ToClass As String
    Get
      Return _ToClass
    End Get
    Set(value As String)
      _ToClass = value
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

Friend Function clone(ByVal parent As Object, Optional children As Boolean = True) As clsLeagueEntrantMoveClass

    Dim newItem = New clsLeagueEntrantMoveClass(parent)
    newItem.updateFrom(Me, children)

    Return (newItem)

End Function

''' <summary>
''' Copies both names by late binding, so obj can be any object with FromClass and ToClass members.
''' The children flag is unused because there are no child lists.
''' </summary>
Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)

    With obj

        _FromClass = .FromClass
        _ToClass = .ToClass
    End With

End Sub

Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)

Dim val = xmlPropertyValue(tag, value)

End Sub

Public Overridable Sub newXMLsection(cls As Object, parent As Object)

End Sub

Public Overridable Sub endXMLsection(cls As Object, parent As Object)

parent.LeagueEntrantMoveClassList.add(cls)

End Sub

Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object

Return (value)

End Function

''' <summary>
''' Opens a writer on fPath, appending when asked, writes this one element and then ends the
''' document. The inner call is virtual, so an override of writeData(writer) is what gets written.
''' </summary>
Public Overridable Sub writeData(fPath As String, Optional append As Boolean = False)

Dim xmlwriter = New clsXMLwriter(fPath, append)
writeData(xmlwriter)
xmlwriter.WriteEndDocument()

End Sub

Public Overridable Sub writeData(xmlwriter As clsXMLwriter)

With xmlwriter

    .WriteStartElement("LeagueEntrantMoveClass")
    ' Both attributes are written even when empty, so every saved move carries FromClass and
    ' ToClass.
    .WriteAttributeString("FromClass", xmlExportObject("FromClass", _FromClass))
    .WriteAttributeString("ToClass", xmlExportObject("ToClass", _ToClass))
    If writeDataCallback IsNot Nothing Then writeDataCallback(xmlwriter)
    .WriteEndElement()

End With

End Sub

Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object

Return (obj)

End Function

End Class

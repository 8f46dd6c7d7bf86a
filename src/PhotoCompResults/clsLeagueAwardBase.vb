' Holds a league award's name and points value, copies it into new award objects, and saves it as
' a LeagueAward XML element. Loading passes incoming text through xmlPropertyValue, and
' endXMLsection attaches the finished award to its parent's award list. Saving runs from
' writeData(path) to writeData(writer). xmlExportObject filters each attribute, and
' writeDataCallback can add content before the element closes.
Imports System.Xml
Public Class clsLeagueAwardBase

    Private _Name As String = ""
Private _PointsValue As Single = 0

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

Public Overridable Property PointsValue As Single
    Get
      Return _PointsValue
    End Get
    Set(value As Single)
      _PointsValue = value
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

''' <summary>
''' Builds a clsLeagueAward under the given parent and copies this object's values into it through
''' updateFrom.
''' </summary>
Friend Function clone(ByVal parent As Object, Optional children As Boolean = True) As clsLeagueAward

    Dim newItem = New clsLeagueAward(parent)
    newItem.updateFrom(Me, children)

    Return (newItem)

End Function

''' <summary>
''' Reads Name and PointsValue by late binding, so obj may be any object exposing those members. The
''' children flag has no effect here because an award has no child lists.
''' </summary>
Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)

    With obj

        _Name = .Name
        _PointsValue = .PointsValue
    End With

End Sub

Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)

Dim val = xmlPropertyValue(tag, value)

End Sub

Public Overridable Sub newXMLsection(cls As Object, parent As Object)

End Sub

Public Overridable Sub endXMLsection(cls As Object, parent As Object)

' The call is late-bound, so parent must expose a LeagueAwardList with an add method or this fails
' at run time.
parent.LeagueAwardList.add(cls)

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

    .WriteStartElement("LeagueAward")
    .WriteAttributeString("Name", xmlExportObject("Name", _Name))
    .WriteAttributeString("PointsValue", xmlExportObject("PointsValue", _PointsValue))
    If writeDataCallback IsNot Nothing Then writeDataCallback(xmlwriter)
    .WriteEndElement()

End With

End Sub

Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object

Return (obj)

End Function

End Class

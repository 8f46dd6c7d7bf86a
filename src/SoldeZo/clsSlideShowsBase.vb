' Holds an ordered list of slide shows and writes them out as XML. Cloning builds a clsSlideShows
' for a new parent and then copies each item through updateFrom. Writing wraps every slide show's
' own output in one SlideShows element, and an optional callback can add more content inside that
' element. When XML is read back in, endXMLsection adds each finished collection to
' SlideShowsList.
Imports System.Xml

Public Class clsSlideShowsBase
    Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)

    Public ReadOnly Property SlideShowList As New List(Of clsSlideShow)

    Public Property parent As Object

    Public Sub New(Optional parent As Object = Nothing)
        Me.parent = parent
    End Sub

    ''' <summary>
    ''' The copy is always a clsSlideShows, not the base class. If children is False, the copy
    ''' starts with an empty list.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsSlideShows
        Dim res As clsSlideShows = New clsSlideShows(parent)
        res.updateFrom(Me, children)
        Return res
    End Function

    ''' <summary>
    ''' obj is late-bound and must expose a SlideShowList. Each item is cloned with Me as its parent
    ''' and added after any existing items, so calling this twice duplicates the entries.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            If children Then
                For Each itm As clsSlideShowBase In .SlideShowList
                    Me.SlideShowList.Add(itm.clone(Me, children))
                Next
            End If
        End With
    End Sub

    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        Dim res As Object = xmlPropertyValue(tag, value)
    End Sub

    Public Overridable Sub newXMLsection(cls As Object, parent As Object)
    End Sub

    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        ' The finished collection goes into the program's SlideShowsList, as Awards go into
        ' AwardsList.
        SlideShowsList.Add(cls)
    End Sub

    ''' <summary>
    ''' The default returns the text unchanged; an override can convert it.
    ''' </summary>
    Public Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String)
        Return value
    End Function

    Public Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
        Dim writer As clsXMLwriter = New clsXMLwriter(fPath, append)
        writeData(writer)
        writer.WriteEndDocument()
    End Sub

    Public Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("SlideShows")
            ' Each slide show writes its own element, in list order. An empty list still produces
            ' an empty SlideShows element.
            For Each slideShow In Me._SlideShowList
                slideShow.writeData(xmlwriter)
            Next
            ' The callback runs after the slide shows, so anything it writes ends up inside
            ' SlideShows.
            If writeDataCallback IsNot Nothing Then
                writeDataCallback(xmlwriter)
            End If
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Function for a subclass to complete a partial export
    ''' </summary>
    ''' <param name="tag">name of the tag containing the object</param>
    ''' <param name="obj">current object </param>
    ''' <returns>update object</returns>
    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        Return obj
    End Function

    ''' <summary>
    ''' When this is Nothing, writeData adds nothing beyond the slide shows.
    ''' </summary>
    Public writeDataCallback As writeDataCallbackDelegate

End Class

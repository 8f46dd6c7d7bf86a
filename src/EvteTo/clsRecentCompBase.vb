' Holds one RecentComp record (a name, two dates and a path) and moves it to and from XML. Reading
' goes through setXMLTag, which runs each tag's text through the overridable xmlPropertyValue hook
' before storing it. endXMLsection then appends the finished object to RecentCompList. Writing
' goes through writeData, which emits a RecentComp element and runs each value through
' xmlExportObject. clone and updateFrom copy the four values between instances.
Option Compare Text

Public Class clsRecentCompBase
    ' local variable(s) to hold property value(s)
    Private _Name As String = ""
    ''' <summary>
    ''' #1/1/1900# marks a date as unset; writeData skips such dates, so they keep this default when
    ''' the data is loaded again.
    ''' </summary>
    Private _CompDate As Date = #1/1/1900#
    Private _LastUsedDate As Date = #1/1/1900#
    Private _Path As String = ""

    Public Overridable Property Name As String
        Get
            Name = _Name
        End Get
        Set(value As String)
            _Name = value
        End Set
    End Property

    Public Overridable Property CompDate As Date
        Get
            CompDate = _CompDate
        End Get
        Set(value As Date)
            _CompDate = value
        End Set
    End Property

    Public Overridable Property LastUsedDate As Date
        Get
            LastUsedDate = _LastUsedDate
        End Get
        Set(value As Date)
            _LastUsedDate = value
        End Set
    End Property

    Public Overridable Property Path As String
        Get
            Path = _Path
        End Get
        Set(value As String)
            _Path = value
        End Set
    End Property
    Private _Parent As Object
    Public Property parent As Object
        Get
            parent = _Parent
        End Get
        Set(value As Object)
            _Parent = value
        End Set
    End Property

    Sub New(Optional parent As Object = Nothing)
        _Parent = parent
    End Sub

    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsRecentComp

        clone = New clsRecentComp(parent)
        clone.updateFrom(Me, children)

    End Function

    ''' <summary>
    ''' obj is late-bound, so any object exposing Name, CompDate, LastUsedDate and Path can be the
    ''' source, and a missing member fails at run time; parent is not copied.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)

        With obj
            _Name = .Name
            _CompDate = .CompDate
            _LastUsedDate = .LastUsedDate
            _Path = .Path
        End With

    End Sub
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        With Me
            ' Every tag passes through xmlPropertyValue first. Option Compare Text makes the
            ' Select Case match without regard to case, so a tag "path" still sets Path. Name and
            ' unknown tags are ignored here.
            Dim v As Object = xmlPropertyValue(tag, value)
            Select Case tag
                Case NameOf(CompDate) : _CompDate = parseDateEx(v, False)
                Case NameOf(LastUsedDate) : _LastUsedDate = parseDateEx(v, False)
                Case NameOf(Path) : _Path = v
            End Select
        End With
    End Sub

    Overridable Sub newXMLsection(cls As Object, parent As Object)
    End Sub

    Overridable Sub endXMLsection(cls As Object, parent As Object)
        RecentCompList.Add(cls)
    End Sub

    Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        xmlPropertyValue = value
    End Function

    ''' <summary>
    ''' Writes a whole document holding only this element; WriteEndDocument has to come after the
    ''' element is finished.
    ''' </summary>
    Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
        Dim xw As New clsXMLwriter(fPath, append)
        Me.writeData(xw)
        xw.WriteEndDocument()
    End Sub

    Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("RecentComp")
            .WriteAttributeString(NameOf(Name), xmlExportObject(NameOf(Name), _Name))
            ' Invariant culture keeps the day-month-year, 24-hour text the same whatever the
            ' machine locale; the 1900 sentinel is left out.
            If _CompDate <> #1/1/1900# Then .WriteElementString(NameOf(CompDate), xmlExportObject(NameOf(CompDate), _CompDate.ToString("d-MM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)))
            If _LastUsedDate <> #1/1/1900# Then .WriteElementString(NameOf(LastUsedDate), xmlExportObject(NameOf(LastUsedDate), _LastUsedDate.ToString("d-MM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)))
            .WriteElementString(NameOf(Path), xmlExportObject(NameOf(Path), _Path))
            ' Runs after the built-in children and before WriteEndElement, so anything it writes
            ' lands inside RecentComp.
            If writeDataCallback IsNot Nothing Then Me.writeDataCallback(xmlwriter)

            .WriteEndElement()
        End With
    End Sub

    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        xmlExportObject = obj
    End Function

    Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    Public writeDataCallback As writeDataCallbackDelegate

End Class

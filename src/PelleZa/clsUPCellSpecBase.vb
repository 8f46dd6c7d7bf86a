' Holds one cell spec's settings and its list of element specs, and moves them to and from XML.
' The settings are canvas name, size and units, a background image path, the default font and
' colours, and two remembered page locations. Reading goes through setXMLTag, which passes each
' tag's text through the overridable xmlPropertyValue hook into a field. Writing goes through
' writeData, which passes values through xmlExportObject and emits only the fields that differ
' from their declared defaults. clone and updateFrom copy every field and can optionally deep-copy
' the element specs. String comparisons here ignore case because of Option Compare Text.
Option Compare Text
Option Explicit On

Imports System.Drawing
Imports System.IO.File
Public Class clsUPCellSpecBase

#Region "Declarations"

    Private _Name As String = ""
    ''' <summary>
    ''' Each initial value here is also the value writeData treats as the default and skips, so a
    ''' field missing from a saved file reloads as this value. Changing one without the matching
    ''' comparison in writeData makes files reload differently.
    ''' </summary>
    Private _Canvas As String = "A5L"
    Private _CanvasWidth As Integer = 5
    Private _CanvasHeight As Integer = 4
    Private _CanvasUnits As String = "mm"
    Private _LastPropertiesPageLocation As Point = New Point(0, 0)
    Private _BackgroundImagePath As String = ""
    Private _DefaultFont As String = "Helvetica|12|NN"
    Private _DefaultFontColour As String = "Black"
    Private _DefaultBackColour As String = "White"
    Private _MarqueeColour As String = "Orange"
    Private _LastCanvasPageLocation As Point = New Point(-1, -1)
    ''' <summary>
    ''' This list is created once and exposed read-only, so callers work on this same instance, and
    ''' updateFrom appends to it.
    ''' </summary>
    Private _UPElementSpecList As New List(Of clsUPElementSpec)
    ''' <summary>
    ''' The owner is set by the constructor or by clone; updateFrom does not copy it, so a copy
    ''' keeps the parent it was created with.
    ''' </summary>
    Private _Parent As Object

#End Region 'Declarations

#Region "Properties"

    Public Overridable Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    Public Overridable Property Canvas() As String
        Get
            Return _Canvas
        End Get
        Set(ByVal value As String)
            _Canvas = value
        End Set
    End Property

    Public Overridable Property CanvasWidth() As Integer
        Get
            Return _CanvasWidth
        End Get
        Set(ByVal value As Integer)
            _CanvasWidth = value
        End Set
    End Property

    Public Overridable Property CanvasHeight() As Integer
        Get
            Return _CanvasHeight
        End Get
        Set(ByVal value As Integer)
            _CanvasHeight = value
        End Set
    End Property

    Public Overridable Property CanvasUnits() As String
        Get
            Return _CanvasUnits
        End Get
        Set(ByVal value As String)
            _CanvasUnits = value
        End Set
    End Property

    Public Overridable Property LastPropertiesPageLocation() As Point
        Get
            Return _LastPropertiesPageLocation
        End Get
        Set(ByVal value As Point)
            _LastPropertiesPageLocation = value
        End Set
    End Property

    Public Overridable Property BackgroundImagePath() As String
        Get
            Return _BackgroundImagePath
        End Get
        Set(ByVal value As String)
            _BackgroundImagePath = value
        End Set
    End Property

    Public Overridable Property DefaultFont() As String
        Get
            Return _DefaultFont
        End Get
        Set(ByVal value As String)
            _DefaultFont = value
        End Set
    End Property

    Public Overridable Property DefaultFontColour() As String
        Get
            Return _DefaultFontColour
        End Get
        Set(ByVal value As String)
            _DefaultFontColour = value
        End Set
    End Property

    Public Overridable Property DefaultBackColour() As String
        Get
            Return _DefaultBackColour
        End Get
        Set(ByVal value As String)
            _DefaultBackColour = value
        End Set
    End Property

    Public Overridable Property MarqueeColour() As String
        Get
            Return _MarqueeColour
        End Get
        Set(ByVal value As String)
            _MarqueeColour = value
        End Set
    End Property

    Public Overridable Property LastCanvasPageLocation() As Point
        Get
            Return _LastCanvasPageLocation
        End Get
        Set(ByVal value As Point)
            _LastCanvasPageLocation = value
        End Set
    End Property

    Public ReadOnly Property UPElementSpecList() As List(Of clsUPElementSpec)
        Get
            Return _UPElementSpecList
        End Get
    End Property

    Public Property parent() As Object
        Get
            Return _Parent
        End Get
        Set(ByVal value As Object)
            _Parent = value
        End Set
    End Property

#End Region 'Properties

#Region "New&Clone"

    Public Sub New(Optional ByVal parent As Object = Nothing)
        _Parent = parent
    End Sub

    ''' <summary>
    ''' Builds a new clsUPCellSpec under the given parent and fills it from this instance; with
    ''' children False the copy starts with an empty element list.
    ''' </summary>
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsUPCellSpec
        clone = New clsUPCellSpec(parent)
        clone.updateFrom(Me, children)
    End Function

    ''' <summary>
    ''' obj is late-bound, so any object exposing these property names can be copied, and a missing
    ''' member fails only at run time. Copied children are appended after any existing entries. Each
    ''' one is cloned with this instance as its parent and the same children flag.
    ''' </summary>
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        With obj
            _Name = .Name
            _Canvas = .Canvas
            _CanvasWidth = .CanvasWidth
            _CanvasHeight = .CanvasHeight
            _CanvasUnits = .CanvasUnits
            _LastPropertiesPageLocation = .LastPropertiesPageLocation
            _BackgroundImagePath = .BackgroundImagePath
            _DefaultFont = .DefaultFont
            _DefaultFontColour = .DefaultFontColour
            _DefaultBackColour = .DefaultBackColour
            _MarqueeColour = .MarqueeColour
            _LastCanvasPageLocation = .LastCanvasPageLocation

            If children = True Then
                For Each cls As clsUPElementSpecBase In .UPElementSpecList
                    UPElementSpecList.Add(cls.clone(Me, children))
                Next
            End If
        End With
    End Sub

#End Region 'New&Clone

#Region "XML Input"

    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        ' val comes from the overridable xmlPropertyValue hook, which returns the text unchanged
        ' by default. Tags match without regard to case, and a tag that matches no Case leaves
        ' every field unchanged.
        Dim val As Object = xmlPropertyValue(tag, value)
        Select Case tag
            Case "Canvas" : _Canvas = val
            ' Width and height go through parseInt, and the two locations go through parsePoint,
            ' which receives the Point.ToString text that writeData saves.
            Case "CanvasWidth" : _CanvasWidth = parseInt(val)
            Case "CanvasHeight" : _CanvasHeight = parseInt(val)
            Case "CanvasUnits" : _CanvasUnits = val
            Case "LastPropertiesPageLocation" : _LastPropertiesPageLocation = parsePoint(val)
            Case "BackgroundImagePath" : _BackgroundImagePath = val
            Case "DefaultFont" : _DefaultFont = val
            Case "DefaultFontColour" : _DefaultFontColour = val
            Case "DefaultBackColour" : _DefaultBackColour = val
            Case "MarqueeColour" : _MarqueeColour = val
            Case "LastCanvasPageLocation" : _LastCanvasPageLocation = parsePoint(val)
        End Select
    End Sub

    ''' <summary>
    ''' Does nothing here; derived classes may override it.
    ''' </summary>
    Public Overridable Sub newXMLsection(ByVal cls As Object, ByVal parent As Object)

    End Sub

    Public Overridable Sub endXMLsection(ByVal cls As Object, ByVal parent As Object)
        UPCellSpecList.Add(cls)
    End Sub

    ''' <summary>
    ''' By default the text is returned as is; value is ByRef, so an override can also rewrite the
    ''' caller's string.
    ''' </summary>
    Public Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Return value
    End Function

#End Region 'XML Input

#Region "XML Output"

    ''' <summary>
    ''' Wraps the writer-based overload: it creates a clsXMLwriter on fPath, passes append through,
    ''' writes this spec and then ends the document.
    ''' </summary>
    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        Me.writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub
    ''' <summary>
    ''' Optional hook that lets an owner add its own XML to this spec's element.
    ''' </summary>
    Public delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    Public writeDataCallback as writeDataCallbackDelegate

    Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        With xmlwriter
            ' Name is always written, as an attribute. Every other field becomes a child element
            ' only when it differs from its default; for example, a CanvasWidth of 5 writes
            ' nothing and reloads as 5, while 7 writes a CanvasWidth element.
            .WriteStartElement("UPCellSpec")
            .WriteAttributeString("Name", xmlExportObject("Name", _Name))
            ' Because the comparison ignores case, a Canvas of a5l also counts as the default and
            ' is not written, so it reloads as A5L.
            If _Canvas <> "A5L" Then .WriteElementString("Canvas", xmlExportObject("Canvas", _Canvas))
            If _CanvasWidth <> 5 Then .WriteElementString("CanvasWidth", xmlExportObject("CanvasWidth", _CanvasWidth))
            If _CanvasHeight <> 4 Then .WriteElementString("CanvasHeight", xmlExportObject("CanvasHeight", _CanvasHeight))
            If _CanvasUnits <> "mm" Then .WriteElementString("CanvasUnits", xmlExportObject("CanvasUnits", _CanvasUnits))
            ' Points are saved in Point.ToString form, such as {X=10,Y=20}.
            If _LastPropertiesPageLocation <> New Point(0, 0) Then .WriteElementString("LastPropertiesPageLocation", xmlExportObject("LastPropertiesPageLocation", _LastPropertiesPageLocation.ToString))
            If _BackgroundImagePath <> "" Then .WriteElementString("BackgroundImagePath", xmlExportObject("BackgroundImagePath", _BackgroundImagePath))
            If _DefaultFont <> "Helvetica|12|NN" Then .WriteElementString("DefaultFont", xmlExportObject("DefaultFont", _DefaultFont))
            If _DefaultFontColour <> "Black" Then .WriteElementString("DefaultFontColour", xmlExportObject("DefaultFontColour", _DefaultFontColour))
            If _DefaultBackColour <> "White" Then .WriteElementString("DefaultBackColour", xmlExportObject("DefaultBackColour", _DefaultBackColour))
            If _MarqueeColour <> "Orange" Then .WriteElementString("MarqueeColour", xmlExportObject("MarqueeColour", _MarqueeColour))
            If _LastCanvasPageLocation <> New Point(-1, -1) Then .WriteElementString("LastCanvasPageLocation", xmlExportObject("LastCanvasPageLocation", _LastCanvasPageLocation.ToString))
            ' Element specs are written in list order after the scalar fields, each writing its
            ' own elements.
            For Each cls As clsUPElementSpec In _UPElementSpecList
                cls.writeData(xmlwriter)
            Next

            ' The callback runs after the element specs and before the closing tag, so its output
            ' lands inside this UPCellSpec element.
            If writeDataCallback IsNot Nothing Then writeDataCallback.Invoke(xmlwriter)

            .WriteEndElement
        End With
    End Sub

    ''' <summary>
    ''' By default the value is returned unchanged; derived classes can override it to transform a
    ''' value before it is handed to WriteAttributeString or WriteElementString.
    ''' </summary>
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function

#End Region 'XML Output

End Class

Option Compare Text

Public Class clsUPOutputSpecBase
    ''' <summary>
    ''' As in the element spec, these initializers are the defaults that writeData omits. setXMLTag
    ''' and updateFrom write the backing fields directly, bypassing any overridden setter.
    ''' </summary>
    Public Overridable Property Name As String = ""
    Public Overridable Property Paper As String = "A4P"
    Public Overridable Property IsLandscape As Boolean = False
    Public Overridable Property PageWidth As Integer = 5
    Public Overridable Property PageHeight As Integer = 4
    Public Overridable Property PageUnits As String = "mm"
    Public Overridable Property PageMargins As String = "0;0;0;0;0;0"
    Public Overridable Property CellsDown As Integer = 1
    Public Overridable Property CellsAcross As Integer = 1
    Private _Parent As Object
    ''' <summary>
    ''' writeData invokes this before closing the UPOutputSpec element, so a caller can add child
    ''' elements to it.
    ''' </summary>
    Public writeDataCallback As writeDataCallbackDelegate
    Public Property parent As Object
        Get
            Return _Parent
        End Get
        Set(ByVal value As Object)
            _Parent = value
        End Set
    End Property

    Sub New(Optional ByVal parent As Object = Nothing)
        _Parent = parent
    End Sub

    ''' <summary>
    ''' Always returns a new clsUPOutputSpec filled by updateFrom. The children flag is passed on
    ''' but is not used by updateFrom.
    ''' </summary>
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsUPOutputSpec
        clone = New clsUPOutputSpec(parent)
        clone.updateFrom(Me, children)
    End Function
    ''' <summary>
    ''' obj is read late-bound, so any object with these property names works. Name is copied here
    ''' even though setXMLTag never sets it.
    ''' </summary>
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        With obj
            _Name = .Name
            _Paper = .Paper
            _IsLandscape = .IsLandscape
            _PageWidth = .PageWidth
            _PageHeight = .PageHeight
            _PageUnits = .PageUnits
            _PageMargins = .PageMargins
            _CellsDown = .CellsDown
            _CellsAcross = .CellsAcross
        End With
    End Sub

    '************************************************************************************************************************
    'XML Support
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        ' Raw text goes through the overridable xmlPropertyValue hook before any parsing.
        Dim v As Object = xmlPropertyValue(tag, value)
        ' Matching is case-insensitive under Option Compare Text. Name is absent because writeData
        ' stores it as an attribute; unknown tags leave values unchanged, and parms and debug are
        ' not read.
        Select Case tag
            Case "Paper"
                _Paper = v
            Case "IsLandscape"
                _IsLandscape = parseTF(v)
            Case "PageWidth"
                _PageWidth = parseInt(v)
            Case "PageHeight"
                _PageHeight = parseInt(v)
            Case "PageUnits"
                _PageUnits = v
            Case "PageMargins"
                _PageMargins = v
            Case "CellsDown"
                _CellsDown = parseInt(v)
            Case "CellsAcross"
                _CellsAcross = parseInt(v)
        End Select
    End Sub

    Public Overridable Sub newXMLsection(ByVal cls As Object, ByVal parent As Object)
    End Sub
    Public Overridable Sub endXMLsection(ByVal cls As Object, ByVal parent As Object)
        ' Ignores parent and adds to a shared module-level list. CType throws InvalidCastException
        ' if cls is not a clsUPOutputSpec.
        modReadWriteProperties.UPOutputSpecList.Add(CType(cls, clsUPOutputSpec))
    End Sub
    Public Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Return value
    End Function
    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        ' Opens a writer on fPath with append passed through, writes this element and ends the
        ' document.
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub
    Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("UPOutputSpec")
            ' Name is always written as an attribute, even when it is empty.
            .WriteAttributeString("Name", xmlExportObject("Name", _Name))
            ' Each element is omitted when it equals its initializer default, and strings are
            ' compared case-insensitively. For example, a PageUnits of "MM" is skipped and reads
            ' back as "mm".
            If _Paper <> "A4P" Then .WriteElementString("Paper", xmlExportObject("Paper", _Paper))
            ' Only True is written, because False is the default.
            If _IsLandscape Then .WriteElementString("IsLandscape", "True")
            If _PageWidth <> 5 Then .WriteElementString("PageWidth", xmlExportObject("PageWidth", _PageWidth))
            If _PageHeight <> 4 Then .WriteElementString("PageHeight", xmlExportObject("PageHeight", _PageHeight))
            If _PageUnits <> "mm" Then .WriteElementString("PageUnits", xmlExportObject("PageUnits", _PageUnits))
            If _PageMargins <> "0;0;0;0;0;0" Then .WriteElementString("PageMargins", xmlExportObject("PageMargins", _PageMargins))
            If _CellsDown <> 1 Then .WriteElementString("CellsDown", xmlExportObject("CellsDown", _CellsDown))
            If _CellsAcross <> 1 Then .WriteElementString("CellsAcross", xmlExportObject("CellsAcross", _CellsAcross))
            If writeDataCallback IsNot Nothing Then writeDataCallback.Invoke(xmlwriter)
            .WriteEndElement()
        End With
    End Sub
    ''' <summary>
    ''' Returns the value unchanged by default; a derived class can override it to convert values
    ''' per tag on export.
    ''' </summary>
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function
    Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)
End Class

Option Compare Text

Public Class clsUPElementSpecBase

    ''' <summary>
    ''' Each Overridable auto-property has a backing field (_Type, _ID and so on) that updateFrom
    ''' and setXMLTag assign directly. A derived class that overrides a property's setter therefore
    ''' does not have that setter run by those methods. The initial values here are also the
    ''' defaults that writeData compares against.
    ''' </summary>
    Public Overridable Property [Type] As String = ""
    Public Overridable Property ID As String = ""
    Public Overridable Property PosMM As New Point(0, 0)
    Public Overridable Property ZOrder As Integer = 1
    Public Overridable Property SizeMM As New Size(20, 20)
    Public Overridable Property LockAR As Boolean = True
    Public Overridable Property Content As String = ""
    Public Overridable Property Text As String = ""
    Public Overridable Property TextAlign As String = "Centre"
    Public Overridable Property CentreV As Boolean = False
    Public Overridable Property CentreH As Boolean = False
    Public Overridable Property UseDefaultFont As Boolean = True
    Public Overridable Property FontSpec As String = "Helvetica|12|NN"
    Public Overridable Property UseDefaultFontColour As Boolean = True
    Public Overridable Property FontColour As String = "Black"
    Public Overridable Property Border As Boolean = False
    Public Overridable Property LineStyle As String = "Solid"
    Public Overridable Property LineWidth As Integer = 1
    Public Overridable Property LineColour As String = "Black"
    Public Overridable Property FillColour As String = "White"
    Public Overridable Property Picture As String = ""
    Private _Parent As Object
    ''' <summary>
    ''' A caller can set this to add extra XML for the element. writeData invokes it just before
    ''' closing the UPElementSpec element, so whatever it writes becomes children of that element.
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

    ''' <summary>
    ''' The result depends on Type alone and ignores the Border property. Under Option Compare Text
    ''' the match is case-insensitive, so a Type of "t" also returns True.
    ''' </summary>
    Friend Function hasBorder() As Boolean
        Select Case _Type
            Case "T", "H", "V"
                Return True
            Case Else
                Return False
        End Select
    End Function

    Sub New(Optional ByVal parent As Object = Nothing)
        _Parent = parent
    End Sub

    ''' <summary>
    ''' Always builds a clsUPElementSpec, whatever this instance's runtime type, then copies every
    ''' property through updateFrom. The children flag is forwarded, but updateFrom's body makes no
    ''' use of it.
    ''' </summary>
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsUPElementSpec
        clone = New clsUPElementSpec(parent)
        clone.updateFrom(Me, children)
    End Function
    ''' <summary>
    ''' obj is accessed late-bound, so it can be any object exposing these property names, and a
    ''' missing member raises an error at run time. Point and Size are structures, so PosMM and
    ''' SizeMM are copied by value and later edits to obj do not reach this instance.
    ''' </summary>
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        With obj
            _Type = .Type
            _ID = .ID
            _PosMM = .PosMM
            _SizeMM = .SizeMM
            _ZOrder = .ZOrder
            _LockAR = .LockAR
            _Content = .Content
            _Text = .Text
            _TextAlign = .TextAlign
            _CentreV = .CentreV
            _CentreH = .CentreH
            _UseDefaultFont = .UseDefaultFont
            _FontSpec = .FontSpec
            _UseDefaultFontColour = .UseDefaultFontColour
            _FontColour = .FontColour
            _Border = .Border
            _LineStyle = .LineStyle
            _LineWidth = .LineWidth
            _LineColour = .LineColour
            _FillColour = .FillColour
            _Picture = .Picture
        End With
    End Sub

    '************************************************************************************************************************
    'XML Support
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        ' Raw text first passes through the overridable xmlPropertyValue hook, so a derived class
        ' can transform a value per tag before it is parsed.
        Dim v As Object = xmlPropertyValue(tag, value)
        ' Tag matching is case-insensitive under Option Compare Text. Type and ID have no case
        ' because writeData stores them as attributes. Any unlisted tag is ignored and leaves the
        ' current value in place; parms and debug are not read here.
        Select Case tag
            Case "PosMM"
                _PosMM = parsePoint(v)
            Case "SizeMM"
                _SizeMM = parseSize(v)
            Case "ZOrder"
                _ZOrder = parseInt(v)
            Case "LockAR"
                _LockAR = parseTF(v)
            Case "Content"
                _Content = v
            Case "Text"
                _Text = v
            Case "TextAlign"
                _TextAlign = v
            Case "CentreV"
                _CentreV = parseTF(v)
            Case "CentreH"
                _CentreH = parseTF(v)
            Case "UseDefaultFont"
                _UseDefaultFont = parseTF(v)
            Case "FontSpec"
                _FontSpec = v
            Case "UseDefaultFontColour"
                _UseDefaultFontColour = parseTF(v)
            Case "FontColour"
                _FontColour = v
            Case "Border"
                _Border = parseTF(v)
            Case "LineStyle"
                _LineStyle = v
            Case "LineWidth"
                _LineWidth = parseInt(v)
            Case "LineColour"
                _LineColour = v
            Case "FillColour"
                _FillColour = v
            Case "Picture"
                _Picture = v
        End Select
    End Sub

    ''' <summary>
    ''' Called when an XML section starts; it does nothing by default and exists to be overridden.
    ''' </summary>
    Public Overridable Sub newXMLsection(ByVal cls As Object, ByVal parent As Object)
    End Sub
    Public Overridable Sub endXMLsection(ByVal cls As Object, ByVal parent As Object)
        ' parent is late-bound and must expose a UPElementSpecList with an add method, or this
        ' fails at run time.
        parent.UPElementSpecList.add(cls)
    End Sub
    Public Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Return value
    End Function
    ''' <summary>
    ''' Opens a writer on fPath, passing append through, writes this one element and ends the
    ''' document, so a single call produces a complete write.
    ''' </summary>
    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub
    Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("UPElementSpec")
            .WriteAttributeString("Type", xmlExportObject("Type", _Type))
            .WriteAttributeString("ID", xmlExportObject("ID", _ID))
            ' PosMM is always written; Point.ToString produces text such as "{X=5,Y=10}" for a
            ' point at (5, 10).
            .WriteElementString("PosMM", xmlExportObject("PosMM", _PosMM.ToString))
            ' From here on, an element is written only when it differs from the property's initial
            ' value. A reader that finds it missing keeps the initializer default, so changing a
            ' default in one place but not the other alters round-tripped data. For example, a
            ' SizeMM of 20 by 20 is omitted.
            If _SizeMM <> New Size(20, 20) Then .WriteElementString("SizeMM", xmlExportObject("SizeMM", _SizeMM.ToString))
            If _ZOrder <> 1 Then .WriteElementString("ZOrder", xmlExportObject("ZOrder", _ZOrder))
            ' Booleans are written as the literal "True" or "False" only for the non-default
            ' value.
            If Not _LockAR Then .WriteElementString("LockAR", "False")
            If _Content <> "" Then .WriteElementString("Content", xmlExportObject("Content", _Content))
            If _Text <> "" Then .WriteElementString("Text", xmlExportObject("Text", _Text))
            ' The comparison is case-insensitive, so a TextAlign of "centre" counts as the
            ' default, is not written, and reads back as "Centre".
            If _TextAlign <> "Centre" Then .WriteElementString("TextAlign", xmlExportObject("TextAlign", _TextAlign))
            If _CentreV Then .WriteElementString("CentreV", "True")
            If _CentreH Then .WriteElementString("CentreH", "True")
            If Not _UseDefaultFont Then .WriteElementString("UseDefaultFont", "False")
            If _FontSpec <> "Helvetica|12|NN" Then .WriteElementString("FontSpec", xmlExportObject("FontSpec", _FontSpec))
            If Not _UseDefaultFontColour Then .WriteElementString("UseDefaultFontColour", "False")
            If _FontColour <> "Black" Then .WriteElementString("FontColour", xmlExportObject("FontColour", _FontColour))
            If _Border Then .WriteElementString("Border", "True")
            If _LineStyle <> "Solid" Then .WriteElementString("LineStyle", xmlExportObject("LineStyle", _LineStyle))
            If _LineWidth <> 1 Then .WriteElementString("LineWidth", xmlExportObject("LineWidth", _LineWidth))
            If _LineColour <> "Black" Then .WriteElementString("LineColour", xmlExportObject("LineColour", _LineColour))
            If _FillColour <> "White" Then .WriteElementString("FillColour", xmlExportObject("FillColour", _FillColour))
            If _Picture <> "" Then .WriteElementString("Picture", xmlExportObject("Picture", _Picture))
            ' Runs before WriteEndElement so the callback's output lands inside this element.
            If writeDataCallback IsNot Nothing Then writeDataCallback.Invoke(xmlwriter)
            .WriteEndElement()
        End With
    End Sub
    ''' <summary>
    ''' Returns the value unchanged by default. Overriding it lets a derived class convert a value
    ''' per tag on export, mirroring xmlPropertyValue on import.
    ''' </summary>
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function
    Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)
End Class

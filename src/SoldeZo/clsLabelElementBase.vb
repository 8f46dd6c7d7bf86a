' Describes one positioned item on a label, text or not, with its box, centering, font and user
' text, and moves it between instances and XML. setXMLTag passes each tag's text through the
' xmlPropertyValue hook and converts it into the matching typed field. endXMLsection adds the
' element to the parent's LabelElementList. writeData emits a LabelElement element holding Name
' plus only those values that differ from their initializers. When the file is read back, a newly
' constructed instance supplies the omitted values. The writeDataCallback event lets handlers
' append content before the element closes.
Option Compare Text

Public Class clsLabelElementBase

    Public Overridable Property Name As String = ""

    ''' <summary>
    ''' These initializer values double as the defaults that writeData leaves out, so changing one
    ''' here changes which values reach the file.
    ''' </summary>
    Public Overridable Property Left As Single = 2
    Public Overridable Property Top As Single = 2
    Public Overridable Property Width As Single = 0
    Public Overridable Property Height As Single = 0
    Public Overridable Property IsCentered As Boolean = False
    Public Overridable Property IsText As Boolean = True
    Public Overridable Property FontFamily As String = ""
    Public Overridable Property FontSize As Integer = 0
    Public Overridable Property FontStyle As Integer = 0
    Public Overridable Property AlignMax As Integer = 0
    Public Overridable Property UserText As String = ""

    Public Property parent As Object

    Public Sub New(Optional parent As Object = Nothing)
        Me.parent = parent
    End Sub

    ''' <summary>
    ''' Returns a new clsLabelElement on the given parent with every field copied; children has no
    ''' effect because there are no child lists.
    ''' </summary>
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsLabelElement
        Dim retval As New clsLabelElement(parent)
        retval.updateFrom(Me, children)
        Return retval
    End Function

    ''' <summary>
    ''' Late-bound copy of all twelve fields straight into the backing fields; obj only needs
    ''' members with these names.
    ''' </summary>
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        With obj
            _Name = .Name
            _Left = .Left
            _Top = .Top
            _Width = .Width
            _Height = .Height
            _IsCentered = .IsCentered
            _IsText = .IsText
            _FontFamily = .FontFamily
            _FontSize = .FontSize
            _FontStyle = .FontStyle
            _AlignMax = .AlignMax
            _UserText = .UserText
        End With
    End Sub

    ''' <summary>
    ''' Numbers and flags are converted with parseSng, parseInt and parseTF; Name, FontFamily and
    ''' UserText are stored as text. Unmatched tags are ignored.
    ''' </summary>
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        Dim obj = Me.xmlPropertyValue(tag, value)
        Select Case tag
            Case "Name" : _Name = obj
            Case "Left" : _Left = parseSng(obj)
            Case "Top" : _Top = parseSng(obj)
            Case "Width" : _Width = parseSng(obj)
            Case "Height" : _Height = parseSng(obj)
            Case "IsCentered" : _IsCentered = parseTF(obj)
            Case "IsText" : _IsText = parseTF(obj)
            Case "FontFamily" : _FontFamily = obj
            Case "FontSize" : _FontSize = parseInt(obj)
            Case "FontStyle" : _FontStyle = parseInt(obj)
            Case "AlignMax" : _AlignMax = parseInt(obj)
            Case "UserText" : _UserText = obj
        End Select
    End Sub

    Public Event writeDataCallback(xmlwriter As clsXMLwriter)

    Public Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    ''' <summary>
    ''' parent is late-bound and must expose LabelElementList with an add method.
    ''' </summary>
    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        parent.LabelElementList.add(cls)
    End Sub

    Public Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Return value
    End Function

    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        Me.writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("LabelElement")
            .WriteElementString("Name", xmlExportObject("Name", _Name))
            ' The Single tests are exact, so a Left of 2.0001 is written, while exactly 2 is
            ' omitted and read back as the initializer's 2.
            If _Left <> 2 Then .WriteElementString("Left", xmlExportObject("Left", _Left))
            If _Top <> 2 Then .WriteElementString("Top", xmlExportObject("Top", _Top))
            If _Width <> 0 Then .WriteElementString("Width", xmlExportObject("Width", _Width))
            If _Height <> 0 Then .WriteElementString("Height", xmlExportObject("Height", _Height))
            ' Each flag is written only when it differs from its default, IsCentered when True and
            ' IsText when False, so a literal string is enough.
            If _IsCentered = True Then .WriteElementString("IsCentered", "True")
            If _IsText = False Then .WriteElementString("IsText", "False")
            If _FontFamily <> "" Then .WriteElementString("FontFamily", xmlExportObject("FontFamily", _FontFamily))
            If _FontSize <> 0 Then .WriteElementString("FontSize", xmlExportObject("FontSize", _FontSize))
            If _FontStyle <> 0 Then .WriteElementString("FontStyle", xmlExportObject("FontStyle", _FontStyle))
            If _AlignMax <> 0 Then .WriteElementString("AlignMax", xmlExportObject("AlignMax", _AlignMax))
            If _UserText <> "" Then .WriteElementString("UserText", xmlExportObject("UserText", _UserText))
            RaiseEvent writeDataCallback(xmlwriter)
            .WriteEndElement()
        End With
    End Sub

    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function
End Class

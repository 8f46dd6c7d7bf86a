' Holds the settings of one output specification: name, data type, path, true/false literals, zero
' suppression, output type, display flags and two child lists of element types and selection
' types. XML input arrives one tag at a time through setXMLTag, and endXMLsection then adds the
' finished object to UEspecList. writeData does the reverse and omits values that equal the field
' defaults, so a missing tag on reading leaves the default in place. Option Compare Text makes
' every string comparison here ignore case, including the tag matching in setXMLTag and the
' default checks in writeData.
Option Compare Text

Public Class clsUEspecBase
    Private _Name As String = ""
    Private _DataType As String = ""
    Private _IsCurrent As Boolean = False
    Private _Path As String = ""
    ''' <summary>
    ''' The default literals Y and N, together with ZeroSupp True, OutputType E and ShowFile True,
    ''' must match the checks in writeData, which skips writing any value equal to these.
    ''' </summary>
    Private _TrueLit As String = "Y"
    Private _FalseLit As String = "N"
    Private _ZeroSupp As Boolean = True
    Private _OutputType As Char = "E"c
    Private _ShowFile As Boolean = True
    Private _ShowExtended As Boolean = False
    Private _UEElemTypeList As New List(Of clsUEElemType)
    Private _UPESelTypeList As New List(Of clsUPESelType)
    Private _Parent As Object

    ''' <summary>
    ''' When set, it is called at the end of writeData, inside the open UEspec element, so extra
    ''' content lands within this specification's XML.
    ''' </summary>
    Public writeDataCallback As writeDataCallbackDelegate

#Region " Public Properties "

    Public Overridable Property Name As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    Public Overridable Property DataType As String
        Get
            Return _DataType
        End Get
        Set(ByVal value As String)
            _DataType = value
        End Set
    End Property

    Public Overridable Property IsCurrent As Boolean
        Get
            Return _IsCurrent
        End Get
        Set(ByVal value As Boolean)
            _IsCurrent = value
        End Set
    End Property

    Public Overridable Property Path As String
        Get
            Return _Path
        End Get
        Set(ByVal value As String)
            _Path = value
        End Set
    End Property

    Public Overridable Property TrueLit As String
        Get
            Return _TrueLit
        End Get
        Set(ByVal Value As String)
            _TrueLit = Value
        End Set
    End Property

    Public Overridable Property FalseLit As String
        Get
            Return _FalseLit
        End Get
        Set(ByVal Value As String)
            _FalseLit = Value
        End Set
    End Property

    Public Overridable Property ZeroSupp As Boolean
        Get
            Return _ZeroSupp
        End Get
        Set(ByVal Value As Boolean)
            _ZeroSupp = Value
        End Set
    End Property

    Public Overridable Property OutputType As Char
        Get
            Return _OutputType
        End Get
        Set(ByVal Value As Char)
            _OutputType = Value
        End Set
    End Property

    Public Overridable Property ShowFile As Boolean
        Get
            Return _ShowFile
        End Get
        Set(ByVal Value As Boolean)
            _ShowFile = Value
        End Set
    End Property

    Public Overridable Property ShowExtended As Boolean
        Get
            Return _ShowExtended
        End Get
        Set(ByVal value As Boolean)
            _ShowExtended = value
        End Set
    End Property

    Public ReadOnly Property UEElemTypeList As List(Of clsUEElemType)
        Get
            Return _UEElemTypeList
        End Get
    End Property

    Public ReadOnly Property UPESelTypeList As List(Of clsUPESelType)
        Get
            Return _UPESelTypeList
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

#End Region

#Region " Constructors and support Methods "
    Public Sub New(Optional ByVal parent As Object = Nothing)
        _Parent = parent
    End Sub

    ''' <summary>
    ''' Builds a new clsUEspec under the given parent and copies this object into it. With children
    ''' False, only the scalar settings are copied and both lists of the copy stay empty.
    ''' </summary>
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsUEspec
        Dim newUEspec As New clsUEspec(parent)
        newUEspec.updateFrom(Me, children)
        Return newUEspec
    End Function

    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        ' Members are read by late binding, so obj only needs to expose these names. A missing
        ' member fails at run time, not at compile time.
        With obj
            _Name = .Name
            _DataType = .DataType
            _IsCurrent = .IsCurrent
            _Path = .Path
            _TrueLit = .TrueLit
            _FalseLit = .FalseLit
            _ZeroSupp = .ZeroSupp
            _OutputType = .OutputType
            _ShowFile = .ShowFile
            _ShowExtended = .ShowExtended
            ' Children are appended, not replaced. Updating an object that already holds two
            ' element types from a source with three leaves five. Each child is cloned with Me as
            ' its parent, so the copies belong to this object and not to the source.
            If children Then
                For Each elemtype As clsUEElemTypeBase In .UEElemTypeList
                    UEElemTypeList.Add(elemtype.clone(Me, children))
                Next
                For Each seltype As clsUPESelTypeBase In .UPESelTypeList
                    UPESelTypeList.Add(seltype.clone(Me, children))
                Next
            End If
        End With
    End Sub
#End Region

#Region " Reading XML Data "
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        ' xmlPropertyValue lets a subclass transform the raw text before it is assigned. The base
        ' version returns it unchanged. Tags not listed below are ignored.
        Dim v As Object = xmlPropertyValue(tag, value)
        Select Case tag
            Case "Path"
                _Path = CStr(v)
            Case "TrueLit"
                _TrueLit = CStr(v)
            Case "FalseLit"
                _FalseLit = CStr(v)
            Case "ZeroSupp"
                _ZeroSupp = parseTF(CStr(v))
            Case "OutputType"
                ' CChar keeps only the first character, so a value of Excel stores E.
                _OutputType = CChar(v)
            Case "ShowFile"
                _ShowFile = parseTF(CStr(v))
            Case "ShowExtended"
                _ShowExtended = parseTF(CStr(v))
        End Select
    End Sub

    Public Overridable Sub newXMLsection(ByVal cls As Object, ByVal parent As Object)
        'Do Nothing
    End Sub

    Public Overridable Sub endXMLsection(ByVal cls As Object, ByVal parent As Object)
        ' The cast requires cls to be a clsUEspec; any other type throws here.
        UEspecList.Add(CType(cls, clsUEspec))
    End Sub

    Public Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Return value
    End Function
#End Region

#Region " Writing XML Data "
    ''' <summary>
    ''' Ends the document after writing, so the file holds this specification as its content.
    ''' </summary>
    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        Dim xml As New clsXMLwriter(fPath, append)
        writeData(xml)
        xml.WriteEndDocument()
    End Sub

    Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("UEspec")
            ' Name and DataType are always written, as attributes; the remaining settings become
            ' child elements. IsCurrent is written only when True.
            .WriteAttributeString("Name", CStr(xmlExportObject("Name", _Name)))
            .WriteAttributeString("DataType", CStr(xmlExportObject("DataType", _DataType)))
            If _IsCurrent Then .WriteAttributeString("IsCurrent", "True")
            .WriteElementString("Path", CStr(xmlExportObject("Path", _Path)))
            ' Because text comparison ignores case, a literal that differs from Y only in case
            ' counts as the default and is not written.
            If _TrueLit <> "Y" Then .WriteElementString("TrueLit", CStr(xmlExportObject("TrueLit", _TrueLit)))
            If _FalseLit <> "N" Then .WriteElementString("FalseLit", CStr(xmlExportObject("FalseLit", _FalseLit)))
            If Not _ZeroSupp Then .WriteElementString("ZeroSupp", "False")
            If CStr(_OutputType) <> "E" Then .WriteElementString("OutputType", CStr(xmlExportObject("OutputType", _OutputType)))
            If Not _ShowFile Then .WriteElementString("ShowFile", "False")
            If _ShowExtended Then .WriteElementString("ShowExtended", "True")
            ' Child element types are written before selection types, each nested inside this
            ' UEspec element.
            For Each element In _UEElemTypeList
                element.writeData(xmlwriter)
            Next
            For Each elem In _UPESelTypeList
                elem.writeData(xmlwriter)
            Next
            If writeDataCallback IsNot Nothing Then writeDataCallback.Invoke(xmlwriter)
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Export hook that a subclass can override to convert a value before it is written. The base
    ''' version returns the object as given.
    ''' </summary>
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function

    Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)
#End Region

End Class

' Holds a component's descriptive fields, copies them from another object, fills them from XML
' tags during loading, and writes them out as a Component XML element. On load, setXMLTag passes
' each value through xmlPropertyValue before storing it, and endXMLsection adds the finished
' object to its parent's ComponentList. On save, the path overload of writeData opens a writer,
' writes the element and ends the document. The writer overload lets a section nest its components
' inside its own element. Subclasses can override xmlPropertyValue and xmlExportObject to
' transform values on the way in and out.
Option Compare Text

Public Class clsComponentBase
    Private _Name As String = ""
    Private _Seq As Integer = 0
    Private _IconColour As String = ""
    Private _Directory As String = ""
    Private _ProgramName As String = ""
    Private _Notes As String = ""
    Private _Parent As Object
    ''' <summary>
    ''' Lets a caller add extra child elements inside the Component element just before it is
    ''' closed.
    ''' </summary>
    Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    Public writeDataCallback As writeDataCallbackDelegate

    Public Overridable Property Name As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
        End Set
    End Property
    Public Overridable Property Seq As Integer
        Get
            Return _Seq
        End Get
        Set(value As Integer)
            _Seq = value
        End Set
    End Property
    Public Overridable Property IconColour As String
        Get
            Return _IconColour
        End Get
        Set(value As String)
            _IconColour = value
        End Set
    End Property
    Public Overridable Property Directory As String
        Get
            Return _Directory
        End Get
        Set(value As String)
            _Directory = value
        End Set
    End Property
    Public Overridable Property ProgramName As String
        Get
            Return _ProgramName
        End Get
        Set(value As String)
            _ProgramName = value
        End Set
    End Property
    Public Overridable Property Notes As String
        Get
            Return _Notes
        End Get
        Set(value As String)
            _Notes = value
        End Set
    End Property
    Property parent As Object
        Get
            Return _Parent
        End Get
        Set(value As Object)
            _Parent = value
        End Set
    End Property
    Public Sub New(Optional parent As Object = Nothing)
        _Parent = parent
    End Sub
    ''' <summary>
    ''' Clone a clsComponent object
    ''' </summary>
    ''' <param name="parent"></param>
    ''' <param name="children"></param>
    ''' <returns></returns>
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsComponent
        ' Always builds a clsComponent under the given parent rather than the source's parent. The
        ' writeDataCallback is not carried over to the copy.
        Dim newComp As New clsComponent(parent)
        newComp.updateFrom(Me, children)
        Return newComp
    End Function


    ''' <summary>
    ''' Update existing properties from object passed.
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <param name="children"></param>
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        ' Late-bound, so any object exposing these six properties can be the source; a missing
        ' member fails at run time. The children flag is not used here.
        With obj
            Me._Name = .Name
            Me._Seq = .Seq
            Me._IconColour = .IconColour
            Me._Directory = .Directory
            Me._ProgramName = .ProgramName
            Me._Notes = .Notes
        End With
    End Sub
    ''' <summary>
    ''' Set values for XML fields
    ''' </summary>
    ''' <param name="tag"></param>
    ''' <param name="value"></param>
    ''' <param name="parms"></param>
    ''' <param name="debug"></param>
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        ' Name and Seq are not handled here, and any tag not listed is ignored. Under Option
        ' Compare Text the Select Case match ignores case, so "notes" sets Notes.
        Dim v As Object = xmlPropertyValue(tag, value)
        Select Case tag
            Case "IconColour" : Me._IconColour = v
            Case "Directory" : Me._Directory = v
            Case "ProgramName" : Me._ProgramName = v
            Case "Notes" : Me._Notes = v
        End Select

    End Sub
    'routines to create
    Public Overridable Sub newXMLsection(ByVal cls As Object, ByVal parent As Object)
    End Sub
    Public Overridable Sub endXMLsection(ByVal cls As Object, ByVal parent As Object)
        ' The parent is late-bound and must expose a ComponentList with an Add method.
        parent.ComponentList.add(cls)
    End Sub
    ''' <summary>
    ''' The value is passed ByRef, so an override can also change the caller's string; the base
    ''' version returns it unchanged.
    ''' </summary>
    Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Return value
    End Function
    ''' <summary>
    ''' Write Component object to xml file
    ''' </summary>
    ''' <param name="fPath"></param>
    ''' <param name="append"></param>
    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        ' The append flag goes to clsXMLwriter, and the document is ended only after the whole
        ' element has been written.
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub
    Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        ' Name and Seq become attributes. IconColour and ProgramName are always written, even when
        ' empty, while Directory and Notes are left out when empty. For example, a component with
        ' only a Name gives a Component element with Name and Seq="0" attributes and empty
        ' IconColour and ProgramName children.
        With xmlwriter
            'write Component object
            .WriteStartElement("Component")
            .WriteAttributeString("Name", xmlExportObject("Name", Me._Name))
            .WriteAttributeString("Seq", xmlExportObject("Seq", Me._Seq))
            .WriteElementString("IconColour", xmlExportObject("IconColour", Me._IconColour))
            If Me._Directory <> "" Then
                .WriteElementString("Directory", xmlExportObject("Directory", Me._Directory))
            End If

            .WriteElementString("ProgramName", xmlExportObject("ProgramName", Me._ProgramName))
            If Me._Notes <> "" Then
                .WriteElementString("Notes", xmlExportObject("Notes", Me._Notes))
            End If

            'call callback for other items
            If writeDataCallback IsNot Nothing Then
                ' Runs after the standard fields, so anything it writes becomes the last children
                ' of this Component element.
                writeDataCallback.Invoke(xmlwriter)
            End If

            .WriteEndElement()
        End With

    End Sub
    ''' <summary>
    ''' Export hook: the base version returns the value unchanged, and subclasses can override it
    ''' per tag.
    ''' </summary>
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function
End Class

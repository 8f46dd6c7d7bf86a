Option Compare Text

''' <summary>
''' Holds one section and its components, and writes them as a Section XML element.
''' </summary>
Public Class clsSectionBase
    Private _Name As String = ""
    Private _Seq As Integer = 0
    Private _Directory As String = ""
    Private _ComponentList As New List(Of clsComponent)
    Private _Parent As Object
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
    Public Overridable Property Directory As String
        Get
            Return _Directory
        End Get
        Set(value As String)
            _Directory = value
        End Set
    End Property
    ReadOnly Property ComponentList() As List(Of clsComponent)
        Get
            Return _ComponentList
        End Get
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
    ''' clone a clsSection object
    ''' </summary>
    ''' <param name="parent"></param>
    ''' <param name="children"></param>
    ''' <returns>copy of object passed</returns>
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsSection
        Dim newSectionComps As New clsSection(parent)
        newSectionComps.updateFrom(Me, children)
        Return newSectionComps
    End Function

    ''' <summary>
    ''' Clone child objects and update existing properties from object passed.
    ''' </summary>
    ''' <param name="obj">object to be copied</param>
    ''' <param name="children">whether children are to be cloned</param>
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        With obj
            Me._Name = .Name
            Me._Seq = .Seq
            Me._Directory = .Directory

            ' Clones are appended to the existing list, so calling this twice on the same section
            ' repeats its components. With children False the list is left as it is.
            If children Then
                'copy objects from obj to ComponentList
                For Each Component_ As clsComponentBase In .ComponentList
                    ComponentList.Add(Component_.clone(Me, children))
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Set values for XML fields
    ''' </summary>
    ''' <param name="tag">XML tag name</param>
    ''' <param name="value">XML tag value</param>
    ''' <param name="parms">list of parameters</param>
    ''' <param name="debug">debug indicator</param>
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        ' No tags are handled here, so every child tag is ignored at this level.
        Dim v As Object = xmlPropertyValue(tag, value)
        Select Case tag
            'no specific tags to update
        End Select

    End Sub
    'routines to create
    Public Overridable Sub newXMLsection(ByVal cls As Object, ByVal parent As Object)
    End Sub

    Public Overridable Sub endXMLsection(ByVal cls As Object, ByVal parent As Object)
        SectionList.Add(cls)
    End Sub
    Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Return value
    End Function
    ''' <summary>
    ''' Write Section object to xml file
    ''' </summary>
    ''' <param name="fPath"></param>
    ''' <param name="append"></param>
    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        ' A new clsXMLwriter is made for fPath on every call, with append passed through.
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub
    Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        With xmlwriter
            'write section object
            .WriteStartElement("Section")
            .WriteAttributeString("Name", xmlExportObject("Name", Me._Name))
            .WriteAttributeString("Seq", xmlExportObject("Seq", Me._Seq))
            ' Here Directory is an attribute of Section, whereas in Component it is a child
            ' element. It is left out when empty.
            If Me._Directory <> "" Then
                .WriteAttributeString("Directory", xmlExportObject("Directory", Me._Directory))
            End If

            'component objects
            For Each Component_ As clsComponent In Me._ComponentList
                ' Components are written in list order, not by Seq, so the list must be sorted
                ' first if file order matters.
                Component_.writeData(xmlwriter)
            Next

            ' The callback runs after the components, so its output follows them inside Section.
            If writeDataCallback IsNot Nothing Then
                writeDataCallback.Invoke(xmlwriter)
            End If

            .WriteEndElement()
        End With

    End Sub
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function

End Class

Option Compare Text

Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.Xml

''' <summary>
''' Base record for a community: a name, a version number and its clubs, written as a Community
''' element containing one Club element per club.
''' </summary>
Public Class clsCommunityBase
    Dim _Name As String = ""
    ''' <summary>
    ''' New communities start at version 1, and updateFrom overwrites it from the source.
    ''' </summary>
    Dim _Version As Integer = 1
    Dim _ClubList As New List(Of clsClub)
    '
    Dim _Parent As Object
    ''' <summary>Use this to insert anything before the end of the Community element</summary>
    Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    '
    Public Overridable Property Name As String
        Get
            Return _Name
        End Get
        Set
            _Name = Value
        End Set
    End Property
    Public Overridable Property Version As Integer
        Get
            Return _Version
        End Get
        Set
            _Version = Value
        End Set
    End Property
    ReadOnly Property ClubList As List(Of clsClub)
        Get
            Return _ClubList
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
    Public writeDataCallback As writeDataCallbackDelegate

    Sub New(Optional parent As Object = Nothing)
        _Parent = parent
    End Sub
    ''' <summary>
    ''' Builds a new clsCommunity under the given parent and copies this record into it. With
    ''' children False no clubs are copied.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsCommunity
        Dim cls As New clsCommunity(parent)
        cls.updateFrom(Me, children)
        Return cls
    End Function
    ''' <summary>
    ''' Late bound like clsClubBase.updateFrom, so the source needs Name, Version and ClubList
    ''' members. With children True each club is cloned along with its awards.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            _Name = .Name
            _Version = .Version
            '
            If children Then
                ' Cleared first so a repeated update does not duplicate clubs.
                ClubList.Clear()
                For Each sourceCls As clsClubBase In .ClubList
                    ClubList.Add(sourceCls.clone(Me, children))
                Next
            End If
        End With
    End Sub
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim obj As Object = xmlPropertyValue(tag, value)
    End Sub
    ''' <summary>Add new code to handle a new class introduced to the XML file</summary>
    ''' <param name="cls">the new class object</param>
    ''' <param name="parent">the parent class</param>
    Overridable Sub newXMLsection(cls As Object, parent As Object)
    End Sub
    Overridable Sub endXMLsection(cls As Object, parent As Object)
        CommunityList.Add(cls)
    End Sub
    Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function
    ''' <summary>Write the class as XML to the file provided. </summary>
    ''' <param name="fPath">Full path to file to be written to</param>
    ''' <param name="append">True will cause data to be appended to the file. 
    ''' <para>otherwise the file will be deleted first</para></param>
    Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
        Dim XMLwriter As New clsXMLwriter(fPath, append)
        writeData(XMLwriter)
        XMLwriter.WriteEndDocument()
    End Sub
    Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("Community")
            '
            If _Name <> "" Then .WriteAttributeString("Name", xmlExportObject("Name", _Name))
            .WriteAttributeString("Version", xmlExportObject("Version", _Version))
            '
            For Each cls As clsClub In _ClubList
                cls.writeData(xmlwriter)
            Next

            'add extra XML data from call back 
            If writeDataCallback IsNot Nothing Then writeDataCallback(xmlwriter)

            .WriteEndElement() 'end class
        End With
    End Sub
    ''' <summary>Override this function to write the object to the export file in a format defined by the collagen export utility</summary>
    ''' <returns>a Value variant object</returns>
    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        Return obj
    End Function
End Class

' Holds one reviewer's name, email, threshold and last-viewed time, and moves them to and from
' XML. writeData puts the name and email in attributes of a Reviewer element and the other two
' values in child elements. setXMLTag reads back only those two child elements, converting them
' with parseInt and parseDateEx after the overridable xmlPropertyValue hook. endXMLsection adds
' the finished object to the parent's ReviewerList, and clone and updateFrom copy the five stored
' fields between instances.
Option Compare Text

Public Class clsReviewerBase

    Private _FirstName As String = ""
    Public Overridable Property FirstName() As String
        Get
            Return _FirstName
        End Get
        Set(ByVal value As String)
            _FirstName = value
        End Set
    End Property

    Private _LastName As String = ""
    Public Overridable Property LastName() As String
        Get
            Return _LastName
        End Get
        Set(ByVal value As String)
            _LastName = value
        End Set
    End Property

    Private _Email As String = ""
    Public Overridable Property Email() As String
        Get
            Return _Email
        End Get
        Set(ByVal value As String)
            _Email = value
        End Set
    End Property

    Private _Threshold As Integer = 0
    Public Overridable Property Threshold() As Integer
        Get
            Return _Threshold
        End Get
        Set(ByVal value As Integer)
            _Threshold = value
        End Set
    End Property

    ''' <summary>
    ''' #1/1/1900# marks "never viewed"; writeData omits the element while the field holds it.
    ''' </summary>
    Private _LastViewed As Date = #1/1/1900#
    Public Overridable Property LastViewed() As Date
        Get
            Return _LastViewed
        End Get
        Set(ByVal value As Date)
            _LastViewed = value
        End Set
    End Property

    Private _Parent As Object
    Public Property parent() As Object
        Get
            Return _Parent
        End Get
        Set(ByVal value As Object)
            _Parent = value
        End Set
    End Property

    Public Sub New(Optional ByVal parent As Object = Nothing)
        _Parent = parent
    End Sub

    ''' <summary>
    ''' The copy belongs to the parent passed in, not to this instance's parent.
    ''' </summary>
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsReviewer
        Dim obj As New clsReviewer(parent)
        obj.updateFrom(Me, children)
        Return obj
    End Function

    ''' <summary>
    ''' Reads obj's properties by late binding; Parent and writeDataCallback are not copied.
    ''' </summary>
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        With obj
            _FirstName = .FirstName
            _LastName = .LastName
            _Email = .Email
            _Threshold = .Threshold
            _LastViewed = .LastViewed
        End With
    End Sub

    ''' <summary>
    ''' Only Threshold and LastViewed arrive as child elements; every other tag, including the name
    ''' and email, is ignored here.
    ''' </summary>
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim obj As Object = xmlPropertyValue(tag, value)
        Select Case tag
            Case "Threshold"
                _Threshold = parseInt(obj)
            Case "LastViewed"
                _LastViewed = parseDateEx(obj, False)
        End Select
    End Sub

    Public Overridable Sub newXMLsection(cls As Object, parent As Object)
    End Sub

    ''' <summary>
    ''' Late-bound: parent must expose a ReviewerList with an add method, or this fails at run time.
    ''' </summary>
    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        parent.ReviewerList.add(cls)
    End Sub

    Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    Public writeDataCallback As writeDataCallbackDelegate

    ''' <summary>
    ''' Writes a whole document for this single reviewer and closes it after the element ends.
    ''' </summary>
    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    ''' <summary>
    ''' All attributes are written before the first child element, as an XML writer requires.
    ''' </summary>
    Public Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("Reviewer")
            ' FirstName is dropped when empty, but LastName and Email are always written, even as
            ' empty attributes.
            If _FirstName <> "" Then
                .WriteAttributeString("FirstName", xmlExportObject("FirstName", _FirstName))
            End If
            .WriteAttributeString("LastName", xmlExportObject("LastName", _LastName))
            .WriteAttributeString("Email", xmlExportObject("Email", _Email))
            ' A threshold of 0 is the default and is omitted, so reading it back yields 0 again.
            If _Threshold <> 0 Then
                .WriteElementString("Threshold", xmlExportObject("Threshold", _Threshold))
            End If
            If _LastViewed <> #1/1/1900# Then
                ' Uses the same invariant "d-MM-yyyy HH:mm:ss" text as the review timestamps, e.g.
                ' "5-03-2021 14:07:09".
                .WriteElementString("LastViewed", xmlExportObject("LastViewed", _LastViewed.ToString("d-MM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)))
            End If

            ' Runs before WriteEndElement, so extra content stays inside the Reviewer element.
            If writeDataCallback IsNot Nothing Then writeDataCallback.Invoke(xmlwriter)

            .WriteEndElement()
        End With
    End Sub

    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function

End Class

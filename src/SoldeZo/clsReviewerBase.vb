' Holds a reviewer's name, email, a threshold and the last time viewed. It is written as a
' Reviewer element, with the name and email as attributes and the other two values as child
' elements. clone copies all five values into a new clsReviewer through updateFrom, and
' endXMLsection adds an object that has been read to the parent's ReviewerList. Option Compare
' Text makes the string comparisons case-insensitive.
Option Compare Text

Imports SoldeZo.modConstants
Imports SoldeZo.modCommon
Imports System.Globalization

Public Class clsReviewerBase
    Public Overridable Property FirstName As String = ""
    Public Overridable Property LastName As String = ""
    Public Overridable Property Email As String = ""
    Public Overridable Property Threshold As Integer = 0
    Public Overridable Property LastViewed As Date = #1/1/1900#
    Public Property parent As Object

    Public Sub New(Optional ByVal parent As Object = Nothing)
        Me.parent = parent
    End Sub

    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsReviewer
        clone = New clsReviewer(parent)
        clone.updateFrom(Me, children)
    End Function

    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            _FirstName = .FirstName
            _LastName = .LastName
            _Email = .Email
            _Threshold = .Threshold
            _LastViewed = .LastViewed
        End With
    End Sub

    ''' <summary>
    ''' Matches only the Threshold and LastViewed child elements. Any other tag still passes through
    ''' xmlPropertyValue but then has no effect here.
    ''' </summary>
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim val As Object = xmlPropertyValue(tag, value)

        Select Case tag
            Case "Threshold"
                _Threshold = parseInt(val)
            Case "LastViewed"
                _LastViewed = parseDateEx(val, False)
        End Select
    End Sub

    Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    Overridable Sub endXMLsection(cls As Object, parent As Object)
        parent.ReviewerList.add(cls)
    End Sub

    Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    ''' <summary>
    ''' Opens a clsXMLwriter on fPath, appending when append is True, writes this element and then
    ''' ends the document.
    ''' </summary>
    Overridable Sub writeData(fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("Reviewer")
            ' FirstName is left out when empty, whereas LastName and Email are written even when
            ' they are empty strings.
            If _FirstName <> "" Then .WriteAttributeString("FirstName", xmlExportObject("FirstName", _FirstName))
            .WriteAttributeString("LastName", xmlExportObject("LastName", _LastName))
            .WriteAttributeString("Email", xmlExportObject("Email", _Email))
            ' A threshold of 0 and the #1/1/1900# sentinel date are treated as unset and omitted,
            ' which matches the defaults a new object starts with.
            If _Threshold <> 0 Then .WriteElementString("Threshold", xmlExportObject("Threshold", _Threshold))
            If _LastViewed <> #1/1/1900# Then .WriteElementString("LastViewed", xmlExportObject("LastViewed", _LastViewed.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            If writeDataCallback IsNot Nothing Then writeDataCallback.Invoke(xmlwriter)
            .WriteEndElement()
        End With
    End Sub

    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function

    Public writeDataCallback As writeDataCallbackDelegate

    Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)

End Class

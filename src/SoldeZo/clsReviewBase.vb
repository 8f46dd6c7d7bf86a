' Holds a review (current and previous rating, a held flag, a comment with its entry time, a
' viewed time and an award) and round-trips it through XML as child elements of a Review element.
' setXMLTag turns each element's text into the field's type, and xmlPropertyValue is a hook that
' can rewrite the text first. writeData emits only the fields that differ from their defaults.
' Under Option Compare Text, tag matching and string tests are case-insensitive, so "rating"
' matches the Rating case.
Option Compare Text

Imports SoldeZo.modConstants
Imports SoldeZo.modCommon
Imports System.Globalization

Public Class clsReviewBase
    Public Overridable Property Rating As Single = 0
    Public Overridable Property isHeld As Boolean = False
    Public Overridable Property Comment As String = ""
    Public Overridable Property CommentEntered As Date = #1/1/1900#
    Public Overridable Property Viewed As Date = #1/1/1900#
    Public Overridable Property PrevRating As Single = 0
    Public Overridable Property Award As String = ""
    Public Property parent As Object

    Public Sub New(Optional ByVal parent As Object = Nothing)
        Me.parent = parent
    End Sub

    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsReview

        clone = New clsReview(parent)
        clone.updateFrom(Me, children)
    End Function

    ''' <summary>
    ''' Copies into the backing fields from a late-bound obj, bypassing any overridden setters. A
    ''' member that obj lacks raises an error at run time.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            _Rating = .Rating
            _isHeld = .isHeld
            _Comment = .Comment
            _CommentEntered = .CommentEntered
            _Viewed = .Viewed
            _PrevRating = .PrevRating
            _Award = .Award
        End With
    End Sub

    ''' <summary>
    ''' Called once per child element; a tag that matches no case is ignored and leaves the field at
    ''' its current value. Each value passes through xmlPropertyValue before the parse helpers, so
    ''' an override can substitute the text for a given tag.
    ''' </summary>
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim val As Object = xmlPropertyValue(tag, value)

        Select Case tag
            Case "Rating"
                _Rating = parseSng(val)
            Case "isHeld"
                _isHeld = parseTF(val)
            Case "Comment"
                _Comment = val
            Case "CommentEntered"
                _CommentEntered = parseDateEx(val, False)
            Case "Viewed"
                _Viewed = parseDateEx(val, False)
            Case "PrevRating"
                _PrevRating = parseSng(val)
            Case "Award"
                _Award = val
        End Select
    End Sub

    Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    Overridable Sub endXMLsection(cls As Object, parent As Object)
        parent.ReviewList.add(cls)
    End Sub

    Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    Overridable Sub writeData(fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("Review")
            ' Zero ratings, empty strings, a false flag and #1/1/1900# dates are not written. When
            ' the XML is read back, the missing element leaves a fresh object at that same
            ' default.
            If _Rating <> 0 Then .WriteElementString("Rating", xmlExportObject("Rating", _Rating))
            If _isHeld Then .WriteElementString("isHeld", "True")
            If _Comment <> "" Then .WriteElementString("Comment", xmlExportObject("Comment", _Comment))
            If _CommentEntered <> #1/1/1900# Then .WriteElementString("CommentEntered", xmlExportObject("CommentEntered", _CommentEntered.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            If _Viewed <> #1/1/1900# Then .WriteElementString("Viewed", xmlExportObject("Viewed", _Viewed.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            If _PrevRating <> 0 Then .WriteElementString("PrevRating", xmlExportObject("PrevRating", _PrevRating))
            If _Award <> "" Then .WriteElementString("Award", xmlExportObject("Award", _Award))
            ' The callback runs after the standard elements and before the element is closed, so
            ' anything it writes lands inside this Review.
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

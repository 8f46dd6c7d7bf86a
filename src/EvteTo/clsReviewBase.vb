' Holds one review's rating, hold flag, comment, award and two timestamps, and moves them to and
' from XML. setXMLTag first runs each child element's text through the overridable
' xmlPropertyValue hook. It then converts the text to the field's type with parseSng, parseTF or
' parseDateEx. endXMLsection adds the finished object to the parent's ReviewList. writeData emits
' a Review element containing only fields that differ from their defaults, so zero ratings, a
' false flag, empty strings and the 1/1/1900 dates all mean "not set" and are left out.
Option Compare Text

Public Class clsReviewBase

    Private _Rating As Single = 0
    Public Overridable Property Rating() As Single
        Get
            Return _Rating
        End Get
        Set(ByVal value As Single)
            _Rating = value
        End Set
    End Property

    Private _IsHeld As Boolean = False
    Public Overridable Property isHeld() As Boolean
        Get
            Return _IsHeld
        End Get
        Set(ByVal value As Boolean)
            _IsHeld = value
        End Set
    End Property

    Private _Comment As String = ""
    Public Overridable Property Comment() As String
        Get
            Return _Comment
        End Get
        Set(ByVal value As String)
            _Comment = value
        End Set
    End Property

    ''' <summary>
    ''' #1/1/1900# is the "not set" marker that writeData tests for; a real date equal to it would
    ''' not be saved.
    ''' </summary>
    Private _CommentEntered As Date = #1/1/1900#
    Public Overridable Property CommentEntered() As Date
        Get
            Return _CommentEntered
        End Get
        Set(ByVal value As Date)
            _CommentEntered = value
        End Set
    End Property

    Private _Viewed As Date = #1/1/1900#
    Public Overridable Property Viewed() As Date
        Get
            Return _Viewed
        End Get
        Set(ByVal value As Date)
            _Viewed = value
        End Set
    End Property

    Private _PrevRating As Single = 0
    Public Overridable Property PrevRating() As Single
        Get
            Return _PrevRating
        End Get
        Set(ByVal value As Single)
            _PrevRating = value
        End Set
    End Property

    Private _Award As String = ""
    Public Overridable Property Award() As String
        Get
            Return _Award
        End Get
        Set(ByVal value As String)
            _Award = value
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
    ''' Builds a fresh clsReview under the given parent and copies the stored fields into it.
    ''' </summary>
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsReview
        Dim obj As New clsReview(parent)
        obj.updateFrom(Me, children)
        Return obj
    End Function

    ''' <summary>
    ''' Reads obj's properties by late binding; Parent and writeDataCallback are not copied.
    ''' </summary>
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        With obj
            _Rating = .Rating
            _IsHeld = .isHeld
            _Comment = .Comment
            _CommentEntered = .CommentEntered
            _Viewed = .Viewed
            _PrevRating = .PrevRating
            _Award = .Award
        End With
    End Sub

    ''' <summary>
    ''' Each recognised tag is converted to its field's type; any other tag is ignored.
    ''' </summary>
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim obj As Object = xmlPropertyValue(tag, value)
        Select Case tag
            Case "Rating"
                _Rating = parseSng(obj)
            Case "isHeld"
                _IsHeld = parseTF(obj)
            Case "Comment"
                _Comment = obj
            Case "CommentEntered"
                _CommentEntered = parseDateEx(obj, False)
            Case "Viewed"
                _Viewed = parseDateEx(obj, False)
            Case "PrevRating"
                _PrevRating = parseSng(obj)
            Case "Award"
                _Award = obj
        End Select
    End Sub

    Public Overridable Sub newXMLsection(cls As Object, parent As Object)
    End Sub

    ''' <summary>
    ''' Late-bound: parent must expose a ReviewList with an add method, or this fails at run time.
    ''' </summary>
    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        parent.ReviewList.add(cls)
    End Sub

    ''' <summary>
    ''' Identity hook: an override can rewrite the raw text before it is parsed.
    ''' </summary>
    Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    Public writeDataCallback As writeDataCallbackDelegate

    ''' <summary>
    ''' Writes a whole document for this single review. The end-document call must come after the
    ''' element has been closed.
    ''' </summary>
    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    ''' <summary>
    ''' All values are child elements, so there is no attribute-before-content ordering to keep
    ''' here.
    ''' </summary>
    Public Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("Review")
            ' A rating of 0 is skipped: 3.5 is written, 0 is not, and a reader that starts from
            ' the defaults gets 0 back.
            If _Rating <> 0 Then
                .WriteElementString("Rating", xmlExportObject("Rating", _Rating))
            End If
            If _IsHeld Then
                ' Only true is written, as the literal "True"; an absent element leaves the
                ' default false.
                .WriteElementString("isHeld", "True")
            End If
            If _Comment <> "" Then
                .WriteElementString("Comment", xmlExportObject("Comment", _Comment))
            End If
            ' Invariant culture keeps the text fixed on any machine: 5 March 2021 14:07:09 becomes
            ' "5-03-2021 14:07:09", with the day unpadded and the month padded.
            If _CommentEntered <> #1/1/1900# Then
                .WriteElementString("CommentEntered", xmlExportObject("CommentEntered", _CommentEntered.ToString("d-MM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)))
            End If
            If _Viewed <> #1/1/1900# Then
                .WriteElementString("Viewed", xmlExportObject("Viewed", _Viewed.ToString("d-MM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)))
            End If
            If _PrevRating <> 0 Then
                .WriteElementString("PrevRating", xmlExportObject("PrevRating", _PrevRating))
            End If
            If _Award <> "" Then
                .WriteElementString("Award", xmlExportObject("Award", _Award))
            End If

            ' Runs before WriteEndElement, so anything the callback writes stays inside the Review
            ' element.
            If writeDataCallback IsNot Nothing Then writeDataCallback.Invoke(xmlwriter)

            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Identity hook: an override can change each value before it is written.
    ''' </summary>
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function

End Class

' Defines judge, review and reviewer records on top of their base classes, each ordered through
' IComparable by a SortKey: judge ID, review rating and reviewer first name. Option Compare Text
' makes string comparisons in this file, including those keys, case-insensitive. A reviewer also
' holds per-session state: a cursor into its entry list, scoring progress, video and lightbox
' settings, and a first-in first-out chat queue. currReview reaches this reviewer's review through
' the current entry, so it depends on the entryIndex that nextEr moves.
Option Compare Text

Public Class clsJudge
    Inherits clsJudgeBase
    Implements IComparable(Of clsJudge)

    Public Property loggedIn As String
    Public Property score As String
    ''' <summary>
    ''' Both names must be non-empty, because Substring(0, 1) needs at least one character.
    ''' </summary>
    Public ReadOnly Property initials As String
        Get
            Return FirstName.Substring(0, 1) & LastName.Substring(0, 1)
        End Get
    End Property

    Public Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
        loggedIn = ""
        ' The score is kept as text, so it starts as the string "0".
        score = CStr(0)
    End Sub

    Public Function SortKey() As Object
        Return ID
    End Function

    Public Overrides Function ToString() As String
        Return SortKey()
    End Function

    ''' <summary>
    ''' Equal keys give 0; otherwise the result is -1 when the other key is greater and 1 when it is
    ''' not. For example, keys 3 and 5 give -1.
    ''' </summary>
    Public Function CompareTo(other As clsJudge) As Integer Implements IComparable(Of clsJudge).CompareTo
        If SortKey() = other.SortKey() Then
            Return 0
        Else
            Return IIf(other.SortKey() > SortKey(), -1, 1)
        End If
    End Function
End Class

Public Class clsReview
    Inherits clsReviewBase
    Implements IComparable(Of clsReview)

    Public Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    Public Function SortKey() As Object
        Return Rating
    End Function

    Public Overrides Function ToString() As String
        Return SortKey()
    End Function

    Public Function CompareTo(other As clsReview) As Integer Implements IComparable(Of clsReview).CompareTo
        If SortKey() = other.SortKey() Then
            Return 0
        Else
            Return IIf(other.SortKey() > SortKey(), -1, 1)
        End If
    End Function

End Class

Public Class clsReviewer
    Inherits clsReviewerBase
    Implements IComparable(Of clsReviewer)


    Private _index As Integer = 0 'the index of the reviewer
    ''' <summary>
    ''' Finds this reviewer's position in the parent's ReviewerList by matching Email. It returns -1
    ''' when no entry matches.
    ''' </summary>
    Public ReadOnly Property index As Integer
        Get
            ' identify by email
            For index = 0 To parent.ReviewerList.Count - 1
                If parent.ReviewerList(index).email = Email Then
                    Return index
                End If
            Next
            Return -1
        End Get
    End Property

    ''' <summary>
    ''' Trim drops the stray space when one part is missing, so "Ann" and "" give "Ann".
    ''' </summary>
    Public ReadOnly Property fullName As String
        Get
            Return (FirstName & " " & LastName).Trim
        End Get
    End Property

    Private _initials As String = ""
    ''' <summary>
    ''' The initials are built once, from the first letters of the names, and then cached. A value
    ''' set here overrides them. If both names are empty, the result stays "" and is rebuilt on each
    ''' read.
    ''' </summary>
    Public Property initials As String
        Get
            If _initials = "" Then
                If FirstName <> "" Then
                    _initials = FirstName(0)
                End If

                If LastName <> "" Then
                    _initials = _initials & LastName(0)
                End If
            End If

            Return _initials
        End Get
        Set(value As String)
            _initials = value
        End Set
    End Property
    Public Property inRecovery As Boolean = False 'signifies record is being recovered from backup
    Public Property allScored As Boolean = False 'reviewer has completed scoring all his/her entries

    Public Property classIndex As Integer = 0
    Public Property mediumIndex As Integer = 0
    Public Property check As String = "?"

    'lightbox
    Public Property lightboxSelection As String = ""

    'video
    Public Property reviewStartPending As Boolean = True 'when set reviewVideo will use CPosition to start review
    Public Property lastImageID As Integer = -1 'video reviewer
    Public Property playSound As Boolean = True

    'review progress
    Public Property scored As Integer = 0
    Public Property own As Integer = 0 'number entered by reviewer

    'chat section
    Private messageList As New List(Of String)
    ''' <summary>
    ''' Any "|" is removed from the text so that the single "|" added here cleanly separates the
    ''' message from its sender.
    ''' </summary>
    Friend Sub storeMessage(msg As String, sender As String)
        messageList.Add(msg.Replace("|", "") & "|" & sender)
    End Sub
    ''' <summary>
    ''' Messages come out in the order they were stored. An empty queue returns "".
    ''' </summary>
    Friend Function retreiveMessage() As String
        If messageList.Count = 0 Then
            Return ""
        Else
            retreiveMessage = messageList(0)
            messageList.RemoveAt(0)
        End If
    End Function
    Friend Sub clearMessages()
        messageList.Clear()
    End Sub

    Public Property view As String = " " 'the competition class being viewed

    'entry list
    Public Property entryList As New List(Of clsEntry)
    Public Property entryIndex As Integer = 0 'keep for web

    ''' <summary>
    ''' This is valid only while entryIndex lies inside entryList; after nextEr passes the end, the
    ''' index is -1.
    ''' </summary>
    Public ReadOnly Property currEr As clsEntry
        Get
            Return Me.entryList.Item(Me.entryIndex)
        End Get
    End Property

    Public ReadOnly Property currReview As clsReview
        Get
            Return currEr.getReview(Me)
        End Get
    End Property

    ''' <summary>
    ''' Only the upper end is checked. With 3 entries, index 2 and incr 1, the index becomes 3,
    ''' which is at least the count, so it is set to -1.
    ''' </summary>
    Friend Sub nextEr(incr As Integer)
        entryIndex += incr
        If entryIndex >= entryList.Count Then
            entryIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Copying the judge's initials fills _initials, so the reviewer's getter keeps them instead of
    ''' rebuilding them from the names.
    ''' </summary>
    Friend Sub copyFrom(judge As clsJudge)
        With judge
            Me.FirstName = .FirstName
            Me.LastName = .LastName
            Me.Email = .Email
            Me.initials = .initials
        End With
    End Sub

    Public Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    Public Function SortKey() As Object
        Return FirstName
    End Function

    Public Overrides Function ToString() As String
        Return SortKey()
    End Function

    ''' <summary>
    ''' Reviewers with the same first name, ignoring case, compare as equal.
    ''' </summary>
    Public Function CompareTo(other As clsReviewer) As Integer Implements IComparable(Of clsReviewer).CompareTo
        If SortKey() = other.SortKey() Then
            Return 0
        Else
            Return IIf(other.SortKey() > SortKey(), -1, 1)
        End If
    End Function

End Class

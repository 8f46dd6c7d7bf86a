' Extends the entry base with what the judging screens and reports need: state setters that also
' write to the recovery log, a shared switch that lets one Boolean property stand for any of four
' entry flags, display formatting for scores and ranks, per-reviewer review slots, and multi-key
' sorting. Sorting rests on shared state: setSortKey fills sortKeys, SortKey maps each key code to
' a field value, and CompareTo walks the keys in order until one differs. Option Compare Text
' makes every string comparison in the file case-insensitive, sort-key comparisons included.
Option Compare Text
Imports EvteTo.modPCS_Common
Imports EvteTo.modCommon

Partial Public Class clsEntry : Inherits clsEntryBase : Implements IComparable(Of clsEntry)

    '##################################################################################
    ' Overridden members
    Public Overrides Property IsAccepted As Boolean
        Get
            Return MyBase.IsAccepted
        End Get
        Set(value As Boolean)
            MyBase.IsAccepted = value
            ' The base value is set before logging, so the recovery log records the state the
            ' entry now holds.
            writeRecoveryLog(Me, cLogTypeAccepted, value, 0)
        End Set
    End Property
    ''' <summary>
    ''' Sets acceptance on the base without any recovery log entry, unlike IsAccepted, whose setter
    ''' logs each change.
    ''' </summary>
    Public WriteOnly Property accepted As Boolean
        Set(value As Boolean)
            MyBase.IsAccepted = value
        End Set
    End Property
    Public Overrides Property PreSelected As Boolean
        Get
            Return MyBase.PreSelected
        End Get
        Set(value As Boolean)
            MyBase.PreSelected = value
            writeRecoveryLog(Me, cLogTypePreSelected, value, 0)
        End Set
    End Property

    '============================================================================
    ' Poor man's encapsulation. Since this application never links back to PCS
    ' these functions don't really have to be private but I've made the conscious 
    ' decision to use get/set code to access private variabes representing the public
    ' properties. This ensures compatibility with the parent PCS application 
    ' should the developer of that ever wish to encapsulate the tag data.
    ' 
    ' Set default flag state:
    Private Shared _stateFlag As flags = flags.heldBack
    ''' <summary>
    ''' Shared by every entry: choosing a flag here changes what flagState reads and writes on all
    ''' entries at once, so it has to be set before flagState is read or bound.
    ''' </summary>
    Public Shared WriteOnly Property stateFlag As flags
        Set(value As flags)
            _stateFlag = value
        End Set
    End Property
    Enum flags
        heldBack = 0
        preSelected = 1
        accepted = 2
        awdCandidate = 3
    End Enum
    ''' <summary>
    ''' Routes to held, PreSelected, IsAccepted or isAwdCandidate according to the shared
    ''' _stateFlag. Writes to PreSelected or IsAccepted go through their overriding setters, so
    ''' those writes reach the recovery log.
    ''' </summary>
    Public Property flagState As Boolean
        Get
            Select Case _stateFlag
                Case flags.heldBack
                    Return held
                Case flags.preSelected
                    Return PreSelected
                Case flags.accepted
                    Return IsAccepted
                Case flags.awdCandidate
                    Return isAwdCandidate
            End Select
        End Get
        Set(value As Boolean)
            Select Case _stateFlag
                Case flags.heldBack : held = value
                Case flags.preSelected : PreSelected = value
                Case flags.accepted : IsAccepted = value
                Case flags.awdCandidate : isAwdCandidate = value
            End Select
        End Set
    End Property

    '============================================================================
    Public Shared sortKeys As New List(Of Int16)
    ''' <summary>
    ''' Replaces the whole key list. A negated code sorts that key descending, so
    ''' setSortKey(-cskScore, cskTitle) orders by score high to low, then by title.
    ''' </summary>
    Public Shared Sub setSortKey(ParamArray key() As Int16)
        sortKeys = New List(Of Int16)(key)
    End Sub
    '============================================================================
    ' Special Events. 
    Private _isAwdCandidate As Boolean = True
    ''' <summary>
    ''' Defaults to True, so each entry counts as a candidate until it is cleared.
    ''' </summary>
    Public Property isAwdCandidate(Optional pass As Integer = -1) As Boolean
        Get
            Return _isAwdCandidate
        End Get
        Set(value As Boolean)
            _isAwdCandidate = value
        End Set
    End Property
    '============================================================================
    ' Locally Defined Property fields
    Private _largeHTMLImage As String = ""
    Public Property largeHTMLImage As String
        Get
            Return _largeHTMLImage
        End Get
        Set(ByVal value As String)
            _largeHTMLImage = value
        End Set
    End Property
    Private _smallHTMLImage As String = ""
    Public Property smallHTMLImage As String
        Get
            Return _smallHTMLImage
        End Get
        Set(ByVal value As String)
            _smallHTMLImage = value
        End Set
    End Property
    Private _mustAccept As Boolean = False  ' Affects ability to reject, not toggling
    Public Property mustAccept As Boolean
        Get
            Return _mustAccept
        End Get
        Set(ByVal value As Boolean)
            ' Setting True also forces base acceptance, with no recovery log entry. Setting False
            ' leaves acceptance as it is.
            _mustAccept = value
            ' set IsAccepted:
            If value Then MyBase.IsAccepted = True
        End Set
    End Property
    Private _isNew As Boolean = False
    Public Property isNew As Boolean
        Get
            Return _isNew
        End Get
        Set(ByVal value As Boolean)
            _isNew = value
        End Set
    End Property
    Private _wasUpdated As Boolean = False
    Public Property wasUpdated As Boolean
        Get
            Return _wasUpdated
        End Get
        Set(ByVal value As Boolean)
            _wasUpdated = value
        End Set
    End Property
    Private _wasHeldBack As Boolean
    Public Property wasHeldBack As Boolean
        Get
            Return _wasHeldBack
        End Get
        Set(ByVal value As Boolean)
            _wasHeldBack = value
        End Set
    End Property
    Private _exportFileName As String = ""
    Public WriteOnly Property exportFileName As String
        Set(value As String)
            _exportFileName = value
        End Set
    End Property
    Private _PortfolioEntries As New List(Of clsEntry)
    '============================================================================
    Public ReadOnly Property name As String
        Get
            Return identifier
        End Get
    End Property
    Public ReadOnly Property MediumName As String
        Get
            ' Requires parent to be a clsClass. DirectCast throws InvalidCastException for any
            ' other type.
            Return DirectCast(parent, clsClass).medium.Name
        End Get
    End Property
    Public ReadOnly Property ClassName As String
        Get
            Return DirectCast(parent, clsClass).Name
        End Get
    End Property
    ''' <summary>
    ''' Default property: the score of a score pass, -1 the current one, so en(-1) reads and
    ''' compEntry(-1) = 8 sets the current score.
    ''' </summary>
    Default Public Property passScore(pass As Integer) As Single
        Get
            Return score(pass)
        End Get
        Set(value As Single)
            score(pass) = value
        End Set
    End Property
    ''' <summary>
    ''' The judges' score of the current pass, as added up in club totals.
    ''' </summary>
    Public ReadOnly Property JAscore As Single
        Get
            Return score()
        End Get
    End Property
    ''' <summary>
    ''' The entry's score in the current pass; above 0 once it has been scored.
    ''' </summary>
    Public ReadOnly Property scoreEntry As Single
        Get
            Return score()
        End Get
    End Property
    Public ReadOnly Property jScoreStr As String
        Get
            Dim list As String = ""
            For Each s As Integer In judgeScores
                ' Joins the judges' scores with commas, with no leading comma. For example, 7, 8
                ' and 9 give "7,8,9", and an empty list gives "".
                list &= Iif(list = "", "", ",") & s
            Next
            Return list
        End Get
    End Property
    Public ReadOnly Property formattedRank As String
        Get
            ' Both 0 and Int32.MaxValue are shown blank.
            If rank = Int32.MaxValue Or rank = 0 Then Return ""
            Return CStr(rank)
        End Get
    End Property
    Public ReadOnly Property formattedScore(Optional suppressZero As Boolean = True) As String
        Get
            ' With half marks, a score of 7.5 gives "7½" and 7 gives "7 ", with a trailing space
            ' that keeps the same length. Without half marks, CInt rounds halves to even, so 6.5
            ' gives "6" and 7.5 gives "8".
            If score = 0F Then
                Return Iif(suppressZero, "", "0")
            ElseIf compClass.UseHalfMarks Then
                Dim asInteger As Integer = Int(score)
                Return CStr(asInteger) & Iif(score - asInteger > 0, "½", " ")
            Else
                Return CStr(CInt(score))
            End If
        End Get
    End Property
    Public ReadOnly Property formattedRank(prefix As String, Optional ord As Boolean = False) As String
        Get
            ' The local rank hides the rank property inside this getter. A user-set rank above 0
            ' overrides scoreRank. For example, userRank 0, scoreRank 3 and prefix "#" give "#3",
            ' or "#" & ordinal(3) when ord is True.
            Dim rank As Integer = Iif(userRank > 0, userRank, scoreRank)
            If rank < 1 Or rank = Int32.MaxValue Then Return ""
            If ord Then Return prefix & ordinal(rank)
            Return prefix & CStr(rank)
        End Get
    End Property
    Public ReadOnly Property isMarked As Boolean
        Get
            ' An award always marks the entry. Otherwise, review-only classes mark held entries
            ' and other classes mark entries with a positive score.
            If hasAward(False) Then
                Return True
            ElseIf compClass.isReviewOnly Then
                Return Me.held
            Else
                Return Me.score > 0F
            End If
        End Get
    End Property
    Friend Function findReview(reviewer As clsReviewer) As clsReview
        ' Reviews are stored at the reviewer's index. A reviewer past the end of the list gets
        ' Nothing rather than an exception.
        If reviewList.Count <= reviewer.index Then Return Nothing
        Return reviewList(reviewer.index)
    End Function
    Friend Function getReview(reviewer As clsReviewer) As clsReview
        With reviewList
            Dim q As Integer = .Count
            ' Pads the list with new reviews up to the reviewer's index. For example, Count 2 and
            ' index 4 add three reviews at positions 2, 3 and 4. When the index is already below
            ' Count, the loop does not run and the existing review is returned.
            For i As Integer = q To reviewer.index
                reviewList.Add(New clsReview(Me))
            Next
            Return reviewList(reviewer.index)
        End With
    End Function
    Public ReadOnly Property hasComment As Boolean
        Get
            For Each r As clsReview In reviewList
                If r.Comment <> "" Then Return True
            Next
            Return False
        End Get
    End Property
    Friend Function recoverID(ByVal exEntrant As clsEntrant) As Boolean
        Dim changedText As Boolean = False
        ' Finds the medium and class with the same names in an earlier copy of the entrant. It
        ' takes the ID (and, for print media, the image received date) from each old entry of the
        ' same round with a positive ID, so the last match wins. The return value reports whether
        ' a matching print entry's Text differs.
        Dim medium As clsMedium = exEntrant.findMedium(parent.medium.name)
        If medium IsNot Nothing Then
            Dim probClass As clsClass = medium.findClass(parent.Name)
            If probClass IsNot Nothing Then
                For Each oldEntry As clsEntry In probClass.EntryList
                    If oldEntry.Round = Round And oldEntry.ID > 0 Then
                        ID = oldEntry.ID
                        If medium.compMedium.IsPrint Then imageReceivedDate = oldEntry.ImageReceivedDate
                        If medium.IsPrint And
                                    oldEntry.Text <> Text Then changedText = True
                    End If
                Next
            End If
        End If
        Return changedText
    End Function
    Public Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
    ''' <summary>
    ''' Returns an Object holding a string or a number depending on the key, so CompareTo compares
    ''' the values late-bound.
    ''' </summary>
    Public Function SortKey(ByVal sortType As Short)
        Select Case sortType
            Case cskID : Return ID
            Case cskRound : Return Round
            Case cskMedClass : Return compClass.SeqNo
            Case cskEntrantID : Return entrant.ID
            Case cskEntrantClub : Return entrant.ClubName
            Case cskEntrantName : Return entrant.SortName
            Case cskCountry : Return entrant.Country
            Case cskTitle : Return identifier
            Case cskScore, cskLowScore : Return sortScore
            Case cskRank, cskLowRank : Return rank
            Case cskPackageID : Return entrant.PackageID
            Case cskAwardSeq
                If hasAward(False) Then
                    ' A lower ReportSeq gives a larger key: ReportSeq 1 gives 9999 and ReportSeq 3
                    ' gives 9997. Entries without an award fall back to their score.
                    Return 10000 - award.ReportSeq
                Else
                    Return score
                End If
            Case cskAwardName : Return If(hasAward(False), award.Name, "")
            Case cskExportFileName : Return _exportFileName
            Case cskGenre : Return Genre
            Case cskSeqNoBase : Return SeqNo
            ' A negated key (descending) reads the field of its positive key.
            Case Is < 0 : Return SortKey(-sortType)
            ' Any other positive code falls back to SeqNo, or to ID when SeqNo is 0.
            Case Else : Return IIf(SeqNo = 0, ID, SeqNo)
        End Select
    End Function
    Public Overloads Overrides Function ToString() As String
        Return ID & " [" & Text & "]"
    End Function
    Public Function CompareTo(other As clsEntry) As Integer Implements IComparable(Of clsEntry).CompareTo
        For Each key As Int16 In sortKeys
            ' The first key that differs decides. Math.Sign(key) flips the result for negated
            ' keys. For example, with key -cskScore, this score 8 against other score 6 gives +1 *
            ' -1 = -1, so 8 sorts first. Equality on every key, or an empty sortKeys, returns 0.
            If SortKey(key) <> other.SortKey(key) Then
                Return IIf(other.SortKey(key) > SortKey(key), -1, +1) * Math.Sign(key)
            End If
        Next
        Return 0
    End Function
End Class

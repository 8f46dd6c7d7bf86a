' Award objects whose displayed name, citation, availability and score value are derived from
' stored base values when no explicit value is set. An award attached to an entry has any
' "%JudgeN" token in its name replaced by the Nth judge of that entry's class, a reviewer, or a
' fallback phrase. Awards sort by a shared list of signed sort keys that setSortKey must fill
' before any CompareTo call. clsFeeGroup turns a coded group name into readable text, and both
' writeData and xmlExportObject reset out-of-range score values to zero on output.
Option Compare Text

Imports EvteTo.modCopyDrag
Partial Public Class clsAward : Inherits clsAwardBase : Implements IComparable(Of clsAward)
    ''' <summary>
    ''' Signed sort key codes applied in order; the absolute value picks the key and a negative sign
    ''' reverses that key's direction.
    ''' </summary>
    Public Shared sortKeys As List(Of Int16)
    Shared Sub setSortKey(ParamArray key() As Int16)
        sortKeys = New List(Of Int16)(key)
    End Sub

    Public Overloads Property Name As String
        Get
            ' Only awards held by an entry resolve judge tokens, because the judges come from that
            ' entry's class.
            If TypeOf (parent) Is clsEntry Then
                Return decodeName(CType(parent, clsEntry).compClass)
            Else
                Return MyBase.Name
            End If
        End Get
        Set(ByVal value As String)
            MyBase.Name = value
        End Set
    End Property
    ''' <summary>
    ''' Worked example: a name "Best of %judge2" is first normalised to "%Judge", then the digits
    ''' after the six-character token give jno = 2 and s = "%Judge2". The second judge in JudgeList
    ''' whose ID appears as "|ID|" in cls.Judges replaces s. With no judges, reviewer jno - 1 is
    ''' used instead. Without a match, or with no digits so jno = 0, s becomes "Selector's award".
    ''' The stored base name is rewritten as a side effect.
    ''' </summary>
    Friend Function decodeName(cls As clsClass) As String
        Dim jx As Integer = MyBase.Name.IndexOf("%judge", StringComparison.InvariantCultureIgnoreCase)
        If jx > -1 Then
            MyBase.Name = Strings.Replace(MyBase.Name, "%judge", "%Judge", Compare:=CompareMethod.Text)
            Dim s As String = "%Judge"
            Dim jno As Integer = 0
            For inx = jx + 6 To MyBase.Name.Length - 1
                If Not IsNumeric(MyBase.Name.Substring(inx, 1)) Then Exit For
                jno = jno * 10 + CDbl(MyBase.Name.Substring(inx, 1))
                s &= MyBase.Name.Substring(inx, 1)
            Next
            Dim jid As Integer = 0
            If currComp.JudgeList.Count > 0 Then
                For Each jdg In currComp.JudgeList
                    ' Judge IDs are matched with pipe delimiters so that ID 1 cannot match inside
                    ' ID 12.
                    If cls.Judges.Contains("|" & jdg.ID & "|") Then
                        jid += 1
                        If jid = jno Then
                            Return MyBase.Name.Replace(s, jdg.name)
                        End If
                    End If
                Next
            ElseIf currComp.ReviewerList.Count > 0 AndAlso jno >= 1 AndAlso jno <= currComp.ReviewerList.Count Then
                Dim rvr As clsReviewer = currComp.ReviewerList(jno - 1)
                Return MyBase.Name.Replace(s, rvr.fullName)
            End If
            Return MyBase.Name.Replace(s, "Selector's award")
        Else
            Return MyBase.Name
        End If
    End Function
    Public Overloads Property Citation() As String
        Get
            ' An explicit citation always wins; otherwise the wording follows the award kind, e.g.
            ' medal "Gold" gives "was awarded a Gold Medal", while "Gold Medal" is not doubled.
            If MyBase.Citation <> "" Then
                Return MyBase.Citation
            End If
            If isCommended Then
                Return "was " & Name
            ElseIf isMedal Then
                Return "was awarded a " & Name & CStr(IIf(Name.ToLower.Contains("medal"), "", " Medal"))
            ElseIf isPlace Then
                Return "was " & Name
            Else
                Return "was awarded " & Name
            End If
        End Get
        Set(ByVal Value As String)
            MyBase.Citation = Value
        End Set
    End Property

    ''' <summary>
    ''' The number of this Award available for allocation to an Entry
    ''' If not specified, defaults to the MaxAwards
    ''' If zero, the Award is precluded from allocation to Entries
    ''' The Available, or number preset to Entries, is included in the Entry's score
    ''' so scored Entries can be reranked
    ''' </summary>
    Public Overloads Property Available() As Integer
        Get
            ' -1 is the unset sentinel that falls back to MaxAwards; writeData stores it for
            ' entry-held awards.
            If MyBase.Available = -1 Then
                Return MaxAwards
            Else
                Return MyBase.Available
            End If
        End Get
        Set(ByVal Value As Integer)
            MyBase.Available = Value
        End Set
    End Property

    ''' <summary>
    ''' If ScoreValue has a user-defined setting, return it
    ''' otherwise return reverse order based on ReportSeq
    ''' used for reranking scored entries after picking the best
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Property scoreValue() As Single
        Get
            ' Zero means unset, so the value is derived from report order, e.g. ReportSeq 3 gives
            ' 97, and earlier awards rank higher.
            If MyBase.ScoreValue = 0 Then
                Return 100 - MyBase.ReportSeq
            Else
                Return MyBase.ScoreValue
            End If
        End Get
        Set(ByVal Value As Single)
            MyBase.ScoreValue = Value
        End Set
    End Property
    Public Overloads Property title As String

    Public ReadOnly Property baseName As String
        Get
            Return MyBase.Name
        End Get
    End Property
    Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    ''' <summary>
    ''' Any sort type other than cskAwardSeq sorts by the resolved display name.
    ''' </summary>
    Function SortKey(ByVal sortType As Int16) As Object
        If sortType = cskAwardSeq Then
            Return Me.ReportSeq
        Else
            Return Me.Name
        End If
    End Function

    Public Overrides Function ToString() As String
        Return SortKey(cskName)
    End Function
    Public Overloads Function CompareTo(ByVal other As clsAward) As Integer Implements IComparable(Of clsAward).CompareTo
        For Each skey In sortKeys
            Dim k = Math.Abs(skey)
            ' Under Option Compare Text, names differing only in case count as equal and fall
            ' through to the next key; ties on every key return 0.
            If SortKey(k) <> other.SortKey(k) Then
                Return CInt(IIf(other.SortKey(k) > SortKey(k), -1, 1) * Math.Sign(skey))
            End If
        Next skey
        Return 0
    End Function

    Public Overrides Sub writeData(xmlWriter As clsXMLwriter)
        ' Score values above 100 are cleared before writing so that the derived default applies
        ' when read back.
        If MyBase.ScoreValue > 100 Then MyBase.ScoreValue = 0
        If TypeOf (parent) Is clsEntry Then Available = -1
        MyBase.writeData(xmlWriter)
    End Sub
    Friend Overrides Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        If tag = "ScoreValue" AndAlso CSng(obj) > 100 Then
            Return 0
        Else
            Return obj
        End If
    End Function
End Class
Public Class clsAwards : Inherits clsAwardsBase
    Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
End Class
Public Class clsFeeGroup : Inherits clsFeeGroupBase : Implements IComparable(Of clsFeeGroup)
    Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
    ''' <summary>
    ''' The first character selects the entrant type (A, M or N), the second the age band (A, O or
    ''' U), and any remaining characters are a country code; e.g. "MO" plus a code gives "Members
    ''' Over age from " and the country name. An unrecognised first letter leaves the initial single
    ''' space.
    ''' </summary>
    Public ReadOnly Property groupName
        Get
            Dim detail As String = " "
            Select Case Name.Substring(0, 1)
                Case "A"
                    detail = "General entrants"
                Case "M"
                    detail = "Members"
                Case "N"
                    detail = "Non-members"
            End Select
            Select Case Name.Substring(1, 1)
                Case "A"
                    detail &= ""
                Case "O"
                    detail &= " Over age"
                Case "U"
                    detail &= " Under age"
            End Select
            If Name.Length > 2 Then
                Dim cntry As clsCountry = findCountryByCode(Name.Substring(2))
                detail &= " from " & cntry.name
            End If
            Return detail
        End Get
    End Property
    Function SortKey() As Object
        Return Name
    End Function

    Public Overrides Function ToString() As String
        Return SortKey()
    End Function
    Public Overloads Function CompareTo(other As clsFeeGroup) As Integer Implements IComparable(Of clsFeeGroup).CompareTo
        ' Equality is decided first so that the IIf comparison only has to order differing names.
        If SortKey() = other.SortKey Then Return 0
        Return CInt(IIf(other.SortKey > SortKey(), -1, 1))
    End Function
    ''' <summary>
    ''' Clears the collection only when every value converts to zero; a single non-zero value leaves
    ''' it unchanged.
    ''' </summary>
    Private Sub removeEmpty(ByVal grp As Collection)
        For Each val As Object In grp
            If CSng(val) <> 0 Then Return
        Next
        grp.Clear()
    End Sub
    ''' <summary>
    ''' Appends to toCol without clearing it, so existing items are kept ahead of the copies.
    ''' </summary>
    Private Sub cloneCollection(ByVal toCol As Collection, ByVal fromCol As Collection)
        For Each val As Object In fromCol
            toCol.Add(val)
        Next
    End Sub
End Class

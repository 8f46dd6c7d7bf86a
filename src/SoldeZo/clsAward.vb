' Awards get a display name, citation, available count and score value, with computed defaults
' when the stored values are empty or use sentinels. When an award belongs to an entry, Name
' resolves a "%judgeN" placeholder against the entry's class and the current competition's judges
' or reviewers. Sorting uses a shared list of signed sort keys that setSortKey must fill before
' any CompareTo call. On save, out-of-range score values are zeroed and entry-level awards have
' Available reset to -1.
Option Compare Text
Partial Public Class clsAward : Inherits clsAwardBase : Implements IComparable(Of clsAward)

    ''' <summary>
    ''' Each key's absolute value selects the field to compare and its sign sets the direction, so a
    ''' negative key reverses that field's order.
    ''' </summary>
    Shared sortKeys As List(Of Short)
    Shared Sub setSortKey(ParamArray key() As Short)
        sortKeys = New List(Of Short)(key)
    End Sub
    Overloads Property Name As String
        Get
            ' Only awards whose parent is an entry get placeholder decoding, because the judge
            ' list comes from the entry's competition class.
            Return If(TypeOf parent Is clsEntry, decodeName(CType(parent, clsEntry).compClass), MyBase.Name)
        End Get
        Set(value As String)
            MyBase.Name = value
        End Set
    End Property

    Friend Function decodeName(cls As clsClass) As String
        ' check for %judge prefix, replace with corresponding judge name here, but don't save it
        Dim iw = MyBase.Name.IndexOf("%judge", StringComparison.InvariantCultureIgnoreCase)
        If iw > -1 Then
            ' The prefix case is made uniform in the stored name so that the later case-sensitive
            ' String.Replace matches findPat; the judge's name itself is never stored.
            MyBase.Name = Strings.Replace(MyBase.Name, "%judge", "%Judge", 1, -1, CompareMethod.Text)
            Dim findPat = "%Judge"
            Dim judgeNo As Integer = 0
            ' Digits are read until the first non-digit, so "%Judge12" means judge 12; with no
            ' digits judgeNo stays 0 and no judge can match.
            For i = iw + 6 To MyBase.Name.Length - 1
                If Not IsNumeric(MyBase.Name.Substring(i, 1)) Then
                    Exit For
                End If
                judgeNo = judgeNo * 10 + MyBase.Name.Substring(i, 1)
                findPat &= MyBase.Name.Substring(i, 1)
            Next
            Dim r As Integer = 0
            If currComp.JudgeList.Count > 0 Then
                ' Judges count only if this class's "|"-delimited Judges string contains their ID,
                ' so N means the Nth assigned judge in JudgeList order, not the Nth judge overall.
                For Each j As clsJudge In currComp.JudgeList
                    If cls.Judges.Contains("|" & j.ID & "|") Then
                        r += 1
                        If r = judgeNo Then Return MyBase.Name.Replace(findPat, j.name)
                    End If
                Next
            ElseIf currComp.ReviewerList.Count > 0 Then
                If judgeNo > 0 AndAlso judgeNo <= currComp.ReviewerList.Count Then
                    Dim rev As clsReviewer = currComp.ReviewerList(judgeNo - 1)
                    Return MyBase.Name.Replace(findPat, rev.fullName)
                End If
            End If
            ' This is reached when judges exist but fewer than N are assigned to the class, or
            ' when the reviewer number is out of range.
            Return MyBase.Name.Replace(findPat, "Selector's award")
        End If

        Return MyBase.Name

    End Function
    Overloads Property Citation As String
        Get
            ' Example: a medal award named "Gold" gives "was awarded a Gold Medal", while "Gold
            ' medal" gets no extra suffix because the check lowercases the name.
            Return If(MyBase.Citation <> "", MyBase.Citation, If(isCommended, "was " & Name,
                   If(isMedal, "was awarded a " & Name & If(Name.ToLower.Contains("medal"), "", " Medal"),
                   If(isPlace, "was " & Name,
                   "was awarded " & Name))))
        End Get
        Set(value As String)
            MyBase.Citation = value
        End Set
    End Property

    Overloads Property Available As Integer
        Get
            ' The stored value -1 means "no limit set" and reads back as MaxAwards.
            Return If(MyBase.Available = -1, MaxAwards, MyBase.Available)
        End Get
        Set(value As Integer)
            MyBase.Available = value
        End Set
    End Property

    Overloads Property scoreValue As Single
        Get
            ' A stored 0 derives the score from report order: ReportSeq 3 gives 97, so
            ' earlier-reported awards score higher.
            Return If(MyBase.ScoreValue = 0, 100 - MyBase.ReportSeq, MyBase.ScoreValue)
        End Get
        Set(value As Single)
            MyBase.ScoreValue = value
        End Set
    End Property

    Property title As String
    ReadOnly Property baseName As String
        Get
            Return MyBase.Name
        End Get
    End Property

    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    Function SortKey(sortType As Short) As Object
        Return If(sortType = cskAwardSeq, ReportSeq, Name)
    End Function
    Overrides Function toString() As String
        Return SortKey(cskName)
    End Function

    Function CompareTo(other As clsAward) As Integer Implements IComparable(Of clsAward).CompareTo
        For Each key In sortKeys
            ' Two awards are equal only if every key matches; the first differing key decides, and
            ' the result is multiplied by the key's sign.
            If SortKey(Math.Abs(key)) <> other.SortKey(Math.Abs(key)) Then Return IIf(other.SortKey(Math.Abs(key)) > SortKey(Math.Abs(key)), -1, 1) * Math.Sign(key)
        Next
        Return 0
    End Function

    Overrides Sub writeData(xmlwriter As clsXMLwriter)
        If MyBase.ScoreValue > 100 Then
            MyBase.ScoreValue = 0
        End If
        If TypeOf parent Is clsEntry Then
            ' The stored value becomes -1 so that an entry's award reads back as MaxAwards after
            ' reload.
            Available = -1
        End If
        MyBase.writeData(xmlwriter)
    End Sub
    Friend Overrides Function xmlExportObject(tag As String, obj As Object) As Object
        ' Applies the same >100 cap to the ScoreValue tag when the value is exported.
        Return If(tag = "ScoreValue" AndAlso CSng(obj) > 100, 0, obj)
    End Function
End Class

Public Class clsAwards : Inherits clsAwardsBase
    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
End Class

' Holds one judging pass's score, star, held flag and user rank for an entry. Each setter first
' stores the value through the base class, then writes a recovery log record tagged with the pass
' number. For portfolio classes, the Score getter does not return the stored value. Instead it
' adds up that pass's base score across every entry in the medium's classes that shares this
' entry's round. Sorting and ToString use only the Held flag.
Option Compare Text
Public Class clsScorePass
    Inherits clsScorePassBase
    Implements IComparable(Of clsScorePass)

    Private _PassNo As Integer = 0

    Sub New(Optional ByVal parent As Object = Nothing, Optional passNo As Integer = 0)

        MyBase.New(parent)
        _PassNo = passNo

    End Sub

    Public Overrides Property Score As Single
        Get

            ' The parent must be a clsEntry, otherwise the DirectCast fails before any score is
            ' read.
            If (DirectCast(parent, clsEntry).compClass.isPortfolio) Then
                Dim e = DirectCast(parent, clsEntry)
                Dim result As Single = 0

                ' Aggregates the SCores registered for each Round 1 SCore to use in the round 2 Entries.
                For Each c In e.entryClass.medium.ClassList
                    For Each r1e In c.EntryList
                        ' For example, if three entries in this round hold base scores 2, 3 and 4
                        ' for this pass, Score returns 9.
                        If r1e.Round = e.Round Then result += r1e.baseScore(_PassNo)
                    Next
                Next
                Return result
            Else
                Return MyBase.Score
            End If

        End Get
        Set(value As Single)
            MyBase.Score = value

            ' Only changes are logged, with the new value; reads leave no log record.
            writeRecoveryLog(parent, cLogTypeScore, value, _PassNo)
        End Set
    End Property

    Public ReadOnly Property baseScore As Single
        Get
            ' This returns the stored value directly and bypasses the portfolio aggregation in
            ' Score.
            Return MyBase.Score
        End Get
    End Property

    Public Overrides Property HasStar As Boolean
        Get
            Return MyBase.HasStar
        End Get
        Set(value As Boolean)
            MyBase.HasStar = value

            writeRecoveryLog(parent, cLogTypeStar, value, _PassNo)
        End Set
    End Property

    Public Overrides Property Held As Boolean
        Get
            Return MyBase.Held
        End Get
        Set(value As Boolean)
            MyBase.Held = value

            writeRecoveryLog(parent, cLogTypeHeldBack, value, _PassNo)
        End Set
    End Property

    Public Overrides Property UserRank As Integer
        Get
            Return MyBase.UserRank
        End Get
        Set(value As Integer)
            MyBase.UserRank = value

            writeRecoveryLog(parent, cLogTypeUserRank, value, _PassNo)
        End Set
    End Property


    Function SortKey()
        ' With a Boolean key, passes fall into two groups only, and ToString shows True or False.
        Return Held
    End Function

    Overrides Function ToString() As String
        Return CStr(SortKey())
    End Function

    ''' <summary>
    ''' This provides comparison based on the SortKey
    ''' 
    Public Function CompareTo(other As clsScorePass) As Integer Implements IComparable(Of clsScorePass).CompareTo
        If SortKey() = other.SortKey Then
            CompareTo = 0
        Else
            CompareTo = IIf(other.SortKey() > SortKey(), -1, 1)
        End If
    End Function


End Class

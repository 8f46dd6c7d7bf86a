' Judges add a login marker, a score string and derived initials to the base record, and they sort
' by ID.
Option Compare Text
Partial Public Class clsJudge : Inherits clsJudgeBase : Implements IComparable(Of clsJudge)

    Property loggedIn As String = ""
    Property score As String = 0

    ReadOnly Property initials As String
        Get
            ' Both FirstName and LastName must be non-empty, or Substring throws.
            Return Me.FirstName.Substring(0, 1) & Me.LastName.Substring(0, 1)
        End Get
    End Property
    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    Function SortKey() As Object
        Return ID
    End Function
    Overrides Function toString() As String
        Return SortKey()
    End Function

    Function CompareTo(other As clsJudge) As Integer Implements IComparable(Of clsJudge).CompareTo
        Return If(SortKey() = other.SortKey(), 0, IIf(other.SortKey > SortKey(), -1, 1))
    End Function
End Class

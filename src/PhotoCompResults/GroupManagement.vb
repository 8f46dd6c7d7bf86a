Option Compare Text

''' <summary>
''' A group of entrants in an interclub competition: the club (or school) they enter for, with its
''' total score and rank.
''' </summary>
Public Class clsGroup
    Inherits clsClub
    Public Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
End Class

''' <summary>
''' The groups of the current competition's entrants, for the interclub ranking of the web gallery.
''' </summary>
Module GroupManagement
    ''' <summary>
    ''' One group for each club name among currEntrantList, totalling the scores of its entrants'
    ''' entries in every medium and class, best first; equal totals share a rank.
    ''' </summary>
    Friend ReadOnly Property groupList As List(Of clsGroup)
        Get
            Dim groups As New List(Of clsClub)
            For Each ent As clsEntrant In currEntrantList
                If groups.Find(Function(g) g.Name = ent.ClubName) Is Nothing Then groups.Add(New clsGroup With {.Name = ent.ClubName})
            Next
            For Each grp As clsGroup In groups
                grp.setTotalScore(currEntrantList, "All", "All")
            Next
            Return setAggregatedClubRank(groups).ConvertAll(Function(c) CType(c, clsGroup))
        End Get
    End Property
End Module

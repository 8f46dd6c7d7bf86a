' Each record links an entrant to one of that entrant's entries by medium, class and entry ID, and
' records sort by entrant ID.
Option Compare Text
Public Class clsPTXTSingleEntry : Inherits clsPTXTSingleEntryBase : Implements IComparable(Of clsPTXTSingleEntry)

    Property entrant As clsEntrant
    ReadOnly Property entry As clsEntry
        Get
            ' The entry is looked up by walking from the entrant to the medium, then the class,
            ' then the entry matching eEntry; entrant must be set before entry or SortKey is read.
            Return entrant.findMedium(eMedium).findClass(eClass).EntryList.Find(Function(e As clsEntry) e.ID = eEntry)
        End Get
    End Property
    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
        ' The base entrant list is emptied on construction, so a new record starts with no
        ' entrants.
        EntrantList.Clear()
    End Sub

    Function SortKey() As Object
        Return entrant.ID
    End Function
    Overrides Function toString() As String
        Return SortKey()
    End Function

    Function CompareTo(other As clsPTXTSingleEntry) As Integer Implements IComparable(Of clsPTXTSingleEntry).CompareTo
        Return If(SortKey() = other.SortKey(), 0, IIf(other.SortKey() > SortKey(), -1, 1))
    End Function
End Class

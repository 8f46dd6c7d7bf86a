Option Compare Text
''' <summary>
''' Name look-ahead when entrants are typed in: allPeople holds the current entrants and the club
''' members, one per name, in name order.
''' </summary>
Module modNameEntry
    Friend allPeople As New List(Of clsEntrant)

    ''' <summary>
    ''' Rebuilds allPeople from currEntrantList and membersList; an entrant hides a member of the
    ''' same name.
    ''' </summary>
    Friend Sub nameEntryListAllPeople()
        allPeople = New List(Of clsEntrant)
        For Each person In currEntrantList.Concat(membersList)
            If allPeople.Find(Function(p) p.ShortName = person.ShortName) Is Nothing Then allPeople.Add(person)
        Next
        clsEntrant.setSortKey(cskName)
        allPeople.Sort()
    End Sub

    ''' <summary>
    ''' The last names of allPeople, for a text box's auto-complete list.
    ''' </summary>
    Friend Function nameEntryEntrantNames() As AutoCompleteStringCollection
        Dim names As New AutoCompleteStringCollection
        For Each person In allPeople
            If Not names.Contains(person.LastName) Then names.Add(person.LastName)
        Next
        Return names
    End Function

    ''' <summary>
    ''' Honours typed with spaces or commas between them, e.g. "lrps, efiap/b", become
    ''' "LRPS EFIAP/b": each one known in honoursList takes that spelling, others stay as typed.
    ''' </summary>
    Friend Function makeHonoursString(honours As String) As String
        ' Nothing else sets up the honours list: its first use takes the built-in one.
        If honoursList.Count = 0 Then setHonoursList("")
        Dim result As New List(Of String)
        For Each h In honours.Split({" "c, ","c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim known As String = honoursList.Find(Function(k) k = h)
            result.Add(If(known, h))
        Next
        Return String.Join(" ", result)
    End Function
End Module

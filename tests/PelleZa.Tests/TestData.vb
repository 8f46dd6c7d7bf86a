Imports System.IO
Imports PelleZa

''' <summary>
''' A small competition made through the program's own classes: one print medium with two classes,
''' three entrants of two clubs (one group owner with a member) and two awarded entries.
''' </summary>
Friend Module TestData
    Friend Function makeCompetition(dir As String) As String
        Directory.CreateDirectory(dir)
        Dim comp As New clsCompetition(Nothing)
        comp.Name = "Spring Salon"
        comp.CompFilePath = Path.Combine(dir, "Spring Salon.pcss")
        currComp = comp
        Dim med = comp.getMedium("Print", True)
        Dim classes = {med.getClass("Open"), med.getClass("Nature")}
        Dim people = {({"1", "Ann", "Adams", "Lakeside CC", "ann@example.org"}),
                      ({"2", "Bob", "Brown", "Hill PS", "bob@example.org"}),
                      ({"3", "Cath", "Clark", "Lakeside CC", "ann@example.org"})}
        Dim entrants As New List(Of clsEntrant)
        Dim entryID As Integer = 0
        For Each p In people
            Dim ent As New clsEntrant(Nothing) With {.ID = CInt(p(0)), .FirstName = p(1), .LastName = p(2), .ClubName = p(3), .Email = p(4)}
            ent.IsGroupOwner = (p(0) = "1")
            ent.IsGroupMember = (p(0) = "3")
            For Each c In classes
                Dim ec = ent.getEntryClass(c)
                entryID += 1
                Dim er As New clsEntry(ec) With {.ID = entryID, .EntrantID = ent.ID, .Text = p(1) & "'s " & c.Name.ToLower & " picture"}
                If entryID = 1 Then er.AwardList.Add(New clsAward(er) With {.Name = "Gold Medal", .ReportSeq = 1})
                If entryID = 6 Then er.AwardList.Add(New clsAward(er) With {.Name = "Commended", .ReportSeq = 2})
                ec.EntryList.Add(er)
            Next
            entrants.Add(ent)
        Next
        ' Written as a list: a single object is only written by itself where the running program is
        ' PelleZa (exportProperties tests the assembly title).
        exportProperties(New List(Of clsCompetition) From {comp}, comp.CompFilePath, False, False, False)
        exportProperties(entrants, comp.entrantsFilePath, False, False, False)
        currComp = Nothing
        Return comp.CompFilePath
    End Function
End Module

Option Compare Text

''' <summary>
''' Adds a print that has no entry yet to the class being judged (frmPrintScoring's last row):
''' choose its entrant and give its title. OK makes the entry in the entrant's class, with the
''' class's next entry ID and round, and adds it to the judged set; entry then holds it.
''' </summary>
Public Class frmNewPrintEntry

    Private ReadOnly entrants As New List(Of clsEntrant)

    ''' <summary>The entry made by OK.</summary>
    Public Property entry As clsEntry

    Private Sub frmNewPrintEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblClass.Text = currMedium.Name & " " & currClass.Name
        clsEntrant.setSortKey(cskEntrantName)
        entrants.AddRange(currEntrantList)
        entrants.Sort()
        For Each ent In entrants
            cboEntrant.Items.Add(ent.SortName)
        Next
    End Sub

    Private Sub cboEntrant_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEntrant.SelectedIndexChanged
        cmdOK.Enabled = cboEntrant.SelectedIndex >= 0
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        entry = addEntry(entrants(cboEntrant.SelectedIndex), txtTitle.Text)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Makes the entry in currClass for the entrant: next entry ID, the entrant's next round in
    ''' the class, and a place at the end of the judged set (imageSet).
    ''' </summary>
    Friend Shared Function addEntry(ent As clsEntrant, title As String) As clsEntry
        Dim er As New clsEntry(Nothing)
        er.ID = currClass.nextEntryID
        er.Text = title
        er.Round = currClass.compEntries.FindAll(Function(c) c.EntrantID = ent.ID).Count + 1
        addEntryToEntrant(ent, currClass, er)
        imageSet.Add(er)
        Return er
    End Function

End Class

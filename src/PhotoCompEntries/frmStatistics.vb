' Fills a grid with one row per listed class, giving its count of distinct entrants and of
' entries, then a blank row and a totals row. Option Compare Text makes the name comparisons below
' case-insensitive. Print hands the filled grid to the shared printing helpers.
Option Compare Text

Imports System.Windows.Forms

Public Class frmStatistics

    Private Sub frmStatistics_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim lastMedium As clsMedium = Nothing
        For Each med In currComp.MediumList
            For Each cls In med.ClassList
                ' Portfolio media list only their portfolio classes, while other media list every
                ' class.
                If ((Not med.IsPortfolio) Or (cls.IsPortfolio)) Then
                    Dim rowIndex As Integer = dgvStats.Rows.Add("", cls.Name, entrantsInClass(cls), cls.compEntries.Count)
                    ' The medium name appears only on the first listed class of each medium, so
                    ' Prints with classes A and B shows Prints beside A only.
                    If (lastMedium Is Nothing OrElse med.Name <> lastMedium.Name) Then
                        dgvStats.Rows.Item(rowIndex).Cells(colMed.Index).Value = med.Name
                        lastMedium = med
                    End If
                End If
            Next

        Next
        dgvStats.Rows.Add()
        ' The entrant total is the competition list count, because summing per-class counts would
        ' count an entrant in two classes twice.
        dgvStats.Rows.Add("Total", "", currEntrantList.Count, entriesInComp)
    End Sub

    Private Sub frmStatistics_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        resizeToList(Me, 0)
    End Sub

    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        Me.Close()
    End Sub

    Private Function entrantsInClass(cls As clsClass) As Integer
        Dim entrants As New List(Of clsEntrant)    'work out the number of entrants in each class
        For Each ent In cls.compEntries
            ' Entrants match on first and last name together, so two entries by one entrant count
            ' once.
            If (entrants.Find(Function(m) (m.LastName = ent.entrant.LastName) AndAlso (m.FirstName = ent.entrant.FirstName)) Is Nothing) Then
                entrants.Add(ent.entrant)
            End If
        Next
        entrantsInClass = entrants.Count
    End Function

    Private Function entriesInComp() As Integer
        Dim total As Integer = 0
        For Each med In currComp.MediumList
            For Each cls In med.ClassList
                total = total + cls.compEntries.Count
            Next
        Next
        entriesInComp = total
    End Function

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        initialiseDGVPrinting(dgvStats, 10, False)
        dgvPrint(currComp.DisplayName, True, False, False)
    End Sub
End Class

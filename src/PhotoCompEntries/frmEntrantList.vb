' Fills a grid with entrants sorted by name, each with a compact summary of the classes they
' entered and their entry counts, and offers printing of that grid and a tab-separated export. The
' export writes a header row of every competition class, then one row per entrant whose per-class
' counts line up under those headers. setHeaderLine must run before any setEntrantLine, because it
' sets totclass, which decides whether a Total column is written.
Option Compare Text
Public Class frmEntrantList

    Private Sub frmEntrantList_shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Me.Enabled = False
            Call clsEntrant.setSortKey({cskName})
            currEntrantList.Sort()
            ' The progress bar is only used for more than 50 entrants; the Finally block resets it
            ' to 0 either way.
            If currEntrantList.Count > 50 Then
                setProgress(pgrBar, currEntrantList.Count)
            End If
            For Each ent As clsEntrant In currEntrantList
                Dim dgvRow As Integer = dgvEntrants.Rows.Add
                Dim dvrRow As DataGridViewRow = dgvEntrants.Rows(dgvRow)
                dvrRow.Cells("colLastName").Value = ent.LastName
                dvrRow.Cells("colFirstName").Value = ent.FirstName
                Dim entries As String = ""
                For Each med As clsMedium In ent.MediumList
                    For Each cls As clsClass In med.ClassList
                        ' For example, with two media and a Prints medium holding several classes,
                        ' three entries in Open give "Prints:Open (3) ". With one medium and one
                        ' class the label is empty, giving "(3) ". The trailing space is removed
                        ' by the Trim below.
                        entries &= className(cls) & "(" & cls.EntryList.Count & ") "
                    Next
                Next
                dvrRow.Cells("colEntries").Value = entries.Trim
                dvrRow = Nothing
                progress(pgrBar)
            Next
            lblEntrantCount.Text = setPlural(currEntrantList.Count, "entrant", "", True, True)
        Catch ex As Exception
            ' Only this DataGridView message is swallowed; any other exception is rethrown after
            ' the Finally block re-enables the form.
            If ex.Message.StartsWith("No row can be added to a DataGridView") Then
                'ignore it - happens occasionally when the app is being incorrectly closed and the DGV is being closed before the form is closed
            Else
                Throw
            End If
        Finally
            setProgress(pgrBar, 0)
            resizeToList(Me, 0)
            Me.Enabled = True
        End Try
    End Sub

    Private Function className(ByVal cls As clsClass) As String
        Dim label As String = ""
        ' The medium prefix appears only when the competition has several media. The class name
        ' appears only when the competition-level class's medium has several classes, so the label
        ' can be empty.
        If currComp.MediumList.Count > 1 Then
            label = cls.medium.Name & ":"
        End If
        If cls.compClass.medium.ClassList.Count > 1 Then
            label &= cls.Name & " "
        End If
        Return label
    End Function
    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        Call initialiseDGVPrinting(dgvEntrants, 10, False)
        Call dgvPrint(currComp.DisplayName & " - " & Format(currComp.CompDate, "dddd, d MMMM yyyy"), True, False, False)
    End Sub

    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        Me.Close()
    End Sub

    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ee As New clsExcelExport("", "Entants", False, vbTab, False)
        Call setHeaderLine(ee)
        Call clsEntrant.setSortKey({cskName})
        currEntrantList.Sort()
        For Each ent As clsEntrant In currEntrantList
            Call setEntrantLine(ee, ent)
        Next
        Call ee.close("", False, False, True)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Set by setHeaderLine and read by setEntrantLine to decide whether a Total header and total
    ''' cells are written.
    ''' </summary>
    Private totclass As Integer = 0
    Private Sub setHeaderLine(ByVal ee As clsExcelExport)
        Call ee.setCellRC(1, "A", currComp.Name)
        ' Class headers continue from row 2, column D, leaving columns A to C for last name, first
        ' name and email.
        ee.selectCell(2, "D")
        totclass = 0
        For Each med As clsMedium In currComp.MediumList
            For Each cls As clsClass In med.ClassList
                Call ee.setCellRC(-1, -1, cls.nameLit(False) & " " & cls.medium.nameLit(False))
                totclass += 1
            Next
        Next
        If totclass > 1 Then
            Call ee.setCellRC(-1, -1, "Total")
            ' Text output (no Excel) has no worksheet to format.
            If ee.workSheet IsNot Nothing Then ee.workSheet.Range("2:2").WrapText = True
        End If
        ' Entrant rows start at row 3, under the headers.
        ee.selectCell(3, "A")
    End Sub
    Private Sub setEntrantLine(ByVal ee As clsExcelExport, ent As clsEntrant)
        Dim total As Integer = 0
        Call ee.setCellRC(0, "A", ent.LastName, ent.FirstName, ent.Email)
        ' This column advances for every competition class, even ones the entrant did not enter,
        ' so counts stay under their headers. For example, the third class lands in column 6.
        Dim entc As Integer = 4 'next column after email
        For Each med As clsMedium In currComp.MediumList
            ' Media and classes are matched by name; Option Compare Text makes these comparisons
            ' ignore case.
            Dim ematch As clsMedium = ent.MediumList.Find(Function(tm) (tm.Name = med.Name))
            For Each cls As clsClass In med.ClassList
                If ematch IsNot Nothing Then
                    Dim ematchc As clsClass = ematch.ClassList.Find(Function(tc) (tc.Name = cls.Name))
                    If ematchc IsNot Nothing AndAlso ematchc.EntryList.Count > 0 Then
                        Call ee.setCellRC(-1, entc, ematchc.EntryList.Count)
                        total += ematchc.EntryList.Count
                    End If
                End If
                entc += 1
            Next
        Next
        ' After the loop, entc is the column just past the last class, which is where the Total
        ' header was written.
        If totclass > 1 Then
            Call ee.setCellRC(-1, entc, total) 'total for all classes in all media
        End If
    End Sub
End Class

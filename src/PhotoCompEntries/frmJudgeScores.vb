Option Compare Text

''' <summary>
''' Exports each class's entries with their judges' ratings and total to one worksheet per class,
''' highest score first.
''' </summary>
Public Class frmJudgeScores
    Private Sub frmJudgeScores_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        'show list of prospective award winners in each competition class, ordered by overall score.
        lblClass.Text = "Preparing..."
        abort = False

        Dim exporter As New clsExcelExport("", "", False, vbTab, False)

        Try

            'loop through classes...
            For Each med In currComp.MediumList
                'collect all entries for show as candidates
                For Each cls In med.ClassList
                    lblClass.Text = cls.className

                    ' Judges holds reviewer IDs separated by "|", with empty parts skipped; each
                    ' ID minus 1 indexes ReviewList and ReviewerList, so "1|3" reads positions 0
                    ' and 2. An empty Judges gives no rating columns and every score 0.
                    Dim reviewerIDList() As String = cls.Judges.Split(New String() {"|"}, StringSplitOptions.RemoveEmptyEntries)
                    Dim entryColl As New List(Of clsEntry) 'new container
                    'add entries for this competition class to the collection of entries
                    For Each entrant In webEntrantList
                        Dim m As clsMedium = entrant.MediumList.Find(Function(f) f.Name = med.Name)
                        If m Is Nothing Then Continue For
                        Dim thisClass As clsClass = m.ClassList.Find(Function(c) c.Name = cls.Name)
                        If thisClass Is Nothing Then Continue For 'no entries for this class
                        For Each entry In thisClass.EntryList
                            ' Ratings are added onto the score, so it must be zeroed first or a
                            ' second export would add to the old total.
                            entry.score = 0
                            For r As Integer = 0 To reviewerIDList.Length - 1
                                ' An entry holds no review from a reviewer past the last who reached it.
                                If CInt(reviewerIDList(r)) <= entry.ReviewList.Count Then entry.score += entry.ReviewList(CInt(reviewerIDList(r) - 1)).Rating
                            Next

                            entryColl.Add(entry)
                        Next
                    Next

                    ' The bar advances once per entry row written below.
                    setProgress(pgrBar, entryColl.Count)
                    'arrange in descending order of scores.

                    clsEntry.setSortKey(cskScore)
                    ' setSortKey is set on the class rather than the list, so it must be set right
                    ' before Sort to get the score order.
                    entryColl.Sort()

                    exporter.selectWorksheet(cls.className, True)
                    exporter.setCellRC(1, "A", currComp.DisplayName & " (" & Format(currComp.CompDate, "d-MMM-yyyy") & ") - " & cls.Name)
                    exporter.setCellRC(2, "A", "ID")
                    For r As Integer = 0 To reviewerIDList.Length - 1
                        exporter.setCell(currComp.ReviewerList(CInt(reviewerIDList(r) - 1)).fullName, , 0)
                    Next
                    exporter.setCell("Score", , 0)
                    For Each entry In entryColl
                        ' DoEvents lets a Cancel click set abort mid-export; the Return still runs
                        ' Finally.
                        Application.DoEvents()
                        If abort Then Return

                        exporter.setCellRC(0, "A", CObj(entry.ID))
                        For r As Integer = 0 To reviewerIDList.Length - 1
                            exporter.setCell(If(CInt(reviewerIDList(r)) <= entry.ReviewList.Count, entry.ReviewList(CInt(reviewerIDList(r) - 1)).Rating, ""), , 0)
                        Next
                        exporter.setCell(entry.score, , 0)


                        progress(pgrBar)
                    Next
                Next
            Next

        Catch ex As Exception
            MsgBox("Error: " & ex.Message, , appTitle)
        Finally
            ' Runs on success, error or cancel: Excel is closed, passing abort, and the form
            ' closes.
            setProgress(pgrBar, 0)
            lblClass.Text = "Closing Excel"
            exporter.close("", False, abort, False)

            Me.Close()
        End Try
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As System.EventArgs) Handles cmdCancel.Click
        abort = True
    End Sub
End Class

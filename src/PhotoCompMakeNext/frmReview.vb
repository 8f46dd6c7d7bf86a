''' <summary>
''' Lists the competitions under the next-year folder, one row for each subfolder that holds a .pcss
''' file, and lets the user reopen one in frmMakeComp to edit it. Each row is filled from the shared
''' currComp right after importing, and the row keeps that object in its Tag. After an edit the
''' whole grid is rebuilt so the changes show.
''' </summary>
Public Class frmReview
    Private Sub frmReview_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        setDGV()
    End Sub
    Private Sub setDGV()
        ' setDGV runs again after each edit, and clearing here stops rows from being doubled.
        dgvReview.Rows.Clear()
        Dim di = New IO.DirectoryInfo(nextYearFolderPath)
        Dim pcssFiles() As IO.FileInfo

        For Each subFolder In di.GetDirectories
            pcssFiles = subFolder.GetFiles("*.pcss")
            If pcssFiles.Length > 0 Then
                ' Only the first .pcss file in each subfolder is imported.
                importCompetition(pcssFiles(0).FullName, Nothing, False)
                Dim i As Integer = dgvReview.Rows.Add
                With dgvReview.Rows(i)
                    .Cells("colName").Value = currComp.Name
                    .Cells("colOpens").Value = Format(currComp.EntriesOpen, "ddd d-MMM-yyyy")
                    .Cells("colCloses").Value = Format(currComp.EntriesClose, "ddd d-MMM-yyyy")
                    .Cells("colJudged").Value = Format(currComp.CompDate, "ddd d-MMM-yyyy")
                    .Cells("colJudge").Value = currComp.JudgeName
                    .Cells("colDescription").Value = currComp.Description
                    .Cells("colTitle").Value = currComp.Title
                    .Tag = currComp
                End With
            End If
        Next
        resizeToList(Me, 0)
    End Sub

    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        Me.Close()
    End Sub

    Private Sub dgvReview_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvReview.CellContentClick
        ' Header cells report a RowIndex of -1.
        If e.RowIndex < 0 Then Exit Sub
        currComp = dgvReview.Rows(e.RowIndex).Tag
        If getCompName() Then
            Dim newForm = New frmMakeComp
            With newForm
                ' With makeAllComps False, Next only edits and saves this existing competition, so
                ' it is relabelled Return and Finish is hidden.
                .cmdNext.Text = "Return"
                .cmdFinish.Visible = False
                showForm(newForm, True)
            End With
            setDGV()
        End If
    End Sub
End Class

' Lets the user export competition results to a spreadsheet through clsExcelExport, one worksheet
' per medium and class pair. Load fills the medium and class combos, and Shown closes the form at
' once when there is nothing to export. The export button passes the chosen medium, class and
' ordering to exportComp and then closes the form. exportComp walks currComp's media and classes,
' writes a title row and a heading row, and then one row per entry. Option Compare Text makes
' every string comparison here case-insensitive, so "All" and names match regardless of case.
Option Compare Text
Public Class frmExportResults
    Private Sub frmExportResults_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '========================================================================================
        setSelectionCombos(cboMedium, cboClass, Nothing, Nothing, False, True, True)
        setToolTips()
    End Sub
    Private Sub frmExportResults_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        '========================================================================================
        If cboMedium.Text = "None" Then
            MsgBox("There are no classes in this competition", MsgBoxStyle.Exclamation, appTitle)
            Me.Close()
        End If
    End Sub
    Private Sub cmdPublish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        '========================================================================================
        exportComp(cboMedium.SelectedItem, cboClass.SelectedItem, btnByRank.Checked)

        Me.Close()
    End Sub
    Private Sub setToolTips()
        '========================================================================================
        ToolTip.SetToolTip(lblMedium, "Select the medium you want to report, or ""All""")
        ToolTip.SetToolTip(lblCLass, "Select the class in this medium you want to report, or ""All""")
    End Sub
    Private Sub lnkAboutThisPage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        '========================================================================================
        showAbout("")
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        '========================================================================================
        Me.Close()
    End Sub
    Friend Sub exportComp(ByVal selectedMedium As Object, ByVal selectedClass As Object, ByVal rankSeq As Boolean)
        '========================================================================================
        'Set destination worksheet
        'Do selected medium and class ( or all)
        'Write out medium data - one worksheet per medium, class per row.
        '   Mark start of new class
        Me.Cursor = Cursors.WaitCursor
        ' Combo items can be medium or class objects, or plain strings such as "All". Both are
        ' reduced to a name so the string tests below work.
        If TypeOf selectedMedium Is clsMedium Then selectedMedium = selectedMedium.name
        If TypeOf selectedClass Is clsClass Then selectedClass = selectedClass.name
        '-------------------------------------------------------------------------------------
        Dim exporter As New clsExcelExport("", "", False, ControlChars.Tab, False)
        Try
        For Each objMedium As clsMedium In currComp.MediumList
            ' For example, "All" exports every medium, while a single name exports only that
            ' medium. The class test below works the same way within each medium.
            If selectedMedium = "All" Or selectedMedium = objMedium.name Then
                For Each objClass As clsClass In objMedium.classList
                    If selectedClass = "All" Or selectedClass = objClass.name Then
                        ' Each sheet is named from the medium and the class, joined by a space, so
                        ' "Prints" and "Open" give "Prints Open".
                        exporter.selectWorksheet(objMedium.name & " " & objClass.name, True)
                        ' Row 1 holds the competition name and its long-form date. The judge is
                        ' appended only when a judge name is set.
                        exporter.setCellRC(1, "A", currComp.DisplayName & " : " & Format(currComp.compDate, "long date") _
                            & IIf(currComp.JudgeName <> "", "  Judge:" & currComp.JudgeName, ""))
                        ' Row 3 holds the headings. The optional Club, Award/Points, Score and
                        ' Image file columns use the same conditions, in the same order, as the
                        ' data cells below. The two must change together or the values will sit
                        ' under the wrong headings.
                        exporter.setCellRC(3, "A", "Rank", "Entrant")
                        If currComp.isInterclub Then exporter.setCell("Club", -1, "-1")
                        If objClass.hasAwards Then exporter.setCell("Award", "Points")
                        If objClass.MaxScore > 0 Then exporter.setCell("Score", -1, "-1")
                        exporter.setCell("Title/Description", -1, "-1")
                        If objMedium.isPDI Then exporter.setCell("Image file", -1, "-1")

                        ' Ranking runs before sorting so that a rank-ordered sort uses the current
                        ' ranks.
                        objClass.rankEntries(False)
                        ' The sort key is set on clsEntry itself, not on one entry, so it is set
                        ' again just before each class's Sort.
                        If rankSeq Then clsEntry.setSortKey(cskRank) _
                        Else clsEntry.setSortKey(cskSeqNo)
                        objClass.compEntries.Sort()

                        For Each objEntry As clsEntry In objClass.compEntries
                            ' Award names are joined with "+". Awards "Gold" and "HC" give
                            ' "Gold+HC", and no awards give an empty cell.
                            Dim strAwards As String = ""
                            For Each objAward In objEntry.AwardList
                                strAwards = strAwards & IIf(strAwards = "", "", "+") & objAward.name
                            Next
                            exporter.setCellRC(0, "A", objEntry.formattedRank, objEntry.entrant.FullName)
                            If currComp.isInterclub Then exporter.setCell(objEntry.entrant.ClubName, -1, "-1")
                            If objClass.hasAwards Then exporter.setCellRC(-1, "-1", strAwards, zeroSupp(objEntry.points))
                            If objClass.MaxScore > 0 Then exporter.setCell(objEntry.formattedScore(True), -1, "-1")
                            exporter.setCell(objEntry.identifier, -1, "-1")
                            If objMedium.isPDI Then exporter.setCell(objEntry.ImageFileName, -1, "-1")
                        Next
                    End If
                Next
            End If
        Next
        '-------------------------------------------------------------------------------------
        Catch
        ' On any failure the exporter is closed with different flags than in the success path.
        ' Excel is then terminated and the error is rethrown to the caller.
        exporter.close("", False, True, False)
        exporter.terminateExcel()
        Throw
        End Try
        ' Success path: the workbook is closed, and the "open workbook" checkbox state is passed
        ' to terminateExcel.
        exporter.close("", False, False, False)
        exporter.terminateExcel(chkOpenWB.Checked)

    End Sub
End Class

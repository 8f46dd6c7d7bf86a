' Lets the user pick a medium and class, the report elements and which entries to include, then
' prints the results or exports them to a spreadsheet. Load copies the stored print options into
' the controls and sets up the medium and class combos, passing newClass as a callback. Print and
' Export both go through buildOutput. It writes the controls back into the shared option values,
' then fills entrantsToOutput in total-score mode or compToPrint otherwise. A Nothing
' entrantsToOutput marks entry mode for outputCount. Option Compare Text makes the string tests
' here, such as "None", "Score" and the medium and class name matches, case-insensitive.
Option Compare Text
Imports System.Drawing.Printing
Public Class frmPublishResults
    Private Sub frmPublishResults_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Runs before the combos are set up, so the checkboxes already hold the stored options
        ' when any callback fires.
        setPrintDefaults()
        chkClubs.Visible = currComp.IsInterclub
        ' newClass is passed by AddressOf so setSelectionCombos can call it back.
        Call setSelectionCombos(cboMedium, cboClass, Nothing, AddressOf newClass, False, True, True)
        Call setToolTips()


    End Sub

    Private Sub frmPublishResults_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Checked in Shown rather than Load, so the message appears after the combos have been
        ' filled.
        If cboMedium.Text = "None" Then
            ' this is a PDI-only competition
            MsgBox("There are no PDI classes in this competition", vbExclamation, appTitle)
            Me.Close()
        End If
    End Sub
    Private Sub newClass()

        'allow the minimum to be the highest score in this class
        publishMaxMin()
        selResetMin(btnEntriesRank.Checked, btnEntriesScore.Checked, btnEntriesTop.Checked, cboEntriesMinimum)

        ' The caption becomes Score if any class in the whole competition, not just the selected
        ' one, has a MaxScore above zero. If every class has MaxScore 0, it stays Awards.
        btnEntriesScore.Text = "Awards"
        For Each medium In currComp.MediumList
            For Each cls As clsClass In medium.ClassList
                If cls.MaxScore > 0 Then
                    btnEntriesScore.Text = "Score"

                End If
            Next
        Next
    End Sub
    Private Sub btnEntriesAll_CheckedChanged(sender As Object, e As EventArgs) Handles btnEntriesAll.CheckedChanged


        selBtnAll(lblEntriesDownTo, cboEntriesMinimum, ToolTip)

    End Sub

    Private Sub btnEntriesRank_CheckedChanged(sender As Object, e As EventArgs) Handles btnEntriesRank.CheckedChanged

        selBtnRank(lblEntriesDownTo, cboEntriesMinimum, ToolTip)

    End Sub

    Private Sub btnEntriesScore_CheckedChanged(sender As Object, e As EventArgs) Handles btnEntriesScore.CheckedChanged
        'may be called when the name has been changed to score
        If btnEntriesScore.Text = "Score" Then
            selBtnScore(lblEntriesDownTo, cboEntriesMinimum, ToolTip)


        End If
    End Sub
    Private Sub btnEntriesTop_CheckedChanged(sender As Object, e As EventArgs) Handles btnEntriesTop.CheckedChanged

        selBtnTop(lblEntriesDownTo, cboEntriesMinimum, ToolTip)

    End Sub
    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        If buildOutput() Then
            ' resultsPrintPage draws the pages from the lists buildOutput has just filled. The
            ' preview checkbox decides between preview and direct printing.
            initialisePrinter(AddressOf resultsPrintPage, 1.5, 1.5, -1, -1, measurementUnits.cm, False, currComp.Name & " Results")
            printDocument(chkPreview.Checked)
        End If

    End Sub
    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        Me.Cursor = Cursors.WaitCursor
        If buildOutput() Then

            If outputCount() = 0 Then
                MsgBox("No matching entries found", vbOKOnly, appTitle)
            Else
                Call initExport()

                Dim excel As clsExcelExport
                ' The file name is built from the competition name, and the output is
                ' tab-delimited.
                excel = New clsExcelExport("", getLegalFileName(currComp.Name & " - Results", ""), False, vbTab, False)
                exportResults(excel)

                excel.autoFit(True)
                excel.close("", False, False, False)

                ' The saved file is opened only when a save path was produced.
                If excel.savePath <> "" Then
                    Process.Start(excel.savePath)
                End If
                excel.terminateExcel(True)
                Me.Cursor = Cursors.Default

            End If
        End If
        ' Restores the cursor on every path, including when buildOutput returns False.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Function buildOutput() As Boolean
        ' Copies the form's choices into the shared opt values. The check below and the
        ' selectEntries call read them, not the boxes and buttons.
        savePrintOptions()

        ' check that a selection has been made

        If Not (optPrintClubs Or optPrintRank Or optPrintScore Or optPrintImageTitle Or optPrintEntrant Or optPrintClub) Then
            ' Host club, judge, date, ID and entry number alone don't count as a selection, so
            ' choosing only those stops here.
            MsgBox("Please select one or more elements for the report", vbExclamation, My.Application.Info.Title)
            buildOutput = False
            Return False


        End If

        ' True means the current entrant is added. Each filter below can only clear it.
        Dim limit As Boolean


        ' Total-score mode: the report lists entrants with their summed scores instead of single
        ' entries.
        If chkTotScore.Checked Then
            'need a list of entrants and total scores in the selected medium and/or class

            entrantsToOutput = New List(Of clsEntrant)

            ' When no medium or class is selected, "All" is used both for the score totals and in
            ' ReportClass, giving for example "All All".
            Dim aMediumName As String = "All"
            If currMedium IsNot Nothing Then aMediumName = currMedium.Name
            Dim aClassName As String = "All"
            If currClass IsNot Nothing Then aClassName = currClass.Name


            For Each myEntrant In currEntrantList
                ' Totals are set for every entrant in the chosen medium and class before the loop
                ' below ranks and filters them.
                myEntrant.setTotalScore(aMediumName, aClassName, 0)

            Next


            For Each myEntrant In setAggregatedEntrantRank(currEntrantList)
                limit = True

                ' Only the checked button's test applies, and with All checked every entrant is
                ' kept. For example, with minValue 5, Top stops adding after five entrants, Rank
                ' drops an entrant ranked 6, and Score drops a total of 4.
                If btnEntriesTop.Checked And entrantsToOutput.Count >= minValue Then
                    limit = False

                End If
                If btnEntriesRank.Checked And myEntrant.rank > minValue Then
                    limit = False

                End If
                If btnEntriesScore.Checked AndAlso (myEntrant.score < minValue) Then

                    limit = False
                End If
                ' ReportClass is set even on entrants the filters leave out.
                myEntrant.ReportClass = aMediumName & " " & aClassName
                If limit Then entrantsToOutput.Add(myEntrant)

            Next

        Else

            ' Nothing tells outputCount to count compToPrint instead.
            entrantsToOutput = Nothing


            'initialise myEntries first
            compToPrint.Clear()

            Dim myEntries As New List(Of clsEntry)



            ' If clubs are the only element chosen, myEntries stays empty and compToPrint stays
            ' cleared, so the count check below reports no matching entries.
            If (optPrintRank Or optPrintScore Or optPrintImageTitle Or optPrintEntrant Or optPrintClub) Then
                'need to extract the right entries


                ' build list of every entry in the selected medium(s) and class(es) (or all if none selected)

                For Each myEntrant In currEntrantList
                    For Each med As clsMedium In myEntrant.MediumList
                        ' A Nothing medium or class means all of them, and the names match
                        ' regardless of case.
                        If currMedium Is Nothing OrElse med.Name = currMedium.Name Then
                            For Each cls As clsClass In med.ClassList
                                If currClass Is Nothing OrElse cls.Name = currClass.Name Then
                                    myEntries.AddRange(cls.EntryList) ' can contain duplicate entries
                                End If
                            Next
                        End If
                    Next
                Next
                ' these options, when set, apply to awards/rank etc. and may have scores less than "minimum"
                compToPrint = selectEntries((btnEntriesRank.Checked), (btnEntriesScore.Checked), (btnEntriesTop.Checked), minValue, optPrintSeqDescending, optPrintSeqAscending, myEntries)

            End If


        End If
        ' Both modes end here, so Print and Export get False whenever the report would be empty.
        If outputCount() = 0 Then
            MsgBox("No matching entries found", vbOKOnly, appTitle)
            Return False
        Else
            Return True
        End If

    End Function
    ''' <summary>
    ''' The lines of the report: the entrants in totals mode, otherwise the entries.
    ''' </summary>
    Private Function outputCount() As Integer
        Return If(entrantsToOutput Is Nothing, compToPrint.Count, entrantsToOutput.Count)
    End Function
    Private Sub chkTotScore_CheckedChanged(sender As Object, e As EventArgs) Handles chkTotScore.CheckedChanged
        ' In total mode, the per-entry elements are disabled, while rank and club stay available.
        ' Disabled boxes keep their checked state and are still saved by savePrintOptions.
        Dim setting As Boolean = Not chkTotScore.Checked
        chkID.Enabled = setting
        chkEntryNumber.Enabled = setting
        chkImageTitle.Enabled = setting
        chkScore.Enabled = setting
        chkEntrant.Enabled = setting

    End Sub
    Private Sub setToolTips()
        ToolTip.SetToolTip(lblMedium, "Select the medium you want to report, or ""All""")
        ToolTip.SetToolTip(lblCLass, "Select the class in this medium you want to report, or ""All""")
        ToolTip.SetToolTip(chkClubs, "In an interclub competition, print the total score for each club at the top of the first page")
        ToolTip.SetToolTip(grpSelectHeaderElements, "Select the elements you want to include in the header lines")
        ToolTip.SetToolTip(grpSelectEntryElements, "Select the elements you want to include for each entry line")
        ToolTip.SetToolTip(grpSelectEntries, "Select which entries you wish to include")
        ToolTip.SetToolTip(grpSequence, "Select the sequence in which you want the images produced")

    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub
    Private Sub setPrintDefaults()
        chkClubs.Checked = optPrintClubs
        chkHostClub.Checked = optPrintHostClub
        chkJudge.Checked = optPrintJudge
        chkDate.Checked = optPrintDate
        chkEntryNumber.Checked = optPrintEntryNumber
        chkID.Checked = optPrintID
        chkRank.Checked = optPrintRank
        chkScore.Checked = optPrintScore
        chkEntrant.Checked = optPrintEntrant
        chkImageTitle.Checked = optPrintImageTitle
        chkClub.Checked = optPrintClub
        ' The entry-selection buttons are not stored as options, so the form always opens with All
        ' entries selected.
        btnEntriesAll.Checked = True
        btnSeqDescending.Checked = optPrintSeqDescending
        btnSeqAscending.Checked = optPrintSeqAscending
        btnSeqAsShown.Checked = optPrintSeqAsShown

    End Sub
    Private Sub savePrintOptions()

        ' Mirrors setPrintDefaults field for field, apart from the entry-selection buttons.
        optPrintClubs = chkClubs.Checked
        optPrintHostClub = chkHostClub.Checked
        optPrintJudge = chkJudge.Checked
        optPrintDate = chkDate.Checked
        optPrintEntryNumber = chkEntryNumber.Checked
        optPrintID = chkID.Checked
        optPrintRank = chkRank.Checked
        optPrintScore = chkScore.Checked
        optPrintEntrant = chkEntrant.Checked
        optPrintImageTitle = chkImageTitle.Checked
        optPrintClub = chkClub.Checked
        optPrintSeqDescending = btnSeqDescending.Checked
        optPrintSeqAscending = btnSeqAscending.Checked
        optPrintSeqAsShown = btnSeqAsShown.Checked

    End Sub

End Class

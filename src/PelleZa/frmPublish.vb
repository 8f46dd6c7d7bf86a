' Option Compare Text makes every string comparison here case-insensitive, including the
' printer-name match and the data-type codes. The form lets the user choose a printer, a paper
' source, a range of pages or records, and a starting cell on a label-style grid before previewing
' or printing the selected data. When it is shown it builds the grid and the printer list,
' attaches the print handlers and loads the data; it closes at once if the data is empty. gather()
' checks the range and writes the shared startAtRecord, endAtRecord and publishFirstCell values
' that printing reads, so preview and print both call it first.
Option Compare Text

Public Class frmPublish
    Dim frmHeight As Integer
    Dim docUP As System.Drawing.Printing.PrintDocument = Nothing

    Private Sub frmPublish_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'set the heightcalcs
        frmHeight = Me.Height

        'populate the start cell area
        showStartCell()

        'set up the printer
        docUP = initialisePrinter()

        'populate the printers listbox, if appropriate
        If outputToPrinter = False Then
            ' With no printer output the group is hidden and its height is removed from the
            ' running form height.
            grpPrinters.Visible = False
            frmHeight -= grpPrinters.Height
        Else
            Dim objPrinter As New System.Drawing.Printing.PrinterSettings
            Dim printerName As String
            Dim newIndex As Integer
            For Each printerName In Drawing.Printing.PrinterSettings.InstalledPrinters
                newIndex = lstPrinters.Items.Add(printerName)
                ' Selecting the default printer here fires lstPrinters_SelectedIndexChanged, which
                ' fills the paper-source list for that printer.
                If printerName = objPrinter.PrinterName Then
                    lstPrinters.SelectedIndex = newIndex
                End If
            Next

            'set the printer used for print preview
            dlgPrint.PrinterSettings.PrinterName = objPrinter.PrinterName
        End If

        'hook up the print event to the subroutine
        AddHandler docUP.BeginPrint, AddressOf docUP_BeginPrint
        AddHandler docUP.QueryPageSettings, AddressOf docUP_QueryPageSettings
        AddHandler docUP.PrintPage, AddressOf docUP_PrintPage

        'get the data selected for publishing
        Me.Cursor = Cursors.WaitCursor
        selectData()
        Me.Cursor = Cursors.Default

        ' set the appropriate label for how many records found
        Select Case currSpec.DataType
            Case "S"
                ' setPlural builds the count label, which is reused in the empty-data message
                ' below.
                lblToPrint.Text = setPlural(selectedData.Count, "Club/School")
            Case "P"
                lblToPrint.Text = setPlural(selectedData.Count, "Pakage owner")
            Case "G"
                lblToPrint.Text = setPlural(selectedData.Count, "Group")
            Case "E"
                lblToPrint.Text = setPlural(selectedData.Count, "Entrant")
            Case Else
                lblToPrint.Text = setPlural(selectedData.Count, "Entry", "Entries")
        End Select

        ' make sure we have data
        If selectedData.Count = 0 Then
            MsgBox(lblToPrint.Text & " were selected", MsgBoxStyle.OkOnly, appTitle)
            ' Closing here stops the user from previewing or printing an empty selection.
            Me.Close()
        Else
            ' and show data available for output
            cboPageRecord.SelectedIndex = 0
        End If
    End Sub

    Private Sub showStartCell()
        With currOutputSpec
            ' A single-cell layout has no start-cell choice, so the panel is hidden and the
            ' printer group moves up into its space.
            If .CellsDown = 1 And .CellsAcross = 1 Then
                pnlStartCell.Visible = False
                grpPrinters.Top = pnlStartCell.Top
                frmHeight -= pnlStartCell.Height
            Else
                ' Each cell is the panel size divided evenly, rounded by CInt; for example, a
                ' 300-wide panel with 3 across gives cells 100 wide.
                Dim cellSize As New Size(CInt(pnlCells.Width / .CellsAcross), CInt(pnlCells.Height / .CellsDown))
                For row As Integer = 1 To .CellsDown
                    For col As Integer = 1 To .CellsAcross
                        Dim newLabel As New Label
                        ' Cells are numbered row by row; with 3 across, row 2 column 1 is
                        ' (2-1)*3+1 = 4.
                        Dim cellNo As Integer = (row - 1) * .CellsAcross + col
                        With newLabel
                            .Name = "lblCell" & cellNo
                            .Text = cellNo
                            .TextAlign = ContentAlignment.MiddleCenter
                            .AutoSize = False
                            .Size = cellSize
                            .Top = (row - 1) * cellSize.Height
                            .Left = (col - 1) * cellSize.Width
                            .BorderStyle = BorderStyle.FixedSingle
                            ' The white cell marks the chosen start cell, and gather reads that
                            ' colour. Cell 1 starts selected.
                            .BackColor = IIf(row = 1 And col = 1, Color.White, Color.LightGray)
                            .Visible = True
                            AddHandler .Click, AddressOf cellLabel_Click
                        End With
                        pnlCells.Controls.Add(newLabel)
                    Next
                Next
            End If
        End With
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        If gather() = True Then
            dlgPreview.WindowState = FormWindowState.Maximized
            dlgPreview.ShowDialog()
        End If
        ' After a preview has been shown, the cancel button is relabelled to show that closing is
        ' now the normal way out.
        cmdCancel.Text = "Finish"
    End Sub

    Private Sub cmdPublish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim objPrint As Printing.PrintDocument = dlgPrint.Document

        If gather() = True Then
            ' if the default paper source has been changed, record and action that
            If cboPaperSource.SelectedIndex <> -1 Then objPrint.DefaultPageSettings.PaperSource = objPrint.PrinterSettings.PaperSources(cboPaperSource.SelectedIndex)
            ' now do the work
            objPrint.Print()
        End If
        objPrint = Nothing
        cmdCancel.Text = "Finish"
    End Sub

    Private Function gather() As Boolean
        Dim objSpec As clsUPOutputSpec = currOutputSpec
        Dim startEntry As Integer = 1
        Dim endEntry As Integer = selectedData.Count
        Dim totalPages As Integer = endEntry
        Dim entriesPerPage As Integer = objSpec.CellsAcross * objSpec.CellsDown
        If pnlStartEnd.Enabled = True Then
            ' In page mode the upper limit is the number of pages; for example, 10 records at 2x3
            ' = 6 per page gives Ceiling(10/6) = 2. In record mode it stays the record count.
            If cboPageRecord.SelectedIndex = 0 Then totalPages = CInt(Math.Ceiling(selectedData.Count / entriesPerPage))
            ' When isInvalid rejects the text, gather returns False and no shared values change.
            If isInvalid(txtStartAt.Text, "Starting " & cboPageRecord.Text, True, False, False, 1, totalPages) Then Return False
            If txtStartAt.Text <> "" Then startEntry = parseInt(txtStartAt.Text)
            If isInvalid(txtEndAt.Text, "Ending " & cboPageRecord.Text, True, False, False, startEntry) Then Return False
            If txtEndAt.Text <> "" Then endEntry = parseInt(txtEndAt.Text)
            ' An empty end box leaves endEntry at the record count, so in page mode it is clamped
            ' to the page total here and written back to the box.
            If endEntry > totalPages Then
                txtEndAt.Text = totalPages
                endEntry = totalPages
            End If
            If cboPageRecord.SelectedIndex = 0 Then
                ' Pages convert to records; with 6 per page, pages 2 to 2 become records 7 to 12.
                ' The end can go past the last record.
                startAtRecord = (startEntry - 1) * entriesPerPage + 1
                endAtRecord = endEntry * entriesPerPage
            Else
                startAtRecord = startEntry
                endAtRecord = endEntry
            End If
        End If

        ' set the starting point
        publishFirstCell = 1
        ' When the grid is hidden, printing starts at cell 1.
        If pnlStartCell.Visible = True Then
            For Each objLabel As Label In pnlCells.Controls
                If objLabel.BackColor = Color.White Then
                    publishFirstCell = objLabel.Text
                    Exit For
                End If
            Next
        End If
        objSpec = Nothing

        'return success
        Return True
    End Function

    Private Sub cellLabel_Click(sender As Object, e As EventArgs)
        'set all back labels back to light color
        For Each objLabel As Label In pnlCells.Controls
            ' Only the clicked label turns white, so gather finds exactly one start cell.
            objLabel.BackColor = IIf(objLabel Is sender, Color.White, Color.LightGray)
            publishFirstCell = objLabel.Text
        Next
    End Sub

    Private Sub lstPrinters_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPrinters.SelectedIndexChanged
        'record the selected printer
        dlgPrint.PrinterSettings.PrinterName = lstPrinters.Text

        'populate the paper source combo
        Dim objPrint As Printing.PrintDocument = dlgPrint.Document
        ' The list is cleared first so sources from the previously chosen printer do not remain.
        cboPaperSource.Items.Clear()
        For s As Integer = 0 To objPrint.PrinterSettings.PaperSources.Count - 1
            cboPaperSource.Items.Add(objPrint.PrinterSettings.PaperSources(s).SourceName)
        Next
        objPrint = Nothing
    End Sub

    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged
        ' When All is checked the range panel is disabled, and gather then leaves startAtRecord
        ' and endAtRecord as they were.
        pnlStartEnd.Enabled = Not chkAll.Checked
    End Sub

    ''' <summary>
    ''' One handler serves several events, so the sheet count is recalculated whenever the range,
    ''' the mode or the start cell might have changed.
    ''' </summary>
    Private Sub cboPageRecord_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MyBase.Click, cboPageRecord.SelectedIndexChanged, txtStartAt.Validated, txtEndAt.Validated, pnlStartCell.Click
        If gather() = False Then
            Exit Sub
        End If

        Dim pagesNeeded As Integer = 0
        Dim itemsToPrint As Integer = selectedData.Count
        ' With a range, the item count comes from the records gather computed; for example, 7 to
        ' 12 gives 6.
        If pnlStartEnd.Enabled = True Then itemsToPrint = endAtRecord - startAtRecord + 1

        If cboPageRecord.SelectedIndex = 0 Then
            With currOutputSpec
                ' Items are packed into the cells of each sheet; for example, 6 items at 6 per
                ' sheet gives 1 sheet.
                pagesNeeded = CInt(Math.Ceiling(itemsToPrint / (.CellsAcross * .CellsDown)))
            End With
        Else
            pagesNeeded = itemsToPrint
        End If

        ' A zero count clears the label instead of showing "0 sheets".
        lblPagesNeeded.Text = IIf(pagesNeeded = 0, "", setPlural(pagesNeeded, "sheet", , , False) & " of paper needed")
    End Sub

End Class

' A form lists the entries of one medium and class in a grid, optionally with thumbnails, and lets
' titles be edited when allowEdit was set before it is shown. Choosing a medium fills the class
' combo, and choosing a class runs changeClass, which keeps edited titles, sorts the entries and
' rebuilds the grid through populateGrid. The shared currComp, currMedium and currClass drive
' every step, and the shared abort flag lets the Stop button end a long grid fill. Edited text
' reaches the entries only through gatherChanges, which runs before each rebuild and on Return.
' Option Compare Text makes the = string comparisons here case-insensitive.
Option Compare Text
Public Class frmViewEntries

    Private _allowEdit As Boolean

    Private Const formBaseHeight As Integer = 110
    ''' <summary>
    ''' Serves twice: thumbnails are rendered at 50 by 50, and images are shown by default only for
    ''' classes of at most 50 entries.
    ''' </summary>
    Private Const imageCell As Integer = 50

    ''' <summary>
    ''' Read in Shown and populateGrid, so it must be set before the form is shown.
    ''' </summary>
    Public WriteOnly Property allowEdit As Boolean
        Set(ByVal value As Boolean)
            _allowEdit = value
        End Set
    End Property

    Private lastrow As Integer

    Private dgvFontItalic As Drawing.Font
    ''' <summary>
    ''' Set by changeClass; when True the grid gets an Award column instead of Rank and Score.
    ''' </summary>
    Private hasAwards As Boolean = False
    ''' <summary>
    ''' One renderer reused for every row: each thumbnail is drawn into it and its Image is put in
    ''' the cell.
    ''' </summary>
    Private cmImage As New cmImage.CMimage

    Private Sub frmViewEntries_shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Me.lblTotalEntries.Text = ""

        Me.cmImage.Size = New Size(imageCell, imageCell)

        'load the listbox
        For Each m As clsMedium In currComp.MediumList
            If m.hasEntry Then
                Me.cboMedium.Items.Add(m)
            End If
        Next

        ' Selecting a medium raises cboMedium_SelectedIndexChanged, which fills the class combo.
        If Me.cboMedium.Items.Count > 0 Then
            Me.cboMedium.SelectedIndex = 0
        End If

        cmdFormatTitle.Visible = _allowEdit
        cmdCancel.Visible = cmdFormatTitle.Visible

        settooltips()

        ' Attached only after the first selection, so the combos are filled without building the
        ' grid; the grid is first built by a Show click or a later class change.
        AddHandler Me.cboClass.SelectedIndexChanged, AddressOf cboClass_SelectedIndexChanged

    End Sub

    Private Sub cboMedium_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMedium.SelectedIndexChanged

        Dim tip As String

        currMedium = Me.cboMedium.SelectedItem

        'set class combo
        Me.cboClass.Items.Clear()
        For Each c As clsClass In currMedium.ClassList
            If c.hasEntry Then
                Me.cboClass.Items.Add(c)
            End If
        Next

        'select the class - this will show the first one
        currClass = Me.cboClass.Items(0)
        Me.cboClass.SelectedIndex = 0

        tip = "Click an entry to select it; double-click to edit it"
        ' Only PDI media have images to open, matching the right-click branch of
        ' dgvEntries_MouseUp.
        If currMedium.asPDI Then
            tip += "; right-click to view the image"
        End If
        ToolTip.SetToolTip(Me.dgvEntries, tip)

    End Sub

    Private Sub cboClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        changeClass()

    End Sub

    Private Sub changeClass()

        'doesn't handle sorting

        If dgvEntries.Columns.Count > 0 Then
            'retain any changes
            gatherChanges()
        End If

        ' Edits are gathered first because populateGrid clears every column and row of the grid.
        currClass = Me.cboClass.SelectedItem

        'sort class entries and check for awards
        clsEntry.setSortKey(New Short() {cskSeqNo})
        ' The sort key is set just before sorting, so entries go in sequence-number order.
        currClass.compEntries.Sort()
        hasAwards = False
        For Each ent As clsEntry In currClass.compEntries
            If Not ent.award Is Nothing Then
                hasAwards = True
                Exit For
            End If
        Next

        ' With 50 entries the box is checked, with 51 it is not. If this changes the box, its
        ' CheckedChanged handler rebuilds the grid once before populateGrid runs below.
        Me.chkShowImages.Checked = currClass.compEntries.Count <= imageCell

        If currMedium.asPDI Then
            Me.chkShowImages.Visible = True
        Else
            Me.chkShowImages.Visible = False
        End If

        Call populateGrid()

        Me.lblTotalEntries.Text = setPlural(currClass.compEntries.Count, "entry", "entries", True, False) & " in this class"

        ' From now on the button saves edits and closes the form.
        Me.cmdShowReturn.Text = "Return"

    End Sub

    Private Sub populateGrid()

        'display date in currClass in the 
        'datagridview

        'builds the list from scratch every time

        Try
            Me.dgvEntries.Enabled = False
            ' The handler is removed here and added back at the end, so it never fires mid-build
            ' and never gets attached twice.
            RemoveHandler dgvEntries.CellContentClick, AddressOf dgvEntries_CellContentClick
            enableControls(False)

            With dgvEntries

                .Columns.Clear()
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                ' When Cancel is hidden, the About link takes its place.
                If Not cmdCancel.Visible Then lnkAboutThisPage.Left = cmdCancel.Left

                'set the columns
                setColumn("Seq", True)
                ' Columns are added in the same order that each row fills its cells by the running
                ' index cc, so both sequences must change together.
                setColumn("ID", True)
                If currComp.IsExhibition Then
                    setColumn("Acc", False)
                End If

                Dim awdCol As DataGridViewColumn = Nothing
                Dim rkCol As DataGridViewColumn = Nothing
                Dim imgCol As DataGridViewImageColumn = Nothing
                If hasAwards Then
                    awdCol = setColumn("Award", False)
                Else
                    If currClass.isMarked Then
                        rkCol = setColumn("Rank", True)
                    End If
                    setColumn("Score", True)
                End If
                ' The image column exists only for PDI media with the box checked; other code
                ' finds it by the name Image.
                If currMedium.asPDI And Me.chkShowImages.Checked Then
                    imgCol = New DataGridViewImageColumn
                    imgCol.ImageLayout = DataGridViewImageCellLayout.Zoom
                    imgCol.Name = "Image"
                    .Columns.Add(imgCol)
                End If
                setColumn("Entrant", False).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                If currComp.IsInterclub Then
                    setColumn("Club", False).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If
                With setColumn("Title/Description", False)
                    ' Renamed to Text because gatherChanges, cmdFormatTitle_Click and the mouse
                    ' handlers find the column by that name.
                    .Name = "Text"
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    .ReadOnly = Not _allowEdit
                End With

                'populate the grid
                abort = False
                Dim dispStr As String
                ' Only pre-selected entries get rows. abort is checked per row, and DoEvents below
                ' lets a Stop click set it.
                For Each e As clsEntry In currClass.compEntries
                    If e.PreSelected Then
                        If abort Then Exit For
                        Dim rr As Integer = .Rows.Add
                        Dim cc As Integer = 0
                        .Rows(rr).Tag = e
                        .Rows(rr).Cells(cc).Value = e.SeqNo : cc += 1
                        .Rows(rr).Cells(cc).Value = e.ID : cc += 1
                        If currComp.IsExhibition Then
                            ' setCell advances cc by reference, while direct assignments advance
                            ' it by hand.
                            setCell(rr, cc, IIf(e.IsAccepted, " Y", ""))
                        End If
                        If Not awdCol Is Nothing Then
                            Dim aStr As String = ""
                            If Not e.award Is Nothing Then
                                aStr = e.award.Name
                            End If
                            setCell(rr, cc, aStr)
                        Else
                            If rkCol IsNot Nothing Then
                                ' A rank from 1 to 998 is padded to width 3, so 7 shows as "  7";
                                ' 0 or 999 shows blank.
                                .Rows(rr).Cells(cc).Value = IIf(e.rank > 0 And e.rank < 999, String.Format("{0,3}", e.formattedRank), "") : cc += 1
                            End If
                            ' The score appears only when parseInt of e(-1) is positive, with *
                            ' appended for a star, padded to width 4.
                            .Rows(rr).Cells(cc).Value = IIf(parseInt(e(-1)) > 0, String.Format("{0,4}", e.formattedScore & IIf(e.hasStar, "*", "")), "") : cc += 1
                        End If
                        If Not imgCol Is Nothing Then
                            cmImage.Show(getThumbnail(e), True)
                            .Rows(rr).Cells(cc).Value = cmImage.Image : cc += 1
                        End If
                        setCell(rr, cc, e.entrant.LastName & " " & e.entrant.FirstName)
                        If currComp.IsInterclub Then
                            Dim clubCode As String = e.entrant.club.Code
                            If clubCode = "" Then
                                ' A club with no code shows the first 4 letters of its name. A
                                ' shorter name is shown whole.
                                clubCode = setProperCase(e.entrant.ClubName.Substring(0, Math.Min(4, e.entrant.ClubName.Length)))
                            End If
                            setCell(rr, cc, clubCode)
                        End If
                        ' The Text cell shows the entry's identifier, in italics when the entry
                        ' has no text.
                        setCell(rr, cc, e.identifier, e.Text = "")

                    End If
                    ' Keeps the window responsive and lets Stop or closing be handled during a
                    ' long fill.
                    Application.DoEvents()
                Next

                .AutoResizeColumns()
                .ClearSelection()

                ' Fixes the current width as the minimum before resizeToList adjusts the form.
                Me.MinimumSize = New Size(Me.Width, 0)
                resizeToList(Me, 0)
                Me.lblImageLit.Visible = Not imgCol Is Nothing
                Me.lblShow.Visible = False
                enableControls(True)
                AddHandler .CellContentClick, AddressOf dgvEntries_CellContentClick

            End With

        Catch ex As Exception
            ' A close during the fill, possible through DoEvents, makes Rows.Add throw; only that
            ' message is ignored and any other error is rethrown.
            If ex.Message.StartsWith("No row can be added to a DataGridView") Then
                'just ignore the error - the window is closing
            Else
                Throw
            End If
        Finally
            Me.dgvEntries.Enabled = True
        End Try

    End Sub

    Private Sub enableControls(ByVal tf As Boolean)
        Me.Cursor = IIf(tf, Cursors.Default, Cursors.WaitCursor)
        Me.cboMedium.Enabled = tf
        Me.cboClass.Enabled = tf
        Me.chkShowImages.Enabled = tf
        Me.cmdFormatTitle.Enabled = tf
        Me.cmdShowReturn.Enabled = tf
        ' During a fill the Cancel button reads Stop, and cmdCancel_Click uses that text to decide
        ' whether to close.
        Me.cmdCancel.Text = IIf(tf, "Cancel", "Stop")
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' abort is set on every click, but the form closes only when the button reads Cancel; as
        ' Stop it just ends the fill.
        abort = True
        If Me.cmdCancel.Text = "Cancel" Then
            Me.Close()
        End If
    End Sub

    Private Sub cmdShowReturn_Click(sender As Object, e As EventArgs) Handles cmdShowReturn.Click
        ' Show builds the grid for the chosen class; Return saves the edits and closes.
        If Me.cmdShowReturn.Text = "Show" Then
            Me.Refresh()
            cmdFormatTitle.Visible = _allowEdit
            Call changeClass()
        Else
            gatherChanges()
            Me.Close()
        End If
    End Sub

    Private Sub chkShowImages_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowImages.CheckedChanged
        ' Rebuilding drops every row, so edits are kept first.
        gatherChanges()
        populateGrid()
        Me.cmdShowReturn.Text = "Return"
    End Sub

    Private Sub cmdFormatTitle_Click(sender As Object, e As EventArgs) Handles cmdFormatTitle.Click

        'toggles the selected title between lower and title case
        Dim lang As String

        ' Works only when the current cell is in the Text column, using the language of that row's
        ' entrant.
        If Me.dgvEntries.CurrentRow IsNot Nothing AndAlso Me.dgvEntries.CurrentCell.OwningColumn.Name = "Text" Then
            lang = CType(Me.dgvEntries.CurrentRow.Tag, clsEntry).entrant.Language
            Me.dgvEntries.CurrentCell.Value = _
                formatTitle(Me.dgvEntries.CurrentCell.Value, lang, currClass.MaxEntries, 999)
        End If

    End Sub

    Private Sub dgvEntries_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvEntries.MouseUp

        ' Right-click on a title sets title case with the fixed language "EN"; on a thumbnail it
        ' opens the entry full screen. Columns("Image") is Nothing when no image column was built.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim ht As DataGridView.HitTestInfo = sender.HitTest(e.X, e.Y)
            If ht.Type = DataGridViewHitTestType.Cell Then
                If ht.ColumnIndex = dgvEntries.Columns("Text").Index Then
                    With dgvEntries.Rows(ht.RowIndex).Cells(ht.ColumnIndex)
                        'set title to title case
                        .Value = setTitleCase(.Value, "EN")
                    End With
                ElseIf Not dgvEntries.Columns("Image") Is Nothing AndAlso _
                        ht.ColumnIndex = dgvEntries.Columns("Image").Index Then
                    'show image in full screen
                    Dim screen = New frmShowImageFullScreen(imageScreen)
                    screen.CMimage.BackColor = Drawing.Color.Black
                    screen.entry = dgvEntries.Rows(ht.RowIndex).Tag
                    screen.ignoreFirstMouseClick = True
                    screen.showTitle = True
                    ' Modal, so the viewer is disposed only after it closes.
                    screen.ShowDialog()
                    screen.Dispose()
                End If
            End If
        End If

    End Sub

    Private Sub gatherChanges()
        ' No columns means no grid yet, and a read-only Text column means editing is off, so there
        ' is nothing to keep.
        If dgvEntries.Columns.Count = 0 Then Exit Sub
        If dgvEntries.Columns("Text").ReadOnly Then Exit Sub
        For Each dgvr As DataGridViewRow In dgvEntries.Rows
            ' Each row's Tag holds its entry, so the cell text goes back to that entry whatever
            ' order the rows were sorted in.
            CType(dgvr.Tag, clsEntry).Text = CStr(dgvr.Cells("Text").Value)
        Next

    End Sub

    Private Sub dgvEntries_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles dgvEntries.SortCompare

        Select Case e.Column.Name
            Case "Seq", "ID", "Rank", "Score"
                ' Numeric columns compare by Val, so " 45*" gives 45 and a blank gives 0; a score
                ' of 9 then sorts before 12 instead of after it as text.
                Dim iX As Integer = CInt(Val(e.CellValue1.ToString))
                Dim iY As Integer = CInt(Val(e.CellValue2.ToString))
                e.SortResult = iX.CompareTo(iY)
            Case Else
                e.SortResult = String.Compare(e.CellValue1.ToString, e.CellValue2.ToString)
        End Select

        ' Marks the result as final so the grid uses this comparison and not its own.
        e.Handled = True

    End Sub

    ''' <summary>
    ''' Adds a read-only text column at the end of the grid, named and headed by header, and returns
    ''' it so the caller can adjust it.
    ''' </summary>
    Private Function setColumn(ByVal header As String, _
                               Optional ByVal rightAlign As Boolean = False) As DataGridViewColumn

        Dim dgvtc As New DataGridViewTextBoxColumn
        With dgvtc
            .Name = header
            .HeaderText = header
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            If rightAlign Then
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
            .HeaderCell.ToolTipText = "Click on a column header to sort the list; drag a header to reorder the columns"
            .ReadOnly = True
        End With
        dgvEntries.Columns.Add(dgvtc)

        Return dgvtc
    End Function

    ''' <summary>
    ''' col is ByRef and advanced after writing, so consecutive calls fill consecutive columns.
    ''' </summary>
    Private Sub setCell(ByVal rr As Integer, ByRef col As Integer, ByVal value As String, Optional ByVal italic As Boolean = False)
        dgvEntries.Rows(rr).Cells(col).Value = value
        If italic Then
            dgvEntries.Rows(rr).Cells(col).Style.Font = Me.dgvFontItalic
        End If
        col += 1
    End Sub

    Private Sub settooltips()
        ToolTip.SetToolTip(lblMedium, "Select the medium whose entries you want to view")
        ToolTip.SetToolTip(lblClass, "Select the class whose entries you want to view")
        ToolTip.SetToolTip(cmdFormatTitle, "Click to set the selected title in upper/lower case (or right click any title)")
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, _
                                             e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub

    Private Sub dgvEntries_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
        ' The format button is enabled only after a click in the Text column, which is the only
        ' column cmdFormatTitle_Click acts on.
        Me.cmdFormatTitle.Enabled = e.ColumnIndex = dgvEntries.Columns("Text").Index
    End Sub

End Class

Option Compare Text

''' <summary>
''' Printer and stationery of currOutputSpec: paper (from the size list beside the program),
''' orientation, page size and units, margins and gaps, cells down and across. Sizes are shown in
''' the chosen units and stored in mm. PageMargins is stored as "top;bottom;left;right;row gap;
''' column gap" (the order modPrintPage reads); a size list line gives its margins as "top;left;
''' bottom;right;row gap;column gap" (the order swapMargins turns for landscape).
''' </summary>
Public Class frmOutputSpec
    Private lastUnits As String = "mm"

    Private Sub frmOutputSpec_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = appTitle & " - Printer and stationery: " & currOutputSpec.Name
        With currOutputSpec
            ' The stored values (mm) are shown first, then converted to the spec's units.
            txtPageWidth.Text = .PageWidth
            txtPageHeight.Text = .PageHeight
            Dim m() As String = .PageMargins.Split(";"c)
            Dim boxes() As TextBox = {txtMarginTop, txtMarginBottom, txtMarginLeft, txtMarginRight, txtGapDown, txtGapAcross}
            For i = 0 To boxes.Length - 1
                boxes(i).Text = If(i < m.Length, m(i), "0")
            Next
            nudCellsDown.Value = Math.Max(1, .CellsDown)
            nudCellsAcross.Value = Math.Max(1, .CellsAcross)
            chkLandscape.Checked = .IsLandscape
            setCboFromValue(cboPageUnits, "mm")
            lastUnits = "mm"
            AddHandler cboPageUnits.SelectedIndexChanged, AddressOf cboPageUnits_SelectedIndexChanged
            setCboFromValue(cboPageUnits, .PageUnits)
        End With
        If Not setSizeList(cboPaper, "CanvasSizes", paperSizeList, currOutputSpec.Paper) Then
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If
        AddHandler cboPaper.SelectedIndexChanged, AddressOf cboPaper_SelectedIndexChanged
        AddHandler chkLandscape.CheckedChanged, AddressOf chkLandscape_CheckedChanged
        If cboPaper.SelectedIndex > -1 Then
            ' A spec whose size is not that of its listed paper (a new one) takes the list's values.
            Dim k As clsSizeSpec = paperSizeList(cboPaper.SelectedIndex)
            Dim w As Single = convertUnit(k.PageWidth, k.PageUnits, "mm", "X")
            Dim h As Single = convertUnit(k.PageHeight, k.PageUnits, "mm", "Y")
            With currOutputSpec
                If k.shortName <> "Other" AndAlso Not ((w = .PageWidth And h = .PageHeight) Or (w = .PageHeight And h = .PageWidth)) Then
                    cboPaper_SelectedIndexChanged(cboPaper, EventArgs.Empty)
                End If
            End With
        End If
        enableSize()
    End Sub

    Private Sub cboPaper_SelectedIndexChanged(sender As Object, e As EventArgs)
        If cboPaper.SelectedIndex < 0 Then Exit Sub
        Dim k As clsSizeSpec = paperSizeList(cboPaper.SelectedIndex)
        If k.shortName = "Other" Then
            ' The user's own size starts in the default units of the options.
            setDefaultUnit(cboPageUnits)
        Else
            ' A listed paper is shown in its own units, with its margins and cells.
            RemoveHandler cboPageUnits.SelectedIndexChanged, AddressOf cboPageUnits_SelectedIndexChanged
            setCboFromValue(cboPageUnits, k.PageUnits)
            lastUnits = cboPageUnits.Text
            AddHandler cboPageUnits.SelectedIndexChanged, AddressOf cboPageUnits_SelectedIndexChanged
            txtPageWidth.Text = k.PageWidth
            txtPageHeight.Text = k.PageHeight
            Dim m() As String = k.PageMargins.Split(";"c)
            Dim margins(5) As Single
            For i = 0 To Math.Min(5, m.Length - 1)
                margins(i) = parseSng(m(i))
            Next
            setMargins(margins)
            nudCellsAcross.Value = Math.Max(1, parseInt(k.CellsAcross))
            nudCellsDown.Value = Math.Max(1, parseInt(k.CellsDown))
            RemoveHandler chkLandscape.CheckedChanged, AddressOf chkLandscape_CheckedChanged
            chkLandscape.Checked = k.PageWidth > k.PageHeight
            AddHandler chkLandscape.CheckedChanged, AddressOf chkLandscape_CheckedChanged
        End If
        enableSize()
    End Sub

    Private Sub chkLandscape_CheckedChanged(sender As Object, e As EventArgs)
        ' Turning the sheet swaps width and height, the margins and the gaps.
        Dim w As String = txtPageWidth.Text
        txtPageWidth.Text = txtPageHeight.Text
        txtPageHeight.Text = w
        Dim margins() As Single = getMargins()
        swapMargins(margins)
        setMargins(margins)
        Dim across As Decimal = nudCellsAcross.Value
        nudCellsAcross.Value = nudCellsDown.Value
        nudCellsDown.Value = across
    End Sub

    Private Sub cboPageUnits_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' unitsChanged converts two boxes and then records the new units, so each pair starts
        ' from the same old units.
        Dim fromUnits As String = lastUnits
        unitsChanged(txtPageWidth, txtPageHeight, fromUnits, cboPageUnits)
        fromUnits = lastUnits
        unitsChanged(txtMarginTop, txtMarginBottom, fromUnits, cboPageUnits)
        fromUnits = lastUnits
        unitsChanged(txtMarginLeft, txtMarginRight, fromUnits, cboPageUnits)
        fromUnits = lastUnits
        unitsChanged(txtGapDown, txtGapAcross, fromUnits, cboPageUnits)
        lastUnits = cboPageUnits.Text
    End Sub

    ''' <summary>Margins in size list order: top, left, bottom, right, row gap, column gap.</summary>
    Private Function getMargins() As Single()
        Return {parseSng(txtMarginTop.Text), parseSng(txtMarginLeft.Text), parseSng(txtMarginBottom.Text),
                parseSng(txtMarginRight.Text), parseSng(txtGapDown.Text), parseSng(txtGapAcross.Text)}
    End Function

    Private Sub setMargins(margins() As Single)
        txtMarginTop.Text = margins(0)
        txtMarginLeft.Text = margins(1)
        txtMarginBottom.Text = margins(2)
        txtMarginRight.Text = margins(3)
        txtGapDown.Text = margins(4)
        txtGapAcross.Text = margins(5)
    End Sub

    Private Sub enableSize()
        ' Only "Other" takes a typed page size.
        Dim other As Boolean = cboPaper.SelectedIndex > -1 AndAlso paperSizeList(cboPaper.SelectedIndex).shortName = "Other"
        txtPageWidth.Enabled = other
        txtPageHeight.Enabled = other
        cmdOK.Enabled = cboPaper.SelectedIndex > -1
    End Sub

    Private Function gatherData() As Boolean
        hasError = False
        Dim boxes() As TextBox = {txtPageWidth, txtPageHeight, txtMarginTop, txtMarginBottom, txtMarginLeft, txtMarginRight, txtGapDown, txtGapAcross}
        For Each tb In boxes
            Dim v As String = tb.Text
            isInvalid(v, tb.Name.Substring(3), True, True, False, 0)
        Next
        If hasError Then Return False
        Dim units As String = cboPageUnits.Text
        With currOutputSpec
            .Paper = paperSizeList(cboPaper.SelectedIndex).shortName
            .IsLandscape = chkLandscape.Checked
            .PageUnits = units
            .PageWidth = convertUnit(parseSng(txtPageWidth.Text), units, "mm", "X")
            .PageHeight = convertUnit(parseSng(txtPageHeight.Text), units, "mm", "Y")
            .PageMargins = String.Join(";", New Single() {convertUnit(parseSng(txtMarginTop.Text), units, "mm", "Y"),
                                             convertUnit(parseSng(txtMarginBottom.Text), units, "mm", "Y"),
                                             convertUnit(parseSng(txtMarginLeft.Text), units, "mm", "X"),
                                             convertUnit(parseSng(txtMarginRight.Text), units, "mm", "X"),
                                             convertUnit(parseSng(txtGapDown.Text), units, "mm", "Y"),
                                             convertUnit(parseSng(txtGapAcross.Text), units, "mm", "X")})
            .CellsDown = nudCellsDown.Value
            .CellsAcross = nudCellsAcross.Value
        End With
        Return True
    End Function

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        If Not gatherData() Then Exit Sub
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class

' Shows a two-column table of keyboard shortcuts for a show, filled by showPDI or showSPG and then
' sized to fit its rows. The Shown handler sizes the list from its item count, so rows must be
' added before the form is shown, and useKeyPads must be set before either show method because the
' rows depend on it. F1 or ? in the list closes the form, and Ctrl+C copies the table as
' tab-separated text.
Option Explicit On

Public Class frmKeyHelp
    Private iUseKeypads As Boolean

    Private Sub frmKeyHelp_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        If optDebug Then Me.Text = Me.Name
        lsvKeyHelp.Columns(0).Width = 70
        ' The second column takes the rest of the list width, less 5 pixels.
        lsvKeyHelp.Columns(1).Width = lsvKeyHelp.Width - lsvKeyHelp.Columns(0).Width - 5
        ' Each row is allowed 14 pixels plus 24 for the header, so 10 rows give a height of 164.
        lsvKeyHelp.Height = lsvKeyHelp.Items.Count * 14 + 24
        ' Adds the gap between the outer bounds and the client area so the whole list fits inside
        ' the form.
        Me.Height = lsvKeyHelp.Height + (Me.Bounds.Height - Me.DisplayRectangle.Height)
        ' Centres the form vertically on controlScreen and aligns it with that screen's left
        ' working edge.
        Me.Top = CInt((controlScreen.Bounds.Height - Me.Height) / 2)
        Me.Left = controlScreen.WorkingArea.Left
        Me.MinimumSize = Me.Size
        ' Setting the maximum equal to the minimum fixes the form at this size.
        Me.MaximumSize = Me.MinimumSize
    End Sub
    Public WriteOnly Property useKeyPads As Boolean
        Set(value As Boolean)
            iUseKeypads = value
        End Set
    End Property
    Public Sub showPDI()
        If showControl.holdBackOnly Then
            addRow("Up arrow", "Hold back")
            addRow("Down arrow", "Release")
        Else
            addScoring(optPDIuseSmartScoring, showControl.maxScore)
        End If

        If showControl.awards Then addRow("a or A", "Assign award")
        addRow("space", "hide/show title")
        addRow("g or G", "select an image")
        addRow("r or R", "reset crop")
        addRow("? or F1", "hide/show this")

        ' With keypads only esc is listed; the navigation and clear keys are listed only without
        ' keypads.
        If iUseKeypads Then
            addRow("esc", "end show")
        Else
            addRow("enter", "next image")
            addRow("right arrow", "next image")
            addRow("backspace", "clear the score")
            addRow("left arrow", "previous image")
            addRow("esc or end", "end show")
        End If

    End Sub
    Public Sub showSPG()
        addScoring(optPrintUseSmartScoring, showControl.maxScore)
    End Sub
    Private Sub addScoring(smartScore As Boolean, maxscore As Integer)
        If iUseKeypads Then
            addRow("tab", "accept keypad score")
            addRow("shift tab", "clear keypad score")
        Else
            ' Smart scoring maps single digits 0 to 9 to scores 10 to 19, a comma prefix to 1 to
            ' 9, and = or / to maxscore.
            If smartScore Then
                addRow("0 to 9", "score 10 to 19")
                addRow("= or /", "score " & maxscore)
                addRow(",1 to ,9", "score 1 to 9")
            Else
                addRow("1 to " & maxscore, "score")
            End If
            addRow("+ and -", "additional score")
            addRow("*", "show as starred")
            addRow("#1 to #9", "rank 1st etc")
            addRow("#0", "clear imposed ranking")
            addRow("delete", "delete score")
        End If
    End Sub
    Private Sub addRow(key As String, action As String)
        Dim item As New ListViewItem(key)
        item.SubItems.Add(action)
        lsvKeyHelp.Items.Add(item)
    End Sub

    Private Sub lsvKeyHelp_KeyUp(sender As Object, e As KeyEventArgs) Handles lsvKeyHelp.KeyUp
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.OemQuestion Then Me.Close()
        If e.KeyCode = Keys.C And e.Control Then copyHelpToClipboard()
    End Sub
    ''' <summary>
    ''' Writes the column headers, then one line per row, with a tab after every cell and CRLF
    ''' ending each line.
    ''' </summary>
    Public Sub copyHelpToClipboard()
        Dim s As String = ""
        For col As Integer = 0 To lsvKeyHelp.Columns.Count - 1
            s &= lsvKeyHelp.Columns(col).Text & vbTab
        Next
        s &= vbCrLf
        ' read through our ListView
        For lvRows As Integer = 0 To lsvKeyHelp.Items.Count - 1

            ' loop through each column of the ListView
            For wordColumn As Integer = 0 To lsvKeyHelp.Columns.Count - 1

                ' add the text of this column
                s &= lsvKeyHelp.Items(lvRows).SubItems(wordColumn).Text & vbTab
            Next wordColumn

            ' this will create a new row
            ' when the ListView moves to the next row
            s &= vbCrLf
        Next lvRows
        My.Computer.Clipboard.SetText(s)
    End Sub
End Class

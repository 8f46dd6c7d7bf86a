Option Compare Text

''' <summary>
''' The knockout's control form: open a competition, choose a class, then take the winner of each
''' pair shown on the image screen until one entry is left; a black screen covers the display.
''' </summary>
Public Class frmAction
    Private display As frmDisplayImage = Nothing
    Private winner As frmWinnerImage = Nothing

    Private Sub frmAction_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblVersion.Text = getApplicationVersion()
        AddHandler competitionRead, AddressOf competitionReadHandler
        setRecentCompetitonsCombo(cboComps, lblStatus, ToolTip, True, AddressOf enableForm)
        enableForm(currComp IsNot Nothing)
    End Sub

    ''' <summary>Lists the classes of the competition just read.</summary>
    Private Sub competitionReadHandler()
        cboClass.Items.Clear()
        For Each medium As clsMedium In currComp.MediumList
            For Each cls As clsClass In medium.ClassList
                cboClass.Items.Add(cls)
            Next
        Next
        If cboClass.Items.Count > 0 Then cboClass.SelectedIndex = 0
        enableForm(True)
    End Sub

    Private Sub cmdStart_Click(sender As Object, e As EventArgs) Handles cmdStart.Click
        closeDisplays()
        If Not startKnockout(CType(cboClass.SelectedItem, clsClass)) Then
            MsgBox("A knockout needs at least two entries in the class", MsgBoxStyle.Exclamation, appTitle)
            Exit Sub
        End If
        display = New frmDisplayImage
        display.Show()
        showPair()
    End Sub

    Private Sub cmdLeft_Click(sender As Object, e As EventArgs) Handles cmdLeft.Click
        nextPair(entry1)
    End Sub

    Private Sub cmdRight_Click(sender As Object, e As EventArgs) Handles cmdRight.Click
        nextPair(entry2)
    End Sub

    ''' <summary>The winner of the pair goes through; the next pair is shown, or the winning entry at the end.</summary>
    Private Sub nextPair(ByVal pairWinner As clsEntry)
        If takeWinner(pairWinner) Then
            showPair()
        Else
            closeDisplays()
            lblPair.Text = "Winner: " & winningEntry.Text
            winner = New frmWinnerImage
            winner.Show()
            enableForm(True)
        End If
    End Sub

    Private Sub showPair()
        display.setImages()
        lblPair.Text = "Round " & knockoutRound & ": " & entry1.Text & " v " & entry2.Text
        cmdLeft.Enabled = True
        cmdRight.Enabled = True
    End Sub

    Private Sub closeDisplays()
        If display IsNot Nothing Then display.Close()
        If winner IsNot Nothing Then winner.Close()
        display = Nothing
        winner = Nothing
    End Sub

    Private Sub cmdBlack_Click(sender As Object, e As EventArgs) Handles cmdBlack.Click
        Dim black As New frmBlack With {.screenIndex = imageScreenIndex, .clickToClose = True}
        ' Placed now too: it places itself when activated, which Mono doesn't always report.
        setScreenPosition(black, imageScreenIndex)
        black.Show()
    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        closeDisplays()
        exportProperties(RecentCompList, recentCompsFile, False, False, False)
        CloseMainForm(True)
    End Sub

    Private Sub enableForm(ByVal tf As Boolean)
        cboClass.Enabled = tf AndAlso currComp IsNot Nothing
        cmdStart.Enabled = cboClass.Enabled
        cmdLeft.Enabled = False
        cmdRight.Enabled = False
    End Sub
End Class

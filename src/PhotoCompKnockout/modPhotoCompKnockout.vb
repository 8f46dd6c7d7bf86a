Option Compare Text

''' <summary>
''' The knockout: a class's entries are taken in pairs, each pair is shown side by side
''' (frmDisplayImage) and the winner of each goes through to the next round, until one entry is
''' left, which frmWinnerImage shows. The screen helpers are the presenter's.
''' </summary>
Module modPhotoCompKnockout

    ''' <summary>The pair on show: entry1 on the left, entry2 on the right.</summary>
    Friend entry1 As clsEntry = Nothing
    Friend entry2 As clsEntry = Nothing
    ''' <summary>The last entry left; Nothing until the knockout ends.</summary>
    Friend winningEntry As clsEntry = Nothing
    Friend knockoutRound As Integer = 0
    ''' <summary>The entries of this round still to be shown, and those through to the next.</summary>
    Private roundEntries As New List(Of clsEntry)
    Private winners As New List(Of clsEntry)

    Friend Function controlScreen() As Screen
        ' A configured screen that is no longer attached falls back to the primary screen.
        If optPDIcontrolScreen < Screen.AllScreens.Length Then
            controlScreen = Screen.AllScreens(optPDIcontrolScreen)
        Else
            controlScreen = Screen.PrimaryScreen
        End If
    End Function

    Friend Function imageScreen() As Screen
        If optPDIimageScreen < Screen.AllScreens.Length Then
            imageScreen = Screen.AllScreens(optPDIimageScreen)
        Else
            imageScreen = Screen.PrimaryScreen
        End If
    End Function

    Friend Sub setScreenPosition(frm As Form, screenIndex As Integer)
        ' Index 0 means the control screen and any other value the image screen. The form fills
        ' the whole screen bounds, taskbar area included.
        frm.Bounds = CType(IIf(screenIndex = controlScreenIndex, controlScreen, imageScreen), Screen).Bounds
    End Sub

    ''' <summary>Starts the first round with the class's entries, in their order, and takes the first pair.</summary>
    Friend Function startKnockout(cls As clsClass) As Boolean
        roundEntries = New List(Of clsEntry)(cls.compEntries)
        winners = New List(Of clsEntry)
        winningEntry = Nothing
        knockoutRound = 1
        Return nextPair()
    End Function

    ''' <summary>The winner of the pair on show goes through; the next pair is taken.</summary>
    Friend Function takeWinner(winner As clsEntry) As Boolean
        winners.Add(winner)
        Return nextPair()
    End Function

    ''' <summary>
    ''' Takes the next pair of the round into entry1 and entry2. At the end of a round a lone entry
    ''' left over goes through unopposed, and the next round starts. Returns False once a single
    ''' entry is left: that is the winning entry.
    ''' </summary>
    Private Function nextPair() As Boolean
        If roundEntries.Count < 2 Then
            winners.AddRange(roundEntries)
            roundEntries = winners
            winners = New List(Of clsEntry)
            If roundEntries.Count > 1 Then knockoutRound += 1
        End If
        If roundEntries.Count < 2 Then
            winningEntry = roundEntries.FirstOrDefault()
            entry1 = Nothing
            entry2 = Nothing
            Return False
        End If
        entry1 = roundEntries(0)
        entry2 = roundEntries(1)
        roundEntries.RemoveRange(0, 2)
        Return True
    End Function

End Module

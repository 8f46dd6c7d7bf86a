' Main menu form for running a photo competition. On load it reads the command line, subscribes to
' competitionRead and fills the recent-competitions combo. When a competition has been read,
' competitionReadHandler centres the main form, ranks entries, asks about classes with no display
' sequence set, and then enables the controls. Most buttons open other forms through showForm.
' Finish removes virtual classes from both the competition and every entrant before saving and
' closing. Option Compare Text makes string "=" case-insensitive, so a "cdnd" argument also sets
' isCDND.
Option Compare Text

Public Class frmAction


    Private Sub frmAction_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.lblVersion.Text = getApplicationVersion()
        ' AndAlso stops index 1 being read when only the executable path is present, which would
        ' otherwise throw.
        isCDND = Environment.GetCommandLineArgs.Count > 1 AndAlso Environment.GetCommandLineArgs(1) = "CDND"

        ' competitionReadHandler is the only place in this form that makes it visible, so the form
        ' stays hidden until a competition has been read.
        AddHandler competitionRead, AddressOf competitionReadHandler
        setRecentCompetitonsCombo(cboComps, lblStatus, ToolTip, True, Nothing)
        bypassSaveCurrent = True
        importClubs()
        setToolTips()
    End Sub

    Private Sub competitionReadHandler()
        lblDebug.Visible = optDebug
        ' Centres on the control screen. For example, a screen at Left 1920 and Width 1920 with a
        ' form Width 800 gives 1920 + (1920 - 800) / 2 = 2480. The "/" result is a Double and is
        ' converted when it is assigned.
        mainForm.Left = controlScreen().Bounds.Left + (controlScreen().Bounds.Width - mainForm.Width) / 2
        mainForm.Top = controlScreen().Bounds.Top + (controlScreen().Bounds.Height - mainForm.Height) / 2
        Me.Visible = True
        If currComp IsNot Nothing Then
            ' Starts disabled and is turned on only if at least one class has a positive
            ' MaxEntries.
            Me.cmdShowExclude.Enabled = False
            For Each medium As clsMedium In currComp.MediumList
                For Each clas As clsClass In medium.ClassList
                    If clas.MaxEntries > 0 Then Me.cmdShowExclude.Enabled = True
                    ' In a non-portfolio medium every class is ranked. In a portfolio medium only
                    ' its portfolio classes are ranked.
                    If clas.isPortfolio Or Not medium.IsPortfolio Then clas.rankEntries(False)
                Next
            Next
        End If
        showBlackForm()
        initialiseRecovery()
        Dim displaySequenceUnset As New frmDisplaySequenceUnset
        For Each medium In currComp.MediumList
            For Each clas In medium.ClassList
                ' Uses the same class filter as the ranking loop, so only classes that were ranked
                ' are offered for sequencing.
                If (Not medium.IsPortfolio Or clas.isPortfolio) AndAlso Not clas.DisplaySequenceSet Then
                    displaySequenceUnset.add(clas)
                End If
            Next
        Next
        With displaySequenceUnset
            If .hasEntries Then
                resizeToList(displaySequenceUnset, 0)
                ' The dialog appears only when at least one class was added. Otherwise the step is
                ' skipped silently.
                .ShowDialog()
            End If
        End With
        enableForm()
    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        Dim m = 0
        Dim c As Integer
        If currComp IsNot Nothing Then
            ' Index loops are used instead of For Each because items are removed while walking the
            ' lists. An index advances only when its item is kept. For example, with ClassList
            ' [A(virtual), B], A is removed at c=0, B moves to c=0 and is then kept.
            While m < currComp.MediumList.Count
                c = 0
                With currComp.MediumList(m)
                    While c < .ClassList.Count
                        If .ClassList(c).isVirtual Then
                            ' For each entrant, the same-named class is removed from that
                            ' entrant's matching medium. The entrant's medium is also dropped once
                            ' it has no classes left.
                            For Each entrant As clsEntrant In currEntrantList
                                Dim med = entrant.findMedium(currComp.MediumList(m).Name)
                                If med IsNot Nothing Then
                                    Dim cls = med.findClass(.ClassList(c).Name)
                                    If cls IsNot Nothing Then med.ClassList.Remove(cls)
                                    If med.ClassList.Count = 0 Then entrant.MediumList.Remove(med)
                                End If
                            Next
                            .ClassList.RemoveAt(c)
                        Else
                            c += 1
                        End If
                    End While
                    ' A medium left with no classes after virtual classes are removed is removed
                    ' from the competition too.
                    If .ClassList.Count = 0 Then
                        currComp.MediumList.RemoveAt(m)
                    Else
                        m += 1
                    End If
                End With
            End While
            ' The competition and the entrant data are saved only after both have been stripped of
            ' virtual classes.
            currComp.save()
            saveEntrantData(Me.lblStatus, Nothing)
        End If

        ' Runs even when no competition is loaded.
        CloseMainForm(True)
    End Sub

    Private Sub frmAction_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub frmAction_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The enabled state is re-checked each time the form regains focus, so changes made in
        ' other forms show up here.
        enableForm()
    End Sub

    Private Sub cmdPrefOptions_Click(sender As Object, e As EventArgs) Handles cmdPrefOptions.Click
        showForm(My.Forms.frmUpdateOptionsBase, True)
        ' The combo is refreshed and optDebug is reapplied after the options form, since these may
        ' have changed there.
        setRecentCompetitonsCombo(cboComps, lblStatus, ToolTip, False, Nothing)
        lblDebug.Visible = optDebug
    End Sub

    Private Sub cmdPrefPresOpts_Click(sender As Object, e As EventArgs) Handles cmdPrefPresOpts.Click
        showForm(New frmUpdatePresentationOptions, False)
    End Sub


    Private Sub cmdPrefResetScores_Click(sender As Object, e As EventArgs) Handles cmdPrefResetScores.Click
        showForm(New frmResetScores, False)
    End Sub

    Private Sub cmdShowShow_Click(sender As Object, e As EventArgs) Handles cmdShowShow.Click
        showBlackForm()
        Dim showControlForm As New frmShowControl
        ' The main form is hidden only while the modal show-control dialog is open.
        mainForm.Visible = False
        showControlForm.ShowDialog()
        mainForm.Visible = True
    End Sub

    Private Sub btnProjectorAlign_Click(sender As Object, e As EventArgs) Handles btnShowAlign.Click
        With New frmBlack
            ' The alignment frame is shown on the image screen, not on the control screen.
            .screenIndex = imageScreenIndex
            .showAlignmentFrame = True
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' WithEvents lets its FormClosed event clear this reference.
    ''' </summary>
    Private WithEvents splitCompetitionForm As frmSplitCompetition

    Private Sub cmdSplitComp_Click(sender As Object, e As EventArgs) Handles cmdShowSplit.Click
        splitCompetitionForm = New frmSplitCompetition
        showForm(splitCompetitionForm, False)
    End Sub

    Private Sub cmdSplitCompAction(sender As Object, e As FormClosedEventArgs) Handles splitCompetitionForm.FormClosed
        splitCompetitionForm = Nothing
    End Sub


    Private Sub cmdShowCombineClasses_Click(sender As Object, e As EventArgs) Handles cmdShowCombineClasses.Click
        showForm(New frmSelectCombinedClasses, False)
    End Sub

    Private Sub cmdShowExclude_Click(sender As Object, e As EventArgs) Handles cmdShowExclude.Click
        showForm(New frmExcludeEntries, True)
    End Sub

    Private Sub cmdShowOnScreenResults_Click(sender As Object, e As EventArgs) Handles cmdResultsOnScreen.Click
        showForm(New frmShowOnScreenResults, False)
    End Sub

    Private Sub cmdViewAllEntries_Click(sender As Object, e As EventArgs) Handles cmdResultsViewAll.Click
        ' The wait cursor covers the time taken by showForm.
        Me.Cursor = Cursors.WaitCursor
        showForm(New frmViewEntries, False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdPrintResults_Click(sender As Object, e As EventArgs) Handles cmdResultsPrint.Click
        showForm(New frmPrintEntries With {.resultsOnly = True}, False)
    End Sub

    ''' <summary>
    ''' Tooltips are attached to the labels beside the buttons.
    ''' </summary>
    Private Sub setToolTips()
        With Me.ToolTip
            .SetToolTip(Me.lblPrefOptions, "Lets you change how " & appTitle & " works")
            .SetToolTip(Me.lblPrefPresOpts, "Lets you change how scores are recorded and images are projected")
            .SetToolTip(Me.lblPrefScoring, "Resets the scores to zero for selected media and classes")
            .SetToolTip(Me.lblShowShow, "Shows the competition")
            .SetToolTip(Me.lblShowAlign, "Projects a frame to allow you to align your projector with the screen and set the font size for scores, titles, etc.")
            .SetToolTip(Me.lblShowSplit, "Lets you choose a photographer by name, and shows their entry for this competition, allowing you to change it")
            .SetToolTip(Me.lblShowCombine, "Combines two classes into one")
            .SetToolTip(Me.lblShowExclude, "Exludes all the entries for a round from a class or classes" &
                    vbCr & "Use this if you have to remove entries from an over-large class")
            .SetToolTip(Me.lblResultsPrint, "Sends an e-mail to all the photographers who have entered the competition, or to all club members" &
                    vbCr & "(provided they have supplied an e-mail address")
            .SetToolTip(Me.lblResultsOnScreen, "Shows the results on the screen (including composite scores for interclub competitions)")
            .SetToolTip(Me.lblResultsViewAll, "Shows all the entries in the competition, with statistics about classes and photographers")
        End With
    End Sub

    ''' <summary>
    ''' Passing False disables scoring reset, the show group, the results group and combining. With
    ''' True, the groups need a loaded competition.
    ''' </summary>
    Private Sub enableForm(Optional ByVal tf As Boolean = True)
        Me.cmdPrefResetScores.Enabled = tf
        Me.grpShow.Enabled = tf AndAlso currComp IsNot Nothing
        Me.grpResults.Enabled = tf AndAlso currComp IsNot Nothing
        Me.cmdShowCombineClasses.Enabled = False
        If currComp IsNot Nothing And tf Then
            ' Check whether there are enough classes to combine
            Dim countClasses = 0
            For Each medium As clsMedium In currComp.MediumList
                countClasses += medium.ClassList.Count
            Next
            ' Counts classes across all media, so two media with one class each give 2 and enable
            ' combining.
            Me.cmdShowCombineClasses.Enabled = countClasses > 1
        End If
    End Sub

    Private Sub lnkShowAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkShowAbout.LinkClicked
        showAbout("")
    End Sub
End Class

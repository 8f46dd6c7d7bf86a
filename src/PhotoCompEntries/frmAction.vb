Option Compare Text
''' <summary>
''' The program's menu screen: the recent competitions, and a button for each task on the open
''' competition. The buttons stay disabled until a competition has been read.
''' </summary>
Public Class frmAction
    ''' <summary>The classes listed in cboClass after "All classes", in the same order.</summary>
    Private classes As New List(Of clsClass)

    ''' <summary>
    ''' Every task button starts disabled and is enabled only by competitionReadHandler once a
    ''' competition has been read. The handler is attached before the recent-competitions combo is
    ''' set up, so a competition read from that combo still reaches it. enableForm is also passed to
    ''' the combo setup, so that setup can switch the buttons itself.
    ''' </summary>
    Private Sub frmAction_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblVersion.Text = getApplicationVersion()
        setToolTips()
        enableForm(False)
        AddHandler competitionRead, AddressOf competitionReadHandler
        setRecentCompetitonsCombo(cboComps, lblStatus, ToolTip, True, AddressOf enableForm)
        bypassSaveCurrent = True
    End Sub

    ''' <summary>
    ''' The competition's clubs, members and past entrants are read with it.
    ''' </summary>
    Private Sub competitionReadHandler()
        lblDebug.Visible = optDebug
        ' The clubs, members and past entrants are imported one after another before the class
        ' combo is filled and the buttons are enabled, so no task can start while they load.
        importClubs()
        importMembers()
        importPastEntrants()
        fillClassCombo()
        enableForm(True)
    End Sub

    ''' <summary>
    ''' Keeps classes and cboClass in step: combo item i above 0 is classes(i - 1). If Print holds
    ''' Colour and Mono and Digital holds Open, the items are All classes, Print : Colour, Print :
    ''' Mono, Digital : Open, and index 3 gives classes(2), Digital Open. Any change to the
    ''' competition's classes needs this refill, or chosenClass picks the wrong class.
    ''' </summary>
    Private Sub fillClassCombo()
        classes.Clear()
        cboClass.Items.Clear()
        cboClass.Items.Add("All classes")
        For Each med As clsMedium In currComp.MediumList
            For Each cls As clsClass In med.ClassList
                classes.Add(cls)
                cboClass.Items.Add(med.Name & " : " & cls.Name)
            Next
        Next
        ' Clearing the items leaves no selection, so setting index 0 fires
        ' cboClass_SelectedIndexChanged, which disables Awards until a class is chosen.
        cboClass.SelectedIndex = 0
    End Sub

    ''' <summary>The class chosen in cboClass, or Nothing for all classes.</summary>
    Private ReadOnly Property chosenClass As clsClass
        Get
            ' Index 0 (All classes) and -1 (no selection) both give Nothing.
            Return If(cboClass.SelectedIndex > 0, classes(cboClass.SelectedIndex - 1), Nothing)
        End Get
    End Property

    ''' <summary>
    ''' tf is what the caller asks for, but the groups stay off while no competition is open.
    ''' Combine needs two or more classes counted over all media, and Awards needs a single class
    ''' chosen, matching what those tasks work on.
    ''' </summary>
    Private Sub enableForm(tf As Boolean)
        Dim open As Boolean = tf AndAlso currComp IsNot Nothing
        grpWeb.Enabled = open
        grpEntries.Enabled = open
        grpJudging.Enabled = open
        cmdCombine.Enabled = open AndAlso classes.Count > 1
        cmdAwards.Enabled = open AndAlso chosenClass IsNot Nothing
    End Sub

    Private Sub cboClass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboClass.SelectedIndexChanged
        cmdAwards.Enabled = chosenClass IsNot Nothing
    End Sub

    Private Sub cmdDownload_Click(sender As Object, e As EventArgs) Handles cmdDownload.Click
        ' The background image check walks the entrants that the download replaces.
        cancelImageValidation()
        ' The buttons are off during the download so no other task starts on the entrant list it
        ' replaces. Afterwards enableForm(True) still leaves them off if no competition is open.
        enableForm(False)
        downloadNow(lblStatus, lblDownload, pgrBar, False)
        enableForm(True)
    End Sub

    ''' <summary>
    ''' Validation is stopped before processing changes the entrants, and the result is saved at
    ''' once.
    ''' </summary>
    Private Sub cmdUnprocessed_Click(sender As Object, e As EventArgs) Handles cmdUnprocessed.Click
        cancelImageValidation()
        checkUnprocessed(lblStatus)
        saveEntrantData(lblStatus, Nothing)
    End Sub

    Private Sub cmdDuplicates_Click(sender As Object, e As EventArgs) Handles cmdDuplicates.Click
        ' checkDuplicates reports what it finds itself; the no-duplicates message is set here only
        ' when it returns False.
        If Not checkDuplicates(currEntrantList, lblStatus, True) Then setStatus(lblStatus, "No duplicated entrants found", Nothing)
    End Sub

    Private Sub cmdValidate_Click(sender As Object, e As EventArgs) Handles cmdValidate.Click
        validateImages()
        showForm(New frmValidate, True)
        ' The fixes may change the competition as well as the entrants.
        currComp.save()
        saveEntrantData(lblStatus, Nothing)
        ' Refilling the combo after the fixes resets it to All classes.
        fillClassCombo()
    End Sub

    Private Sub cmdEntries_Click(sender As Object, e As EventArgs) Handles cmdEntries.Click
        showForm(New frmEntry, True)
        ' An entry's status (awards, scores) changes without the editor's Save.
        currComp.save()
        saveEntrantData(lblStatus, Nothing)
    End Sub

    Private Sub cmdImportImages_Click(sender As Object, e As EventArgs) Handles cmdImportImages.Click
        importSFNimages()
    End Sub

    Private Sub cmdEntrants_Click(sender As Object, e As EventArgs) Handles cmdEntrants.Click
        showForm(New frmUpdateEntrant, True)
        saveEntrantData(lblStatus, Nothing)
        ' The screen adds, changes and removes club members too.
        exportMembers()
    End Sub

    Private Sub cmdEntrantList_Click(sender As Object, e As EventArgs) Handles cmdEntrantList.Click
        showForm(New frmEntrantList, False)
    End Sub

    Private Sub cmdStatistics_Click(sender As Object, e As EventArgs) Handles cmdStatistics.Click
        showForm(New frmStatistics, False)
    End Sub

    ''' <summary>
    ''' Orphans are the image files in the competition's image folder that no entry uses.
    ''' </summary>
    Private Sub cmdOrphans_Click(sender As Object, e As EventArgs) Handles cmdOrphans.Click
        currEntrant = Nothing
        ' The status shows the unassociated-image text even when there are none; the form opens
        ' only when there is at least one.
        setStatus(lblStatus, unassociatedText(), Nothing)
        If unassociatedImageList.Count = 0 Then Exit Sub
        Dim files As New List(Of IO.FileInfo)
        For Each f In unassociatedImageList
            ' Each listed name is joined to the competition's image folder, so frmOrphans gets
            ' full file paths.
            files.Add(New IO.FileInfo(IO.Path.Combine(currComp.ImageFolder, f)))
        Next
        showForm(New frmOrphans With {.orphans = files}, True)
    End Sub

    Private Sub cmdEmail_Click(sender As Object, e As EventArgs) Handles cmdEmail.Click
        showForm(New frmSendEmail, False)
    End Sub

    Private Sub cmdScoresheets_Click(sender As Object, e As EventArgs) Handles cmdScoresheets.Click
        showForm(New frmSelectScoresheets, False)
    End Sub

    Private Sub cmdSequence_Click(sender As Object, e As EventArgs) Handles cmdSequence.Click
        ' With All classes chosen, the sequence is set for the whole competition; otherwise it is
        ' set only for the chosen class, found by its medium and class names. Either way the
        ' entrant data is saved afterwards.
        If chosenClass Is Nothing Then
            setCompetitionSequence()
        Else
            setSequence(chosenClass.medium.Name, chosenClass.Name)
        End If
        saveEntrantData(lblStatus, Nothing)
    End Sub

    Private Sub cmdCombine_Click(sender As Object, e As EventArgs) Handles cmdCombine.Click
        showForm(New frmSelectCombinedClasses, True)
        ' Combining changes the class list, so the combo is rebuilt (back to All classes) and
        ' enableForm re-checks the Combine and Awards conditions.
        fillClassCombo()
        enableForm(True)
    End Sub

    Private Sub cmdAwards_Click(sender As Object, e As EventArgs) Handles cmdAwards.Click
        ' The chosen class and its medium become the current class and medium before the awards
        ' form opens; the competition is saved after it closes.
        currClass = chosenClass
        currMedium = currClass.medium
        showForm(New frmUpdateAwards, True)
        currComp.save()
        ' Awards added to the master list are kept in the awards library.
        If AwardsList.Count = 0 AndAlso allAwardsList.Count > 0 Then AwardsList.Add(New clsAwards)
        ' AwardsList(0) exports the library. If AwardsList is empty but allAwardsList holds, say,
        ' 3 awards, an empty clsAwards is added first so the export still happens; with both empty
        ' nothing is exported.
        If AwardsList.Count > 0 Then AwardsList(0).exportAwardsLibrary()
    End Sub

    Private Sub cmdCreateReview_Click(sender As Object, e As EventArgs) Handles cmdCreateReview.Click
        showForm(New frmCreateReview, True)
    End Sub

    Private Sub cmdApplyReview_Click(sender As Object, e As EventArgs) Handles cmdApplyReview.Click
        ' The reviewers' holds, scores and awards are read from the web first.
        If Download() Then showForm(New frmApplyReview, True)
    End Sub

    Private Sub cmdResetReview_Click(sender As Object, e As EventArgs) Handles cmdResetReview.Click
        getSvcRef()
        showForm(New frmResetReload, True)
    End Sub

    Private Sub cmdExportComments_Click(sender As Object, e As EventArgs) Handles cmdExportComments.Click
        ' Comments are exported only when Download() returns True.
        If Download() Then exportComments(lblStatus)
    End Sub

    Private Sub cmdOptions_Click(sender As Object, e As EventArgs) Handles cmdOptions.Click
        ' The options form may change optDebug and the recent competitions, so the debug label and
        ' the combo are refreshed after it closes.
        showForm(New frmUpdateOptionsBase, True)
        lblDebug.Visible = optDebug
        setRecentCompetitonsCombo(cboComps, lblStatus, ToolTip, False, AddressOf enableForm)
    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        ' Validation is stopped first. The competition and entrants are saved only when one is
        ' open, but the recent competitions list is written every time before the main form
        ' closes.
        cancelImageValidation()
        If currComp IsNot Nothing Then
            currComp.save()
            saveEntrantData(lblStatus, Nothing)
        End If
        exportProperties(RecentCompList, recentCompsFile, False, False, False)
        CloseMainForm(True)
    End Sub

    Private Sub lnkAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAbout.LinkClicked
        showAbout("")
    End Sub

    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(cmdDownload, "Downloads new and changed entries from the web entry site")
            .SetToolTip(cmdUnprocessed, "Processes downloaded entrants that are not yet in the competition")
            .SetToolTip(cmdDuplicates, "Lists entrants who may have entered twice")
            .SetToolTip(cmdValidate, "Checks the images in the background and lists problems with the competition, each with its fix")
            .SetToolTip(cmdEntries, "Adds an entrant and their entries, or changes an entrant's entries")
            .SetToolTip(cmdImportImages, "Adds entries from image files whose names give the entrant, class and title")
            .SetToolTip(cmdEntrants, "Changes entrants' names, clubs and membership")
            .SetToolTip(cmdEntrantList, "Lists the entrants with their entries in each class")
            .SetToolTip(cmdStatistics, "Shows the numbers of entrants and entries")
            .SetToolTip(cmdOrphans, "Lists image files that belong to no entry")
            .SetToolTip(cmdEmail, "Sends acknowledgements and messages to entrants or club members")
            .SetToolTip(cmdScoresheets, "Prints the score sheets")
            .SetToolTip(cmdSequence, "Sets the order in which the entries are shown, for the chosen class or all classes")
            .SetToolTip(cmdCombine, "Combines two or more classes into one")
            .SetToolTip(cmdAwards, "Sets the awards of the chosen class")
            .SetToolTip(cmdCreateReview, "Sets up the reviewers and uploads the entries for review on the web")
            .SetToolTip(cmdApplyReview, "Applies the reviewers' holds, scores and awards to the entries")
            .SetToolTip(cmdResetReview, "Resets the review data or reloads missing images")
            .SetToolTip(cmdExportComments, "Exports the reviewers' comments to a document")
            .SetToolTip(cboClass, "The class for the display sequence and the class awards")
            .SetToolTip(cmdOptions, "Changes how " & appTitle & " works")
        End With
    End Sub
End Class

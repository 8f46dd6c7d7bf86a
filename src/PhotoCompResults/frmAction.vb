Option Compare Text
Imports System.Net

''' <summary>
''' The menu screen: choose a judged competition, then report, print, export or publish its
''' results and images, or keep the club leagues.
''' </summary>
Public Class frmAction
    ''' <summary>
    ''' The first item of cboLeagues. It is a plain string, so the TryCast in
    ''' cboLeagues_SelectedIndexChanged turns it into a Nothing currLeague, and
    ''' cmdUpdateLeague_Click then creates a league.
    ''' </summary>
    Private Const newLeagueLit As String = "[New league]"

    Private Sub frmAction_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblVersion.Text = getApplicationVersion()
        ' The handler is attached before the combo is filled, so the competition opened by it is
        ' handled.
        AddHandler competitionRead, AddressOf competitionReadHandler
        ' The competition screens stay disabled until competitionReadHandler enables them once a
        ' competition has been read.
        enableForm(False)
        setRecentCompetitonsCombo(cboComps, lblStatus, ToolTip, True, AddressOf enableForm)
        bypassSaveCurrent = True
        ' The leagues are imported before buildLeaguesCombo, because the combo is filled from
        ' LeaguesList(0).
        importLeagues()
        buildLeaguesCombo()
        setToolTips()
    End Sub

    Private Sub competitionReadHandler()
        lblDebug.Visible = optDebug
        ' Ranks are not stored with the entries, so each class is ranked as it is read.
        For Each medium As clsMedium In currComp.MediumList
            For Each cls As clsClass In medium.ClassList
                ' A class is ranked unless its medium is a portfolio medium and the class itself
                ' is not a portfolio. For example, an ordinary class in a portfolio medium is
                ' skipped, while every class of an ordinary medium is ranked.
                If cls.isPortfolio Or Not medium.IsPortfolio Then cls.rankEntries(False)
            Next
        Next
        ' Clubs and credentials come after the competition has been read, because
        ' setClubCredentials reads currComp.
        importClubs()
        setClubCredentials()
        enableForm(True)
    End Sub

    ''' <summary>
    ''' The club web site's FTP credentials, which every upload uses: the competition's own, or
    ''' else those of the options.
    ''' </summary>
    Private Sub setClubCredentials()
        ' The competition's user ID takes precedence over the options. Each password is decrypted
        ' with its own user ID passed alongside. With neither user ID set, NetCredentials keeps
        ' whatever value it had.
        If currComp IsNot Nothing AndAlso currComp.ClubFTPUserID <> "" Then
            NetCredentials = New NetworkCredential(currComp.ClubFTPUserID, Decrypt(currComp.ClubFTPPassword, currComp.ClubFTPUserID))
        ElseIf optClubFTPUserID <> "" Then
            NetCredentials = New NetworkCredential(optClubFTPUserID, Decrypt(optClubFTPPassword, optClubFTPUserID))
        End If
    End Sub

    ''' <summary>
    ''' Every entry of the media with images, class by class, as the image screens expect.
    ''' </summary>
    Private Function imageEntries() As List(Of clsEntry)
        ' A new list is built on each call, so every image screen gets its own list. The order is
        ' medium by medium, then class by class, and media without images are left out.
        Dim entries As New List(Of clsEntry)
        For Each medium As clsMedium In currComp.MediumList
            If medium.hasImages Then
                For Each cls As clsClass In medium.ClassList
                    entries.AddRange(cls.compEntries)
                Next
            End If
        Next
        Return entries
    End Function

#Region "Results"
    Private Sub cmdPublishResults_Click(sender As Object, e As EventArgs) Handles cmdPublishResults.Click
        showForm(New frmPublishResults, False)
    End Sub

    Private Sub cmdExportResults_Click(sender As Object, e As EventArgs) Handles cmdExportResults.Click
        showForm(New frmExportResults, False)
    End Sub

    Private Sub cmdInterClubExport_Click(sender As Object, e As EventArgs) Handles cmdInterClubExport.Click
        ' Both interclub buttons open the same form, and its action chooses between export and
        ' e-mail. enableForm enables these buttons only for interclub competitions.
        showForm(New frmInterClub With {.action = frmInterClub.actions.export}, False)
    End Sub

    Private Sub cmdInterClubEmail_Click(sender As Object, e As EventArgs) Handles cmdInterClubEmail.Click
        showForm(New frmInterClub With {.action = frmInterClub.actions.email}, False)
    End Sub

    Private Sub cmdCertificates_Click(sender As Object, e As EventArgs) Handles cmdCertificates.Click
        showForm(New frmCertificates, False)
    End Sub
#End Region

#Region "Images"
    Private Sub cmdExportImages_Click(sender As Object, e As EventArgs) Handles cmdExportImages.Click
        showForm(New frmExportImages With {.imgEntries = imageEntries()}, False)
    End Sub

    Private Sub cmdPublishImages_Click(sender As Object, e As EventArgs) Handles cmdPublishImages.Click
        showForm(New frmPublishImages With {.imgEntries = imageEntries()}, False)
    End Sub

    Private Sub cmdGallery_Click(sender As Object, e As EventArgs) Handles cmdGallery.Click
        ' The gallery is frmPublishImages with makeGallery set, not a separate form.
        showForm(New frmPublishImages With {.imgEntries = imageEntries(), .makeGallery = True}, False)
    End Sub

    Private Sub cmdLargeImages_Click(sender As Object, e As EventArgs) Handles cmdLargeImages.Click
        Dim folder As String = getFolder("Select a folder for the large images", True, "")
        ' The run stops if no folder is chosen or if setHTMLImageFolder rejects the folder.
        If folder = "" OrElse Not setHTMLImageFolder(folder) Then Exit Sub
        createHTMLPages = MsgBox("Make a web page for each image?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes
        ' The numbering of the large images starts again at 1 on each run.
        HTMLImageIndex = 1
        ' The minimum lists of the selection run over the whole competition.
        currMedium = Nothing
        currClass = Nothing
        publishMaxMin()
        showForm(New frmLargeImageSpec With {.entryCollection = imageEntries()}, False)
    End Sub

    ''' <summary>
    ''' Uploads the folder of web pages made here (a gallery or large images) to the club's web
    ''' site: the local page chosen in frmPublishDestination names the folder.
    ''' </summary>
    Private Sub cmdWebPublish_Click(sender As Object, e As EventArgs) Handles cmdWebPublish.Click
        ' The credentials are read again because the competition or the options may have changed
        ' since the last upload.
        setClubCredentials()
        ' The options' FTP address is offered as the default destination.
        Dim publish As New frmPublishDestination With {.info = "web pages ", .selectedFTPPath = optClubFTPAddress}
        showForm(publish, True)
        ' Nothing is uploaded if the dialog is not confirmed or if either path is empty.
        If publish.DialogResult <> DialogResult.OK OrElse publish.selectedFTPPath = "" OrElse publish.selectedFilePath = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' The whole folder that holds the chosen local page is sent, not only that page.
        publish.sendViaFTP(IO.Path.GetDirectoryName(publish.selectedFilePath))
        Me.Cursor = Cursors.Default
        ' An empty FTPcatastrophicError means the upload went through; otherwise that message is
        ' shown in the status label.
        lblStatus.Text = IIf(FTPcatastrophicError = "", "Uploaded to " & publish.selectedFTPPath, FTPcatastrophicError)
    End Sub

    Private Sub cmdArchive_Click(sender As Object, e As EventArgs) Handles cmdArchive.Click
        showForm(New frmArchive, False)
    End Sub
#End Region

#Region "Competition"
    Private Sub cmdDeleteClass_Click(sender As Object, e As EventArgs) Handles cmdDeleteClass.Click
        showForm(New frmDeleteClass, True)
        ' The class has gone from the entrants too, so their file is written now.
        saveEntrantData(lblStatus, Nothing)
    End Sub

    Private Sub cmdFTPsettings_Click(sender As Object, e As EventArgs) Handles cmdFTPsettings.Click
        showForm(New frmUpdateFTPsettings, True)
        ' The new FTP settings take effect for later uploads by rebuilding the credentials.
        setClubCredentials()
    End Sub

    Private Sub cmdOptions_Click(sender As Object, e As EventArgs) Handles cmdOptions.Click
        showForm(New frmUpdateOptionsBase, True)
        lblDebug.Visible = optDebug
        setRecentCompetitonsCombo(cboComps, lblStatus, ToolTip, False, AddressOf enableForm)
        setClubCredentials()
    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        ' The competition and its entrants are saved only when one is open, but the leagues are
        ' exported in every case before the form closes.
        If currComp IsNot Nothing Then
            currComp.save()
            saveEntrantData(lblStatus, Nothing)
        End If
        exportLeagues()
        CloseMainForm(True)
    End Sub
#End Region

#Region "Leagues"
    ''' <summary>
    ''' Lists the leagues of the leagues file after [New league], choosing the one used last.
    ''' </summary>
    Private Sub buildLeaguesCombo()
        ' The handler is detached so that clearing and refilling the items doesn't fire it
        ' repeatedly. It is reattached and called once at the end, so the buttons match the final
        ' selection.
        RemoveHandler cboLeagues.SelectedIndexChanged, AddressOf cboLeagues_SelectedIndexChanged
        cboLeagues.Items.Clear()
        cboLeagues.Items.Add(newLeagueLit)
        LeaguesList(0).LeagueList.Sort()
        For Each league As clsLeague In LeaguesList(0).LeagueList
            cboLeagues.Items.Add(league)
            ' The league named by LastUsed becomes the selection, so the user returns to the
            ' league used last.
            If league.Name = LeaguesList(0).LastUsed Then cboLeagues.SelectedItem = league
        Next
        ' When no league matches LastUsed, for example on the first run, [New league] is selected.
        If cboLeagues.SelectedIndex = -1 Then cboLeagues.SelectedIndex = 0
        AddHandler cboLeagues.SelectedIndexChanged, AddressOf cboLeagues_SelectedIndexChanged
        cboLeagues_SelectedIndexChanged(cboLeagues, Nothing)
    End Sub

    Private Sub cboLeagues_SelectedIndexChanged(sender As Object, e As EventArgs)
        currLeague = TryCast(cboLeagues.SelectedItem, clsLeague)
        ' LastUsed changes only when a real league is chosen; picking [New league] leaves it as it
        ' was.
        If currLeague IsNot Nothing Then LeaguesList(0).LastUsed = currLeague.Name
        cmdUpdateLeague.Text = IIf(currLeague Is Nothing, "Create a league", "Update the league")
        cmdLeagueEntrants.Enabled = currLeague IsNot Nothing
        cmdPublishLeague.Enabled = currLeague IsNot Nothing
        ' This button depends on whether any league exists, not on the current selection.
        cmdLeagueList.Enabled = LeaguesList(0).LeagueList.Count > 0
    End Sub

    Private Sub cmdUpdateLeague_Click(sender As Object, e As EventArgs) Handles cmdUpdateLeague.Click
        ' A new league is added to the list only after OK. On Cancel, importLeagues discards it.
        If currLeague Is Nothing Then currLeague = New clsLeague(LeaguesList(0))
        If showForm(New frmUpdateLeague, True) = DialogResult.OK Then
            ' The Contains check keeps an edited existing league from being added a second time.
            If Not LeaguesList(0).LeagueList.Contains(currLeague) Then LeaguesList(0).LeagueList.Add(currLeague)
            LeaguesList(0).LastUsed = currLeague.Name
            exportLeagues()
        Else
            ' Changes made before Cancel are dropped by reading the file again.
            importLeagues()
        End If
        afterLeague()
    End Sub

    Private Sub cmdLeagueEntrants_Click(sender As Object, e As EventArgs) Handles cmdLeagueEntrants.Click
        showForm(New frmLeagueEntrants, True)
        ' The leagues are written after the dialog whatever its result, so any changes made there
        ' are kept.
        exportLeagues()
        afterLeague()
    End Sub

    Private Sub cmdPublishLeague_Click(sender As Object, e As EventArgs) Handles cmdPublishLeague.Click
        setClubCredentials()
        showForm(New frmPublishLeague, True)
        ' Changes made on the publishing screen are exported whatever the dialog returns, and
        ' afterLeague then rebuilds both combos.
        exportLeagues()
        afterLeague()
    End Sub

    Private Sub cmdLeagueList_Click(sender As Object, e As EventArgs) Handles cmdLeagueList.Click
        showForm(New frmUpdateLeagueList, True)
        ' Removing leagues changes the list itself, so it is written at once and the combo is
        ' rebuilt from it.
        exportLeagues()
        afterLeague()
    End Sub

    ''' <summary>
    ''' Building a league reads its competitions in turn, so the chosen competition is read again.
    ''' </summary>
    Private Sub afterLeague()
        buildLeaguesCombo()
        ' Re-reading the chosen competition fires competitionReadHandler again, which ranks its
        ' classes afresh.
        setRecentCompetitonsCombo(cboComps, lblStatus, ToolTip, True, AddressOf enableForm)
    End Sub
#End Region

    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(cmdPublishResults, "Print or export the results: titles, entrants, scores and awards, or each entrant's total")
            .SetToolTip(cmdExportResults, "Export the results of each class to a workbook (or .csv files)")
            .SetToolTip(cmdInterClubExport, "Export the clubs' totals and entries of an interclub competition")
            .SetToolTip(cmdInterClubEmail, "E-mail each club's representative the club's results")
            .SetToolTip(cmdCertificates, "Make certificates for awards, acceptances or scores and e-mail them to the entrants")
            .SetToolTip(cmdExportImages, "Make captioned slides of the images")
            .SetToolTip(cmdPublishImages, "Copy the images, resized and named as you choose")
            .SetToolTip(cmdGallery, "Make a web gallery of the images")
            .SetToolTip(cmdLargeImages, "Make large captioned images, with a web page for each if you wish")
            .SetToolTip(cmdWebPublish, "Upload a folder of web pages to your web site")
            .SetToolTip(cmdArchive, "Copy or rename the images with structured file names")
            .SetToolTip(cmdDeleteClass, "Delete a class from the competition")
            .SetToolTip(cmdFTPsettings, "Set the address, user name and password of your web site")
            .SetToolTip(cboLeagues, "Choose a league, or [New league] to create one")
            .SetToolTip(cmdLeagueEntrants, "Check the league's entrants: membership, aliases and class changes")
            .SetToolTip(cmdPublishLeague, "Print, export or publish the league's results")
            .SetToolTip(cmdLeagueList, "Remove leagues from the list")
        End With
    End Sub

    ''' <summary>
    ''' The results and image screens need a competition; the leagues do not.
    ''' </summary>
    Private Sub enableForm(tf As Boolean)
        ' tf alone cannot enable the screens; a competition must also be loaded. The interclub
        ' buttons are set only when one is loaded.
        Dim compExists As Boolean = tf AndAlso currComp IsNot Nothing
        grpResults.Enabled = compExists
        grpImages.Enabled = compExists
        cmdDeleteClass.Enabled = compExists
        If compExists Then
            cmdInterClubExport.Enabled = currComp.IsInterclub
            cmdInterClubEmail.Enabled = currComp.IsInterclub
        End If
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub
End Class

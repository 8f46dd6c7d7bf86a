' Runs the start page where the user picks, creates or edits a competition or exhibition and opens
' the forms that maintain organisation, member, club, email, fee and label data. Load sets up the
' panels for the application type, and Shown fills the recent-competitions combo, which also hooks
' competitionReadHandler to the competitionRead event so that controls are enabled once a
' competition is read. enableForm gates almost every button on whether currComp exists and is
' usable. The shared bypassSaveCurrent flag stops the save prompt in cmdNewComp_Click until the
' competition data form has been opened. Under Option Compare Text, = and <> on strings ignore
' case, but String.Replace does not.
Option Compare Text
Imports System.IO
Imports System.Windows.Forms

Public Class frmAction
    Private Sub frmAction_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblVersion.Text = getApplicationVersion()
        lblOptions.Text = appFamily & " settings"
        ' The test button shows only when the machine name matches this string, compared without
        ' regard to case.
        cmdTest.Visible = My.Computer.Name = "DEV-WORKSTATION"
        If appIsExhibition Then
            pnlClubsList.Visible = False
            lblUpdateLists.Text = "Past entrants/Members/Clubs"
        Else
            pnlEmailText.Visible = False
            pnlCheckFees.Visible = False
            pnlLabelSpec.Visible = False
            ' Competitions hide the three exhibition-only option panels, so the form is shortened
            ' by the options panel height.
            Me.Height -= pnlOptions.Height
        End If
        setCompEx()
        setToolTips()
        ' Controls stay disabled until a competition is read and competitionReadHandler enables
        ' them.
        enableForm(False)
        ' Set so that a new competition made before any data form is opened does not ask to save
        ' the current one.
        bypassSaveCurrent = True
    End Sub
    Private Sub frmAction_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        buildRecentCompsCombo()
        If Not appIsExhibition Then
            resizeToForm(Me.Width, Me.Height - pnlOptions.Height, False)
        End If
        ' With no home organisation name, the organisation form opens at once, because
        ' cmdNewComp_Click refuses to create a competition until that name is set.
        If optHomeClubName = "" Then
            Dim frmOrg As New frmUpdateOrgDataPhotoComp
            showForm(frmOrg, False)
        End If
    End Sub
    Private Sub competitionReadHandler()
        ' Intercepts read competition event
        lblDebug.Visible = optDebug
        ' A file of the other application type is refused unless debug mode is on. Only OK closes
        ' the main form; Cancel carries on and enables the form as usual.
        If appIsExhibition <> currComp.IsExhibition And Not optDebug Then ' Error - incompatible files
            If MsgBox("You are attempting to update " & IIf(currComp.IsExhibition, "an exhibition", "a competition") & " with " & IIf(appIsExhibition, "PhotExCreator", "PhotoCompCreator") & vbCr & "You should use " & IIf(appIsExhibition, "PhotoCompCreator", "PhotExCreator") & " instead", vbOKCancel, appTitle) = vbOK Then
                abort = True
                CloseMainForm(True)
                Exit Sub
            End If
        End If
        ' A template leaves the controls disabled, so the user must create a competition from it
        ' first.
        enableForm(currComp IsNot Nothing AndAlso Not currComp.isTemplate)
        If appIsExhibition Then
            pnlClubsList.Visible = currComp.AskClub
        End If
        If currComp.IsSchool Then
            lblClubsList.Text = lblClubsList.Text.Replace("club", "school")
        End If
    End Sub
    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click

        saveCompetitionData()
        ' The awards library is exported through its holder, which is made when the first awards are
        ' defined on a machine that has no library yet. Nothing is exported when there are none.
        If AwardsList.Count = 0 AndAlso allAwardsList.Count > 0 Then AwardsList.Add(New clsAwards)
        If AwardsList.Count > 0 Then
            AwardsList(0).exportAwardsLibrary()
        End If
        CloseMainForm(True)
    End Sub

    Private Sub cmdNewComp_Click(sender As Object, e As EventArgs) Handles cmdNewComp.Click
        If Not appIsExhibition Then
            If optHomeClubName = "" Then
                MsgBox("First, click ""Update your organisation's data"" and enter your organisation's name", vbOKOnly, appTitle)
                Exit Sub
            End If
        End If
        ' And does not short-circuit, so both operands are evaluated here.
        If currComp IsNot Nothing And Not bypassSaveCurrent Then
            If Not currComp.Name = "" Then
                If MsgBox("Do you want to save changes to " & currComp.Name & "?", vbYesNo, appTitle) = vbYes Then
                    currComp.save()
                End If
            End If
        End If
        ' Read before createNewComp replaces currComp. When the previous item was a template, the
        ' data form opens straight away and the new competition is saved only on OK.
        Dim wasTemplate As Boolean = currComp.isTemplate
        If createNewComp() Then
            If wasTemplate Then
                If showUpdateCompDataForm() Then
                    currComp.save()
                End If
            End If
        End If
    End Sub
    Private Function createNewComp() As Boolean
        ' Previous competition and entrants are held so the exhibition before the new one can
        ' still supply past entrants after makeNewComp.
        Dim oldComp As clsCompetition = currComp
        Dim oldEntrants As List(Of clsEntrant) = currEntrantList
        If Not makeNewComp("") Then
            Return False
        End If
        enableForm(True)
        ' Add to recent list: it goes to the top of the combo and is selected there.
        addToRecentCompList(currComp)
        ' An exhibition made from the previous one offers its entrants as past entrants.
        If appIsExhibition AndAlso Not oldComp.isTemplate AndAlso oldEntrants IsNot Nothing AndAlso oldEntrants.Count > 0 Then
            updatePastEntrants(oldComp, oldEntrants)
        End If
        Return True
    End Function
    Private Sub cmdOptions_Click(sender As Object, e As EventArgs) Handles cmdOptions.Click
        Dim frmOptionsBase As New frmUpdateOptionsBase
        frmOptionsBase.optionsForm = New frmBelneNiaOptions
        showForm(frmOptionsBase, True)
        lblDebug.Visible = optDebug
        buildRecentCompsCombo()
        ' Publishing needs a competition with a non-empty FTP user ID.
        cmdCompPublish.Enabled = Not currComp Is Nothing AndAlso (currComp.PCSEntryFTPUserID <> "")
    End Sub
    Private Sub cmdClubsList_Click(sender As Object, e As EventArgs) Handles cmdClubsList.Click
        showForm(New frmUpdateClubData, False)
    End Sub
    Private Sub cmdEmailText_Click(sender As Object, e As EventArgs) Handles cmdEmailText.Click
        showForm(New frmEmailEditorIndex, False)
    End Sub

    Private Sub cmdOrganisationUpdate_Click(sender As Object, e As EventArgs) Handles cmdOrganisationUpdate.Click
        If appIsExhibition Then
            showForm(New frmUpdateOrgDataPhotEx, False)
        Else
            showForm(New frmUpdateOrgDataPhotoComp, False)
        End If
        enableForm(True)
    End Sub

    Private Sub cmdUpdateLists_Click(sender As Object, e As EventArgs) Handles cmdUpdateLists.Click
        If appIsExhibition Then
            Dim frmChoose As New frmUpdateLists()
            frmChoose.ShowDialog()
            ' Chooser IDs 0, 1 and 2 open past entrants, members and clubs. Any other value opens
            ' nothing.
            Select Case frmChoose.ID
                Case 0
                    showForm(New frmUpdatePastEntrants, False)
                Case 1
                    showForm(New frmUpdateMemberData, False)
                Case 2
                    showForm(New frmUpdateClubData, False)
                Case Else
                    Exit Sub
            End Select
        Else
            showForm(New frmUpdateMemberData, False)
        End If
    End Sub

    Private Sub cmdLabelSpecs_Click(sender As Object, e As EventArgs) Handles cmdLabelSpecs.Click
        showForm(New frmLabelPrinterSpec, False)
    End Sub

    Private Sub cmdCompData_Click(sender As Object, e As EventArgs) Handles cmdCompData.Click
        If currComp.isTemplate Then ' Have we a template?
            If Not createNewComp() Then
                Exit Sub
            End If
            If showUpdateCompDataForm() Then
                If Not newCompetition() Then
                    Exit Sub
                End If
            End If
        Else
            If currComp IsNot Nothing Then
                If showUpdateCompDataForm() Then
                    With cboComps
                        ' Handlers are detached so that rewriting the combo entry and text cannot
                        ' raise the selection events and reopen a competition.
                        RemoveHandler .SelectedIndexChanged, AddressOf cboCompsSelectedIndexChanged
                        RemoveHandler .Click, AddressOf cboCompsClick
                        ' Replace it in the combobox
                        Dim newcomp As clsRecentComp
                        ' RecentCompList(0) is taken as the current competition. Its combo entry
                        ' sits at index 1, and its name and date are refreshed there.
                        newcomp = RecentCompList(0)
                        newcomp.Name = currComp.Name
                        newcomp.CompDate = currComp.CompDate
                        cboComps.Items(1) = newcomp.ToString
                        cboComps.Text = newcomp.ToString
                        newcomp = Nothing
                        AddHandler .SelectedIndexChanged, AddressOf cboCompsSelectedIndexChanged
                        AddHandler .Click, AddressOf cboCompsClick
                    End With
                    currComp.save()
                End If
            End If
        End If
        ' The same refresh as competitionReadHandler runs after any edit, and from now on
        ' cmdNewComp_Click will offer to save.
        bypassSaveCurrent = False
        enableForm(True)
        If appIsExhibition Then
            pnlClubsList.Visible = currComp.AskClub
        End If
        If currComp.IsSchool Then
            lblClubsList.Text = lblClubsList.Text.Replace("club", "school")
        End If
    End Sub

    Private Sub cmdCompPublish_Click(sender As Object, e As EventArgs) Handles cmdCompPublish.Click
        ' Upload competition for publication on the Web
        If waitUntilOnline() Then
            If setDownloadPathLength() Then
                showForm(New frmPublishWebData, False)
            End If
        End If

    End Sub

    Private Function showUpdateCompDataForm() As Boolean
        bypassSaveCurrent = False
        ' Uses the default form instance, so its DialogResult can still be read after showForm
        ' returns.
        Dim frm As frmUpdateCompetition = frmUpdateCompetition
        showForm(frm, True)
        enableForm(True)
        Return frm.DialogResult = System.Windows.Forms.DialogResult.OK
    End Function
    Private Sub updatePastEntrants(oldcomp As clsCompetition, oldEntrants As List(Of clsEntrant))
        ' Ask to update past entrants
        If My.Computer.FileSystem.FileExists(oldcomp.pastEntrantsFilePath) Then
            My.Computer.FileSystem.CopyFile(oldcomp.pastEntrantsFilePath, currComp.pastEntrantsFilePath, True)
            If MsgBox("Do you want to update the list of past entrants with details of the entrants to the previous exhibition?", vbYesNo, appTitle) = vbNo Then
                Exit Sub
            End If
        Else
            If MsgBox("Do you want to create a list of past entrants from the details of entrants to the previous exhibition?", vbYesNo, appTitle) = vbNo Then
                Exit Sub
            End If
        End If
        pastEntrantsUpdate(oldEntrants)
    End Sub

    Private Sub pastEntrantsUpdate(oldEntrantlist As List(Of clsEntrant))

        ' Creates or updates the list of past entrants
        Me.Cursor = Cursors.WaitCursor
        ' EntrantList is reloaded from the past-entrants file and becomes the list that old
        ' entrants are merged into.
        EntrantList.Clear()
        importProperties(currComp.pastEntrantsFilePath, False)
        ' Relate each old entrant to a current one if it exists
        Dim j As Integer
        For Each oldEntrant In oldEntrantlist
            Dim currEntrant As clsEntrant = Nothing
            For Each entrant As clsEntrant In EntrantList ' already a list of past entrants
                ' The first entrant in list order with the same ShortName wins. Failing that, an
                ' entrant with the same LastName and emailID is taken. For example, an old entrant
                ' "Smith" with a new short name but the same emailID updates the existing Smith,
                ' while a different emailID adds a new entrant.
                If oldEntrant.ShortName = entrant.ShortName Then
                    currEntrant = entrant
                    Exit For
                ElseIf oldEntrant.LastName = entrant.LastName Then
                    If oldEntrant.emailID = entrant.emailID Then
                        currEntrant = entrant
                        Exit For
                    End If
                End If
            Next
            If currEntrant Is Nothing Then
                ' We need to add an entrant
                Dim thisEntrant As New clsEntrant(Nothing)
                thisEntrant.updatePersonalData(oldEntrant)
                EntrantList.Add(thisEntrant)
            Else
                currEntrant.updatePersonalData(oldEntrant)
            End If
        Next
        ' Check for duplicate email addresses with different surname (father/son etc) and flag it by sorting same email addresses together and incrementing the Suffix
        clsEntrant.setSortKey({cskEmailID})
        EntrantList.Sort() ' By email address
        Me.Cursor = Cursors.WaitCursor
        For j = 0 To EntrantList.Count - 2
            If EntrantList(j).Email = EntrantList(j + 1).Email Then ' Duplicate emails
                ' Each step reads the suffix just written, so a run builds up. For example, three
                ' entrants sharing an email with the first suffix at "1" end with "1", "2" and
                ' "3".
                EntrantList(j + 1).Suffix = CStr(parseInt(EntrantList(j).Suffix) + 1) ' flag second email (arbitrary) by incrementing suffix
            End If
        Next
        Me.Cursor = Cursors.Default
        ' The merged list overwrites the past-entrants file.
        exportProperties(EntrantList, currComp.pastEntrantsFilePath, False, False, False)
        MsgBox("There are " & setPlural(EntrantList.Count, "past entrant", "", True, False), vbOKOnly, appTitle)
        Me.Cursor = Cursors.Default
    End Sub
    Friend Sub buildRecentCompsCombo()
        ' The list is rebuilt from the file on each call, so calls from Shown and after the
        ' options form do not duplicate entries.
        RecentCompList.Clear()
        importProperties(recentCompsFile(), False)
        ' Add templates - add our own won't cause them to be added by the competition initiation (which loses them)
        Dim tplatesFolder As New DirectoryInfo(appFamilyFolder("Templates"))
        If tplatesFolder.Exists Then
            ' Each .pcst file in the Templates folder is listed as a template entry named after
            ' the file without its extension.
            For Each template As FileInfo In tplatesFolder.GetFiles("*.pcst")
                Dim recentComp As New clsRecentComp(Nothing)
                recentComp.isTemplate = True
                recentComp.Name = Path.GetFileNameWithoutExtension(template.Name)
                recentComp.Path = template.FullName
                RecentCompList.Add(recentComp)
            Next
        End If
        ' Sorting and then reversing puts the entries in descending order of clsRecentComp's
        ' comparison.
        RecentCompList.Sort()
        RecentCompList.Reverse()
        ' Removing before adding keeps exactly one subscription however many times the combo is
        ' rebuilt.
        RemoveHandler competitionRead, AddressOf competitionReadHandler
        AddHandler competitionRead, AddressOf competitionReadHandler
        setRecentCompetitonsCombo(cboComps, lblStatus, ToolTip, True, AddressOf enableForm) ' No action on open
    End Sub
    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(cmdNewComp, setCompOrEx("Create a new competition"))
            .SetToolTip(lblOptions, "Set email credentials etc.")
            .SetToolTip(lblClubsList, "Update the list of clubs and their short codes")
            .SetToolTip(lblOrganisationUpdate, setCompOrEx("Change the information about your organisation and set default values for future competitions"))
            .SetToolTip(lblUpdateLists, "Update the list of club members")
            .SetToolTip(lblCompData, setCompOrEx("Change the specification of the selected competition"))
            .SetToolTip(lblCompPublish, setCompOrEx("You must set the FTP credentials in the competition before uploading"))
        End With
    End Sub

    Private Sub setCompEx()
        grpUpdateSpec.Text = setCompOrEx(grpUpdateSpec.Text)
        lblCompData.Text = setCompOrEx(lblCompData.Text)
    End Sub

    Private Sub enableForm(tf As Boolean)
        ' The spec, label and members controls need both tf and a competition. New competition
        ' needs only that currComp exists.
        Dim compExists As Boolean = tf And Not currComp Is Nothing
        cmdNewComp.Enabled = Not currComp Is Nothing
        grpUpdateSpec.Enabled = compExists ' it applies to a current competition
        cmdLabelSpecs.Enabled = compExists
        ' With no competition, the publish button keeps its previous state.
        If Not currComp Is Nothing Then
            cmdCompPublish.Enabled = compExists AndAlso (currComp.PCSEntryFTPUserID <> "")
        End If
        ' The publish tooltip follows the button: it explains the upload when enabled and the FTP
        ' requirement when disabled.
        If cmdCompPublish.Enabled Then
            ToolTip.SetToolTip(lblCompPublish, setCompOrEx("Upload the competition specification to the web-site for web entries"))
        Else
            ToolTip.SetToolTip(lblCompPublish, setCompOrEx("You must set the FTP credentials in the competition before uploading"))
        End If
        pnlMembersList.Enabled = compExists
        Me.Refresh()
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub

    Private Sub cmdTest_Click(sender As Object, e As EventArgs) Handles cmdTest.Click
        ' Sends a test message through sendToLastResort, using the button shown only on the
        ' matching machine.
        sendToLastResort("Test message", "Test support", Nothing)
    End Sub

End Class

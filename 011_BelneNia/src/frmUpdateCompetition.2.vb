Option Compare Text
Imports BelneNia.modCommon
Imports BelneNia.modPCS_Common
Imports BelneNia.modFormControl
Imports BelneNia.modEnhancedForm
Imports BelneNia.modDataGridView
Imports BelneNia.modButtons

Partial Public Class frmUpdateCompetition
    Inherits System.Windows.Forms.Form

    Private Sub frmUpdateCompetition_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set up the form appearance from the current comp
        Dim currComp As clsCompetition = modPCS_Common.currComp
        Dim stringArray As System.Collections.ObjectModel.ReadOnlyCollection(Of TimeZoneInfo)
        Dim timeZoneString As String

        lblStatus.Text = ""
        lblTest.Text = ""
        tpPhotex.Text = IIf(appIsExhibition, "PhotEx", "PhotoComp")

        addCountries(cboCountry)

        ' Comp name and title
        lblCompName.Text = currComp.Name
        txtTitle.Text = currComp.title

        ' get the dates - no past dates
        calComp.Value = IIf(currComp.CompDate <= Today, Today, currComp.CompDate)
        ' The closing date is clamped to the competition date before it reaches the picker, so the
        ' form never opens with entries closing after the event.
        If currComp.EntriesClose > currComp.CompDate Then currComp.EntriesClose = currComp.CompDate
        calClose.Value = currComp.EntriesClose
        calComp.MinDate = Today
        ' Value was set first because assigning a value below MinDate throws, while raising
        ' MinDate afterwards pulls an older close date up to the minimum. The close date may lie
        ' up to lead time minus one days in the past: a lead time of 3 gives Today minus 2 days
        ' minus one minute.
        calClose.MinDate = Today.AddDays((optClubEntryLeadTime - 1) * -1).AddMinutes(-1)

        txtOrganiser.Text = currComp.Organiser

        lblDescription.Text = currComp.Description

        ' Stored addresses use "|" in place of line breaks. Apply converts them back.
        txtAddress.Text = currComp.Address.Replace("|", vbCrLf)
        modCommon.setCboFromValue(cboCountry, currComp.homeCountry)

        stringArray = TimeZoneInfo.GetSystemTimeZones
        cboTimeZone.DataSource = stringArray
        timeZoneString = currComp.TimeZone
        ' Fallback order is the competition's zone, then the club zone, then the machine's zone.
        ' If no Id matches, the combo keeps its default selection.
        If timeZoneString = "" Then timeZoneString = modApplicationSpecific_Options.optClubTimeZone
        If timeZoneString = "" Then timeZoneString = TimeZoneInfo.Local.Id
        For i = 0 To stringArray.Count - 1
            If cboTimeZone.Items(i).ID = timeZoneString Then
                cboTimeZone.SelectedIndex = i
                Exit For
            End If
        Next

        If currComp.showLogo = "" Then
            lblLogo.Text = modMachineSpecific_Options.optClubShowLogo
            ' Falling back to the club logo counts as a change, so Apply copies that file into the
            ' competition.
            logoChanged = optClubShowLogo <> ""
        Else
            lblLogo.Text = currComp.showLogo
        End If

        chkAskAge.Text = setCompOrEx(chkAskAge.Text)

        chkResizePage.Checked = currComp.PCSEntryResizePage

        With cboTheme.Items
            .Add(modApplicationSpecific_Options.optOrgID)
            .Add("Base")
            ' The saved theme is selected only if it is the organisation ID or "Base". Any other
            ' theme is added to the list, but the selection falls back to the organisation ID.
            If .Contains(currComp.Theme) Then
                cboTheme.Text = currComp.Theme
            Else
                .Add(currComp.Theme)
                cboTheme.Text = modApplicationSpecific_Options.optOrgID
            End If
        End With

        chkAskAddress.Checked = currComp.AskAddress

        ' An AskAge of 0 means no age question.
        chkAskAge.Checked = currComp.AskAge > 0
        If currComp.AskAge > 0 Then txtAge.Text = currComp.AskAge

        btnAskIfMember.Checked = currComp.AskMembership
        btnAutoDetectMember.Checked = currComp.AutoDetectMember
        btnAskMembershipNo.Checked = currComp.AskMembershipNumber

        chkAskClub.Checked = currComp.AskClub
        ' These options only hold while the club question is asked. Apply saves them with the same
        ' rule.
        btnTreatAsMember.Checked = currComp.AskClub And currComp.MemberThroughClub
        chkClubListOnly.Checked = currComp.AskClub And currComp.ClubListOnly

        ' Web menu options
        chkUseWebMenu.Checked = currComp.UseWebMenu
        ' Printing
        chkPrintHold.Checked = currComp.HoldPrints

        chkPrintReturn.Checked = currComp.ReturnPrints

        ' interest
        txtAtEnd.Text = currComp.InterestText

        ' Rules compliance
        chkComply.Checked = currComp.RulesCompliance

        chkTidyTitles.Checked = currComp.TidyTitleText

        ' Password
        If currComp.RequirePwd = "Y" Then btnPwdYes.Checked = True
        If currComp.RequirePwd = "O" Then btnPwdOptional.Checked = True
        chkRetain.Checked = currComp.RetainPwd

        ' judging through PhotoCompAdmin
        If currComp.projectorResolutionX > 0 Then txtResX.Text = currComp.projectorResolutionX
        If currComp.projectorResolutionY > 0 Then txtResY.Text = currComp.projectorResolutionY

        If currComp.MaxClasses > 0 Then txtMaxClasses.Text = currComp.MaxClasses
        If currComp.MaxEntries > 0 Then txtMaxEntries.Text = currComp.MaxEntries

        Select Case currComp.DefaultOversizeAction
            Case "I"
                btnOversizeIgnore.Checked = True
            Case "A"
                btnOversizeAsk.Checked = True
            Case "R"
                btnOversizeReject.Checked = True
        End Select

        ' tidy titles truncate etc
        txtMaxTitleChars.Text = currComp.MaxTextLength

        ' MaxHonours is used directly as the list index.
        cboHonours.SelectedIndex = currComp.MaxHonours

        setWeb()

        chkWebJudging.Checked = currComp.ReviewDynamic
        chkStatusPage.Checked = currComp.StatusPage

        ' Fees table
        If appIsExhibition Then
            LoadFees()
            chkIsFIAP.Checked = currComp.IsFIAP
            chkIsPSA.Checked = currComp.IsPSA
            chkJudgeViaWeb.Checked = currComp.JudgeViaWeb
            Select Case currComp.IDSequence
                Case 0
                    btnSeqComp.Checked = True
                Case 1
                    btnSeqMedium.Checked = True
                Case 2
                    btnSeqClass.Checked = True
            End Select

            ' These handlers are attached only after the saved values are loaded, so setting
            ' Checked above does not run them.
            AddHandler chkIsPSA.CheckedChanged, AddressOf chkFIAPPSA_CheckedChanged
            AddHandler chkIsFIAP.CheckedChanged, AddressOf chkFIAPPSA_CheckedChanged
            AddHandler chkJudgeViaWeb.CheckedChanged, AddressOf chkJudgeViaWeb_CheckedChanged

            ' With the competition panel hidden, the second panel moves up under the exhibition
            ' panel.
            pnlCompetition.Visible = False
            pnlPart2.Top = pnlExhibition.Bottom
            statusURL = "http://status-server.example/Status/" & currComp.orgID & ".html"
            lblStatusPage.Text = lblStatusPage.Text & statusURL
            pnlStatusURL.Visible = chkStatusPage.Checked
            ' The status URL is built from orgID, so the tab stays disabled until one is set.
            tpStatus.Enabled = currComp.orgID <> ""

        Else
            ' Judge
            txtJudge.Text = currComp.JudgeName
            ' IC M/O
            btnOpen.Checked = True
            btnInterClub.Checked = currComp.IsInterclub
            btnMembers.Checked = currComp.IsMembersOnly
            ' record club - negate to handle any old presetting
            chkRecordClub.Checked = Not currComp.IgnoreClub

            ' The competition panel takes the exhibition panel's place.
            pnlExhibition.Visible = False
            pnlCompetition.Top = pnlExhibition.Top
            pnlPart2.Top = pnlCompetition.Bottom

            ' Hide the fees and status tabs
            tcSettings.TabPages.Remove(tpFees)
            tcSettings.TabPages.Remove(tpStatus)
        End If

        ' Images folder
        If currComp.ImageFolder <> System.IO.Path.GetDirectoryName(currComp.CompFilePath) Then lblImageFolder.Text = currComp.ImageFolder

        ' The second panel fills whatever height is left below its top.
        pnlPart2.Height = pnlPart2.Parent.Height - pnlPart2.Top
        setDGVmedia()

        ' This clears only the local alias. The shared current competition is untouched.
        currComp = Nothing

        setToolTips()

    End Sub

    Private Sub frmUpdateCompetition_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim warn As frmWarning

        ' the magic date 1900-01-01 on the comp date means this is a new comp
        If currComp.CompDate <> #1/1/1900# Then
            ' make sure this hasn't already happened
            If currComp.CompDate.AddMonths(1) < Today Then
                ' For a competition dated more than a month ago, Cancel on the warning closes the
                ' dialog before any labels or layout are set.
                warn = New frmWarning
                If warn.ShowDialog = DialogResult.Cancel Then
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If

        ' Adjust labels for comp or expo
        With lblCompDate
            .text = setCompOrEx(.Text)
        End With
        With lblMedia
            .Text = setCompOrEx(.Text)
        End With

        feesShown()
        resetForm()
        ' This is attached after loading so the initial date does not fire the change handler.
        AddHandler calComp.ValueChanged, AddressOf calComp_ValueChanged
    End Sub

    Private Sub resetForm()

        resizeToForm(Me, False)

        resizeDGV(dgvMedia)
        ' With fewer than two media there is nothing to reorder.
        If dgvMedia.Rows.Count < 2 Then
            pnlArrows.Hide()
        Else
            ' This centres the arrows against the grid. A 200 high grid and a 40 high panel give
            ' grid top + 80.
            pnlArrows.Top = dgvMedia.Top + ((dgvMedia.Height - pnlArrows.Height) / 2)
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        ' update the current comp
        Dim currComp As clsCompetition = modPCS_Common.currComp
        Dim mostClasses As Integer = 0
        Dim mostEntries As Integer = 0
        Dim address As String

        ' Cleared so a failure from an earlier Apply does not block this one.
        hasError = False

        currComp.isExhibition = appIsExhibition

        isInvalid(txtResX.Text, "The projector horizontal resolution", True, False, False, 100, 4096, Nothing, Nothing, False, False, False, False, True, False)
        isInvalid(txtResY.Text, "The projector vertical resolution", True, False, False, 100, 2500, Nothing, Nothing, False, False, False, False, txtResX.Text = "", False)
        isInvalid(txtMaxTitleChars.Text, "The maximum title characters", True, False, False, 0, 999, Nothing, Nothing, False, False, False, False, True, False)
        If currComp.IsExhibition Then
            If Not gatherAllFees() Then hasError = True
        End If
        ' This stops at once, before the remaining checks.
        If currComp.MediumList.Count = 0 Then
            MsgBox(setCompOrEx("The competition must have at least one medium"), , appTitle)
            Exit Sub
        End If

        ' These build the upper bounds for the per-entrant limits. A medium with no MaxClasses
        ' counts all its classes. A medium with no MaxEntries adds the limits of its classes. For
        ' example, one medium with 3 unlimited classes plus one capped at 2 classes gives
        ' mostClasses = 5.
        For Each med In currComp.MediumList
            If med.MaxClasses = 0 Then
                mostClasses += med.classList.count
            Else
                mostClasses += med.MaxClasses
            End If
            If med.MaxEntries = 0 Then
                For Each cls In med.classList
                    mostEntries += cls.MaxEntries
                Next
            Else
                mostEntries += med.MaxEntries
            End If
        Next

        isInvalid(txtMaxClasses.Text, "The maximum classes per entrant", True, False, False, 1, mostClasses, Nothing, Nothing, False, False, False, False, True, False)
        isInvalid(txtMaxEntries.Text, "The maximum entries per entrant", True, False, False, 1, mostEntries, Nothing, Nothing, False, False, False, False, True, False)

        ' A closing date equal to the competition date is allowed.
        If calClose.Value > calComp.Value Then
            MsgBox(setCompOrEx("The closing date for entries must be before the competition date"), , appTitle)
            hasError = True
        End If
        If chkAskAge.Checked Then isInvalid(txtAge.Text, "The age limit", True, False, False, 1, 100, Nothing, Nothing, False, False, False, False, False, False)

        ' Nothing is written to the competition until every check above has passed.
        If hasError Then Exit Sub

        ' If gatherWeb fails, nothing below is saved and the form stays open.
        If gatherWeb() Then
            currComp.Title = txtTitle.Text.Trim
            ' The local zone is stored as empty. On the next load, empty falls back to the club
            ' time zone when one is set, and only then to the local zone.
            currComp.TimeZone = IIf(cboTimeZone.Text = TimeZoneInfo.Local.Id, "", cboTimeZone.SelectedItem.id)
            currComp.CompDate = calComp.Value
            currComp.EntriesClose = calClose.Value
            currComp.Organiser = txtOrganiser.Text
            currComp.homeCountry = cboCountry.Text
            address = txtAddress.Text.Replace(vbCrLf, "|")
            ' The address is formatted for the home country only when the competition had none.
            ' Later edits are stored as typed, with line breaks saved as "|".
            If currComp.Address = "" Then
                currComp.Address = formatAddress(address, currComp.homeCountry)
            Else
                currComp.Address = address
            End If

            ' Only the file name is kept. The file itself is copied below when logoChanged is set.
            currComp.ShowLogo = System.IO.Path.GetFileName(lblLogo.Text)

            currComp.PCSEntryResizePage = chkResizePage.Checked
            currComp.Theme = cboTheme.Text

            currComp.AskAddress = chkAskAddress.Checked

            currComp.AskAge = IIf(chkAskAge.Checked, parseInt(txtAge.Text), 0)

            currComp.AskMembership = btnAskIfMember.Checked
            currComp.AutoDetectMember = btnAutoDetectMember.Checked
            currComp.AskMembershipNumber = btnAskMembershipNo.Checked

            currComp.AskClub = chkAskClub.Checked
            currComp.MemberThroughClub = (currComp.AskClub And btnTreatAsMember.Checked)
            currComp.ClubListOnly = (currComp.AskClub And chkClubListOnly.Checked)

            currComp.UseWebMenu = chkUseWebMenu.Checked

            currComp.HoldPrints = chkPrintHold.Checked

            currComp.ReturnPrints = chkPrintReturn.Checked

            currComp.InterestText = txtAtEnd.Text.Trim

            If logoChanged Then copyShowLogoToComp(lblLogo.Text)

            currComp.ProjectorResolutionX = parseInt(txtResX.Text)
            currComp.ProjectorResolutionY = parseInt(txtResY.Text)
            If btnOversizeIgnore.Checked Then currComp.DefaultOversizeAction = "I"
            If btnOversizeAsk.Checked Then currComp.DefaultOversizeAction = "A"
            If btnOversizeReject.Checked Then currComp.DefaultOversizeAction = "R"

            currComp.MaxClasses = parseInt(txtMaxClasses.Text)
            currComp.MaxEntries = parseInt(txtMaxEntries.Text)
            currComp.ReviewDynamic = chkWebJudging.Checked
            currComp.StatusPage = chkStatusPage.Checked

            If appIsExhibition Then
                currComp.JudgeViaWeb = chkJudgeViaWeb.Checked
                ' These codes match those read back on load: 0 competition, 1 medium, 2 class.
                If btnSeqComp.Checked = True Then currComp.idSequence = 0
                If btnSeqMedium.Checked = True Then currComp.idSequence = 1
                If btnSeqClass.Checked = True Then currComp.idSequence = 2

            Else
                currComp.JudgeName = txtJudge.Text
                currComp.IsInterclub = btnInterClub.Checked
                currComp.IsMembersOnly = btnMembers.Checked
                ' Stored negated, matching the load.
                currComp.IgnoreClub = Not chkRecordClub.Checked
            End If

            currComp.MaxTextLength = parseInt(txtMaxTitleChars.Text)

            currComp.MaxHonours = cboHonours.SelectedIndex

            currComp.RulesCompliance = chkComply.Checked

            currComp.TidyTitleText = chkTidyTitles.Checked

            ' Defaults to "N" when neither Yes nor Optional is chosen.
            currComp.RequirePwd = "N"
            If btnPwdYes.Checked Then currComp.RequirePwd = "Y"
            If btnPwdOptional.Checked Then currComp.RequirePwd = "O"
            currComp.RetainPwd = chkRetain.Checked

            currComp.ImageFolder = lblImageFolder.Text

            currComp = Nothing

            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub cmdRename_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRename.Click
        getCompName()
        lblCompName.Text = currComp.Name
    End Sub

    Private Sub cmdBrowseLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowseLogo.Click
        If getShowLogo(lblLogo.Text) Then logoChanged = True
    End Sub

    Private Sub cmdBrowseImageFolder_Click(sender As Object, e As EventArgs) Handles cmdBrowseImageFolder.Click
        currComp.ImageFolder = getFolder("Locate a folder to hold the image files", True,
                                         IIf(FileIO.FileSystem.DirectoryExists(currComp.ImageFolder), currComp.ImageFolder, currComp.CompFilePath))
        lblImageFolder.Text = currComp.ImageFolder
    End Sub

    Private Sub cmdChangeDescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdChangeDescription.Click
        Dim frm As New frmUpdateDescription
        With frm
            .lblTypeLit.Text = setCompOrEx("Competition description/rules")
            .target = currComp
            .dType = "rules"
        End With
        showForm(frm, True)
        lblDescription.Text = currComp.Description
    End Sub

    Private Sub cmdMore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMore.Click
        Dim frm As New frmUpdateMore
        ' This passes the unsaved interclub choice, not the stored one.
        frm.isInterclub = btnInterClub.Checked
        showForm(frm, False)
    End Sub

    Private Sub cmdMediumAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMediumAdd.Click

        If showForm(New frmNewMedium, True) = Windows.Forms.DialogResult.OK Then updateMedium(currMedium)
        resetForm()

    End Sub

    Private Sub cmdMediumUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMediumUpdate.Click
        If dgvMedia.SelectedRows.Count > 0 Then updateMedium(dgvMedia.SelectedRows(0).Tag)

    End Sub

    Private Sub cmdMediumDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMediumDelete.Click
        If dgvMedia.SelectedRows.Count = 0 Then Exit Sub

        If MsgBox("Are you sure you want to delete " & dgvMedia.SelectedRows(0).Cells("colMedium").Value, MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then Exit Sub

        With dgvMedia.SelectedRows(0).Tag
            ' Removing a medium that has entries needs a second confirmation, because it also
            ' strips that medium from every entrant.
            If .hasEntry Then
                If MsgBox("This medium has entries - deleting the medium will also delete the entries. Continue?",
                          MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then Exit Sub
                Me.Cursor = Cursors.WaitCursor
                For Each ent In currEntrantList
                    Dim medRef As clsMedium = ent.findMedium(.name)
                    If medRef IsNot Nothing Then ent.MediumList.Remove(medRef)
                Next

                ' The entrant file is rewritten at once. Cancelling this dialog afterwards does
                ' not restore the removed entries.
                exportProperties(currEntrantList, currComp.entrantsFilePath, False, False, False)
                Me.Cursor = Cursors.Default
            End If
        End With

        ' The medium is removed by grid row index, so grid order and MediumList order must stay
        ' the same. moveRow keeps them in step.
        currComp.MediumList.RemoveAt(dgvMedia.SelectedRows(0).Index)
        dgvMedia.Rows.RemoveAt(dgvMedia.SelectedRows(0).Index)

        resetForm()

    End Sub

    Private Sub dgvMedia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMedia.SelectionChanged
        cmdMediumUpdate.Enabled = dgvMedia.SelectedRows.Count > 0
        cmdMediumDelete.Enabled = cmdMediumUpdate.Enabled
        pnlArrows.Enabled = cmdMediumUpdate.Enabled

    End Sub

    Private Sub dgvMedia_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMedia.CellContentDoubleClick
        ' A row index of -1 is the header row.
        If e.RowIndex > -1 Then updateMedium(Me.dgvMedia.Rows(e.RowIndex).Tag)

    End Sub

    Private Sub updateMedium(ByVal med As clsMedium)
        ' this sub completes all updates to media
        currMedium = med

        showForm(New frmUpdateMedium, True)

        ' Reload the media datagrid
        setDGVmedia()
    End Sub

    Private Sub cmdSummary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSummary.Click
        showForm(New frmSummary, False)
    End Sub

    Private Sub cmdUpdateCSS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateCSS.Click
        If optOrgID = "" Then
            MsgBox("First set your organisation code with ""Update FTP settings""", , appTitle)
            Exit Sub
        End If
        ' The theme is pushed into the competition before the CSS form opens and read back
        ' afterwards, so a choice made there shows in the combo.
        currComp.Theme = cboTheme.Text
        showForm(New frmUpdateCss, False)
        cboTheme.Text = currComp.Theme
    End Sub

    Private Sub chkAskAge_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAskAge.CheckedChanged
        txtAge.Enabled = chkAskAge.Checked
    End Sub

    Private Sub chkAskClub_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAskClub.CheckedChanged
        btnTreatAsMember.Visible = chkAskClub.Checked
        chkClubListOnly.Visible = chkAskClub.Checked
    End Sub

    Private Sub pbUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbUp.Click
        ' This relies on a selected row. The arrow panel is disabled when there is none.
        Dim targetRow As Integer = dgvMedia.SelectedRows(0).Index - 1

        If targetRow >= 0 Then moveRow(targetRow, dgvMedia.SelectedRows(0))

    End Sub

    Private Sub pbDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbDown.Click
        Dim targetRow As Integer = dgvMedia.SelectedRows(0).Index + 1

        If targetRow <= dgvMedia.RowCount - 1 Then moveRow(targetRow, dgvMedia.SelectedRows(0))

    End Sub

    ''' <summary>
    ''' The grid row and the MediumList item move together so their indexes stay aligned. The moved
    ''' row is then reselected so the arrows keep acting on it.
    ''' </summary>
    Private Sub moveRow(ByVal toRow As Integer, ByVal row As DataGridViewRow)
        dgvMedia.Rows.Remove(row)
        dgvMedia.Rows.Insert(toRow, row)
        currComp.MediumList.Remove(row.Tag)
        currComp.MediumList.Insert(toRow, row.Tag)
        dgvMedia.Rows(toRow).Selected = True

    End Sub

    Private Sub setWeb()
        Dim currComp As clsCompetition = modPCS_Common.currComp
        lblPCSEntryURL.Text = optPCSServer & "?org=" & optOrgID
        lblEmail.Text = "Email messags sent from " & optOrgID & "@" & optPCSServer & " - replies forwarded to " & optClubQueryEmail &
                        IIf(optAdditonalEmails <> "", " and " & setPlural(optAdditonalEmails.Count, "other", "", True, False), "")

        ' Without a query email of its own, the competition shows the organisation's address on
        ' the entry server.
        If currComp.QueryEmail = "" Then
            txtQueryEmail.Text = optOrgID & "@" & optPCSServer
        Else
            txtQueryEmail.Text = currComp.QueryEmail
        End If
        txtDownloadBackup.Text = optDownloadBackupFolder
        pnlCountry.Visible = appIsExhibition
        chkHomeFirst.Checked = currComp.homeCountryFirst
        chkRegions.Checked = currComp.UKasRegions

        currComp = Nothing
    End Sub

End Class

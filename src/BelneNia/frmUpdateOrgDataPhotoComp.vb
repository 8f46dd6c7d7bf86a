' Loads organisation-wide settings from global option variables into this form on Load, adds the
' known clubs on Shown, checks individual fields as focus leaves them, and on Apply writes every
' control back to the options before calling exportPCSoptions and closing. The inProcess flag is
' shared by Load and the file-type checkbox handler so that restoring the ticks does not rebuild
' the preferred-type combo from its still-empty text. currClub is shared by Shown, the club-name
' and club-code Validating handlers and Apply, and decides whether a typed code clashes with
' another club. Option Compare Text makes every =/<> string comparison here case-insensitive,
' including the time-zone ID match and the organisation-code change check.
Option Compare Text
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Public Class frmUpdateOrgDataPhotoComp
    Private Sub frmOrganisationData_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        currMedium = Nothing
        txtOrgCode.Text = optPCSentryFTPUserID
        txtEntryPassword.UseSystemPasswordChar = optHidePasswords
        ' The stored password is keyed by the FTP user ID, so it only decrypts while that ID is
        ' unchanged; Apply re-encrypts it under the new ID.
        txtEntryPassword.Text = Decrypt(optPCSentryFTPPassword, optPCSentryFTPUserID)
        ' Addresses are stored on one line with "|" between lines; Apply converts the CRLFs back.
        txtClubAddress.Text = optClubAddress.Replace("|", vbCrLf)
        addCountries(cboCountry)
        setCboFromValue(cboCountry, optClubHomeCountry)
        Dim tzList As ReadOnlyCollection(Of TimeZoneInfo) = TimeZoneInfo.GetSystemTimeZones()
        cboTimeZone.DataSource = tzList
        ' An empty stored zone means "whatever the local zone is", so a settings file saved on one
        ' machine follows the local zone of the next.
        Dim useID As String = optClubTimeZone
        If useID = "" Then
            useID = TimeZoneInfo.Local.Id
        End If
        Dim i As Integer
        ' Matches by zone ID, not by display name. If no zone matches, the combo keeps its default
        ' selection from the data binding.
        For i = 0 To tzList.Count - 1
            If cboTimeZone.Items(i).ID = useID Then
                cboTimeZone.SelectedIndex = i
                Exit For
            End If
        Next
        txtWebSite.Text = optClubWebSite
        lblLogo.Text = optClubShowLogo
        ' -1 marks "no day stored", and the combo is left as it is.
        If optClubDayOfWeek <> -1 Then cboDayOfWeek.SelectedIndex = optClubDayOfWeek
        txtLeadTime.Text = optClubEntryLeadTime
        ' A zero score leaves the box blank, which the tooltip describes as "not scoring".
        If optClubMaxScore > 0 Then txtScore.Text = optClubMaxScore
        chkHalfMarks.Checked = optClubUseHalfMarks
        chkWarnIfUnpaid.Checked = optWarnIfUnpaid
        setSequenceControls(grpDefaultSeq.Controls, ToolTip)
        chkShowHalves.Checked = sequenceHasBreak(optClubDefaultSequence)
        inProcess = True
        ' The stored list is a plain concatenation with no separator, e.g. ".jpg.png", so a
        ' substring search is enough.
        If optClubValidFileTypes.IndexOf(".jpg", StringComparison.OrdinalIgnoreCase) > -1 Then
            chkJpg.Checked = True
        End If
        If optClubValidFileTypes.IndexOf(".tif", StringComparison.OrdinalIgnoreCase) > -1 Then
            chkTif.Checked = True
        End If
        If optClubValidFileTypes.IndexOf(".png", StringComparison.OrdinalIgnoreCase) > -1 Then
            chkPng.Checked = True
        End If
        If optClubValidFileTypes.IndexOf(".gif", StringComparison.OrdinalIgnoreCase) > -1 Then
            chkGif.Checked = True
        End If
        If optClubValidFileTypes.IndexOf(".bmp", StringComparison.OrdinalIgnoreCase) > -1 Then
            chkBmp.Checked = True
        End If
        setCboPref(optClubPreferredFileType)
        inProcess = False

        If optClubProjectorResolutionX > 0 Then txtResX.Text = optClubProjectorResolutionX
        If optClubProjectorResolutionY > 0 Then txtResY.Text = optClubProjectorResolutionY
        If optClubMaxFileSize > 0 Then txtMaxFileSize.Text = optClubMaxFileSize
        setTooltips()
    End Sub
    Private Sub frmUpdateOrganisationData_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        ' Runs on Shown, after Load, so the club list is added once the form is visible.
        For Each c As clsClub In clubList
            cboClubs.Items.Add(c)
        Next
        currClub = findClubByName(optHomeClubName)
        ' An unknown home club name is still put in the combo text, so it is kept on Apply.
        ' currClub stays Nothing, so any code already allocated to another club will be refused.
        If currClub Is Nothing Then
            cboClubs.Text = optHomeClubName
        Else
            setCboFromValue(cboClubs, optHomeClubName)
            txtClubCode.Text = currClub.Code
        End If
    End Sub
    Private Sub cmdBrowseLogo_Click(sender As System.Object, e As System.EventArgs) Handles cmdBrowseLogo.Click
        getShowLogo(lblLogo.Text)
    End Sub
    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub cmdApply_Click(sender As System.Object, e As System.EventArgs) Handles cmdApply.Click
        isInvalid(cboClubs.Text, "Club or organisation name", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, True)
        isInvalid(cboCountry.Text, "Your country", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False)
        If hasError Then Return
        Me.Cursor = Cursors.WaitCursor
        cmdApply.Enabled = False
        ' Compared before optOrgID is overwritten, so the message appears only when the trimmed
        ' code differs from the saved one (ignoring case).
        If txtOrgCode.Text.Trim <> optOrgID Then
            MsgBox(setCompOrEx("PhotoComp will send emails on your behalf." & vbCr & "You also need to use ""PhotoComp settings"" to set your email address for replies in the ""Email"" tab"), , appTitle)
        End If
        ' Finally restores the cursor and button even if an assignment or the export throws. In
        ' that case Close is never reached and the form stays open.
        Try
            optHomeClubName = cboClubs.Text
            optOrgID = txtOrgCode.Text.Trim
            ' The user ID must be updated before Encrypt so the password is keyed by the same ID
            ' that Load will pass to Decrypt.
            optPCSentryFTPUserID = optOrgID
            optPCSentryFTPPassword = Encrypt(txtEntryPassword.Text.Trim, optPCSentryFTPUserID)
            Dim addr As String = txtClubAddress.Text.Replace(vbCrLf, "|")
            'only reformat if not already set
            If optClubAddress = "" Then
                optClubAddress = formatAddress(addr, cboCountry.Text)
            Else
                optClubAddress = addr
            End If
            optClubHomeCountry = cboCountry.Text
            ' The club becomes currClub, so the code check on leaving the form accepts its own code.
            currClub = getClub(cboClubs.Text, txtClubCode.Text, cboCountry.Text)
            currClub.Code = txtClubCode.Text
            ' Saving "" when the chosen zone is the local one keeps the setting tied to the local
            ' zone (see Load).
            optClubTimeZone = IIf(cboTimeZone.SelectedItem.id = TimeZoneInfo.Local.Id, "", cboTimeZone.SelectedItem.id)
            optClubWebSite = txtWebSite.Text.Trim
            optClubShowLogo = lblLogo.Text
            optClubDayOfWeek = cboDayOfWeek.SelectedIndex
            optClubEntryLeadTime = parseInt(txtLeadTime.Text)
            optWarnIfUnpaid = chkWarnIfUnpaid.Checked
            optClubMaxScore = parseInt(txtScore.Text)
            optClubUseHalfMarks = chkHalfMarks.Checked
            ' Rebuilt in the fixed order jpg, tif, png, gif, bmp, the same order setCboPref uses;
            ' ticking JPG and PNG gives ".jpg.png".
            optClubValidFileTypes = ""
            If chkJpg.Checked Then optClubValidFileTypes &= ".jpg"
            If chkTif.Checked Then optClubValidFileTypes &= ".tif"
            If chkPng.Checked Then optClubValidFileTypes &= ".png"
            If chkGif.Checked Then optClubValidFileTypes &= ".gif"
            If chkBmp.Checked Then optClubValidFileTypes &= ".bmp"
            optClubPreferredFileType = cboPreferredFileType.Text
            optClubProjectorResolutionX = parseInt(txtResX.Text)
            optClubProjectorResolutionY = parseInt(txtResY.Text)
            optClubMaxFileSize = parseSng(txtMaxFileSize.Text)
            ' Five combo indexes and a 0/1 halves flag concatenated as text. For example, indexes
            ' 1,0,2,1,0 with halves ticked give "102101". Load passes this string to
            ' sequenceHasBreak.
            optClubDefaultSequence = cboClubOption.SelectedIndex & cboClubPattern.SelectedIndex _
            & cboPhotographerOption.SelectedIndex & _
            cboPhotographerPattern.SelectedIndex & cboEntryOption.SelectedIndex & IIf(chkShowHalves.Checked, 1, 0)
            ' Options are exported before Close, so a failure here leaves the form open.
            exportPCSoptions(Nothing)
            Close()
        Finally
            Me.Cursor = Cursors.Default
            cmdApply.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves all five type checkboxes. It rebuilds the preferred-type choices and
    ''' passes the current selection as the wanted preference. The flag also stops re-entry while
    ''' the combo is being rebuilt.
    ''' </summary>
    Private Sub chkJpg_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkJpg.CheckedChanged, chkTif.CheckedChanged, chkPng.CheckedChanged, chkGif.CheckedChanged, chkBmp.CheckedChanged
        If Not inProcess Then
            inProcess = True
            setCboPref(cboPreferredFileType.Text)
            inProcess = False
        End If
    End Sub
    Dim prefTypes As String = ""
    ''' <summary>
    ''' Builds the ticked types in the same order as Apply and hands the list, plus the wanted
    ''' preference, to setPreferredTypeCombo.
    ''' </summary>
    Private Sub setCboPref(ByVal prefType As String)
        Dim types As String = ""
        If chkJpg.Checked Then types &= ".jpg"
        If chkTif.Checked Then types &= ".tif"
        If chkPng.Checked Then types &= ".png"
        If chkGif.Checked Then types &= ".gif"
        If chkBmp.Checked Then types &= ".bmp"
        setPreferredTypeCombo(cboPreferredFileType, types, prefType)
    End Sub
    ''' <summary>
    ''' Setting e.Cancel to isInvalid's result keeps focus in the box until the text passes. The
    ''' same pattern is used for each text box below.
    ''' </summary>
    Private Sub txtLeadTime_TextValidating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtLeadTime.Validating
        e.Cancel = isInvalid(txtLeadTime.Text, "Entry lead time", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False)
    End Sub
    Private Sub txtScore_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtScore.Validating
        e.Cancel = isInvalid(txtScore.Text, "The maximum score", True, False, False, 0, Nothing, Nothing, Nothing, False, False, False, False, True, False)
    End Sub
    Private Sub txtResX_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtResX.Validating, txtResX.Validating
        ' The horizontal check passes 4096 where the vertical check passes 2160. Apply still
        ' parses whatever text remains with parseInt.
        e.Cancel = isInvalid(txtResX.Text, "Horizontal resolution", True, False, False, 0, 4096, Nothing, Nothing, False, False, False, False, True, False)
    End Sub
    Private Sub txtResY_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtResY.Validating, txtResY.Validating
        e.Cancel = isInvalid(txtResY.Text, "Vertical resolution", True, False, False, 0, 2160, Nothing, Nothing, False, False, False, False, True, False)
    End Sub
    Private Sub txtMaxFileSize_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtMaxFileSize.Validating
        ' Apply reads this value with parseSng, so fractional sizes are kept.
        e.Cancel = isInvalid(txtMaxFileSize.Text, "Maximum file size", True, False, False, 0, 100, Nothing, Nothing, False, False, False, False, True, False)
    End Sub
    Private Sub txtWebSite_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtWebSite.Validating
        e.Cancel = isInvalid(txtWebSite.Text, "The web site address", True, False, False, Nothing, Nothing, Nothing, Nothing, False, True, False, False, True, False)
    End Sub
    ''' <summary>
    ''' Re-points currClub at the typed name. An unknown name clears both currClub and the code, so
    ''' a new club starts with no code.
    ''' </summary>
    Private Sub cboClubs_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cboClubs.Validating
        currClub = findClubByName(cboClubs.Text)
        If currClub IsNot Nothing Then
            txtClubCode.Text = currClub.Code
        Else
            txtClubCode.Text = ""
        End If
    End Sub
    Private Sub txtClubCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtClubCode.Validating
        ' An empty code is accepted without a lookup.
        If txtClubCode.Text <> "" Then
            ' The lookup uses the text as typed (comparison is case-insensitive under Option
            ' Compare Text), then the box is upper-cased for display and saving.
            Dim club As clsClub = findClubByCode(txtClubCode.Text)
            txtClubCode.Text = txtClubCode.Text.ToUpper
            If club IsNot Nothing Then
                ' This is a reference comparison. Finding the current club's own code passes, but
                ' a code held by any other club, including when currClub is Nothing, is refused
                ' and cleared, and focus stays in the box.
                If club IsNot currClub Then
                    MsgBox("This code has already been allocated to " & club.Name, vbInformation, appTitle)
                    txtClubCode.Text = ""
                    e.Cancel = True
                End If
            End If
        End If
    End Sub
    Private Sub cboClubOption_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboClubOption.SelectedIndexChanged
        ' Each sequence combo refreshes the dependent controls in grpDefaultSeq when its selection
        ' changes.
        setSequenceClubOption(grpDefaultSeq.Controls)
    End Sub

    Private Sub cboPhotographerOption_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboPhotographerOption.SelectedIndexChanged
        setSequenceEntrantOption(grpDefaultSeq.Controls)
    End Sub

    Private Sub cboEntryOption_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboEntryOption.SelectedIndexChanged
        setSequenceSample(grpDefaultSeq.Controls)
    End Sub
    Private Sub cmdAwards_Click(sender As System.Object, e As System.EventArgs) Handles cmdAwards.Click
        ' Opens the awards editor with updateMaster set.
        showForm(New frmDefineAwards With {.updateMaster = True}, False)
    End Sub
    ''' <summary>
    ''' Called last in Load, once the controls are filled.
    ''' </summary>
    Private Sub setTooltips()
        With ToolTip
            .SetToolTip(lblProjectorRes, "The resolution of your usual projector in pixels")
            .SetToolTip(lblMaxFileSize, "If images are too large, they will be converted to this size")
            .SetToolTip(lblClub, "Select or type your club or organisation's name")
            .SetToolTip(lblCountry, "Select or type your country")
            .SetToolTip(lblOrgCode, "This code is provided by LanmeVia when you have purchased a licence. You can use PhotoComp without it, but you can't use the web entry facilty and emails will not be sent")
            .SetToolTip(lblAbbreviatedName, "If you enter a code, it can be used in structured file names instead of the full name")
            .SetToolTip(lblDOW, "Used to predict competition dates")
            .SetToolTip(lblLogoLit, "Your logo to be displayed on the projector screen (on a black background)")
            .SetToolTip(lblLeadTime, "Used by the web entry form to close entries")
            .SetToolTip(lblScoring, "This is used by PhotoCompPresenter when it records scores" & vbCr & "You can change whether you score, and the maximum score for each class, in each class and competition.")
            .SetToolTip(chkWarnIfUnpaid, "Provide a warning if an entry is submitted by a member who has not paid their subscription")
            .SetToolTip(lblScore, "The maximum score in your usual type of competitions" & vbCr & "or leave blank or zero if you do not usually record scores")
            .SetToolTip(chkHalfMarks, "Tick the box if you usually score with half marks")
            .SetToolTip(lblWebSite, "The address of the club's web site")
            .SetToolTip(lblPermitted, "Tick the file types that are valid for your PDI competitions")
            .SetToolTip(lblPreferredFileType, "If images are resized, they will be converted to this type")
            .SetToolTip(chkShowHalves, "Split the show so that an equal number of images are shown in each half")
            .SetToolTip(lblClubOption, "The default presentation sequence of clubs in an interclub competition")

            .SetToolTip(lblClubPattern, "The pattern of repeats")
            .SetToolTip(lblPhotographerOption, "The default presentation sequence of entrants")
            .SetToolTip(lblPhotographerPattern, "The pattern of repeats")
            .SetToolTip(lblEntryOption, "The default presentation sequence of entries")
            .SetToolTip(lblSampleLit, "The pattern of repeats in your chosen sequence")


        End With
    End Sub
    Private Sub lnkShowAbout_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkShowAbout.LinkClicked
        showAbout("")
    End Sub
End Class

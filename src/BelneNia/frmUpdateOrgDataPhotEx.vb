' Loads the club's stored settings from shared option variables into this form, lets the user edit
' them, and on Apply validates, writes them back, exports them and closes. Load and Apply mirror
' each other: the address swaps "|" and line breaks, the password is decrypted and encrypted with
' the user ID, and file types are held as one joined extension string. A shared inProcess flag
' keeps the checkbox handler from rebuilding the preferred type combo while Load sets the boxes,
' and while a rebuild is already running.
Option Compare Text
Imports System.ComponentModel

Public Class frmUpdateOrgDataPhotEx

    Dim prefTypes As String = ""

    Private Sub frmOrganisationData_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' set up form
        currMedium = Nothing
        txtOrgName.Text = optHomeClubName
        txtOrgCode.Text = optPCSentryFTPUserID
        txtEntryPassword.UseSystemPasswordChar = optHidePasswords
        ' The stored password is keyed on the user ID, and Apply re-encrypts it with the new
        ' trimmed org code, so the key follows whatever code is saved.
        txtEntryPassword.Text = Decrypt(optPCSentryFTPPassword, optPCSentryFTPUserID)
        ' The address is stored as one line with "|" separators; the multiline box shows them as
        ' line breaks, and Apply reverses this.
        txtClubAddress.Text = optClubAddress.Replace("|", vbCrLf)
        addCountries(cboCountry)
        setCboFromValue(cboCountry, optClubHomeCountry)
        txtCCYSymbol.Text = optClubDefaultCCYsymbol
        txtCCYcode.Text = optClubDefaultCCYcode

        ' time zone
        Dim zones As ObjectModel.ReadOnlyCollection(Of TimeZoneInfo) = TimeZoneInfo.GetSystemTimeZones()
        cboTimeZone.DataSource = zones
        Dim seekId = optClubTimeZone
        ' An empty stored zone means the machine's local zone; Apply stores "" whenever the local
        ' zone is chosen, so that setting keeps following the machine.
        If seekId = "" Then seekId = TimeZoneInfo.Local.Id
        ' The combo items are the TimeZoneInfo objects from the data source, matched by Id; if
        ' none matches, the selection is left as it is.
        For i = 0 To zones.Count - 1
            If cboTimeZone.Items(i).ID = seekId Then
                cboTimeZone.SelectedIndex = i
                Exit For
            End If
        Next
        txtWebSite.Text = optClubWebSite
        lblLogo.Text = optClubShowLogo

        ' pdi specific
        inProcess = True
        ' Substring test on the joined list, for example ".jpg.png" ticks only Jpg and Png.
        If optClubValidFileTypes.IndexOf(".jpg", StringComparison.OrdinalIgnoreCase) > -1 Then chkJpg.Checked = True
        If optClubValidFileTypes.IndexOf(".tif", StringComparison.OrdinalIgnoreCase) > -1 Then chkTif.Checked = True
        If optClubValidFileTypes.IndexOf(".png", StringComparison.OrdinalIgnoreCase) > -1 Then chkPng.Checked = True
        If optClubValidFileTypes.IndexOf(".gif", StringComparison.OrdinalIgnoreCase) > -1 Then chkGif.Checked = True
        If optClubValidFileTypes.IndexOf(".bmp", StringComparison.OrdinalIgnoreCase) > -1 Then chkBmp.Checked = True
        ' The combo is built once here with the stored preferred type, because inProcess makes the
        ' checkbox handler skip its rebuilds above.
        setCboPref(optClubPreferredFileType)
        inProcess = False
        ' Values of zero or less leave the box as designed instead of showing 0.
        If optClubProjectorResolutionX > 0 Then txtResX.Text = optClubProjectorResolutionX
        If optClubProjectorResolutionY > 0 Then txtResY.Text = optClubProjectorResolutionY
        If optClubMaxFileSize > 0 Then txtMaxFileSize.Text = optClubMaxFileSize
        setTooltips()

    End Sub

    Private Sub cmdBrowseLogo_Click(sender As Object, e As EventArgs) Handles cmdBrowseLogo.Click
        getShowLogo(lblLogo.Text)
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click

        ' final validation - the validation should catch everything, but to prevent possible bugs.....
        isInvalid(txtOrgName.Text, "Organisation name", , , , , , , , , , , , , True)
        isInvalid(cboCountry.Text, "Your country")

        ' If hasError is set after the checks above, nothing is stored.
        If hasError Then Exit Sub
        Cursor = Cursors.WaitCursor
        cmdApply.Enabled = False
        ' The reminder shows whenever the entered code differs from the stored org ID, for example
        ' when it is entered for the first time.
        If txtOrgCode.Text.Trim() <> optOrgID Then
            MsgBox("PhotEx will send emails on your behalf." & vbCr &
                   "You also need to use ""PhotEx settings"" to set your email address for replies in the ""Email"" tab", vbOKOnly, appTitle)
        End If
        ' Finally restores the cursor and the button even if storing or export throws, but the
        ' exception itself is not caught here.
        Try
            ' store and export the options
            optHomeClubName = txtOrgName.Text
            optOrgID = txtOrgCode.Text.Trim()
            optPCSentryFTPUserID = optOrgID
            optPCSentryFTPPassword = Encrypt(txtEntryPassword.Text.Trim(), optPCSentryFTPUserID)
            Dim addr = txtClubAddress.Text.Replace(vbCrLf, "|")
            ' The address is reformatted only when none was stored before, using the newly selected
            ' country.
            If optClubAddress = "" Then
                optClubAddress = formatAddress(addr, cboCountry.Text)
            Else
                optClubAddress = addr
            End If
            optClubHomeCountry = cboCountry.Text
            optClubDefaultCCYsymbol = txtCCYSymbol.Text
            optClubDefaultCCYcode = txtCCYcode.Text
            optClubTimeZone = IIf(cboTimeZone.SelectedItem.id = TimeZoneInfo.Local.Id, "", cboTimeZone.SelectedItem.id)
            optClubWebSite = txtWebSite.Text.Trim()
            optClubShowLogo = lblLogo.Text

            ' pdi specific
            optClubValidFileTypes = ""
            ' Rebuilt in the fixed order jpg, tif, png, gif, bmp, so ticking Tif and Bmp stores
            ' ".tif.bmp", the form Load reads back.
            If chkJpg.Checked Then optClubValidFileTypes &= ".jpg"
            If chkTif.Checked Then optClubValidFileTypes &= ".tif"
            If chkPng.Checked Then optClubValidFileTypes &= ".png"
            If chkGif.Checked Then optClubValidFileTypes &= ".gif"
            If chkBmp.Checked Then optClubValidFileTypes &= ".bmp"

            optClubPreferredFileType = cboPreferredFileType.Text
            optClubProjectorResolutionX = parseInt(txtResX.Text)
            optClubProjectorResolutionY = parseInt(txtResY.Text)
            optClubMaxFileSize = parseSng(txtMaxFileSize.Text)


            ' Exports only after every option above has been assigned, and the form closes only if
            ' the export returns without throwing.
            exportPCSoptions(Nothing)
            Close()
        Finally
            Cursor = Cursors.Default
            cmdApply.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' One handler serves all five boxes and passes the current combo text, so a still-valid choice
    ''' can be kept.
    ''' </summary>
    Private Sub chkJpg_CheckedChanged(sender As Object, e As EventArgs) Handles chkPng.CheckedChanged, chkGif.CheckedChanged, chkBmp.CheckedChanged, chkTif.CheckedChanged, chkJpg.CheckedChanged
        ' set preferred type combo
        If inProcess = True Then Exit Sub
        inProcess = True
        setCboPref(cboPreferredFileType.Text)
        inProcess = False
    End Sub

    ''' <summary>
    ''' Builds the same joined type string as Apply, from the boxes as currently ticked, and leaves
    ''' filling and choosing to setPreferredTypeCombo.
    ''' </summary>
    Private Sub setCboPref(prefType As String)
        Dim types = ""
        If chkJpg.Checked Then types &= ".jpg"
        If chkTif.Checked Then types &= ".tif"
        If chkPng.Checked Then types &= ".png"
        If chkGif.Checked Then types &= ".gif"
        If chkBmp.Checked Then types &= ".bmp"
        setPreferredTypeCombo(cboPreferredFileType, types, prefType)

    End Sub

    Private Sub txtResX_Validating(sender As Object, e As CancelEventArgs) Handles txtResX.Validating, txtResX.Validating
        ' Setting Cancel keeps focus in the box, and the upper limit of 4096 is passed to
        ' isInvalid.
        e.Cancel = isInvalid(txtResX.Text, "Horizontal resolution", True, , , 0, 4096, , , , , , , True)

    End Sub

    Private Sub txtResY_Validating(sender As Object, e As CancelEventArgs) Handles txtResY.Validating, txtResY.Validating
        ' Same check as the horizontal value, with 2160 as the upper limit.
        e.Cancel = isInvalid(txtResY.Text, "Vertical resolution", True, , , 0, 2160, , , , , , , True)

    End Sub

    Private Sub txtMaxFileSize_Validating(sender As Object, e As CancelEventArgs) Handles txtMaxFileSize.Validating
        ' Same check with a range of 0 to 100.
        e.Cancel = isInvalid(txtMaxFileSize.Text, "Maximum file size", True, , , 0, 100, , , , , , , True)

    End Sub

    Private Sub txtWebSite_Validating(sender As Object, e As CancelEventArgs) Handles txtWebSite.Validating
        ' The web site address gets its own set of isInvalid options instead of a numeric range.
        e.Cancel = isInvalid(txtWebSite.Text, "The web site address", True, , , , , , , , True, , , True)

    End Sub

    ''' <summary>
    ''' Tooltips go on the labels, not on the input boxes.
    ''' </summary>
    Private Sub setTooltips()
        With ToolTip

            .SetToolTip(lblProjectorRes, "The resolution of your usual projector in pixels")
            .SetToolTip(lblMaxFileSize, "If images are too large, they will be converted to this size")
            .SetToolTip(lblOrgName, "Your organisation's name")
            .SetToolTip(lblCountry, "Select or type your country")
            .SetToolTip(lblOrgCode, "This code is provided by LanmeVia when you purchase a licence. You can use PhotEx without it, but you can't use the web entry facilty and emails will not be sent")
            .SetToolTip(lblLogoLit, "Your logo to be displayed on the projector screen (on a black background)")
            .SetToolTip(lblWebSite, "The address of the club's web site")
            .SetToolTip(lblPermitted, "Tick the file types that are valid for your PDI competitions")
            .SetToolTip(lblPreferredFileType, "If images are resized, they will be converted to this type")

        End With

    End Sub

    Private Sub lnkShowAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkShowAbout.LinkClicked
        ' Called with an empty string from the link label.
        showAbout("")
    End Sub

End Class

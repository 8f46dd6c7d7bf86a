' Edits the settings of the current competition held in currComp: Load copies its values into the
' controls, Shown warns about a long-past date and finishes the layout, and Apply checks the
' screen and writes the values back before closing with OK, while Cancel closes without that final
' write. Some buttons change currComp at once instead, such as the image folder, the media, the
' early-bird and group discounts and the fee check, which stores the fees tab. The fees tab exists
' only for an exhibition; its three currency columns are reached by name through findControl, with
' feeBoxes pairing each fee box prefix with the competition list it fills. The web and status tabs
' test the upload login and push a status page.
Option Compare Text
Imports System.IO
Imports FluentFTP
Imports BelneNia.modCommon
Imports BelneNia.modPCS_Common
Imports BelneNia.modFormControl
Imports BelneNia.modEnhancedForm
Imports BelneNia.modDataGridView
Imports BelneNia.modButtons
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmUpdateCompetition
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdStatusFTPTest As Windows.Forms.Button
    Friend WithEvents pnlStatusURL As Windows.Forms.Panel
    Friend WithEvents cmdStatusURLCopy As Windows.Forms.Button
    Friend WithEvents lblStatusPage As Windows.Forms.Label
    Friend WithEvents cmdStatusReset As Windows.Forms.Button
    Friend WithEvents cmdEBFees As Windows.Forms.Button
    Friend WithEvents Label6 As Windows.Forms.Label

    Dim dateChangeOK As Boolean                     'changes are allowed to teh dates when creating a competition, but not when it is running
    Dim groupDiscountCmdLoc As Integer              'last location of the group discount button on the screen
    Dim checkFeesForm As frmCheckFees               'instance of the fee-checking form
    Dim statusURL As String                         'base URI for status page
    Dim logoChanged As Boolean                      'becomes true if a new logo file is selected

    ''' <summary>
    ''' The fee text boxes of each currency column n (1 to 3) and the competition's fee list each
    ''' fills: for example txtFirstCCY2 holds FeeFirst(2).
    ''' </summary>
    Private ReadOnly feeBoxes As String(,) = {{"txtFirstCCY", "FeeFirst"}, {"txtAddCCY", "FeeClass"}, {"txtMinCCY", "FeeMin"},
        {"txtMaxCCY", "FeeMax"}, {"txtSupCCY", "FeeSupplement"}, {"txtOnePAllCCY", "FeePrintOne"}, {"txtAllPAllCCY", "FeePrintAny"},
        {"txtOnePHomeCCY", "FeePrintOneHome"}, {"txtAllPHomeCCY", "FeePrintAnyHome"}}

    ''' <summary>
    ''' Called once, at the end of Load, after every control has been filled.
    ''' </summary>
    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(cmdRename, setCompOrEx("Change the short name of the competition"))
            .SetToolTip(cmdChangeDescription, setCompOrEx("Change the description or rules of the competition"))
            .SetToolTip(cmdBrowseLogo, "Choose the logo shown with the competition")
            .SetToolTip(cmdBrowseImageFolder, "Choose the folder that holds the image files")
            .SetToolTip(dgvMedia, "Double click a medium to update it and its classes")
            .SetToolTip(cmdSummary, "Show a summary of the awards")
            .SetToolTip(cmdMore, "Set the options of an inter-group competition")
            .SetToolTip(pnlCCY, "The symbol (such as £) and the three-letter code (such as GBP) of each currency in which fees are taken")
            .SetToolTip(cmdEBFees, "Set a date up to which entries cost less, and the early-bird fee in each currency")
            .SetToolTip(cmdGroupDiscount, "Set the discounts for groups: the size of group from which each applies and the discount")
            .SetToolTip(lnkCalcMemberDiscount, "Work out the discount from the fee a member pays")
            .SetToolTip(lnkCalcAgeDiscount, "Work out the discount from the fee a young person pays")
            .SetToolTip(cmdUpdatePay, "Set the details of the ways to pay")
            .SetToolTip(cmdCheckFees, "Work out the fee of a test entrant with these fees")
            .SetToolTip(cmdClearFees, "Clear every fee and discount")
            .SetToolTip(cmdWebFTPTest, "Test the connection to the web site")
            .SetToolTip(cmdBackupFolder, "Choose the folder for downloaded entries and backups")
            .SetToolTip(cmdStatusFTPTest, "Upload a test status page")
            .SetToolTip(cmdStatusReset, "Upload a status page that shows no entrants")
            .SetToolTip(cmdStatusURLCopy, "Copy the address of the status page")
            .SetToolTip(cmdApply, setCompOrEx("Save the changes to the competition"))
            .SetToolTip(cmdCancel, "Discard the changes")
        End With
    End Sub

    ''' <summary>
    ''' One row per medium of the competition, in MediumList order, with the medium in its Tag.
    ''' </summary>
    Private Sub setDGVmedia()
        ' The grid is rebuilt from scratch, so it can follow any change to the media; each row's
        ' Tag holds the clsMedium itself, which update, delete and the arrow buttons use instead
        ' of looking the medium up by name. Row index and MediumList index stay equal because rows
        ' are added in list order and moveRow and delete change both together.
        dgvMedia.Rows.Clear()
        For Each med As clsMedium In currComp.MediumList
            ' The second column lists the medium's class names joined by ", ", such as "Open,
            ' Nature"; a medium with no classes gets an empty cell.
            Dim row As Integer = dgvMedia.Rows.Add(med.Name, String.Join(", ", med.ClassList.Select(Function(c) c.Name)))
            dgvMedia.Rows(row).Tag = med
        Next
    End Sub

    ''' <summary>
    ''' Fills the fees tab: up to three currencies, the fees in each, the offers and their fees, the
    ''' fee basis, the discounts, the group discounts and the ways to pay. The early-bird fees are
    ''' kept by frmEB. Changing a currency or a way to pay redraws the tab.
    ''' </summary>
    Private Sub LoadFees()
        ' Column n takes CCYList(n - 1) because that list is zero-based, while the fee Collections
        ' returned by getProperty are one-based, so fees(n) is the fee of column n. A list shorter
        ' than n leaves the box as it is, so a competition with two currencies leaves column 3
        ' blank.
        With currComp
            ' No more than three currencies are ever shown; with none this loop is skipped and
            ' every fee box stays blank.
            For n As Integer = 1 To Math.Min(3, .CCYList.Count)
                Me.findControl("txtCCYs" & n).Text = .CCYList(n - 1).Symbol
                Me.findControl("txtCCYc" & n).Text = .CCYList(n - 1).Code
                For f As Integer = 0 To feeBoxes.GetUpperBound(0)
                    Dim fees As Collection = .getProperty(feeBoxes(f, 1))
                    If n <= fees.Count Then Me.findControl(feeBoxes(f, 0) & n).Text = fees(n)
                Next
                ' Offer fees live inside each offer, one entry per currency, so offer 2's fee in
                ' currency 1 goes to txtOff2AllCCY1.
                For o As Integer = 1 To Math.Min(3, .OfferList.Count)
                    If n <= .OfferList(o - 1).Fee.Count Then Me.findControl("txtOff" & o & "AllCCY" & n).Text = .OfferList(o - 1).Fee(n)
                    If n <= .OfferList(o - 1).FeeHome.Count Then Me.findControl("txtOff" & o & "HomeCCY" & n).Text = .OfferList(o - 1).FeeHome(n)
                Next
            Next
            ' Offer texts are loaded outside the currency loop, so offers are labelled even with
            ' no currencies; feesShown later opens an offer's fee boxes only when this label is
            ' not blank.
            For o As Integer = 1 To Math.Min(3, .OfferList.Count)
                Me.findControl("lblOffer" & o & "Text").Text = .OfferList(o - 1).getText
            Next
            btnFeeBasisEntry.Checked = .FeePerEntry
            btnFeeBasisClass.Checked = Not .FeePerEntry
            ' A zero discount is left blank rather than shown as 0.
            If .MemberDiscount > 0 Then txtMemberDiscount.Text = .MemberDiscount
            If .AgeDiscount > 0 Then txtAgeDiscount.Text = .AgeDiscount
            chkPayByCC.Checked = .PayByCC
            chkPayByPayPal.Checked = .PayByPayPal
            chkPayByCash.Checked = .PayByCash
            chkPayByOther.Checked = .PayByOther
        End With
        lblGroup.Text = groupDiscountText()
        ' The handlers are attached only after every box is filled, so filling the tab does not
        ' call feesShown once per change; LoadFees runs once, from Load, so each handler is
        ' attached once. Only the symbol boxes redraw the tab, as the symbol alone decides whether
        ' a column is in use.
        For n As Integer = 1 To 3
            AddHandler Me.findControl("txtCCYs" & n).TextChanged, AddressOf feesChanged
        Next
        ' Cash is left out because cmdUpdatePay's visibility depends only on the other three ways
        ' to pay.
        For Each chk As CheckBox In {chkPayByCC, chkPayByPayPal, chkPayByOther}
            AddHandler chk.CheckedChanged, AddressOf feesChanged
        Next
    End Sub

    ''' <summary>
    ''' Shared handler for the currency symbol boxes and the pay check boxes.
    ''' </summary>
    Private Sub feesChanged(sender As Object, e As EventArgs)
        feesShown()
    End Sub

    ''' <summary>
    ''' Heads each fee column with its currency symbol and opens the fee boxes of each currency that
    ''' has one; a currency can be given only after the one before it. An offer's fees open once
    ''' the offer has a text. The home columns are headed with the country chosen on the first tab,
    ''' and the details of the ways to pay can be given once a way that needs them is ticked.
    ''' </summary>
    Private Sub feesShown()
        ' Without an exhibition Load has removed the fees tab, so there is nothing to draw.
        If Not appIsExhibition Then Exit Sub
        ' Worked case: symbols "£", "" and "$" give column 1 used; column 2 keeps its symbol box
        ' open, as the one after a used column, but its fees closed; column 3 has previousUsed
        ' False, so even its symbol box is closed and "$" is ignored, as gatherAllFees also stops
        ' at the first blank symbol.
        Dim previousUsed As Boolean = True
        For n As Integer = 1 To 3
            Dim symbol As String = Me.findControl("txtCCYs" & n).Text.Trim
            Dim used As Boolean = previousUsed AndAlso symbol <> ""
            Me.findControl("txtCCYs" & n).Enabled = previousUsed
            Me.findControl("txtCCYc" & n).Enabled = previousUsed
            For Each lbl In {"lblFeeHomeCCY", "lblFeeAllCCY"}
                ' Both heading labels of the column show the symbol, or nothing for an unused
                ' column; cmdEBFees tests lblFeeAllCCY1 to see whether any currency is given.
                Me.findControl(lbl & n).Text = IIf(used, symbol, "")
            Next
            For f As Integer = 0 To feeBoxes.GetUpperBound(0)
                Me.findControl(feeBoxes(f, 0) & n).Enabled = used
            Next
            For o As Integer = 1 To 3
                ' An offer counts as given when its label, set in LoadFees or cmdChangeOffer, is
                ' not blank.
                Dim offered As Boolean = used AndAlso Me.findControl("lblOffer" & o & "Text").Text <> ""
                Me.findControl("txtOff" & o & "AllCCY" & n).Enabled = offered
                Me.findControl("txtOff" & o & "HomeCCY" & n).Enabled = offered
            Next
            previousUsed = used
        Next
        ' A blank country leaves the previous heading in place.
        If cboCountry.Text <> "" Then lblHomeCountry.Text = cboCountry.Text
        cmdUpdatePay.Visible = chkPayByCC.Checked OrElse chkPayByPayPal.Checked OrElse chkPayByOther.Checked
    End Sub

    ''' <summary>
    ''' Checks and stores the fees tab. A currency needs a symbol and a code, every fee must be a
    ''' number and the discounts percentages. Returns False, storing nothing, on an error.
    ''' </summary>
    Private Function gatherAllFees() As Boolean
        ' The checks are joined with Or, not OrElse, so every box is checked and every error
        ' reported in one pass instead of stopping at the first.
        Dim bad As Boolean = False
        Dim ccyCount As Integer = 0
        For n As Integer = 1 To 3
            Dim symbol As String = Me.findControl("txtCCYs" & n).Text.Trim
            ' Currencies end at the first blank symbol; ccyCount then holds the number of the last
            ' column read, so with symbols in columns 1 and 2 and column 3 blank it is 2 and only
            ' those two columns are checked and stored.
            If symbol = "" Then Exit For
            bad = isInvalid(Me.findControl("txtCCYc" & n).Text, "The currency code for " & symbol, True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False) Or bad
            For f As Integer = 0 To feeBoxes.GetUpperBound(0)
                bad = isInvalid(Me.findControl(feeBoxes(f, 0) & n).Text, "A fee in " & symbol, True, False, False, 0, Nothing, Nothing, Nothing, False, False, False, False, True, False) Or bad
            Next
            ' All three offers are checked in each used column, whether or not the offer has a
            ' text.
            For o As Integer = 1 To 3
                For Each box In {"txtOff" & o & "AllCCY" & n, "txtOff" & o & "HomeCCY" & n}
                    bad = isInvalid(Me.findControl(box).Text, "The fee of offer " & o & " in " & symbol, True, False, False, 0, Nothing, Nothing, Nothing, False, False, False, False, True, False) Or bad
                Next
            Next
            ccyCount = n
        Next
        bad = isInvalid(txtMemberDiscount.Text, "The member's discount", True, False, False, 0, 100, Nothing, Nothing, False, False, False, False, True, False) Or bad
        bad = isInvalid(txtAgeDiscount.Text, "The young person's discount", True, False, False, 0, 100, Nothing, Nothing, False, False, False, False, True, False) Or bad
        ' Nothing in currComp has been changed up to here, so a failed check leaves the
        ' competition as it was.
        If bad Then Return False

        With currComp
            ' The lists are cleared and refilled, so the currencies and each fee list end up with
            ' ccyCount entries; a currency removed on screen is dropped from every list.
            .CCYList.Clear()
            For n As Integer = 1 To ccyCount
                ' Codes are stored in capitals, so "gbp" becomes "GBP".
                .CCYList.Add(New clsCCY(Nothing) With {.Symbol = Me.findControl("txtCCYs" & n).Text.Trim, .Code = Me.findControl("txtCCYc" & n).Text.Trim.ToUpper})
            Next
            For f As Integer = 0 To feeBoxes.GetUpperBound(0)
                Dim fees As Collection = .getProperty(feeBoxes(f, 1))
                fees.Clear()
                For n As Integer = 1 To ccyCount
                    fees.Add(Me.findControl(feeBoxes(f, 0) & n).Text.Trim)
                Next
            Next
            ' Offers past the third are not touched; their fees are neither shown nor stored by
            ' this form.
            For o As Integer = 1 To Math.Min(3, .OfferList.Count)
                .OfferList(o - 1).Fee.Clear()
                .OfferList(o - 1).FeeHome.Clear()
                For n As Integer = 1 To ccyCount
                    .OfferList(o - 1).Fee.Add(Me.findControl("txtOff" & o & "AllCCY" & n).Text.Trim)
                    .OfferList(o - 1).FeeHome.Add(Me.findControl("txtOff" & o & "HomeCCY" & n).Text.Trim)
                Next
            Next
            .FeePerEntry = btnFeeBasisEntry.Checked
            .MemberDiscount = parseSng(txtMemberDiscount.Text)
            .AgeDiscount = parseSng(txtAgeDiscount.Text)
            .PayByCC = chkPayByCC.Checked
            .PayByPayPal = chkPayByPayPal.Checked
            .PayByCash = chkPayByCash.Checked
            .PayByOther = chkPayByOther.Checked
        End With
        Return True
    End Function

    ''' <summary>
    ''' The group discounts as the size of group from which each applies and its discount, such as
    ''' "5=10% 10=15%".
    ''' </summary>
    Private Function groupDiscountText() As String
        ' Levels with thresholds 5 and 10 and discounts 10 and 15 give "5=10% 10=15%", the same
        ' form cmdGroupDiscount parses, so this text can be offered back as the default answer; no
        ' levels give an empty string.
        Return String.Join(" ", currComp.GroupFeeList.Select(Function(g) g.Threshold & "=" & g.Discount & "%"))
    End Function

    ''' <summary>
    ''' Checks and stores the web tab: the competition's query address, the countries' order and
    ''' the download/backup folder. Returns False when the address is not valid.
    ''' </summary>
    Private Function gatherWeb() As Boolean
        ' The organisation's own address on the entry server is shown when the competition has
        ' none of its own; it is neither checked (the server may be given as a web address) nor
        ' stored.
        Dim address As String = txtQueryEmail.Text.Trim
        ' The default shown by setWeb is recognised by rebuilding the same string, so leaving it
        ' untouched stores a blank, as does clearing the box.
        If address = "" OrElse address = optOrgID & "@" & optPCSServer Then
            currComp.QueryEmail = ""
        ElseIf isInvalid(address, "The email address for queries", True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, False, False) Then
            Return False
        Else
            currComp.QueryEmail = address
        End If
        currComp.HomeCountryFirst = chkHomeFirst.Checked
        currComp.UKasRegions = chkRegions.Checked
        ' The folder is a setting of this machine, kept with the machine's options.
        If txtDownloadBackup.Text.Trim <> optDownloadBackupFolder Then
            optDownloadBackupFolder = txtDownloadBackup.Text.Trim
            exportMachineSpecific_Options(appFamilyFolder("Machine-Specific_options.xml"))
        End If
        Return True
    End Function

    ''' <summary>
    ''' FIAP and PSA patronage are kept as soon as they are ticked.
    ''' </summary>
    Private Sub chkFIAPPSA_CheckedChanged(sender As Object, e As EventArgs)
        ' Both flags are copied on a change of either box; Load attaches this handler only after
        ' setting the boxes, so loading does not write them back.
        currComp.IsFIAP = chkIsFIAP.Checked
        currComp.IsPSA = chkIsPSA.Checked
    End Sub

    ''' <summary>
    ''' Judging via the web needs the images left on the web.
    ''' </summary>
    Private Sub chkJudgeViaWeb_CheckedChanged(sender As Object, e As EventArgs)
        ' Unticking judging via the web leaves chkWebJudging as it is.
        If chkJudgeViaWeb.Checked Then chkWebJudging.Checked = True
    End Sub

    ''' <summary>
    ''' Entries close no later than the competition date.
    ''' </summary>
    Private Sub calComp_ValueChanged(sender As Object, e As EventArgs)
        ' Attached in Shown, after Load has set both dates, so the clamp follows only the user's
        ' changes: moving the competition date before the closing date pulls the closing date back
        ' to it.
        If calClose.Value > calComp.Value Then calClose.Value = calComp.Value
    End Sub

    ''' <summary>
    ''' Works on a local reference that shadows the module's currComp; setting it to Nothing at the
    ''' end clears only that reference.
    ''' </summary>
    Private Sub frmUpdateCompetition_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set up the form appearance from the current comp
        Dim currComp As clsCompetition = modPCS_Common.currComp
        Dim zones As System.Collections.ObjectModel.ReadOnlyCollection(Of TimeZoneInfo)
        Dim timeZoneString As String

        lblStatus.Text = ""
        lblTest.Text = ""
        tpPhotex.Text = IIf(appIsExhibition, "PhotEx", "PhotoComp")

        ' The country list is filled before setCboFromValue selects the home country further down.
        addCountries(cboCountry)

        ' Comp name and title
        lblCompName.Text = currComp.Name
        txtTitle.Text = currComp.title

        ' get the dates - no past dates
        calComp.Value = IIf(currComp.CompDate <= Today, Today, currComp.CompDate)
        ' The stored closing date is pulled back to the competition date before it is shown.
        If currComp.EntriesClose > currComp.CompDate Then currComp.EntriesClose = currComp.CompDate
        calClose.Value = currComp.EntriesClose
        calComp.MinDate = Today
        ' With a lead time of 3 the closing date may be as early as two days ago less one minute;
        ' with 1 the limit is the minute before today starts, and with 0 it is one minute before
        ' midnight at the end of today.
        calClose.MinDate = Today.AddDays((optClubEntryLeadTime - 1) * -1).AddMinutes(-1)

        txtOrganiser.Text = currComp.Organiser

        lblDescription.Text = currComp.Description

        ' The address is kept with "|" between lines and shown one line per row; cmdApply joins
        ' the rows back with "|".
        txtAddress.Text = currComp.Address.Replace("|", vbCrLf)
        modCommon.setCboFromValue(cboCountry, currComp.homeCountry)

        zones = TimeZoneInfo.GetSystemTimeZones
        cboTimeZone.DataSource = zones
        timeZoneString = currComp.TimeZone
        ' Falls back from the competition's zone to the club's and then to the machine's own.
        If timeZoneString = "" Then timeZoneString = modApplicationSpecific_Options.optClubTimeZone
        If timeZoneString = "" Then timeZoneString = TimeZoneInfo.Local.Id
        ' Items follow the DataSource order, so index i is zones(i); when no zone has the Id the
        ' combo keeps its default selection.
        For i = 0 To zones.Count - 1
            If cboTimeZone.Items(i).ID = timeZoneString Then
                cboTimeZone.SelectedIndex = i
                Exit For
            End If
        Next

        ' With no logo of its own the club's logo is offered, and logoChanged is set so that Apply
        ' copies it into the competition; a blank club logo leaves the flag unset.
        If currComp.showLogo = "" Then
            lblLogo.Text = modMachineSpecific_Options.optClubShowLogo
            logoChanged = optClubShowLogo <> ""
        Else
            lblLogo.Text = currComp.showLogo
        End If

        chkAskAge.Text = setCompOrEx(chkAskAge.Text)

        chkResizePage.Checked = currComp.PCSEntryResizePage

        ' The organisation ID and "Base" are listed before the saved theme is looked up, so a
        ' saved theme of either is not added twice.
        With cboTheme.Items
            .Add(modApplicationSpecific_Options.optOrgID)
            .Add("Base")
            ' The saved theme is selected; any theme other than the organisation ID or "Base" is
            ' added to the list first.
            If .Contains(currComp.Theme) Then
                cboTheme.Text = currComp.Theme
            Else
                .Add(currComp.Theme)
                cboTheme.Text = currComp.Theme
            End If
        End With

        chkAskAddress.Checked = currComp.AskAddress

        chkAskAge.Checked = currComp.AskAge > 0
        If currComp.AskAge > 0 Then txtAge.Text = currComp.AskAge

        btnAskIfMember.Checked = currComp.AskMembership
        btnAutoDetectMember.Checked = currComp.AutoDetectMember
        btnAskMembershipNo.Checked = currComp.AskMembershipNumber

        chkAskClub.Checked = currComp.AskClub
        ' Club-based membership and the club-list limit count only when the club is asked for;
        ' cmdApply keeps the same rule when saving.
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

        ' The list position is the stored number itself, and cmdApply writes SelectedIndex back,
        ' so the list's order and the values must stay in step.
        cboHonours.SelectedIndex = currComp.MaxHonours

        setWeb()

        chkWebJudging.Checked = currComp.ReviewDynamic
        chkStatusPage.Checked = currComp.StatusPage

        ' Fees table
        If appIsExhibition Then
            ' The fee handlers are attached inside LoadFees, so only an exhibition gets them.
            LoadFees()
            chkIsFIAP.Checked = currComp.IsFIAP
            chkIsPSA.Checked = currComp.IsPSA
            chkJudgeViaWeb.Checked = currComp.JudgeViaWeb
            Select Case currComp.IDSequence
                Case clsCompetition.idSequenceEnum.BasedOnCompetition
                    btnSeqComp.Checked = True
                Case clsCompetition.idSequenceEnum.BasedOnMedium
                    btnSeqMedium.Checked = True
                Case clsCompetition.idSequenceEnum.BasedOnClass
                    btnSeqClass.Checked = True
            End Select

            AddHandler chkIsPSA.CheckedChanged, AddressOf chkFIAPPSA_CheckedChanged
            AddHandler chkIsFIAP.CheckedChanged, AddressOf chkFIAPPSA_CheckedChanged
            AddHandler chkJudgeViaWeb.CheckedChanged, AddressOf chkJudgeViaWeb_CheckedChanged

            ' The competition-only panel is hidden and the second part placed directly below the
            ' exhibition panel.
            pnlCompetition.Visible = False
            pnlPart2.Top = pnlExhibition.Bottom
            ' The status address is kept in statusURL for the copy button; with no organisation ID
            ' the status tab is disabled.
            statusURL = "http://status-server.example/Status/" & currComp.orgID & ".html"
            lblStatusPage.Text = lblStatusPage.Text & statusURL
            pnlStatusURL.Visible = chkStatusPage.Checked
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

            ' The exhibition panel is hidden and the competition panel moved into its place, with
            ' the second part below it.
            pnlExhibition.Visible = False
            pnlCompetition.Top = pnlExhibition.Top
            pnlPart2.Top = pnlCompetition.Bottom

            ' Hide the fees and status tabs
            tcSettings.TabPages.Remove(tpFees)
            tcSettings.TabPages.Remove(tpStatus)
        End If

        ' Images folder
        If currComp.ImageFolder <> System.IO.Path.GetDirectoryName(currComp.CompFilePath) Then lblImageFolder.Text = currComp.ImageFolder

        ' The second part stretches to the bottom of its container.
        pnlPart2.Height = pnlPart2.Parent.Height - pnlPart2.Top
        setDGVmedia()

        currComp = Nothing

        setToolTips()

    End Sub

    Private Sub frmUpdateCompetition_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim warn As frmWarning

        ' the magic date 1900-01-01 on the comp date means this is a new comp
        If currComp.CompDate <> #1/1/1900# Then
            ' make sure this hasn't already happened
            If currComp.CompDate.AddMonths(1) < Today Then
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

        ' feesShown needs the boxes filled in Load, so it runs here; resetForm sizes the form and
        ' the grid once the form is visible.
        feesShown()
        resetForm()
        AddHandler calComp.ValueChanged, AddressOf calComp_ValueChanged
    End Sub

    Private Sub resetForm()

        ' Called again after media are added or deleted, so the grid size and the arrows follow
        ' the row count.
        resizeToForm(Me, False)

        resizeDGV(dgvMedia)
        ' The up and down arrows are hidden with fewer than two media, as there is nothing to
        ' reorder.
        If dgvMedia.Rows.Count < 2 Then
            pnlArrows.Hide()
        Else
            ' Centres the arrows beside the grid: a grid 200 high with arrows 40 high puts them 80
            ' below the grid's top.
            pnlArrows.Top = dgvMedia.Top + ((dgvMedia.Height - pnlArrows.Height) / 2)
            pnlArrows.Show()
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Nothing on the screen is written here, but changes already made at once by this form's
        ' buttons, such as media, image folder and group discounts, remain in currComp.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Works on a local reference that shadows the module's currComp; setting it to Nothing at the
    ''' end clears only that reference.
    ''' </summary>
    Private Sub cmdApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        ' update the current comp
        Dim currComp As clsCompetition = modPCS_Common.currComp
        Dim mostClasses As Integer = 0
        Dim mostEntries As Integer = 0
        Dim address As String

        ' hasError is set below when the fees fail or the closing date is after the competition
        ' date, and nothing further is stored while it is True.
        hasError = False

        ' The kind of event is recorded first, so the IsExhibition test below follows the running
        ' application.
        currComp.isExhibition = appIsExhibition

        isInvalid(txtResX.Text, "The projector horizontal resolution", True, False, False, 100, 4096, Nothing, Nothing, False, False, False, False, True, False)
        isInvalid(txtResY.Text, "The projector vertical resolution", True, False, False, 100, 2500, Nothing, Nothing, False, False, False, False, txtResX.Text = "", False)
        isInvalid(txtMaxTitleChars.Text, "The maximum title characters", True, False, False, 0, 999, Nothing, Nothing, False, False, False, False, True, False)
        ' gatherAllFees writes the fees into currComp as soon as they pass, before the checks that
        ' follow.
        If currComp.IsExhibition Then
            If Not gatherAllFees() Then hasError = True
        End If
        ' With no medium the form stays open and none of the checks below run.
        If currComp.MediumList.Count = 0 Then
            MsgBox(setCompOrEx("The competition must have at least one medium"), , appTitle)
            Exit Sub
        End If

        ' Upper limits for the per-entrant caps: a medium without its own class cap counts all its
        ' classes, and one without its own entry cap counts the sum of its classes' caps. Media
        ' with 4 classes and no cap, and with a class cap of 2, give mostClasses 6.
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

        ' The totals worked out above are passed as the upper bounds of the two caps.
        isInvalid(txtMaxClasses.Text, "The maximum classes per entrant", True, False, False, 1, mostClasses, Nothing, Nothing, False, False, False, False, True, False)
        isInvalid(txtMaxEntries.Text, "The maximum entries per entrant", True, False, False, 1, mostEntries, Nothing, Nothing, False, False, False, False, True, False)

        ' Equal dates pass; only a closing date after the competition date is refused.
        If calClose.Value > calComp.Value Then
            MsgBox(setCompOrEx("The closing date for entries must be before the competition date"), , appTitle)
            hasError = True
        End If
        If chkAskAge.Checked Then isInvalid(txtAge.Text, "The age limit", True, False, False, 1, 100, Nothing, Nothing, False, False, False, False, False, False)

        ' Any error stops here, before gatherWeb and before anything below is stored.
        If hasError Then Exit Sub

        ' gatherWeb stores the web tab only when its address is valid; otherwise the form stays
        ' open and none of the values below are saved.
        If gatherWeb() Then
            currComp.Title = txtTitle.Text.Trim
            ' The zone is stored as blank when the combo's text equals the machine's zone Id,
            ' otherwise as the Id of the chosen zone; Load then falls back to the club's zone and
            ' the machine's.
            currComp.TimeZone = IIf(cboTimeZone.Text = TimeZoneInfo.Local.Id, "", cboTimeZone.SelectedItem.id)
            currComp.CompDate = calComp.Value
            currComp.EntriesClose = calClose.Value
            currComp.Organiser = txtOrganiser.Text
            currComp.homeCountry = cboCountry.Text
            address = txtAddress.Text.Replace(vbCrLf, "|")
            ' A competition with no saved address has the typed one run through formatAddress for
            ' its home country; one that already had an address stores the typed text as it is.
            If currComp.Address = "" Then
                currComp.Address = formatAddress(address, currComp.homeCountry)
            Else
                currComp.Address = address
            End If

            ' Only the logo's file name is kept; the file itself is copied below when logoChanged
            ' is set.
            currComp.ShowLogo = System.IO.Path.GetFileName(lblLogo.Text)

            currComp.PCSEntryResizePage = chkResizePage.Checked
            currComp.Theme = cboTheme.Text

            currComp.AskAddress = chkAskAddress.Checked

            ' The age limit is stored only while the box is ticked; unticked stores 0, which Load
            ' reads as not asking.
            currComp.AskAge = IIf(chkAskAge.Checked, parseInt(txtAge.Text), 0)

            currComp.AskMembership = btnAskIfMember.Checked
            currComp.AutoDetectMember = btnAutoDetectMember.Checked
            currComp.AskMembershipNumber = btnAskMembershipNo.Checked

            currComp.AskClub = chkAskClub.Checked
            ' Both flags are forced False when the club is not asked, matching how Load shows
            ' them.
            currComp.MemberThroughClub = (currComp.AskClub And btnTreatAsMember.Checked)
            currComp.ClubListOnly = (currComp.AskClub And chkClubListOnly.Checked)

            currComp.UseWebMenu = chkUseWebMenu.Checked

            currComp.HoldPrints = chkPrintHold.Checked

            currComp.ReturnPrints = chkPrintReturn.Checked

            currComp.InterestText = txtAtEnd.Text.Trim

            If logoChanged Then copyShowLogoToComp(lblLogo.Text)

            currComp.ProjectorResolutionX = parseInt(txtResX.Text)
            currComp.ProjectorResolutionY = parseInt(txtResY.Text)
            ' The buttons are tested in turn, so with none checked the stored action stays as it
            ' was.
            If btnOversizeIgnore.Checked Then currComp.DefaultOversizeAction = "I"
            If btnOversizeAsk.Checked Then currComp.DefaultOversizeAction = "A"
            If btnOversizeReject.Checked Then currComp.DefaultOversizeAction = "R"

            currComp.MaxClasses = parseInt(txtMaxClasses.Text)
            currComp.MaxEntries = parseInt(txtMaxEntries.Text)
            currComp.ReviewDynamic = chkWebJudging.Checked
            currComp.StatusPage = chkStatusPage.Checked

            If appIsExhibition Then
                currComp.JudgeViaWeb = chkJudgeViaWeb.Checked
                ' These codes match those read back on load.
                If btnSeqComp.Checked = True Then currComp.idSequence = clsCompetition.idSequenceEnum.BasedOnCompetition
                If btnSeqMedium.Checked = True Then currComp.idSequence = clsCompetition.idSequenceEnum.BasedOnMedium
                If btnSeqClass.Checked = True Then currComp.idSequence = clsCompetition.idSequenceEnum.BasedOnClass

            Else
                currComp.JudgeName = txtJudge.Text
                currComp.IsInterclub = btnInterClub.Checked
                currComp.IsMembersOnly = btnMembers.Checked
                currComp.IgnoreClub = Not chkRecordClub.Checked
            End If

            currComp.MaxTextLength = parseInt(txtMaxTitleChars.Text)

            currComp.MaxHonours = cboHonours.SelectedIndex

            currComp.RulesCompliance = chkComply.Checked

            currComp.TidyTitleText = chkTidyTitles.Checked

            ' "N" is the default, overwritten when Yes or Optional is checked; Load reads "Y" and
            ' "O" back.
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
        ' getCompName changes the competition's name, which is reread here for the label.
        getCompName()
        lblCompName.Text = currComp.Name
    End Sub

    Private Sub cmdBrowseLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowseLogo.Click
        ' logoChanged is set only when a logo was actually chosen, so Apply copies a file only
        ' then.
        If getShowLogo(lblLogo.Text) Then logoChanged = True
    End Sub

    Private Sub cmdBrowseImageFolder_Click(sender As Object, e As EventArgs) Handles cmdBrowseImageFolder.Click
        ' The choice is stored in currComp at once, not on Apply; the dialog starts in the current
        ' image folder when it exists, otherwise at CompFilePath.
        currComp.ImageFolder = getFolder("Locate a folder to hold the image files", True,
                                         IIf(FileIO.FileSystem.DirectoryExists(currComp.ImageFolder), currComp.ImageFolder, currComp.CompFilePath))
        lblImageFolder.Text = currComp.ImageFolder
    End Sub

    Private Sub cmdChangeDescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdChangeDescription.Click
        ' The description form gets currComp as its target and opens modally, so the label can be
        ' reread once it closes.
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
        ' The form is told the choice now on screen rather than the saved one.
        frm.isInterclub = btnInterClub.Checked
        showForm(frm, False)
    End Sub

    Private Sub cmdMediumAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMediumAdd.Click

        ' Only on OK is the medium in currMedium opened for update; resetForm runs either way so
        ' the arrows follow the row count.
        If showForm(New frmNewMedium, True) = Windows.Forms.DialogResult.OK Then updateMedium(currMedium)
        resetForm()

    End Sub

    Private Sub cmdMediumUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMediumUpdate.Click
        ' The selected row's Tag is the medium itself.
        If dgvMedia.SelectedRows.Count > 0 Then updateMedium(dgvMedia.SelectedRows(0).Tag)

    End Sub

    Private Sub cmdMediumDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMediumDelete.Click
        ' The medium is removed from currComp and the grid at once, not on Apply.
        If dgvMedia.SelectedRows.Count = 0 Then Exit Sub

        If MsgBox("Are you sure you want to delete " & dgvMedia.SelectedRows(0).Cells("colMedium").Value, MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then Exit Sub

        ' Tag is typed Object, so these members are reached late-bound on the clsMedium that
        ' setDGVmedia put there.
        With dgvMedia.SelectedRows(0).Tag
            If .hasEntry Then
                If MsgBox("This medium has entries - deleting the medium will also delete the entries. Continue?",
                          MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then Exit Sub
                Me.Cursor = Cursors.WaitCursor
                ' Each entrant's medium is found by name and removed, then the whole entrant list
                ' is written back to the competition's entrants file.
                For Each ent In currEntrantList
                    Dim medRef As clsMedium = ent.findMedium(.name)
                    If medRef IsNot Nothing Then ent.MediumList.Remove(medRef)
                Next

                exportProperties(currEntrantList, currComp.entrantsFilePath, False, False, False)
                Me.Cursor = Cursors.Default
            End If
        End With

        ' One index serves both lists because setDGVmedia and moveRow keep rows in MediumList
        ' order; the list is changed first, while the selected row's index still points at the
        ' medium.
        currComp.MediumList.RemoveAt(dgvMedia.SelectedRows(0).Index)
        dgvMedia.Rows.RemoveAt(dgvMedia.SelectedRows(0).Index)

        resetForm()

    End Sub

    Private Sub dgvMedia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMedia.SelectionChanged
        ' The arrow panel is enabled only with a selection, which pbUp and pbDown need, as they
        ' read SelectedRows(0) directly.
        cmdMediumUpdate.Enabled = dgvMedia.SelectedRows.Count > 0
        cmdMediumDelete.Enabled = cmdMediumUpdate.Enabled
        pnlArrows.Enabled = cmdMediumUpdate.Enabled

    End Sub

    Private Sub dgvMedia_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMedia.CellContentDoubleClick
        ' RowIndex is -1 for the header row, which has no medium.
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
        ' The CSS form needs the organisation code, so it does not open without one.
        If optOrgID = "" Then
            MsgBox("First set your organisation code with ""Update FTP settings""", , appTitle)
            Exit Sub
        End If
        ' The theme on screen is passed in through currComp and read back after the form closes,
        ' so the combo shows any theme picked there.
        currComp.Theme = cboTheme.Text
        showForm(New frmUpdateCss, False)
        cboTheme.Text = currComp.Theme
    End Sub

    Private Sub chkAskAge_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAskAge.CheckedChanged
        ' The age box can be typed in only while the age is asked; cmdApply checks it only then
        ' too.
        txtAge.Enabled = chkAskAge.Checked
    End Sub

    Private Sub chkAskClub_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAskClub.CheckedChanged
        btnTreatAsMember.Visible = chkAskClub.Checked
        chkClubListOnly.Visible = chkAskClub.Checked
    End Sub

    Private Sub pbUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbUp.Click
        ' Moving the second row up gives targetRow 0; on the first row targetRow is -1 and nothing
        ' moves.
        Dim targetRow As Integer = dgvMedia.SelectedRows(0).Index - 1

        If targetRow >= 0 Then moveRow(targetRow, dgvMedia.SelectedRows(0))

    End Sub

    Private Sub pbDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbDown.Click
        ' On the last row targetRow equals RowCount and nothing moves.
        Dim targetRow As Integer = dgvMedia.SelectedRows(0).Index + 1

        If targetRow <= dgvMedia.RowCount - 1 Then moveRow(targetRow, dgvMedia.SelectedRows(0))

    End Sub

    Private Sub moveRow(ByVal toRow As Integer, ByVal row As DataGridViewRow)
        ' The row object is removed and reinserted, so its Tag travels with it, and the same
        ' medium moves to the same index in MediumList, keeping grid and list in step; reselecting
        ' the row keeps the arrows working on it.
        dgvMedia.Rows.Remove(row)
        dgvMedia.Rows.Insert(toRow, row)
        currComp.MediumList.Remove(row.Tag)
        currComp.MediumList.Insert(toRow, row.Tag)
        dgvMedia.Rows(toRow).Selected = True

    End Sub

    Private Sub setWeb()
        ' Works on a local reference that shadows the module's currComp; setting it to Nothing at
        ' the end clears only that reference.
        Dim currComp As clsCompetition = modPCS_Common.currComp
        lblPCSEntryURL.Text = optPCSServer & "?org=" & optOrgID
        ' The part about additional addresses is added only when there are some.
        lblEmail.Text = "Email messags sent from " & optOrgID & "@" & optPCSServer & " - replies forwarded to " & optClubQueryEmail &
                        IIf(optAdditonalEmails <> "", " and " & setPlural(optAdditonalEmails.Count, "other", "", True, False), "")

        ' Without an address of its own the organisation's address on the entry server is shown,
        ' the string gatherWeb treats as blank.
        If currComp.QueryEmail = "" Then
            txtQueryEmail.Text = optOrgID & "@" & optPCSServer
        Else
            txtQueryEmail.Text = currComp.QueryEmail
        End If
        txtDownloadBackup.Text = optDownloadBackupFolder
        ' The countries panel is shown only for an exhibition.
        pnlCountry.Visible = appIsExhibition
        chkHomeFirst.Checked = currComp.homeCountryFirst
        chkRegions.Checked = currComp.UKasRegions

        currComp = Nothing
    End Sub

    ''' <summary>
    ''' The inter-group options apply only to an inter-group competition.
    ''' </summary>
    Private Sub btnInterClub_CheckedChanged(sender As Object, e As EventArgs) Handles btnInterClub.CheckedChanged
        pnlInterclub.Visible = btnInterClub.Checked
    End Sub

    ''' <summary>
    ''' Passwords can be kept from one competition to the next only when entrants have them.
    ''' </summary>
    Private Sub btnPwd_CheckedChanged(sender As Object, e As EventArgs) Handles btnPwdNone.CheckedChanged, btnPwdOptional.CheckedChanged, btnPwdYes.CheckedChanged
        chkRetain.Enabled = Not btnPwdNone.Checked
        If btnPwdNone.Checked Then chkRetain.Checked = False
    End Sub

    ''' <summary>
    ''' Entering the tab redraws it, so a country chosen meanwhile on the first tab heads the home
    ''' columns.
    ''' </summary>
    Private Sub tpFees_Enter(sender As Object, e As EventArgs) Handles tpFees.Enter
        feesShown()
    End Sub

    ''' <summary>
    ''' Changes the text of offer 1, 2 or 3 (the button's number); an offer without text has no
    ''' fees.
    ''' </summary>
    Private Sub cmdChangeOffer_Click(sender As Object, e As EventArgs) Handles cmdChangeOffer1.Click, cmdChangeOffer2.Click, cmdChangeOffer3.Click
        ' The offer number comes from the button's name: cmdChangeOffer2 gives 2, and the text
        ' form gets index 1 in the zero-based OfferList.
        Dim o As Integer = CInt(CType(sender, Button).Name.Substring("cmdChangeOffer".Length))
        showForm(New frmOfferText With {.ndx = o - 1}, True)
        ' The offer may still not exist once the form closes, in which case its text is blank.
        Dim text As String = If(o <= currComp.OfferList.Count, currComp.OfferList(o - 1).getText, "")
        Me.findControl("lblOffer" & o & "Text").Text = text
        ' An offer left without text has its fee boxes cleared in all three columns, so
        ' gatherAllFees stores blank fees for it.
        If text = "" Then
            For n As Integer = 1 To 3
                setText(Me, "txtOff" & o & "AllCCY" & n, "")
                setText(Me, "txtOff" & o & "HomeCCY" & n, "")
            Next
        End If
        feesShown()
    End Sub

    ''' <summary>
    ''' The early-bird fees are set for the currencies on the screen, up to the closing date on the
    ''' screen.
    ''' </summary>
    Private Sub cmdEBFees_Click(sender As Object, e As EventArgs) Handles cmdEBFees.Click
        ' Redrawn first so the headings follow symbols typed since the last redraw; a blank
        ' heading on column 1 means no currency is in use.
        feesShown()
        If lblFeeAllCCY1.Text = "" Then
            MsgBox("First enter the currencies of the fees", , appTitle)
            Exit Sub
        End If
        ' The closing date on screen is written to currComp at once, and the early-bird form is
        ' given this form as its parent.
        currComp.EntriesClose = calClose.Value
        showForm(New frmEB With {.parent = Me}, True)
    End Sub

    ''' <summary>
    ''' The group discounts are typed as the size of group (entrants or entries) from which each
    ''' applies and its discount, such as "5=10% 10=15%"; 0 removes them and a blank leaves them
    ''' as they are. They are kept in order of size, because a group gets the last one it reaches.
    ''' </summary>
    Private Sub cmdGroupDiscount_Click(sender As Object, e As EventArgs) Handles cmdGroupDiscount.Click
        ' The prompt names entrants or entries according to GroupFeeByEntrant, and the current
        ' discounts are offered as the default answer.
        Dim answer As String = InputBox("Enter each group discount as the number of " & IIf(currComp.GroupFeeByEntrant, "entrants", "entries") &
                                        " in the group from which it applies and the discount, such as ""5=10% 10=15%""." & vbCr &
                                        "Enter 0 for no group discounts.", appTitle, groupDiscountText()).Trim
        If answer = "" Then Exit Sub
        Dim levels As New List(Of clsGroupFee)
        If answer <> "0" Then
            ' Parts may be split by spaces, commas or semicolons and "%" is dropped, so "5=10%,
            ' 10=15%" gives the pairs 5 and 10, and 10 and 15; a part without exactly one "="
            ' stops with a message.
            For Each part As String In answer.Split({" "c, ","c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim pair() As String = part.Replace("%", "").Split("="c)
                If pair.Length <> 2 Then
                    MsgBox("Enter each group discount as size=discount%, such as 5=10%", vbExclamation, appTitle)
                    Exit Sub
                End If
                ' Any bad part leaves the old discounts untouched, as the stored list is only
                ' replaced after every part has passed.
                If isInvalid(pair(0), "The size of a group", True, False, False, 1, 9999) OrElse
                   isInvalid(pair(1), "The group discount", True, False, False, 0, 100) Then Exit Sub
                levels.Add(New clsGroupFee(currComp) With {.Threshold = parseInt(pair(0)), .Discount = parseSng(pair(1))})
            Next
        End If
        ' Levels are numbered from 1 in order of size: "10=15% 5=10%" stores size 5 as level 1 and
        ' size 10 as level 2.
        currComp.GroupFeeList.Clear()
        For Each level As clsGroupFee In levels.OrderBy(Function(l) l.Threshold)
            level.Level = currComp.GroupFeeList.Count + 1
            currComp.GroupFeeList.Add(level)
        Next
        lblGroup.Text = groupDiscountText()
    End Sub

    ''' <summary>
    ''' Works out a discount as a percentage of the fee for the first class (or image) in the first
    ''' currency from the fee that a member, or a young person, pays for it.
    ''' </summary>
    Private Sub lnkCalcDiscount_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCalcMemberDiscount.LinkClicked, lnkCalcAgeDiscount.LinkClicked
        Dim member As Boolean = sender Is lnkCalcMemberDiscount
        ' Only the first currency's fee for the first class is used.
        Dim fee As Single = parseSng(txtFirstCCY1.Text)
        If fee <= 0 Then
            MsgBox("First enter the fee for the first class", , appTitle)
            Exit Sub
        End If
        Dim reduced As String = InputBox("Enter the fee " & IIf(member, "a member", "a young person") & " pays for the first class (the full fee is " &
                                         txtCCYs1.Text.Trim & txtFirstCCY1.Text.Trim & ")", appTitle)
        ' A blank answer does nothing.
        If reduced.Trim = "" OrElse isInvalid(reduced, "The reduced fee", True, False, False, 0, fee) Then Exit Sub
        ' A full fee of 20 and a reduced fee of 15 give (20 - 15) / 20 * 100 = 25; 30 and 20 give
        ' 33.33, as the format keeps up to two decimals.
        Dim discount As String = Format((fee - parseSng(reduced)) / fee * 100, "0.##")
        If member Then txtMemberDiscount.Text = discount Else txtAgeDiscount.Text = discount
    End Sub

    ''' <summary>
    ''' Asks for the details that the ticked ways to pay need: the PayPal account that receives the
    ''' payments, the web page where cards are taken, and what entrants who pay another way are
    ''' told, with the currency of such payments. A blank answer keeps a detail as it was.
    ''' </summary>
    Private Sub cmdUpdatePay_Click(sender As Object, e As EventArgs) Handles cmdUpdatePay.Click
        With currComp
            ' Each detail is asked only for a ticked way to pay; the account is asked with
            ' askPayDetail's email flag set and the card page with its web flag set.
            If chkPayByPayPal.Checked Then .PPAccount = askPayDetail("The PayPal account (email address) that receives the payments", .PPAccount, True, False)
            If chkPayByCC.Checked Then .CCLink = askPayDetail("The web page where entrants pay by card", .CCLink, False, True)
            If chkPayByOther.Checked Then
                .PayOtherLit = askPayDetail("How to pay in other ways (for example: cheques payable to ...)", .PayOtherLit, False, False)
                ' The currency code is stored in capitals, as the fee currencies are in
                ' gatherAllFees.
                .PayOtherCCY = askPayDetail("The three-letter code of the currency of other payments", .PayOtherCCY, False, False).ToUpper
            End If
        End With
    End Sub

    Private Function askPayDetail(prompt As String, current As String, email As Boolean, web As Boolean) As String
        ' Repeats the question until the answer is blank, which keeps the current value, or passes
        ' isInvalid; Cancel on the InputBox returns an empty string and so also keeps it.
        Do
            Dim answer As String = InputBox(prompt, appTitle, current).Trim
            If answer = "" Then Return current
            If Not isInvalid(answer, prompt, True, False, False, Nothing, Nothing, Nothing, Nothing, email, web) Then Return answer
        Loop
    End Function

    ''' <summary>
    ''' Works out the fee of a test entrant with the fees on the screen, which are stored first.
    ''' </summary>
    Private Sub cmdCheckFees_Click(sender As Object, e As EventArgs) Handles cmdCheckFees.Click
        ' The screen's fees are stored in currComp first, so the check form has them; a failed
        ' check stops here.
        If Not gatherAllFees() Then Exit Sub
        If currComp.CCYList.Count = 0 Then
            MsgBox("First enter the currencies of the fees", , appTitle)
            Exit Sub
        End If
        ' One check form is kept and reused while it exists, and made again once disposed.
        If checkFeesForm Is Nothing OrElse checkFeesForm.IsDisposed Then checkFeesForm = New frmCheckFees
        showForm(checkFeesForm, True)
    End Sub

    ''' <summary>
    ''' Clears every fee and discount on the screen, with the early-bird fees and the group
    ''' discounts; the currencies and the offers' texts stay.
    ''' </summary>
    Private Sub cmdClearFees_Click(sender As Object, e As EventArgs) Handles cmdClearFees.Click
        If MsgBox("Clear all the fees and discounts?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then Exit Sub
        For n As Integer = 1 To 3
            For f As Integer = 0 To feeBoxes.GetUpperBound(0)
                setText(Me, feeBoxes(f, 0) & n, "")
            Next
            For o As Integer = 1 To 3
                setText(Me, "txtOff" & o & "AllCCY" & n, "")
                setText(Me, "txtOff" & o & "HomeCCY" & n, "")
            Next
        Next
        txtMemberDiscount.Text = ""
        txtAgeDiscount.Text = ""
        With currComp
            ' The early-bird fees and date and the group discounts are reset in currComp at once;
            ' the fee boxes are only cleared on screen until Apply or a fee check stores them.
            .FeeEB.Clear()
            .EBDate = #1/1/1900#
            .GroupFeeList.Clear()
        End With
        lblGroup.Text = groupDiscountText()
    End Sub

    ''' <summary>
    ''' The competition's web login: the organisation's until the competition has its own, as for
    ''' uploading the competition.
    ''' </summary>
    Private Function webCredentials() As Boolean
        With currComp
            ' Blank login details of the competition are filled from the options and kept in
            ' currComp.
            If .PCSEntryFTPPassword = "" Then .PCSEntryFTPPassword = optPCSentryFTPPassword
            If .PCSEntryFTPUserID = "" Then .PCSEntryFTPUserID = optPCSentryFTPUserID
        End With
        ' Returns what setNetCredentials reports; cmdWebFTPTest and uploadStatus go no further
        ' when it is False.
        Return setNetCredentials()
    End Function

    Private Sub cmdWebFTPTest_Click(sender As Object, e As EventArgs) Handles cmdWebFTPTest.Click
        If Not webCredentials() Then
            setStatus(lblStatus, "First set the web code and password in ""Update your organisation's data""")
            Exit Sub
        End If
        setStatus(lblStatus, "Connecting to " & optFTPServer, Cursors.WaitCursor)
        ' The error text is cleared before the call, and an exception's message is used only when
        ' no error text has been set already.
        FTPcatastrophicError = ""
        Dim ok As Boolean = False
        Try
            ' The test is whether the organisation's folder on the web site exists.
            ok = FTPFolderExists(currComp.webOrganisationFolder & "/")
        Catch ex As Exception
            If FTPcatastrophicError = "" Then FTPcatastrophicError = ex.Message
        End Try
        setStatus(lblStatus, IIf(ok, "The connection to the web site works", "No connection to the web site: " & FTPcatastrophicError), Cursors.Default)
    End Sub

    ''' <summary>
    ''' As the options' download/backup folder: a new folder is asked for.
    ''' </summary>
    Private Sub cmdBackupFolder_Click(sender As Object, e As EventArgs) Handles cmdBackupFolder.Click
        optDownloadBackupFolder = ""
        downloadBackupDirectory("", True)
        txtDownloadBackup.Text = optDownloadBackupFolder
    End Sub

    Private Sub chkStatusPage_CheckedChanged(sender As Object, e As EventArgs) Handles chkStatusPage.CheckedChanged
        ' The address panel follows the tick.
        pnlStatusURL.Visible = chkStatusPage.Checked
    End Sub

    Private Sub cmdStatusFTPTest_Click(sender As Object, e As EventArgs) Handles cmdStatusFTPTest.Click
        uploadStatus(True, "Test web page created ")
    End Sub

    Private Sub cmdStatusReset_Click(sender As Object, e As EventArgs) Handles cmdStatusReset.Click
        If MsgBox("Reset the status page so that it shows no entrants?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then Exit Sub
        uploadStatus(False, "Status page reset ")
    End Sub

    ''' <summary>
    ''' Makes the status page, a test page or one with no entrants, and uploads it to the web site;
    ''' lblTest says when, or why it failed.
    ''' </summary>
    Private Sub uploadStatus(test As Boolean, done As String)
        Cursor = Cursors.WaitCursor
        FTPcatastrophicError = ""
        Dim ok As Boolean = False
        Try
            ' The upload runs only when the credentials are set, since AndAlso skips
            ' uploadStatusPage otherwise; any exception leaves ok False.
            makeStatusPage(test, Not test)
            ok = webCredentials() AndAlso uploadStatusPage()
        Catch ex As Exception
            If FTPcatastrophicError = "" Then FTPcatastrophicError = ex.Message
        End Try
        lblTest.ForeColor = IIf(ok, Color.Green, Color.Red)
        ' Success shows the given text with the time in d-MMM-yyyy HH:mm form in green; failure
        ' shows the error text in red.
        lblTest.Text = IIf(ok, done & Format(Now, "d-MMM-yyyy HH:mm"), "The status page was not uploaded " & FTPcatastrophicError)
        Cursor = Cursors.Default
    End Sub

    Private Sub cmdStatusURLCopy_Click(sender As Object, e As EventArgs) Handles cmdStatusURLCopy.Click
        ' statusURL is set in Load only for an exhibition, the only kind of event that keeps the
        ' status tab holding this button.
        Clipboard.SetText(statusURL)
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub

End Class

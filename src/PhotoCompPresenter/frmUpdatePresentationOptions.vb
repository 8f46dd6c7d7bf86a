' Dialog for viewing and changing the presentation options kept in shared opt* globals and on the
' current competition. On Load, the set* routines copy each value into its control on the All, PDI
' and Print tabs and reopen the tab used last. Nothing is written back until Apply, where the
' apply* routines copy control values into the globals. A tab whose checks fail keeps its old
' values and raises hasError, which keeps the dialog open. Small handlers keep dependent controls
' consistent, and Identify marks every screen until a second click or the dialog closing ends it.
Option Compare Text
Option Explicit On
Option Infer Off

Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmUpdatePresentationOptions
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Black forms opened by Identify, one per screen; stays Nothing until the first Identify,
    ''' which is why closeForms tests it before looping.
    ''' </summary>
    Dim idForms As Collection
    ''' <summary>
    ''' The constant is Private to this form, and its value is substituted wherever it is used.
    ''' String comparison against it ignores case under this file's Option Compare Text.
    ''' </summary>
    Const cNone As String = "None"

    'Required by the Windows Form Designer

    Dim logoChanged As Boolean = False
    ''' <summary>
    ''' Passed to setBlackFormLocation on Apply; set by any edit to the logo or the startup choice
    ''' and by the logo browse button.
    ''' </summary>
    Dim blackScreenDataChanged As Boolean = False
    ''' <summary>
    ''' Re-entry guard shared by PDIinteract and SPGinteract, so unticking the partner box from code
    ''' does not start a second round of unticking.
    ''' </summary>
    Dim inProcess As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Releases designer-created components only on an explicit dispose, not during
        ' finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' The order matters: each set* routine loads its combo box items before setting SelectedIndex,
    ''' which would otherwise be out of range and throw.
    ''' </summary>
    Private Sub frmUpdatePresentationOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call setAllTab()                 'All tab
        Call setPDItab()                 'PDI tab
        Call setPrintTab()               'Print Tab
        '
        tabOptions.SelectedIndex = optLastPOtab \ 10
        CType(tabOptions.SelectedTab.Controls(0), TabControl).SelectedIndex = optLastPOtab Mod 10
        '
    End Sub

    ''' <summary>
    ''' Apply copies every tab's controls into the globals, repositions the forms and stores the
    ''' open tab, then closes only if no tab reported an error.
    ''' </summary>
    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        '
        Dim t As TabControl   'Type of tab to save
        '
        If btnKeypadScoring.Checked AndAlso
           ((Not optKeypadInOut And optKeypadKeyAssignments Is Nothing) _
        Or (optKeypadInOut And optKeypadInOutAssignments Is Nothing)) _
            Then
            ' When keypad scoring is ticked but the key assignments for the current mode (in/out
            ' or plain) are missing, the keypad setup opens first; cancelling it unticks keypad
            ' scoring before applyAll reads the box.
            Call cmdKeypadSet_Click(sender, e)
        End If
        '
        hasError = False                    'Assume no errors until we find them
        ' Each apply routine checks its own tab and returns early on failure, so one bad tab does
        ' not stop the others from being applied.
        Call applyAll()                     'All tab
        Call applyPDI()                     'PDI tab
        Call applyPrint()                   'Print tab
        Call setBlackFormLocation(blackScreenDataChanged)   'Set the black form on the correct screen
        Call setMainFormLocation()          'Set the main form on the correct screen
        '
        t = tabOptions.SelectedTab.Controls(0)
        ' Encodes the open tab the way Load decodes it, e.g. outer tab 1 with inner tab 2 gives
        ' 12.
        optLastPOtab = tabOptions.SelectedIndex * 10 + t.SelectedIndex
        DialogResult = DialogResult.OK
        '
        mainForm.Left = controlScreen.Bounds.Left + (controlScreen.Bounds.Width - mainForm.Width) / 2
        mainForm.Top = controlScreen.Bounds.Top + (controlScreen.Bounds.Height - mainForm.Height) / 2
        ' DialogResult is already OK, but the form only closes when no tab failed, so the user can
        ' correct the errors.
        If Not hasError Then Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Only Apply copies control values into the globals, so cancelling leaves the options as
        ' they were when Apply was last used.
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub frmUpdatePresentationOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops the screen timer so that it does not fire after the dialog has gone, and ends a
        ' running Identify, which then closes its screens.
        timScreens.Enabled = False
        ' Ends the DoEvents loop in cmdIdentify_Click if Identify is still running when the dialog
        ' closes.
        identifyComplete = True
    End Sub

    ''' <summary>
    ''' Reloads the options from Presentation_options.xml in the folder given by appFamilyFolder.
    ''' </summary>
    Private Sub btnResetAll_Click(sender As Object, e As EventArgs) Handles btnResetAll.Click
        '
        Call importPresentation_Options(appFamilyFolder("Presentation_options.xml"))
        '
    End Sub

    ''' <summary>
    ''' Fills the three sub-tabs of the All tab from the current globals.
    ''' </summary>
    Private Sub setAllTab()
        Call setAllGeneral()
        Call setAllStartup()
        Call setAllAdvanced()
    End Sub

    ''' <summary>
    ''' setScreenLiterals must run before the screen combo boxes get their SelectedIndex, since the
    ''' combos start with no items.
    ''' </summary>
    Private Sub setAllGeneral()
        '
        btnTopNbyRank.Checked = optTopNbyRank 'Decide how top N should be decided
        btnTopNByLimit.Checked = optTopNbyLimit 'Use scores of no less than
        '
        Call setScreenLiterals()
        '
        chkBeepOnError.Checked = optBeepOnError
        ' Screen options are stored as plain list positions: 0 is "Screen 1" and 1 is "Screen 2";
        ' for results, 0 is the control screen and 1 the image screen.
        cboImageScreen.SelectedIndex = optPDIimageScreen
        cboControlScreen.SelectedIndex = optPDIcontrolScreen
        cboResultsScreen.SelectedIndex = optPDIresultsScreen
        ' Numeric globals are shown as text here and converted back implicitly in applyAllGeneral.
        txtJudgeCount.Text = optJudgeCount
        txtJudgeMaxScore.Text = optJudgeMaxScore
        txtUnselectedScore.Text = optUnselectedScore
        btnKeypadScoring.Checked = optKeypadKeyPadScoring
        btnWebScoring.Checked = optWebScoring
        '
        Call setGeneralTooltips()
    End Sub

    ''' <summary>
    ''' optShowAtStartup holds one letter: L for logo, B for black, N for nothing; under Option
    ''' Compare Text a lowercase letter matches too.
    ''' </summary>
    Private Sub setAllStartup()

        btnShowLogo.Checked = (optShowAtStartup = "L")
        btnShowBlack.Checked = (optShowAtStartup = "B")
        btnShowNothing.Checked = (optShowAtStartup = "N")
        '
        If currComp Is Nothing Then
            ' With no competition loaded the logo is the club-wide setting; otherwise it is the
            ' competition's own logo file.
            txtLogo.Text = optClubShowLogo
        Else
            txtLogo.Text = currComp.ShowLogo
        End If
        '
        If optStartUpText.Trim <> "&null" Then txtStartUp.Text = optStartUpText.Trim
        txtSetupImage.Text = optSetupImage
        ToolTip.SetToolTip(txtSetupImage, optSetupImage)
    End Sub

    ''' <summary>
    ''' Loads the Advanced sub-tab; the by-round option is only shown for exhibitions.
    ''' </summary>
    Private Sub setAllAdvanced()
        '
        cboKeyboard.SelectedIndex = optKeyboardLayout
        chkRecovery.Checked = optRecovery
        chkAllowPDICrop.Checked = optPDIAllowCrop
        ' The marquee colour is held as the label's ForeColor until Apply copies it back to
        ' cropMarqueeColour.
        lblMarqueeColour.ForeColor = cropMarqueeColour
        chkByRound.Checked = optJudgeByRound
        chkByRound.Visible = appIsExhibition
        chkUseGenres.Checked = optUseGenres
        chkLBdragDisable.Checked = optLBDragDisable
        chkAnnounceTitle.Checked = optAnnounceTitle
        '
    End Sub

    ''' <summary>
    ''' Stops on invalid judge data before any All-tab value is copied, so the startup and advanced
    ''' settings on this tab are not applied either.
    ''' </summary>
    Private Sub applyAll()

        'If the judges data is invalid, don't apply the data on this tab
        If Not validateJudges() Then Exit Sub
        '
        Call applyAllGeneral()
        Call applyAllStartup()
        Call applyAllAdvanced()
    End Sub
    ''' <summary>
    ''' Copies the General sub-tab into the globals, may switch off web judging for the competition,
    ''' and resets each class's maximum score when keypads are used.
    ''' </summary>
    Private Sub applyAllGeneral()

        optTopNbyRank = btnTopNbyRank.Checked 'Decide how top N should be decided
        optTopNbyLimit = btnTopNByLimit.Checked 'Use scores of no less than
        optBeepOnError = chkBeepOnError.Checked
        optJudgeCount = txtJudgeCount.Text
        optJudgeMaxScore = txtJudgeMaxScore.Text
        optUnselectedScore = txtUnselectedScore.Text
        optPDIimageScreen = cboImageScreen.SelectedIndex
        optPDIcontrolScreen = cboControlScreen.SelectedIndex
        optPDIresultsScreen = cboResultsScreen.SelectedIndex
        optKeypadKeyPadScoring = btnKeypadScoring.Checked
        optWebScoring = btnWebScoring.Checked

        ' Yes clears JudgeViaWeb and saves the competition; No leaves the competition untouched,
        ' so only optWebScoring is off, for this session.
        If Not optWebScoring AndAlso currComp.JudgeViaWeb Then
            If MsgBox("Do you want to turn off ""judging via the web"" for this competition permanently (Yes) " &
                    vbCr & "or just for this PhotExPresenter session (No)" & vbCr & vbCr &
                    "(You can turn the setting on again using PhotEx settings/Presentation Options or PhotExCreator/Updata exhibition data)", MsgBoxStyle.YesNo,
                    appTitle) = MsgBoxResult.Yes Then
                currComp.JudgeViaWeb = False
                currComp.save()
            End If
        End If
        '
        If optKeypadKeyPadScoring Then
            '
            For Each med As clsMedium In currComp.MediumList
                For Each club As clsClass In med.ClassList
                    ' Keypad totals are per class, e.g. 3 judges with a maximum of 5 each give
                    ' every class of every medium a MaxScore of 15.
                    club.MaxScore = optJudgeCount * optJudgeMaxScore
                Next club
            Next med
        End If

    End Sub
    ''' <summary>
    ''' Radio buttons are mapped back to the same L/B/N letters read by setAllStartup.
    ''' </summary>
    Private Sub applyAllStartup()

        If btnShowLogo.Checked Then optShowAtStartup = "L"
        If btnShowBlack.Checked Then optShowAtStartup = "B"
        If btnShowNothing.Checked Then optShowAtStartup = "N"
        '
        If currComp Is Nothing Then
            optClubShowLogo = txtLogo.Text
        ElseIf logoChanged Then
            ' A changed logo is copied into the competition, and only its file name is saved, e.g.
            ' a chosen path ending in logo.png stores "logo.png".
            copyShowLogoToComp(txtLogo.Text)
            currComp.ShowLogo = IO.Path.GetFileName(txtLogo.Text)
            currComp.save()
        End If
        '
        optStartUpText = txtStartUp.Text.Trim
        ' Blank or whitespace-only text is stored as "&null", which setAllStartup skips when
        ' loading.
        If optStartUpText = "" Then optStartUpText = "&null"
        optSetupImage = txtSetupImage.Text
        '
    End Sub
    ''' <summary>
    ''' Copies the Advanced sub-tab back into the globals; it has no checks of its own.
    ''' </summary>
    Private Sub applyAllAdvanced()

        optKeyboardLayout = cboKeyboard.SelectedIndex
        optRecovery = chkRecovery.Checked
        optPDIAllowCrop = chkAllowPDICrop.Checked
        cropMarqueeColour = lblMarqueeColour.ForeColor
        optJudgeByRound = chkByRound.Checked
        optUseGenres = chkUseGenres.Checked
        optLBDragDisable = chkLBdragDisable.Checked
        optAnnounceTitle = chkAnnounceTitle.Checked
        '
    End Sub

    ''' <summary>
    ''' Checks judge count (1–10), maximum per judge (1–100) and the unaccepted score (0 up to one
    ''' less than count times maximum). The result is read from the shared hasError flag, not from
    ''' isInvalid's return values.
    ''' </summary>
    Private Function validateJudges() As Boolean
        '
        isInvalid(txtJudgeCount.Text, "The number of judges", True, False, False, 1, 10, Nothing, Nothing, False, False, False, False, False, True)
        isInvalid(txtJudgeMaxScore.Text, "The maximum score per judge", True, False, False, 1, 100, Nothing, Nothing, False, False, False, False, False, False)
        ' Runs only if the first two checks passed, so parseInt gets valid numbers; e.g. 3 judges
        ' with a maximum of 20 allow 0 to 59.
        If Not hasError Then isInvalid(txtUnselectedScore.Text, "The score for unaccepted entries", True, False,
                                      False, 0, parseInt(txtJudgeCount.Text) * parseInt(txtJudgeMaxScore.Text) - 1,
                                      Nothing, Nothing, False, False, False, False, False, False)
        Return Not hasError
    End Function

    ''' <summary>
    ''' Sets the tooltips for the General and Advanced controls; they do not depend on any option
    ''' value.
    ''' </summary>
    Private Sub setGeneralTooltips()
        With ToolTip
            .SetToolTip(tabOptions, "Select the type of option you want to change. Click Apply to apply all changes.")
            .SetToolTip(chkBeepOnError, "If ticked, your computer will beep if you enter an invalid score")
            .SetToolTip(lblJudgeCount, "The number of judges")
            .SetToolTip(lblJudgeMaxScore, "The maximum score that each judge can award")
            .SetToolTip(lblUnselectedScore, "The score assigned to entries that are not accepted for the exhibition")
            .SetToolTip(btnKeypadScoring, "Tick if you want to use keypads to enter scores")
            .SetToolTip(lblKeyPadSet, "Click to set up the key assignments for the keypad(s)")
            .SetToolTip(lblKeyBoard, "Select your keyboard layout")
            .SetToolTip(chkRecovery, "Each time an entry is scored, given an award, given a user rank, held back or starred a record is written to a disk file")
            .SetToolTip(cmdRecover, "Restores the scores etc that were written to disk")
            .SetToolTip(lblSequence, "Set the sequence of imaages in the exhibition")
            .SetToolTip(lblSetupImage, "When you select ""Align projector"" on the main page you normally see a black and white grid. You can select an alternative image file with the browse button.")
        End With
    End Sub

    Private Sub btnKeyPadScoring_CheckedChanged(sender As Object, e As EventArgs) Handles btnKeypadScoring.CheckedChanged
        ' The keypad settings panel can only be used while keypad scoring is ticked.
        pnlUseKeypads.Enabled = btnKeypadScoring.Checked
    End Sub

    ''' <summary>
    ''' Opens the keypad setup with validated judge values. A Cancel result switches keypad scoring
    ''' off; otherwise the maximum score is refreshed and voice announcement may be dropped.
    ''' </summary>
    Private Sub cmdKeypadSet_Click(sender As Object, e As EventArgs) Handles cmdKeypadSet.Click
        '
        Dim frm As frmKeypadSetup
        '
        If Not validateJudges() Then Exit Sub

        ' These globals are written now, not at Apply, so they hold the validated values when
        ' frmKeypadSetup opens.
        optJudgeCount = CInt(txtJudgeCount.Text)
        optJudgeMaxScore = CInt(txtJudgeMaxScore.Text)
        frm = New frmKeypadSetup
        ' When this dialog is the current form it goes through showForm; otherwise it opens as a
        ' modal dialog at this dialog's top-left corner.
        If currentForm Is Me Then
            showForm(frm, True)
        Else
            frm.Top = Me.Top
            frm.Left = Me.Left
            frm.ShowDialog()
        End If
        If frm.DialogResult = DialogResult.Cancel Then
            btnKeypadScoring.Checked = False
        Else
            ' Copies optJudgeMaxScore back into the text box, so a value changed during keypad
            ' setup appears here and is applied later.
            txtJudgeMaxScore.Text = optJudgeMaxScore
            ' The maximum that would be announced is per judge when averaging and the total
            ' otherwise, e.g. 3 judges with 50 each gives 150 and clears announcing, while
            ' averaging gives 50 and keeps it.
            If CInt(IIf(optKeypadAverageScores, optJudgeMaxScore, optJudgeCount * optJudgeMaxScore)) > 100 And
                optKeyPadAnnounce <> "" Then
                MsgBox(appTitle & " can only announce scores if the maximum score is 100 or less", MsgBoxStyle.OkOnly, appTitle)
                optKeyPadAnnounce = ""
            End If
        End If
    End Sub

    Private Sub cmdIdentify_Click(sender As Object, e As EventArgs) Handles cmdIdentify.Click
        ' The button toggles. The first click shows one identifying black form per screen and
        ' pumps messages until a second click, re-entering this handler as "Hide", or the closing
        ' of this dialog sets identifyComplete. The first call then closes the forms.
        If cmdIdentify.Text = "Identify" Then
            idForms = New Collection
            For index As Integer = 0 To Screen.AllScreens.Length - 1
                Dim blackForm As New frmBlack
                idForms.Add(blackForm)
                ' screenIndex and identify are set before Show, so they are in place when the form
                ' loads.
                blackForm.screenIndex = index
                blackForm.identify = True
                blackForm.Show()
            Next
            cmdIdentify.Text = "Hide"
            identifyComplete = False
            Do Until identifyComplete
                My.Application.DoEvents()
            Loop
            ' Runs after the loop ends, whether a second click or the dialog closing set
            ' identifyComplete.
            closeForms()
            idForms.Clear()
        Else
            identifyComplete = True
        End If
        cmdIdentify.Text = "Identify"
    End Sub

    ''' <summary>
    ''' Chooses the crop marquee's colour, shown on the "colour" label until Apply.
    ''' </summary>
    Private Sub cmdMarqueeColour_Click(sender As Object, e As EventArgs) Handles cmdMarqueeColour.Click
        ' The dialog opens on the current colour; Cancel leaves the label unchanged, and the
        ' colour is only stored by applyAllAdvanced.
        ColorDialog.Color = lblMarqueeColour.ForeColor
        If ColorDialog.ShowDialog() = DialogResult.OK Then lblMarqueeColour.ForeColor = ColorDialog.Color
    End Sub

    Private Sub cmdRecover_Click(sender As Object, e As EventArgs) Handles cmdRecover.Click
        Call recoverAll()
    End Sub

    ''' <summary>
    ''' Lets the user pick an image file for projector alignment; only the text box changes until
    ''' Apply stores it in optSetupImage.
    ''' </summary>
    Private Sub cmdSetupImage_Click(sender As Object, e As EventArgs) Handles cmdSetupImage.Click
        '
        ' Get images
        Dim ofd As OpenFileDialog
        ofd = New OpenFileDialog
        ofd.CheckFileExists = True
        ofd.DereferenceLinks = True
        ofd.Filter = "Image files|*.jpg;*.jpeg;*.tif;*.tiff;*.bmp;*.gif;*.png"
        ofd.Title = My.Application.Info.Title
        ofd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        '
        '
        If ofd.ShowDialog() = DialogResult.OK Then
            txtSetupImage.Text = ofd.FileName
            ' The tooltip shows the full path, which may be too long for the text box.
            ToolTip.SetToolTip(txtSetupImage, ofd.FileName)
        End If
        ofd = Nothing
        '
    End Sub

    ''' <summary>
    ''' Loads the PDI sub-tabs; fade combos get their items inside their own routines before
    ''' SelectedIndex is set.
    ''' </summary>
    Private Sub setPDITab()
        Call setPDIGeneralTab()
        Call setPDIShowAllTab()
        Call setPDIShowTopTab()
        Call setPDILightbox()
        Call setPDITooltips()
    End Sub
    Private Sub setPDIGeneralTab()
        '
        'PDI options
        chkResizeLarger.Checked = optPDIresizeLargeImage
        chkResizeSmaller.Checked = optPDIresizeSmallImage
        chkColourManage.Checked = optPDIcolourManage
        chkPDISmartScoring.Checked = optPDIuseSmartScoring
        chkPDIImgImageCount.Checked = optPDIISimageCount
        chkPDIImgClock.Checked = optPDIISclock
        chkPDIImgTimer.Checked = optPDIIStimer
        chkPDICtlImageCount.Checked = optPDICSimageCount
        chkPDICtlClock.Checked = optPDICSclock
        chkPDICtlTimer.Checked = optPDICStimer
        chkPDITopNafterScore.Checked = optPDITopNafterScore
        btnBlackIfMissingT.Checked = optBlackIfMissing
        '
        ' "Normal" competitions
        chkPDIpfFirst.Checked = optPDIPFcompositeFirst
        chkPDIpfImages.Checked = optPDIPFindividualImages
        chkPDIpfLast.Checked = optPDIPFcompositeLast
        '
        'Portfolio options
        grpPDIPortfolio.Visible = currComp.hasPDIPortfolio
        ' The print portfolio group first follows the PDI setting, but setPrintGeneralTab runs
        ' later in Load and sets it from hasPrintPortfolio; chkPrintPfTop keeps the PDI setting.
        grpPrintPortfolio.Visible = grpPDIPortfolio.Visible
        chkPrintPfTop.Visible = grpPDIPortfolio.Visible
        ' 
    End Sub
    Private Sub setPDIShowAllTab()
        '
        'Set static data
        Call setFadeLiterals(cboPDIAllTitleFade)                 'Texts for title/detail fades
        '
        'Run-time data
        chkPDIAllRank.Checked = optPDIAllShowRank
        chkPDIAllScore.Checked = optPDIAllShowScore
        chkPDIAllTitle.Checked = optPDIAllShowTitle
        chkPDIAllEntrant.Checked = optPDIAllShowEntrant
        chkPDIAllClub.Checked = optPDIAllShowClub
        chkPDIAllFileName.Checked = optPDIAllShowFileName
        chkPDIAllID.Checked = optPDIAllShowID
        ' Sequence codes 0–3 map to these four buttons in this order, the same order applyPDI
        ' passes them to setSequence.
        btnPDIAllSeqSeq.Checked = optPDIAllSequence = 0
        btnPDIAllSeqID.Checked = optPDIAllSequence = 1
        btnPDIAllSeqRank.Checked = optPDIAllSequence = 2
        btnPDIAllSeqLowRank.Checked = optPDIAllSequence = 3
        ' Shrink and superimpose are alternatives, so shrink is ticked when superimpose is off;
        ' applyPDI reads the superimpose button back.
        btnPDIAllShrink.Checked = Not optPDIAllSuperimpose
        cboPDIAllTitleFade.SelectedIndex = optPDIAllFadeInOut
        txtPDIAllFadeTime.Text = optPDIAllFadeTime
        ' -1 means titles stay until the spacebar, so the time box is blank; e.g. 5 shows "5" and
        ' leaves the spacebar choice unticked.
        txtPDIAllHideTitleAfter.Text = IIf(optPDIAllHideTime = -1, "", optPDIAllHideTime)
        btnPDIAllHideSpacebar.Checked = (optPDIAllHideTime = -1)
    End Sub
    Private Sub setPDIShowTopTab()
        '
        'Set static data
        Call setFadeLiterals(cboPDITopTitleFade)                 'Texts for title/detail fades
        '
        'Run-time data
        chkPDITopRank.Checked = optPDITopShowRank
        chkPDITopScore.Checked = optPDITopShowScore
        chkPDITopTitle.Checked = optPDITopShowTitle
        chkPDITopEntrant.Checked = optPDITopShowEntrant
        chkPDITopClub.Checked = optPDITopShowClub
        chkPDITopFilename.Checked = optPDITopShowFileName
        chkPDITopID.Checked = optPDITopShowID
        btnPDITopSeqSeq.Checked = optPDITopSequence = 0
        btnPDITopSeqID.Checked = optPDITopSequence = 1
        btnPDITopSeqRank.Checked = optPDITopSequence = 2
        btnPDITopSeqLowRank.Checked = optPDITopSequence = 3
        btnPDITopShrink.Checked = Not optPDITopSuperimpose
        cboPDITopTitleFade.SelectedIndex = optPDITopFadeInOut
        txtPDITopFadeTime.Text = optPDITopFadeTime
        txtPDITopHideTitleAfter.Text = IIf(optPDITopHideTime = -1, "", optPDITopHideTime)
        btnPDITopHideSpacebar.Checked = (optPDITopHideTime = -1)
        chkPDIpfTop.Checked = optPDITopPFcompositeOnly
    End Sub
    ''' <summary>
    ''' Fills and selects the Lightbox sub-tab; the start-up combo holds "-" at index 0 and then one
    ''' entry per score pass.
    ''' </summary>
    Private Sub setPDILightbox()
        '
        Dim pass As Integer         'Selected pass

        '
        cboLBStartUp.Items.Add("-")
        ' currScorePass is zero-based, e.g. 1 gives items "-", 1, 2, so optLBShowScoreFromPass 2
        ' selects "2".
        For pass = 0 To currScorePass
            cboLBStartUp.Items.Add(pass + 1)
        Next pass
        cboLBStartUp.SelectedIndex = 0
        '
        Select Case optLBAssign
            Case 0 : btnLBAssignAward.Checked = True
            Case 1 : btnLBAssignScore.Checked = True
            Case 2 : btnLBAssignHold.Checked = True
            ' Codes 3 (rank) and 4 (acceptances) share one button; applyPDI picks between them by
            ' whether the competition is an exhibition.
            Case 3, 4 : btnLBAssignAcceptRank.Checked = True
        End Select
        ' The combo's first item stands for one image per row; applyPDI reads the item text back
        ' with CInt, not the index.
        cboLBMaxImagesPerRow.SelectedIndex = optLBMaxImagesPerRow - 1
        cboLBStartUp.SelectedIndex = optLBShowScoreFromPass
        chkLBShowFullScreen.Checked = optLBShowFullScreen
        '
        Select Case optLBTitleElem
            ' Title element letters map to positions T=0, E=1, I=2; applyPDI uses the same mapping
            ' in reverse.
            Case "E"c : cboLBTitleElem.SelectedIndex = 1
            Case "I"c : cboLBTitleElem.SelectedIndex = 2
            Case "T"c : cboLBTitleElem.SelectedIndex = 0
        End Select
        '
        chkLBremoveImage.Checked = optLBRemoveImage
        chkLBreSequence.Checked = optLBResequence
        chkLBNoControl.Checked = optLBNoControl
        chkLBConstrainAR.Checked = optLBConstrainAR
        btnLBAssignAcceptRank.Text = IIf(currComp.IsExhibition, "Acceptances", "Rank")
        '
        btnLBFSblack.Checked = optLBFSblack
        chkLBFSTitle.Checked = optLBFStitle

        '
    End Sub
    ''' <summary>
    ''' Closes any Identify forms, then stores the PDI sub-tabs unless a portfolio competition has
    ''' no portfolio option ticked.
    ''' </summary>
    Private Sub applyPDI()
        '
        closeForms()
        ' Returns before any assignment, so none of this tab's values are stored while the error
        ' stands.
        If currComp.hasPDIPortfolio AndAlso Not (chkPDIpfFirst.Checked Or chkPDIpfImages.Checked Or chkPDIpfLast.Checked) Then
            MsgBox("You must select at least one portfolio presentation option", MsgBoxStyle.OkOnly, appTitle)
            hasError = True
            Exit Sub
        End If
        '
        'PDI options
        optPDIresizeLargeImage = chkResizeLarger.Checked
        optPDIresizeSmallImage = chkResizeSmaller.Checked
        optPDIcolourManage = chkColourManage.Checked
        optPDIuseSmartScoring = chkPDISmartScoring.Checked
        optPDIISimageCount = chkPDIImgImageCount.Checked
        optPDIISclock = chkPDIImgClock.Checked
        optPDIIStimer = chkPDIImgTimer.Checked
        optPDICSimageCount = chkPDICtlImageCount.Checked
        optPDICSclock = chkPDICtlClock.Checked
        optPDICStimer = chkPDICtlTimer.Checked
        optBlackIfMissing = btnBlackIfMissingT.Checked
        '
        'Portfolio options
        optPDIPFcompositeFirst = chkPDIpfFirst.Checked
        optPDIPFindividualImages = chkPDIpfImages.Checked
        optPDIPFcompositeLast = chkPDIpfLast.Checked
        'Show all
        optPDIAllShowRank = chkPDIAllRank.Checked
        optPDIAllShowScore = chkPDIAllScore.Checked
        optPDIAllShowTitle = chkPDIAllTitle.Checked
        optPDIAllShowEntrant = chkPDIAllEntrant.Checked
        optPDIAllShowClub = chkPDIAllClub.Checked
        optPDIAllShowFileName = chkPDIAllFileName.Checked
        optPDIAllShowID = chkPDIAllID.Checked
        optPDIAllSequence = setSequence(btnPDIAllSeqSeq, btnPDIAllSeqID, btnPDIAllSeqRank, btnPDIAllSeqLowRank) 'set sequence
        optPDIAllSuperimpose = btnPDIAllSuperimpose.Checked
        optPDIAllFadeInOut = cboPDIAllTitleFade.SelectedIndex 'Method of displaying title
        optPDIAllFadeTime = parseInt(txtPDIAllFadeTime.Text) 'Time to fade title
        ' Spacebar stores -1, otherwise the entered number of seconds; setPDIShowAllTab reads -1
        ' back as the spacebar choice.
        optPDIAllHideTime = CInt(IIf(btnPDIAllHideSpacebar.Checked, -1, parseInt(txtPDIAllHideTitleAfter.Text))) 'Time before hiding details
        'App Options - Show top N
        optPDITopShowRank = chkPDITopRank.Checked
        optPDITopShowScore = chkPDITopScore.Checked
        optPDITopShowTitle = chkPDITopTitle.Checked
        optPDITopShowEntrant = chkPDITopEntrant.Checked
        optPDITopShowClub = chkPDITopClub.Checked
        optPDITopShowFileName = chkPDITopFilename.Checked
        optPDITopShowID = chkPDITopID.Checked
        optPDITopSequence = setSequence(btnPDITopSeqSeq, btnPDITopSeqID, btnPDITopSeqRank, btnPDITopSeqLowRank) 'set sequence
        optPDITopSuperimpose = btnPDITopSuperimpose.Checked
        optPDITopFadeInOut = cboPDITopTitleFade.SelectedIndex 'Method of displaying title
        optPDITopFadeTime = parseInt(txtPDITopFadeTime.Text) 'Time to fade title
        optPDITopHideTime = CInt(IIf(btnPDITopHideSpacebar.Checked, -1, parseInt(txtPDITopHideTitleAfter.Text))) 'Time before hiding details
        optPDITopPFcompositeOnly = chkPDIpfTop.Checked
        optPDITopNafterScore = chkPDITopNafterScore.Checked 'Slideshow to display scores after score entry complete
        '
        'Lightbox
        If btnLBAssignAward.Checked Then optLBAssign = 0
        If btnLBAssignScore.Checked Then optLBAssign = 1
        If btnLBAssignHold.Checked Then optLBAssign = 2
        ' Sets 4 for exhibitions and 3 otherwise, the split that setPDILightbox joins back into
        ' one button.
        If btnLBAssignAcceptRank.Checked Then
            If currComp.IsExhibition Then
                optLBAssign = 4
            Else
                optLBAssign = 3
            End If
        End If
        ' Reads the visible item text, e.g. "4" stores 4.
        optLBMaxImagesPerRow = CInt(cboLBMaxImagesPerRow.Text)
        optLBShowScoreFromPass = cboLBStartUp.SelectedIndex
        optLBShowFullScreen = chkLBShowFullScreen.Checked
        Select Case cboLBTitleElem.SelectedIndex
            Case 0 : optLBTitleElem = "T"c
            Case 1 : optLBTitleElem = "E"c
            Case 2 : optLBTitleElem = "I"c
        End Select
        optLBRemoveImage = chkLBremoveImage.Checked
        optLBResequence = chkLBreSequence.Checked
        optLBNoControl = chkLBNoControl.Checked
        optLBConstrainAR = chkLBConstrainAR.Checked
        '
        'Full screen
        optLBFSblack = btnLBFSblack.Checked
        optLBFStitle = chkLBFSTitle.Checked
        '
    End Sub

    ''' <summary>
    ''' Returns the position of the first ticked button in argument order, so the arguments must
    ''' follow the 0–3 codes; with none ticked the default 0 is returned.
    ''' </summary>
    Private Function setSequence(ParamArray btn() As RadioButton) As Integer
        Dim ndx As Integer

        For ndx = 0 To btn.Length - 1
            If btn(ndx).Checked Then
                setSequence = ndx
                Exit For
            End If
        Next ndx
    End Function
    ''' <summary>
    ''' Closes every form in idForms; cmdIdentify_Click clears the collection afterwards.
    ''' </summary>
    Private Sub closeForms()
        If idForms IsNot Nothing Then
            For Each frm As Form In idForms
                frm.Close()
            Next
        End If
    End Sub


#Disable Warning IDE0044 ' Add readonly modifier
#Enable Warning IDE0044 ' Add readonly modifier

 #Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Refreshed on a timer so the count follows screens being connected or removed while the
    ''' dialog is open.
    ''' </summary>
    Private Sub timScreens_Tick(sender As Object, e As EventArgs) Handles timScreens.Tick
#Enable Warning IDE1006 ' Naming Styles
        'Show the number of screens
        lblScreens.Text = "Windows sees " & setPlural(Screen.AllScreens.Length, "screen", "", True, False)
    End Sub


 #Disable Warning IDE1006 ' Naming Styles
    Private Sub chkLBremoveImage_CheckedChanged(sender As Object, e As EventArgs) Handles chkLBremoveImage.CheckedChanged
#Enable Warning IDE1006 ' Naming Styles
        ' The panel of settings for images that are not removed is shown only while removal is
        ' off.
        pnlNotRemoved.Visible = Not chkLBremoveImage.Checked
    End Sub


 #Disable Warning IDE1006 ' Naming Styles
    Private Sub chkPDIImgClock_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDIImgClock.CheckedChanged
#Enable Warning IDE1006 ' Naming Styles
        PDIinteract(chkPDIImgClock, chkPDIImgTimer)
    End Sub

 #Disable Warning IDE1006 ' Naming Styles
    Private Sub chkPDIImgTimer_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDIImgTimer.CheckedChanged
#Enable Warning IDE1006 ' Naming Styles
        PDIinteract(chkPDIImgTimer, chkPDIImgClock)
    End Sub


 #Disable Warning IDE1006 ' Naming Styles
    Private Sub chkPDICtlClock_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDICtlClock.CheckedChanged
#Enable Warning IDE1006 ' Naming Styles
        PDIinteract(chkPDICtlClock, chkPDICtlTimer)
    End Sub

 #Disable Warning IDE1006 ' Naming Styles
    Private Sub chkPDICtlTimer_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDICtlTimer.CheckedChanged
#Enable Warning IDE1006 ' Naming Styles
        PDIinteract(chkPDICtlTimer, chkPDICtlClock)
    End Sub

    ''' <summary>
    ''' Keeps clock and timer exclusive: ticking one unticks the other. Unticking the partner raises
    ''' its own CheckedChanged, which inProcess turns into a no-op; unticking a box changes nothing.
    ''' </summary>
    Private Sub PDIinteract(changedBox As CheckBox, otherBox As CheckBox)
        If Not inProcess Then
            inProcess = True
            If changedBox.Checked Then otherBox.Checked = False
            inProcess = False
        End If
    End Sub


 #Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' logoChanged is set only when getShowLogo returns True, but the black screen data counts as
    ''' changed either way.
    ''' </summary>
    Private Sub cmdBrowseLogo_Click(sender As Object, e As EventArgs) Handles cmdBrowseLogo.Click
#Enable Warning IDE1006 ' Naming Styles
        'Get and validate a new logo
        If getShowLogo(txtLogo.Text) Then logoChanged = True
        blackScreenDataChanged = True
    End Sub


 #Disable Warning IDE1006 ' Naming Styles
    Private Sub cboAllTitleFade_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPDIAllTitleFade.SelectedIndexChanged
#Enable Warning IDE1006 ' Naming Styles
        'Time is redundant for snap in, snap out
        txtPDIAllFadeTime.Enabled = cboPDIAllTitleFade.SelectedIndex <> 1
    End Sub


 #Disable Warning IDE1006 ' Naming Styles
    Private Sub cboTopTitleFade_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPDITopTitleFade.SelectedIndexChanged
#Enable Warning IDE1006 ' Naming Styles
        'Time is redundant for snap in, snap out
        txtPDITopFadeTime.Enabled = cboPDITopTitleFade.SelectedIndex <> 1
    End Sub

 #Disable Warning IDE1006 ' Naming Styles
    Private Sub chkTopTitle_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDITopTitle.CheckedChanged
#Enable Warning IDE1006 ' Naming Styles
        ' The title line settings only show while titles are shown in Show top N.
        grpTitleLine.Visible = chkPDITopTitle.Checked
    End Sub

    ''' <summary>
    ''' Kept so setPDITab has one place for PDI tooltips; none are set in code.
    ''' </summary>
    Private Sub setPDITooltips()
        With ToolTip
            'These all have static tooltips
        End With
    End Sub

    ''' <summary>
    ''' Loads the Print tab; it runs after setPDItab, so its portfolio visibility overrides the one
    ''' set there.
    ''' </summary>
    Private Sub setPrintTab()
        setPrintGeneralTab()
        setPrintTooltips()
    End Sub

    Private Sub setPrintGeneralTab()
        chkPrintImageCount.Checked = optPrintImageCount
        chkPrintClock.Checked = optPrintClock
        chkPrintTimer.Checked = optPrintTimer
        chkPrintSmartScoring.Checked = optPrintUseSmartScoring

        chkPrintPfFirst.Checked = optPrintPFcompositeFirst
        chkPrintPfImages.Checked = optPrintPFindividualImages
        chkPrintPfLast.Checked = optPrintPFcompositeLast
        chkPrintPfTop.Checked = optPrintTopPFcompositeOnly
        grpPrintPortfolio.Visible = currComp.hasPrintPortfolio
    End Sub

 #Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Print clock and timer exclude each other the same way as the PDI pairs.
    ''' </summary>
    Private Sub chkSPGClock_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrintClock.CheckedChanged
#Enable Warning IDE1006 ' Naming Styles
        SPGinteract(chkPrintClock, chkPrintTimer)
    End Sub

 #Disable Warning IDE1006 ' Naming Styles
    Private Sub chkSPGTimer_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrintTimer.CheckedChanged
#Enable Warning IDE1006 ' Naming Styles
        SPGinteract(chkPrintTimer, chkPrintClock)
    End Sub

    ''' <summary>
    ''' Same exclusive-tick rule as PDIinteract, sharing the same inProcess guard.
    ''' </summary>
    Private Sub SPGinteract(changedBox As CheckBox, otherBox As CheckBox)
        If Not inProcess Then
            inProcess = True
            If changedBox.Checked Then otherBox.Checked = False
            inProcess = False
        End If
    End Sub

    ''' <summary>
    ''' Needs at least one portfolio option for print portfolio competitions, as applyPDI does for
    ''' PDI; otherwise no print value is stored.
    ''' </summary>
    Private Sub applyPrint()
        If currComp.hasPrintPortfolio AndAlso
            Not (chkPrintPfFirst.Checked Or chkPrintPfImages.Checked Or chkPrintPfLast.Checked) Then
            MsgBox("You must select at least one portfolio presentation option", MsgBoxStyle.OkOnly, appTitle)
            hasError = True
            Exit Sub
        End If

        optPrintImageCount = chkPrintImageCount.Checked
        optPrintClock = chkPrintClock.Checked
        optPrintTimer = chkPrintTimer.Checked
        optPrintUseSmartScoring = chkPrintSmartScoring.Checked

        optPrintPFcompositeFirst = chkPrintPfFirst.Checked
        optPrintPFindividualImages = chkPrintPfImages.Checked
        optPrintPFcompositeLast = chkPrintPfLast.Checked
        optPrintTopPFcompositeOnly = chkPrintPfTop.Checked
    End Sub

    Private Sub setPrintTooltips()
        'All tooltips are static
    End Sub

    ''' <summary>
    ''' Item order defines the stored fade codes, e.g. 1 is snap in and out; reordering changes what
    ''' saved values mean.
    ''' </summary>
    Private Sub setFadeLiterals(cbo As ComboBox)
        With cbo
            .Items.Add("Fade in, fade out")
            .Items.Add("Snap in, Snap out")
            .Items.Add("Fade in, Snap out")
            .Items.Add("Snap in, Fade out")
            .Items.Add("Spacebar")
        End With
    End Sub

    ''' <summary>
    ''' Item positions are the stored screen values, so the order must match what other code expects
    ''' for 0 and 1.
    ''' </summary>
    Private Sub setScreenLiterals()
        With cboControlScreen
            .Items.Add("Screen 1")
            .Items.Add("Screen 2")
        End With
        With cboImageScreen
            .Items.Add("Screen 1")
            .Items.Add("Screen 2")
        End With
        With cboResultsScreen
            .Items.Add("Control screen")
            .Items.Add("Image screen")
        End With
    End Sub

 #Disable Warning IDE1006 ' Naming Styles
    Private Sub txtFadeTime_Validating(sender As Object, e As CancelEventArgs) Handles txtPDIAllFadeTime.Validating, txtPDITopFadeTime.Validating
#Enable Warning IDE1006 ' Naming Styles
        ' Shared by both fade time boxes through sender; setting Cancel keeps focus in the box
        ' until the text is valid.
        e.Cancel = isInvalid(sender.Text, "Fade time", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False)
    End Sub

 #Disable Warning IDE1006 ' Naming Styles
    Private Sub txtHideTitleAfter_Validating(sender As Object, e As CancelEventArgs) Handles txtPDIAllHideTitleAfter.Validating, txtPDITopHideTitleAfter.Validating
#Enable Warning IDE1006 ' Naming Styles
        ' Validates both hide-title boxes the same way as the fade times.
        e.Cancel = isInvalid(sender.Text, "Hide title after", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False)
    End Sub

 #Disable Warning IDE1006 ' Naming Styles
    Private Sub btnAllHide_CheckedChanged(sender As Object, e As EventArgs) Handles btnPDIAllHideSpacebar.CheckedChanged, btnPDIAllHideTimeAfter.CheckedChanged
#Enable Warning IDE1006 ' Naming Styles
        ' Handles both radio buttons, so the time box is enabled exactly while "hide after" is
        ' chosen.
        txtPDIAllHideTitleAfter.Enabled = btnPDIAllHideTimeAfter.Checked
    End Sub

 #Disable Warning IDE1006 ' Naming Styles
    Private Sub btnTopHide_CheckedChanged(sender As Object, e As EventArgs) Handles btnPDITopHideSpacebar.CheckedChanged, btnPDITopHideTimeAfter.CheckedChanged
#Enable Warning IDE1006 ' Naming Styles
        ' Same rule for the Show top N hide time.
        txtPDITopHideTitleAfter.Enabled = btnPDITopHideTimeAfter.Checked
    End Sub


 #Disable Warning IDE1006 ' Naming Styles
    Private Sub cmdReset_Click(sender As Object, e As EventArgs) Handles cmdReset.Click
#Enable Warning IDE1006 ' Naming Styles
        ' Opens the score reset dialog modally; this dialog's options are not touched.
        Dim dlg As New frmResetScores
        dlg.ShowDialog()
    End Sub


 #Disable Warning IDE1006 ' Naming Styles
    Private Sub cmdSetSequence_Click(sender As Object, e As EventArgs) Handles cmdSetSequence.Click
#Enable Warning IDE1006 ' Naming Styles
        ' From the show control this dialog is modal over the hidden main window (as in the keypad
        ' setup): the list then opens as a dialog of its own.
        If currentForm Is Me Then showForm(New frmSequence, False) Else Call New frmSequence().ShowDialog()
    End Sub


 #Disable Warning IDE1006 ' Naming Styles
    Private Sub cmdTestVoice_Click(sender As Object, e As EventArgs) Handles cmdTestVoice.Click
#Enable Warning IDE1006 ' Naming Styles
        'Speak using the currently configured voice
        synthesizer.Speak("This is the voice that announces titles")
    End Sub

 #Disable Warning IDE1006 ' Naming Styles
    Private Sub lnkAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAbout.LinkClicked
#Enable Warning IDE1006 ' Naming Styles
        ' Opens the about display with an empty argument.
        showAbout("")
    End Sub

 #Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' One handler for the logo path, startup text and startup radio buttons; the flag is passed to
    ''' setBlackFormLocation on Apply.
    ''' </summary>
    Private Sub bsTextChanged(sender As Object, e As EventArgs) Handles txtLogo.TextChanged, btnShowLogo.CheckedChanged, btnShowBlack.CheckedChanged, btnShowNothing.CheckedChanged, txtStartUp.TextChanged
#Enable Warning IDE1006 ' Naming Styles
        'User change of black screen data
        blackScreenDataChanged = True
    End Sub


End Class

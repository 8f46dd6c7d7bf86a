Option Explicit On
Option Infer Off

Imports System.ComponentModel

Partial Public Class frmUpdatePresentationOptions
    Inherits System.Windows.Forms.Form

#Disable Warning IDE0044 ' Add readonly modifier
#Enable Warning IDE0044 ' Add readonly modifier

 #Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Polled on a timer so the count follows monitors being attached or removed while the window
    ''' is open.
    ''' </summary>
    Private Sub timScreens_Tick(sender As Object, e As EventArgs) Handles timScreens.Tick
#Enable Warning IDE1006 ' Naming Styles
        'Show the number of screens
        lblScreens.Text = "Windows sees " & setPlural(Screen.AllScreens.Length, "screen", "", True, False)
    End Sub


 #Disable Warning IDE1006 ' Naming Styles
    Private Sub chkLBremoveImage_CheckedChanged(sender As Object, e As EventArgs) Handles chkLBremoveImage.CheckedChanged
#Enable Warning IDE1006 ' Naming Styles
        ' The options in this panel only matter when the image is not removed.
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
    ''' Keeps clock and timer mutually exclusive; both may be off. Setting otherBox.Checked raises
    ''' its own CheckedChanged, which calls back in here, so inProcess stops that nested call from
    ''' acting. Example: ticking Clock while Timer is ticked unticks Timer, and the nested call then
    ''' does nothing.
    ''' </summary>
    Private Sub PDIinteract(changedBox As CheckBox, otherBox As CheckBox)
        If Not inProcess Then
            inProcess = True
            If changedBox.Checked Then otherBox.Checked = False
            inProcess = False
        End If
    End Sub


 #Disable Warning IDE1006 ' Naming Styles
    Private Sub cmdBrowseLogo_Click(sender As Object, e As EventArgs) Handles cmdBrowseLogo.Click
#Enable Warning IDE1006 ' Naming Styles
        'Get and validate a new logo
        If getShowLogo(txtLogo.Text) Then logoChanged = True
        ' Marked as changed even when getShowLogo does not accept a new logo.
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
        ' Title line settings are shown only when the top title is turned on.
        grpTitleLine.Visible = chkPDITopTitle.Checked
    End Sub

    Private Sub setPDITooltips()
        With ToolTip
            'These all have static tooltips
        End With
    End Sub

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
        ' Hidden when there is no print portfolio, matching the portfolio check in applyPrint.
        grpPrintPortfolio.Visible = currComp.hasPrintPortfolio
    End Sub

 #Disable Warning IDE1006 ' Naming Styles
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
    ''' Same rule as PDIinteract for the print clock and timer. Both share the inProcess flag, so
    ''' only one exclusive change runs at a time.
    ''' </summary>
    Private Sub SPGinteract(changedBox As CheckBox, otherBox As CheckBox)
        If Not inProcess Then
            inProcess = True
            If changedBox.Checked Then otherBox.Checked = False
            inProcess = False
        End If
    End Sub

    Private Sub applyPrint()
        ' This check runs before any option is stored, so a failed apply leaves every print option
        ' as it was. It only applies when the competition has a print portfolio, and the "top
        ' composite only" box does not count toward the minimum of one.
        If currComp.hasPrintPortfolio AndAlso
            Not (chkPrintPfFirst.Checked Or chkPrintPfImages.Checked Or chkPrintPfLast.Checked) Then
            MsgBox("You must select at least one portfolio presentation option", MsgBoxStyle.OkOnly, appTitle)
            ' Signals the failure so the apply process can react.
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
    ''' Item order is relied on by index: the handlers treat index 1 ("Snap in, Snap out") as the
    ''' choice that needs no fade time. Inserting or reordering items here shifts that meaning.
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
        ' Setting Cancel keeps focus in the box until the value passes isInvalid. The same check
        ' serves both fade time boxes.
        e.Cancel = isInvalid(sender.Text, "Fade time", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False)
    End Sub

 #Disable Warning IDE1006 ' Naming Styles
    Private Sub txtHideTitleAfter_Validating(sender As Object, e As CancelEventArgs) Handles txtPDIAllHideTitleAfter.Validating, txtPDITopHideTitleAfter.Validating
#Enable Warning IDE1006 ' Naming Styles
        e.Cancel = isInvalid(sender.Text, "Hide title after", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False)
    End Sub

 #Disable Warning IDE1006 ' Naming Styles
    Private Sub btnAllHide_CheckedChanged(sender As Object, e As EventArgs) Handles btnPDIAllHideSpacebar.CheckedChanged, btnPDIAllHideTimeAfter.CheckedChanged
#Enable Warning IDE1006 ' Naming Styles
        ' Handles both radio buttons because each one raises CheckedChanged when it is cleared as
        ' well as when it is set. The time box is only editable for "hide after a time".
        txtPDIAllHideTitleAfter.Enabled = btnPDIAllHideTimeAfter.Checked
    End Sub

 #Disable Warning IDE1006 ' Naming Styles
    Private Sub btnTopHide_CheckedChanged(sender As Object, e As EventArgs) Handles btnPDITopHideSpacebar.CheckedChanged, btnPDITopHideTimeAfter.CheckedChanged
#Enable Warning IDE1006 ' Naming Styles
        txtPDITopHideTitleAfter.Enabled = btnPDITopHideTimeAfter.Checked
    End Sub


 #Disable Warning IDE1006 ' Naming Styles
    Private Sub cmdReset_Click(sender As Object, e As EventArgs) Handles cmdReset.Click
#Enable Warning IDE1006 ' Naming Styles
        ' Opened modally, so this window waits until the reset dialog closes.
        Dim dlg As New frmResetScores
        dlg.ShowDialog()
    End Sub


 #Disable Warning IDE1006 ' Naming Styles
    Private Sub cmdSetSequence_Click(sender As Object, e As EventArgs) Handles cmdSetSequence.Click
#Enable Warning IDE1006 ' Naming Styles
        showForm(New frmSequence, False)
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
        showAbout("")
    End Sub

 #Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Any edit to the logo path, startup text or black screen choice marks the black screen data
    ''' as changed.
    ''' </summary>
    Private Sub bsTextChanged(sender As Object, e As EventArgs) Handles txtLogo.TextChanged, btnShowLogo.CheckedChanged, btnShowBlack.CheckedChanged, btnShowNothing.CheckedChanged, txtStartUp.TextChanged
#Enable Warning IDE1006 ' Naming Styles
        'User change of black screen data
        blackScreenDataChanged = True
    End Sub


End Class

' Lets the user view and change shared option values: the update-check flag, the debug flag and
' the print font. Load copies the current option values into the controls. Apply writes the two
' checkboxes back, exports the options and closes the form. The font button writes the chosen font
' straight into the options, so Cancel discards only the checkbox changes.
Option Explicit On
Option Strict On

Imports PhotoCompMakeNext.modMachineSpecific_Options
Imports PhotoCompMakeNext.modApplicationSpecific_Options

Public Class frmUpdateOptions


    Private Sub frmUpdateOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title & " - update options"

        chkCheckForUpdates.Checked = optCheckForUpdates
        ' The version check is enabled only if the network was available when the form loaded.
        cmdCheckVersion.Enabled = My.Computer.Network.IsAvailable
        chkDebug.Checked = optDebug
        ' The sample is built in pixel units from the stored family and size, so it matches the
        ' saved option.
        lblFontSample.Font = New Font(optPrintFontFamily, optPrintFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
        setToolTips()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        optCheckForUpdates = chkCheckForUpdates.Checked
        optDebug = chkDebug.Checked

        ' OK tells a caller using ShowDialog that the options were applied.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        modPCS_Common.exportPCSoptions(lblStatus)

        Me.Close()
    End Sub

    Private Sub cmdCheckVersion_Click(sender As Object, e As EventArgs) Handles cmdCheckVersion.Click
        Me.Cursor = Cursors.WaitCursor
        checkForUpdates(True)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdFont_Click(sender As Object, e As EventArgs) Handles cmdFont.Click
        Dim startFont As Font = New Font(optPrintFontFamily, optPrintFontSize, FontStyle.Regular, GraphicsUnit.Pixel)

        If selectFont(startFont) Then
            optPrintFontFamily = startFont.FontFamily.Name()
            ' CType rounds the Single size to the nearest even integer, so 12.5 becomes 12 and
            ' 13.5 becomes 14.
            optPrintFontSize = CType(startFont.Size, Integer)
            lblFontSample.Font = startFont
        End If
    End Sub

    Private Sub setToolTips()
        ToolTip.SetToolTip(lblFont, "Select the font to be used for printed score sheets, call lists etc.")
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim frmManageRecentComps = New frmManageRecentComps
        frmManageRecentComps.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        frmManageRecentComps.Dispose()

    End Sub
End Class

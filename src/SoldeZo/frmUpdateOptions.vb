''' <summary>
''' Dialog for editing shared update, debug, password-hiding and print-font options. Load copies the
''' option variables into the controls, and Apply writes the checkboxes back, exports the options
''' through exportPCSoptions and closes with OK. The font button and the password checkbox change
''' their option variables at once, so those changes stay even if the dialog is cancelled.
''' </summary>
Public Class frmUpdateOptions

	Private Sub frmUpdateOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		Me.Text = My.Application.Info.Title & " - update options"

		chkCheckForUpdates.Checked = optCheckForUpdates
		' The version check button is enabled only if a network was available when the dialog
		' loaded.
		cmdCheckVersion.Enabled = My.Computer.Network.IsAvailable
		chkDebug.Checked = optDebug
		chkHidePasswords.Checked = optHidePasswords
		lblFontSample.Font = New Font(optPrintFontFamily, optPrintFontSize, FontStyle.Regular, GraphicsUnit.Pixel)

		Call setToolTips()

	End Sub
	Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click

		optCheckForUpdates = chkCheckForUpdates.Checked
		optDebug = chkDebug.Checked
		optHidePasswords = chkHidePasswords.Checked

		' Set before exporting and closing, so the caller sees OK.
		Me.DialogResult = DialogResult.OK

		Call exportPCSoptions(lblStatus)
		Me.Close()

	End Sub

	Private Sub cmdCheckVersion_Click(sender As Object, e As EventArgs) Handles cmdCheckVersion.Click

		Me.Cursor = Cursors.WaitCursor
		Call checkForUpdates(True)
		Me.Cursor = Cursors.Default

	End Sub
	Private Sub cmdFont_Click(sender As Object, e As EventArgs) Handles cmdFont.Click
		'selectFont allows user to set font name and size

		Dim localFont As Font = New Font(optPrintFontFamily, optPrintFontSize, FontStyle.Regular, GraphicsUnit.Pixel)

		If selectFont(localFont) Then
			optPrintFontFamily = localFont.FontFamily.Name
			' CInt rounds the chosen size, so 10.5 pixels is stored as 10.
			optPrintFontSize = CInt(localFont.Size)
			lblFontSample.Font = localFont
		End If

	End Sub
	Private Sub setToolTips()

		ToolTip.SetToolTip(lblFont, "Select the font to be used for printed score sheets, call lists etc.")

	End Sub
	Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

		Me.Close()

	End Sub
	Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

		Dim fmc As New frmManageRecentComps
		fmc.ShowDialog()
		fmc.Dispose()

	End Sub
	Private Sub chkHidePasswords_CheckedChanged(sender As Object, e As EventArgs) Handles chkHidePasswords.CheckedChanged

		optHidePasswords = chkHidePasswords.Checked

	End Sub

End Class

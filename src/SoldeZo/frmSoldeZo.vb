Public Class frmSoldeZo

	Public Sub New()
		' This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	Private Sub frmSoldeZo_load(sender As Object, e As EventArgs) Handles Me.Load

		' appIsExhibition, read on the next line, picks between the two window titles.
		setPCSapplication(Sub() saveEntrantData(Nothing, Nothing), False, True, "")
		appTitle = IIf(appIsExhibition, "PhotExSlideShow", "PhotoCompSlideShow")
		Me.Text = appTitle

		' Me is passed in as the container for the first screen.
		Call showFirstForm(Me, New frmAction, Nothing, Nothing)
		Me.Hide()
		MyBase.Show()

	End Sub

End Class

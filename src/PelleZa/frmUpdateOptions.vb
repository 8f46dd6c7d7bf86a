''' <summary>
''' Dialog that edits the units, paper, true and false literals, zero suppression and extended
''' display settings of the shared currSpec: Load copies them into the controls, Apply writes the
''' control values back and closes, and Cancel closes without writing anything.
''' </summary>
Public Class frmUpdateOptions

	Private Sub frmUpdateOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		With currSpec
			setCboFromValue(cboUnits, .Units)
			setCboFromValue(cboPaper, .Paper)
			txtDefaultTrue.Text = .TrueLit
			txtDefaultFalse.Text = .FalseLit
			chkZeroSupp.Checked = .ZeroSupp
			chkShowExtended.Checked = .ShowExtended
		End With
	End Sub

	Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
		With currSpec
			.Units = cboUnits.Text
			.Paper = cboPaper.Text
			.TrueLit = txtDefaultTrue.Text
			.FalseLit = txtDefaultFalse.Text
			.ZeroSupp = chkZeroSupp.Checked
			.ShowExtended = chkShowExtended.Checked
		End With
		Me.Close()
	End Sub

	Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
End Class

''' <summary>
''' Dialog for choosing an existing class spec from currLeague's list to copy: selecting an entry in
''' lstClasses at once stores it in leagueClassSpec and closes with OK, while Cancel closes without
''' setting it.
''' </summary>
Public Class frmLeagueCloneClassSpec
    Public ReadOnly Property leagueClassSpec As clsLeagueClassSpec
    Private Sub frmLeagueCloneClass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each clsSpec In currLeague.LeagueClassSpecList
            lstClasses.Items.Add(clsSpec)
        Next
    End Sub

    Private Sub lstClasses_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstClasses.SelectedIndexChanged
        _leagueClassSpec = lstClasses.SelectedItem
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class

Option Compare Text

''' <summary>
''' Edits one league class spec of currLeague: its name, whether it is ignored or merged into
''' another class, and whether the league counts points, scores or both. Apply adds a new spec to
''' the league. The caller sets leagueClassSpec before showing the form.
''' </summary>
Public Class frmLeagueClassSpec
    Public Property leagueClassSpec As clsLeagueClassSpec

    Private Sub frmLeagueClassSpec_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = IIf(optDebug, Me.Name, appTitle & " - league class")
        cboMergeWith.Items.Add("")
        For Each spec As clsLeagueClassSpec In currLeague.LeagueClassSpecList
            If spec IsNot leagueClassSpec Then cboMergeWith.Items.Add(spec.Name)
        Next
        With leagueClassSpec
            txtName.Text = .Name
            chkIgnore.Checked = .Ignore
            cboMergeWith.Text = .MergeWith
            btnPoints.Checked = .ByPoints And Not .ByBoth
            btnBoth.Checked = .ByBoth
            btnScore.Checked = Not (.ByPoints Or .ByBoth)
            chkHalfMarks.Checked = .UseHalfMarks
        End With
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        If isInvalid(txtName.Text, "The class name", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False) Then Exit Sub
        With leagueClassSpec
            .Name = txtName.Text.Trim
            .Ignore = chkIgnore.Checked
            .MergeWith = cboMergeWith.Text
            .ByPoints = btnPoints.Checked Or btnBoth.Checked
            .ByBoth = btnBoth.Checked
            .UseHalfMarks = chkHalfMarks.Checked
        End With
        If Not currLeague.LeagueClassSpecList.Contains(leagueClassSpec) Then currLeague.LeagueClassSpecList.Add(leagueClassSpec)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class

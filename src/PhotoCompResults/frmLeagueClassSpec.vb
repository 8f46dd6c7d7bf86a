Option Compare Text

''' <summary>
''' Edits one league class spec of currLeague: its name (a new class only), whether it is ignored or
''' merged into another class, whether the league counts points, scores or both, half marks, the
''' limits (each NumericUpDown of grpLimits edits the spec property its Tag names) and the points
''' of each award. Apply adds a new spec to the league. The caller sets leagueClassSpec before
''' showing the form.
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
            ' The name links the spec to the competitions' classes, so only a new class is named here.
            txtName.ReadOnly = .Name <> ""
            chkIgnore.Checked = .Ignore
            cboMergeWith.Text = .MergeWith
            btnPoints.Checked = .ByPoints And Not .ByBoth
            btnBoth.Checked = .ByBoth
            btnScore.Checked = Not (.ByPoints Or .ByBoth)
            chkHalfMarks.Checked = .UseHalfMarks
            For Each nud As NumericUpDown In grpLimits.Controls.OfType(Of NumericUpDown)
                nud.Value = CallByName(leagueClassSpec, nud.Tag, CallType.Get)
            Next
            For Each award As clsLeagueAward In .LeagueAwardList
                dgvAwards.Rows.Add(award.Name, award.PointsValue)
            Next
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
            For Each nud As NumericUpDown In grpLimits.Controls.OfType(Of NumericUpDown)
                CallByName(leagueClassSpec, nud.Tag, CallType.Set, CInt(nud.Value))
            Next
            .LeagueAwardList.Clear()
            For Each row As DataGridViewRow In dgvAwards.Rows
                If Not row.IsNewRow AndAlso CStr(row.Cells(0).Value).Trim <> "" Then
                    .LeagueAwardList.Add(New clsLeagueAward(leagueClassSpec) With {.Name = CStr(row.Cells(0).Value).Trim, .PointsValue = Val(CStr(row.Cells(1).Value))})
                End If
            Next
        End With
        If Not currLeague.LeagueClassSpecList.Contains(leagueClassSpec) Then
            leagueClassSpec.IsUser = True
            currLeague.LeagueClassSpecList.Add(leagueClassSpec)
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class

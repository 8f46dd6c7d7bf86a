' A dialog for editing the settings of the shared currClass object. Load copies currClass into the
' controls, and the two checkbox handlers show or hide their panels. Apply writes the edited
' values back, sets DialogResult to OK and closes. Cancel closes without writing anything back,
' although awards cleared through the awards checkbox stay cleared.
Imports System.ComponentModel

Public Class frmNewCombinedClass


	Private Sub frmUpdateClass_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		With currClass

			lblClassName.Text = .Name & " class"

			txtDescription.Text = .nameLit

			' A MaxScore of 0 means scores are not recorded. Setting Checked here raises
			' chkRecordScores_CheckedChanged, so the scores panel's visibility follows.
			chkRecordScores.Checked = (.MaxScore > 0)
			chkAwards.Checked = .hasAward
			If .MaxScore > 0 Then txtMaxScore.Text = .MaxScore
			chkHalfMarks.Checked = .UseHalfMarks
		End With


		setToolTips()

	End Sub
	Private Sub chkRecordScores_CheckedChanged(sender As Object, e As EventArgs) _
	 Handles chkRecordScores.CheckedChanged
		pnlScores.Visible = chkRecordScores.Checked
		If Not chkRecordScores.Checked Then
			txtMaxScore.Text = ""
			chkHalfMarks.Checked = False
		End If

	End Sub

	Private Sub chkAwards_CheckedChanged(sender As Object, e As EventArgs) Handles chkAwards.CheckedChanged
		pnlAwards.Visible = chkAwards.Checked
		' The awards are cleared at once, not on Apply, so Cancel cannot restore them. Answering
		' No keeps the list but still hides the panel.
		If Not chkAwards.Checked AndAlso currClass.hasAward Then
			If MsgBox("Are you sure you want to remove all the awards from this class?",
			 MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
				currClass.AwardList.Clear()
			End If

		End If

	End Sub

	Private Sub cmdAwards_Click(sender As Object, e As EventArgs) Handles cmdAwards.Click
		showForm(New frmUpdateAwards, False)
	End Sub

	Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
		With currClass
			.nameLit = txtDescription.Text
			If chkRecordScores.Checked Then
				' txtScore_Validating already checks this text while scores are recorded.
				.MaxScore = parseInt(txtMaxScore.Text)
				.UseHalfMarks = chkHalfMarks.Checked
			Else
				' Storing 0 is what makes Load show the box unticked next time. UseHalfMarks is
				' left as it was.
				.MaxScore = 0
			End If
			' This can only set isVirtual to True. Leaving the box unticked never clears it.
			If chkVirtual.Visible And chkVirtual.Checked Then .isVirtual = True
			If chkAwdReset.Checked Then
				' Resetting makes every award fully available again, with Available equal to
				' MaxAwards.
				For Each award In .AwardList
					award.Available = award.MaxAwards
				Next
			End If
		End With
		Me.DialogResult = DialogResult.OK
		Me.Close()
	End Sub

	Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	Private Sub setToolTips()
		With ToolTip
			.SetToolTip(lblDescLit, "A short description of the class")
			.SetToolTip(chkAwards, "Tick if the judge assigns awards, such as ""Fist"",""Second"", ""Highly Commended"", ""Gold Medal"" etc. (Set these by clicking ""Define awards"")")

			.SetToolTip(chkRecordScores, "Tick if the judge gives a score to each image")
			.SetToolTip(chkAwards, "Tick if the judge assigns awards, such as ""Fist"",""Second"", ""Highly Commended"", ""Gold Medal"" etc. (Set these by clicking ""Define awards"")")

			.SetToolTip(lblAwards, "Click to set the awards for the class")
			.SetToolTip(chkAwdReset, "Tick to make all the class awards available for assignment")

			.SetToolTip(chkHalfMarks, "Tick if the judge can award half marks")
			.SetToolTip(lblScore, "The maximum score for entries in this class")
		End With
	End Sub

	''' <summary>
	''' While scores are recorded, cancelling keeps focus in the box until isInvalid accepts the
	''' text.
	''' </summary>
	Private Sub txtScore_Validating(sender As Object, e As CancelEventArgs) Handles txtMaxScore.Validating
		' Validation is skipped while scoring is off, so an empty box never blocks leaving it.
		e.Cancel = chkRecordScores.Checked AndAlso isInvalid(txtMaxScore.Text, "The maximum score", True, False)

	End Sub

	Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
		showAbout("")
	End Sub
End Class

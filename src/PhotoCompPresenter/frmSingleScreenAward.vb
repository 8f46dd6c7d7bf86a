' Shows the current entry and manages its awards through one combo box that lists the entry's
' awards followed by an assign item. Choosing the assign item opens the assign dialog, while
' choosing an award asks whether to remove it. Either way the entry's class is re-ranked and the
' list is rebuilt. currEntry must be set before the form is shown.
Option Compare Text

Public Class frmSingleScreenAward

    Private Sub frmSingleScreenAward_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Text = My.Application.Info.Title
        If optDebug Then
            Me.Text = Me.Name
        End If

        With currEntry
            lblID.Text = .ID
            lblEntrant.Text = .entrant.QualShortName
            txtTitleDesc.Text = .QualText
        End With

        Call buildAwards()
    End Sub

    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        Me.Close()
    End Sub

    Private Sub cboAwards_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAwards.SelectedIndexChanged
        ' Under Option Compare Text this match ignores case. Any other text is taken to be an
        ' existing award's display text.
        If cboAwards.Text = "- assign an award to this entry -" Then
            Dim dFrmAssignAward As New frmAssignAward() With {.entryRecord = currEntry}
            dFrmAssignAward.ShowDialog()
            dFrmAssignAward.Dispose()
        Else
            If MsgBox("Are you sure you want to remove " & cboAwards.Text & "?",
                  vbYesNo, My.Application.Info.Title) = vbYes Then
                currEntry.removeAward(cboAwards.Text)
            End If
        End If

        ' This runs whether or not the dialog added anything or the removal was confirmed.
        currEntry.entryClass.rankEntries(False)
        Call buildAwards()
        cmdReturn.Enabled = True
    End Sub

    Private Sub buildAwards()
        With cboAwards
            .Items.Clear()

            'the awards already applied to this entry
            For Each awd As clsAward In currEntry.awards
                .Items.Add(awd)
            Next
            .Items.Add("- assign an award to this entry -")

            ' Detach the handler while selecting index 0, or the selection would fire it and
            ' prompt to remove the first award. With no awards nothing is selected, so picking
            ' the assign item still fires the handler.
            RemoveHandler .SelectedIndexChanged, AddressOf cboAwards_SelectedIndexChanged
            ' For example, two awards give a Count of 3, so index 0 is selected. No awards give a
            ' Count of 1, so the index is -1.
            .SelectedIndex = If(.Items.Count = 1, -1, 0)
            AddHandler .SelectedIndexChanged, AddressOf cboAwards_SelectedIndexChanged
        End With
    End Sub

    Private Sub cmdAwards_Click(sender As Object, e As EventArgs) Handles cmdAwards.Click
        Dim dFrmAwards As New frmUpdateAwards With {.StartPosition = FormStartPosition.CenterParent}
        dFrmAwards.ShowDialog()
        dFrmAwards.Dispose()

        ' The list is rebuilt from currEntry.awards after the dialog closes.
        Call buildAwards()
    End Sub
End Class

''' <summary>
''' Shows the leagues held in the first entry of LeaguesList and lets the user remove them one at a
''' time. The Remove button is enabled only while a league is selected, and its tooltip changes to
''' match. A removal deletes the league from both the stored list and the list box.
''' </summary>
Public Class frmUpdateLeagueList
    Private Sub frmUpdateLeagueList_shown(sender As Object, e As EventArgs) Handles Me.Shown
        lstLeagues.Items.Clear()
        For Each lg In modReadWriteProperties.LeaguesList.Item(0).LeagueList
            lstLeagues.Items.Add(lg)
        Next
        resizeToList(Me, 0)
        setEnabled(False)
    End Sub
    Private Sub setEnabled(ByVal tf As Boolean)
        cmdRemove.Enabled = tf
        With ToolTip
            If cmdRemove.Enabled Then
                .SetToolTip(cmdRemove, "Select a league and click here to remove it from the list")
            Else
                .SetToolTip(cmdRemove, "Removes the selected league from the list")
            End If
        End With
    End Sub

    Private Sub lstLeagues_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstLeagues.SelectedIndexChanged
        setEnabled(lstLeagues.SelectedIndex > -1)
    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        ' The league is removed from the stored list first because SelectedItem no longer refers
        ' to it once the list box drops it. It is the same object that was added when the form was
        ' shown.
        modReadWriteProperties.LeaguesList(0).LeagueList.Remove(lstLeagues.SelectedItem)
        lstLeagues.Items.Remove(lstLeagues.SelectedItem)
    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        Me.Close()
    End Sub

End Class

' Lists the awards held in allAwardsList and lets the user add, edit or delete them. Add and edit
' both open a modal award dialog, passing the selected clsAward (or Nothing for a new one) and the
' updateMaster flag. After each dialog or deletion, the list box is rebuilt from allAwardsList, so
' list box index i always refers to list item i. Option Compare Text makes the string comparisons
' in this file case-insensitive.
Option Compare Text

Public Class frmDefineAwards
    ''' <summary>
    ''' Defaults to False and is handed to every award dialog opened from this form.
    ''' </summary>
    Private _updateMaster As Boolean = False

    Public WriteOnly Property updateMaster As Boolean
        Set(value As Boolean)
            _updateMaster = value
        End Set
    End Property

    Private Sub frmDefineAwards_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        setallAwardsList()
    End Sub


    Private Sub lstAwards_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAwards.SelectedIndexChanged
        ' AndAlso stops SelectedItems(0) being read when nothing is selected, and an item with
        ' empty text counts as no selection.
        cmdUpdate.Enabled = (lstAwards.SelectedIndices.Count > 0 AndAlso lstAwards.SelectedItems(0) <> "")
        cmdDelete.Enabled = cmdUpdate.Enabled
    End Sub


    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        addUpdateAwards()
    End Sub

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        ' Relies on the list box and allAwardsList sharing the same order.
        addUpdateAwards(allAwardsList.Item(lstAwards.SelectedIndex))
    End Sub

    Private Sub lstAwards_DoubleClick(sender As Object, e As EventArgs) Handles lstAwards.DoubleClick
        addUpdateAwards(allAwardsList.Item(lstAwards.SelectedIndex))
    End Sub

    Private Sub addUpdateAwards(Optional awd As clsAward = Nothing)
        Dim awardForm As New frmDefineAward
        With awardForm
            .addNewAwardToMaster = _updateMaster
            .award = awd
            .ShowDialog()
        End With

        ' Rebuilds the list even if the dialog was cancelled.
        setallAwardsList()
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        allAwardsList.RemoveAt(lstAwards.SelectedIndex)
        setallAwardsList()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        Me.Close()
    End Sub

    Private Sub setallAwardsList()
        setAwardListBox(allAwardsList, lstAwards)

        Call resizeToList(Me, 134)

        ' The buttons stay disabled after each rebuild until a selection change enables them
        ' again.
        cmdUpdate.Enabled = False
        cmdDelete.Enabled = False
    End Sub

    Private Function findAward(awdName As String) As clsAward
        ' Returns Nothing when no name matches, and the match ignores case.
        Return allAwardsList.Find(Function(a) a.Name = awdName)
    End Function

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        Call showAbout("")
    End Sub
End Class

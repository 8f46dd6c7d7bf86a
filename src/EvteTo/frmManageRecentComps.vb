''' <summary>
''' Shows the recent competitions that are not templates, with their last-used dates. The user can
''' remove single entries and then save the remaining list to recentCompsFile(), or clear the whole
''' list, which deletes Recent_Competitions.xml without saving.
''' </summary>
Public Class frmManageRecentComps

	Private Sub frmManageRecentComps_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
		Try
			' The form stays disabled while the list fills. Finally resizes it and re-enables it
			' even when the exception is rethrown.
			Me.Enabled = False

			For Each rc As clsRecentComp In RecentCompList
				If Not rc.isTemplate Then
					lstRcomps.Items.Add(Format(rc.LastUsedDate, "d-MMM-yy") & " - " & rc.Path)
				End If
			Next

		Catch ex As Exception
			Throw
		Finally
			Call resizeToList(Me, 0)
			Me.Enabled = True
		End Try
	End Sub

	Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click

		' The backing list is removed from first, while SelectedIndex still points at the chosen
		' row.
		' The list shows the competitions that are not templates, in RecentCompList order.
		RecentCompList.Remove(RecentCompList.Where(Function(rc) Not rc.isTemplate).ElementAt(lstRcomps.SelectedIndex))
		lstRcomps.Items.RemoveAt(lstRcomps.SelectedIndex)
		Call resizeToList(Me, 0)

	End Sub

	Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
		' The whole RecentCompList is written, templates included, because only the display hides
		' them.
		exportProperties(RecentCompList, recentCompsFile(), False, False, False)
		Me.Close()
	End Sub

	Private Sub lstRcomps_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstRcomps.SelectedIndexChanged
		' Remove is enabled only while a row is selected, so cmdRemove_Click never sees
		' SelectedIndex -1.
		cmdRemove.Enabled = lstRcomps.SelectedIndex > -1
	End Sub

	Private Sub Clear_Click(sender As Object, e As EventArgs) Handles Clear.Click

		' Templates are cleared as well as the listed entries. The file is then deleted
		' permanently, bypassing the recycle bin.
		RecentCompList.Clear()
		If FileIO.FileSystem.FileExists(appFamilyFolder("Recent_Competitions.xml")) Then
			FileIO.FileSystem.DeleteFile(appFamilyFolder("Recent_Competitions.xml"),
										 FileIO.UIOption.OnlyErrorDialogs,
										 FileIO.RecycleOption.DeletePermanently)
		End If
		Me.Close()

	End Sub
End Class

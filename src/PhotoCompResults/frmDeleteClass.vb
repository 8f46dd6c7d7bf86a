' A dialog that permanently removes one class from one medium of the current competition. The
' class is first removed, by name, from every entrant's matching medium, then from the medium
' chosen in the combo. A medium whose class list ends up empty is removed too, from the entrant or
' from the competition, and the competition is saved before the form closes.
Option Compare Text
Public Class frmDeleteClass
    Private Sub frmExportResults_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call setSelectionCombos(cboMedium, cboClass, Nothing, Nothing, False, False, True)
        Call setToolTips()
    End Sub
    Private Sub frmExportResults_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' "None" in the medium combo means there is nothing to choose, so the form closes as soon
        ' as it is shown.
        If cboMedium.Text = "None" Then
            MsgBox("There are no classes in this competition", MsgBoxStyle.Exclamation, appTitle)
            Me.Close()
        End If
    End Sub

    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        ' Any answer other than Cancel goes ahead with the deletion.
        If MsgBox("You are about to delete permanently the " & cboClass.SelectedItem.name & " class from " & cboMedium.SelectedItem.name, MsgBoxStyle.OkCancel) <> MsgBoxResult.Cancel Then
            For Each ent As clsEntrant In currEntrantList
                Dim thisMedium As clsMedium
                Dim thisClass As clsClass
                thisMedium = ent.findMedium(cboMedium.SelectedItem.name)
                If thisMedium IsNot Nothing Then
                    thisClass = thisMedium.findClass(cboClass.SelectedItem.name)
                    If thisClass IsNot Nothing Then thisMedium.ClassList.Remove(thisClass)
                    ' This check runs even when the class was not found, so an entrant medium that
                    ' was already empty is also removed.
                    If thisMedium.ClassList.Count = 0 Then ent.MediumList.Remove(thisMedium)
                End If
            Next
            cboMedium.SelectedItem.classlist.remove(cboClass.SelectedItem)
            If cboMedium.SelectedItem.classlist.count = 0 Then
                currComp.MediumList.Remove(cboMedium.SelectedItem)
            End If
            Call currComp.save()
            Me.Close()
        End If
    End Sub

    Private Sub setToolTips()
        ToolTip.SetToolTip(lblMedium, "Select the medium containing the class you want to delete")
        ToolTip.SetToolTip(lblCLass, "Select the class in this medium you want to delete")
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        Call showAbout("")
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class

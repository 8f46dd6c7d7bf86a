' Lets the user disqualify or reinstate each of one entrant's entries and edit their scores, with
' each entry on one grid row. The caller must set entrant before the form loads, because the Load
' handler reads it straight away. Each row's Tag holds its clsEntry, and Apply reads that Tag back
' to update the entry. Disqualifying keeps the entry's acceptance in DisqualAcc so that
' reinstating can restore it. It returns OK on Apply and Cancel on Cancel.
Option Compare Text

Public Class frmDisqualifyEntry
    Private _entrant As clsEntrant

    Public WriteOnly Property entrant As clsEntrant
        Set(value As clsEntrant)
            _entrant = value
        End Set
    End Property

    Private Sub frmDisqualifyEntry_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblEntrant.Text = _entrant.ShortName
        Dim strMedium As String = ""
        Dim strClass As String = ""
        For Each m As clsMedium In _entrant.MediumList

            strMedium = m.Name
            For Each c As clsClass In m.ClassList
                strClass = c.Name
                For Each ent As clsEntry In c.EntryList

                    Dim rw As Integer = dgvEntries.Rows.Add(strMedium, strClass, ent.Text,
                        ent.formattedScore(True) & IIf(ent.hasAward(False), "*", ""), ent.Disqualified)
                    dgvEntries.Rows(rw).Tag = ent
                    ' Clearing these after the first row shows each medium and class name only on
                    ' the first row of its group.
                    strMedium = ""
                    strClass = ""
                Next
            Next
        Next
        setTooltips()
    End Sub

    Private Sub frmDisqualifyEntry_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call resizeToList(Me, 0)
        cmdApply.Enabled = True
        cmdCancel.Enabled = True
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        For Each rw As DataGridViewRow In dgvEntries.Rows
            Dim ent As clsEntry = rw.Tag
            ' The grid score is written back for every row, even when its disqualified state is
            ' unchanged.
            ent(-1) = parseInt(rw.Cells.Item("colScore").Value)
            If rw.Cells.Item("colDisq").Value = False Then
                ' reinstating
                If ent.Disqualified Then
                    ' Restores the acceptance saved when the entry was disqualified.
                    ent.accepted = ent.DisqualAcc
                    ent.Disqualified = False
                    ent.DisqualAcc = False
                End If
            Else
                ' disqualifying
                If ent.Disqualified = False Then
                    ' Save acceptance before clearing it so a later reinstatement can restore it.
                    ent.DisqualAcc = ent.IsAccepted
                    ent.accepted = False
                    ent.Disqualified = True
                    ' Removes index 0 until the list is empty, so each removeAward call must
                    ' shrink AwardList or this never ends.
                    While (ent.AwardList.Count > 0)
                        ent.removeAward(ent.AwardList(0), False)
                    End While
                End If
            End If
            ent = Nothing
        Next
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub lnkAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAbout.LinkClicked
        Call showAbout("")
    End Sub

    Private Sub setTooltips()

    End Sub
End Class

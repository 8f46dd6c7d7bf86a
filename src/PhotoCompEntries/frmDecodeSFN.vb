''' <summary>
''' Dialog for editing the details decoded from one entry's image file name, writing accepted edits
''' back to that entry. The caller must set er before the form is shown. On Shown, the fields are
''' filled from the entry, and the list gets every medium and class pair of the current competition.
''' Apply copies the edits back and returns OK, while Ignore returns Cancel and leaves the entry
''' unchanged.
''' </summary>
Public Class frmDecodeSFN
    Dim _er As clsEntry
    ''' <summary>
    ''' Kept parallel to lstMedClass, so list row i maps to clsList(i).
    ''' </summary>
    Dim clsList As New List(Of clsClass)
    Public WriteOnly Property er As clsEntry
        Set(value As clsEntry)
            _er = value
        End Set
    End Property
    Private Sub frmDecodeSFN_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        lblSFN.Text = _er.ImageFileName
        txtFirstName.Text = _er.entrant.FirstName
        txtLastName.Text = _er.entrant.LastName
        txtClub.Text = _er.entrant.ClubName
        txtTitle.Text = _er.Text
        chkTextIsTitle.Checked = _er.TextIsTitle
        txtClass.Text = _er.entryClass.Name
        For Each m As clsMedium In currComp.MediumList
            For Each c As clsClass In m.ClassList
                lstMedClass.Items.Add(m.Name & " : " & c.Name)
                clsList.Add(c)
            Next
        Next
        resizeToList(Me, 0)
    End Sub

    Private Sub cmdIgnore_Click(sender As Object, e As EventArgs) Handles cmdIgnore.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        _er.entrant.FirstName = txtFirstName.Text
        _er.entrant.LastName = txtLastName.Text
        _er.entrant.ClubName = txtClub.Text
        _er.Text = txtTitle.Text
        _er.TextIsTitle = chkTextIsTitle.Checked
        ' The selected row indexes clsList directly, relying on the order built in Shown.
        Dim chosenClass As clsClass = clsList(lstMedClass.SelectedIndex)
        ' Only the entrant's first medium is renamed, and entryClass keeps its object but takes
        ' the chosen name.
        _er.entrant.MediumList(0).Name = chosenClass.medium.Name
        _er.entryClass.Name = chosenClass.Name
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub lnkShowAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkShowAbout.LinkClicked
        showAbout("")
    End Sub

    Private Sub lstMedClass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstMedClass.SelectedIndexChanged
        ' Apply is enabled only while a row is selected.
        cmdApply.Enabled = lstMedClass.SelectedIndex > -1
    End Sub
End Class

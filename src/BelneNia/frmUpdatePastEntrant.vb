' Lets the user edit the details of the shared currEntrant object and reports the outcome to the
' caller through DialogResult. Load copies the entrant's fields into the controls, and Apply
' validates them and writes them back before returning OK. Remove returns No and Cancel returns
' Cancel, and neither touches the entrant. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text

Public Class frmUpdatePastEntrant

    Private Sub frmUpdatePastEntrant_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Set up the form with the details of the current entrant.

        addCountries(cboCountry)
        With currEntrant
            txtFirstName.Text = .FirstName
            txtLastName.Text = .LastName
            txtHonours.Text = .Honours
            txtEmail.Text = .Email
            ' The stored address keeps its lines joined by "|", so they are turned into line
            ' breaks for editing; Apply reverses this.
            txtAddress.Text = .Post.Replace("|", vbCrLf)
            setCboFromValue(cboCountry, .Country)
            txtPhone.Text = .Phone
            txtMemberNo.Text = .MembershipNumber
            ' A birth date of 1 Jan 1900 leaves the box blank instead of showing a date.
            If .DateOfBirth <> #1/1/1900# Then _
                    txtDateOfBirth.Text = Format$(.DateOfBirth, "d-MMM-yyyy")
            ' Because of Option Compare Text, "fr" matches "FR" as well. These indices must stay
            ' in line with the code array used in Apply.
            Select Case .Language
                Case "FR"
                    cboLanguage.SelectedIndex = 1
                Case "DE"
                    cboLanguage.SelectedIndex = 2
                Case "TR"
                    cboLanguage.SelectedIndex = 3
                Case Else ' Note that English, being the default FTA language, is the default option here
                    cboLanguage.SelectedIndex = 0
            End Select
        End With

    End Sub

    ' ### The command buttons

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        DialogResult = DialogResult.Cancel
        Close()

    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click

        ' No tells the caller the user chose removal rather than cancel. The entrant object itself
        ' is left unchanged here.
        DialogResult = DialogResult.No
        Close()

    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click

        ' Copy the new details back to the relevant Entrant object
        With currEntrant

            ' Any failed check exits before a field is copied, so the entrant stays untouched and
            ' the dialog stays open.
            If isInvalid(txtLastName.Text, "The entrant's last name",
                True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False) Then Exit Sub
            If isInvalid(txtEmail.Text, "The entrant's email", True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, True, False) Then Exit Sub
            If isInvalid(txtDateOfBirth.Text, "Date of birth", True, False, False, Nothing, Nothing, Now, Nothing, False, False, False, False, True, False) Then Exit Sub

            ' Fetch the data
            .FirstName = txtFirstName.Text.Trim
            .LastName = txtLastName.Text.Trim
            .Honours = txtHonours.Text
            ' If nothing is selected, SelectedIndex is -1 and Max turns it into 0, giving "EN".
            ' Index 2 gives "DE".
            .Language = (New String() {"EN", "FR", "DE", "TR"})(Math.Max(0, cboLanguage.SelectedIndex))
            .Email = txtEmail.Text.Trim
            .Phone = txtPhone.Text.Trim
            .MembershipNumber = txtMemberNo.Text.Trim
            ' A blank line becomes "||" and is collapsed, so "a", "", "b" is stored as "a|b".
            .Post = txtAddress.Text.Replace(vbCrLf, "|").Replace("||", "|")
            .Country = cboCountry.Text
            ' Every apply marks the entrant as a local member, whatever was shown.
            .IsLocalMember = True
            .DateOfBirth = parseDate(txtDateOfBirth.Text, False)

        End With

        ' OK is reached only after all three checks pass and every field has been copied.
        DialogResult = DialogResult.OK
        Close()

    End Sub

    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(cmdRemove, "Removes the entrant from the Past Entrant's list")
            .SetToolTip(lblFirstName, "The entrant's first name(s)")
            .SetToolTip(lblLastName, "The entrant's surname")
            .SetToolTip(lblHonours, "The entrant's photographic honours (if any), such as LRPS or DPAGB")
            .SetToolTip(lblEmail, "The entrant's e-mail address, if any")
            .SetToolTip(lblPhone, "The entrant's phone number")
            .SetToolTip(lblMemberNo, "The membership number, if any")
            .SetToolTip(lblDateOfBirth, "The entrant's date of birth (if this is significant)")
        End With
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub
End Class

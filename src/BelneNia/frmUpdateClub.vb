' Lets the user either edit the club held in currClub or enter a new one. On load it fills the
' country list, copies any existing club into the controls, and switches the wording to "school"
' for school competitions. Apply checks the name and email, refuses a new name that is already
' listed, then writes the fields into currClub and closes. The code box uppercases its text and
' blocks a code that another club already holds.
Option Compare Text
Imports System.ComponentModel

Public Class frmUpdateClub
    ''' <summary>
    ''' Word used in messages; load changes it to "school" when the competition is a school one.
    ''' </summary>
    Dim lit As String = "club"

    Private Sub frmUpdateClub_Load(sender As Object, e As EventArgs) Handles Me.Load
        addCountries(cboCountry)
        If currClub IsNot Nothing Then
            setClub(currClub)
        End If
        If currComp.IsSchool Then
            lit = "school"
            lblClubName.Text = lblClubName.Text.Replace("Club", "School")
            lblCode.Text = lblCode.Text.Replace("Club", "School")
            resizeToForm(Width, 92, False)
        End If
        setToolTips()
    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        If isInvalid(txtClubName.Text, "The " & lit & "'s name", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False) _
                OrElse isInvalid(txtRepEmail.Text, "The email", True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, True, False) Then
            Exit Sub
        ElseIf currClub Is Nothing Then
            ' A new entry is first looked up by name, so a duplicate name is reported instead of
            ' being created.
            currClub = findClubByName(txtClubName.Text)
            If currClub Is Nothing Then
                currClub = getClub(txtClubName.Text, txtClubCode.Text, cboCountry.Text)
            Else
                ' Resetting currClub keeps the form in add mode rather than leaving it pointing at
                ' the existing club.
                currClub = Nothing
                MsgBox("This " & lit & " is already in the list", vbInformation + vbOKOnly, appTitle)
                Exit Sub
            End If
        Else
            With currClub
                .Name = txtClubName.Text
                .Country = cboCountry.Text
                .Code = txtClubCode.Text.Trim
            End With
        End If
        ' Representative details are written on both the add and the edit path.
        With currClub
            .RepFirstName = txtRepFirstName.Text.Trim
            .RepLastName = txtRepLastName.Text.Trim
            .RepEmail = txtRepEmail.Text
        End With
        Me.Close()
    End Sub
    Private Sub txtClubCode_Validating(sender As Object, e As CancelEventArgs) Handles txtClubCode.Validating
        If txtClubCode.Text = "" Then Exit Sub
        Dim club = findClubByCode(txtClubCode.Text)
        ' The lookup above uses the code as typed, and the text is uppercased even when the code
        ' is then rejected.
        txtClubCode.Text = txtClubCode.Text.ToUpper
        ' The reference check lets the club being edited keep its own code.
        If club IsNot Nothing AndAlso club IsNot currClub Then
            MsgBox("This code has already been allocated to " & club.Name, vbInformation + vbOKOnly, appTitle)
            ' Cancelling keeps focus in the code box until a free code or an empty box is entered.
            e.Cancel = True
        End If
    End Sub
    Private Sub setClub(ByVal srce As clsClub)
        With srce
            txtClubName.Text = .Name
            setCboFromValue(cboCountry, .Country)
            txtClubCode.Text = .Code
            txtRepFirstName.Text = .RepFirstName
            txtRepLastName.Text = .RepLastName
            txtRepEmail.Text = .RepEmail
            ' The button reads "Update" whenever an existing club was loaded.
            cmdApply.Text = "Update"
        End With
    End Sub
    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(lblClubName, "The name of the club")
            .SetToolTip(lblCountry, "Select or type the club's country, or leave blank")
            .SetToolTip(lblCode, "If you enter a code, it can be used in structured file names instead of the full name")
        End With
    End Sub
    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub


End Class

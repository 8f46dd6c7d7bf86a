' Edits one club member, or adds one when no member was passed in. Load copies the member's fields
' into the controls, or suggests the next membership number when adding. Apply checks the input,
' then writes it into the member and into membersList. If the current competition is members-only,
' Apply also copies the details to the matching entrant. The address and each default class are
' stored as text joined with "|". Option Compare Text makes the = and <> string tests here ignore
' case, so the alias and membership-number checks do too.
Option Compare Text

Public Class frmUpdateMember

    ''' <summary>
    ''' The member being edited. Nothing means the form is adding. Apply may set it to an existing
    ''' duplicate or to a new entrant.
    ''' </summary>
    Private _member As clsEntrant
    ''' <summary>
    ''' Sort name used by updateEntrantStatus to find the entrant row that matches this member.
    ''' </summary>
    Private _oldSortName As String

    Public WriteOnly Property Member As clsEntrant

        Set(value As clsEntrant)
            ' Must be set before the form is shown, because Load reads _member only once.
            _member = value
        End Set

    End Property

    Private Sub frmUpdateMember_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim classes() As String

        setToolTips()
        If _member IsNot Nothing Then
            With _member
                txtFirstName.Text = .FirstName
                txtLastName.Text = .LastName
                txtHonours.Text = .Honours
                txtEmail.Text = .Email
                ' Post holds the address lines joined with "|". They are turned back into lines
                ' for the multi-line box, and Apply reverses this.
                txtAddress.Text = .Post.Replace("|", vbCrLf)
                txtAlias.Text = .MemberAlias
                txtPhone.Text = .Phone
                txtMemberNo.Text = .MembershipNumber
                chkPaid.Checked = .IsPaidUp
                txtNotes.Text = .Notes
                For Each medclass As String In .DefaultClasses
                    ' Each entry is "medium|class". For example, "Print|Advanced" fills the medium
                    ' column with Print and the class column with Advanced.
                    classes = medclass.Split("|"c)
                    dgvDefaultClasses.Rows.Add(classes(0), classes(1))

                Next
            End With
        Else
            ' Suggests one above the highest number in use. For example, numbers 12 and 7 give
            ' maxNo 12, so the box shows "13". If no number is above 0, the box stays empty.
            If optAssignMemberNos Then
                Dim maxNo As Single = 0
                For Each m As clsEntrant In membersList
                    If parseSng(m.MembershipNumber) > maxNo Then
                        maxNo = CSng(m.MembershipNumber)
                    End If
                Next
                If maxNo > 0 Then
                    txtMemberNo.Text = CStr(maxNo + 1)
                End If
            End If
        End If
    End Sub

    Private Sub frmUpdateMember_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        resizeToList(Me, 0)
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' The grid's empty new-entry row can't be removed, so deletion is allowed only for a real
        ' selected row.
        If dgvDefaultClasses.SelectedRows.Count > 0 AndAlso Not dgvDefaultClasses.SelectedRows(0).IsNewRow Then
            dgvDefaultClasses.Rows.Remove(dgvDefaultClasses.SelectedRows(0))
            resizeToList(Me, 0)
        End If
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        Dim postAddress As String

        ' The trimmed values are written back to the boxes, so the checks below and the saved
        ' member both use them.
        txtFirstName.Text = txtFirstName.Text.Trim()                                ' remove leading and trailing spaces
        txtLastName.Text = txtLastName.Text.Trim()
        txtAlias.Text = txtAlias.Text.Trim()

        If isInvalid(txtLastName.Text, "The member's last name", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False) Then Return

        ' One Replace pass turns three spaces into two, so the loop repeats until no double space
        ' is left. For example, "Dave   Smith" becomes "Dave Smith".
        Do While txtAlias.Text.Contains("  ")
            txtAlias.Text = txtAlias.Text.Replace("  ", " ").Trim()
        Loop

        ' Text comparison ignores case, so "dave smith" matches the name Dave Smith.
        If txtAlias.Text = (txtFirstName.Text + " " + txtLastName.Text) Then
            MsgBox("The alias is the same as the member's name", vbExclamation, appTitle)
            Return
        End If

        If txtAlias.Text <> "" AndAlso Not checkMemberAlias(txtAlias.Text, txtFirstName.Text + " " + txtLastName.Text) Then
            MsgBox("There is already a member with this name or alias", vbExclamation, appTitle)
            Return
        End If

        Dim newMember As clsEntrant = Nothing
        ' Remembered because _member is set below. On a number clash, _member is reset so the next
        ' Apply starts again as an add.
        Dim wasAdding As Boolean = _member Is Nothing
        If _member Is Nothing Then
            ' If checkDuplicateMember returns a member, that member is updated instead of a second
            ' one being created.
            _member = checkDuplicateMember(txtFirstName.Text, txtLastName.Text)
            If _member Is Nothing Then
                newMember = New clsEntrant(Nothing)
                _member = newMember
            End If
        End If

        Dim otherMember As clsEntrant

        If txtMemberNo.Text.Trim() <> "" Then
            otherMember = memberNumberValid()
            If otherMember IsNot Nothing Then
                MsgBox("Membership number " + txtMemberNo.Text.Trim + " is already allocated to " & otherMember.ShortName, vbExclamation, appTitle)
                If wasAdding Then _member = Nothing
                Return
            End If
        End If

        ' The new member joins membersList only after the number check passes, so a rejected Apply
        ' leaves the list unchanged.
        If newMember IsNot Nothing Then
            membersList.Add(newMember)
        End If

        ' For an existing member, the sort name is taken before the name fields change. For a new
        ' member, it is taken after, on the next line shown below.
        _oldSortName = If(newMember Is Nothing, _member.SortName, Nothing)
        With _member                                                                ' update the master members list
            .FirstName = txtFirstName.Text
            .LastName = txtLastName.Text
        End With
        If _oldSortName Is Nothing Then _oldSortName = _member.SortName

        With _member
            .Honours = txtHonours.Text
            .Email = txtEmail.Text.Trim()
            .Phone = txtPhone.Text.Trim()
            .MembershipNumber = txtMemberNo.Text.Trim()
            .IsPaidUp = chkPaid.Checked
            postAddress = txtAddress.Text
            ' Address lines are joined with "|" and one blank line is dropped. For example, "1
            ' High St", "", "Town" gives "1 High St||Town", which becomes "1 High St|Town".
            .Post = postAddress.Replace(vbCrLf, "|").Replace("||", "|")
            .MemberAlias = txtAlias.Text.Trim()
            .Notes = txtNotes.Text.Trim()
            .IsLocalMember = True

            .ClubName = optHomeClubName

            ' The list is rebuilt from the grid. Rows with a blank medium, such as the new-entry
            ' row, are skipped.
            .DefaultClasses.Clear()
            For Each row As DataGridViewRow In dgvDefaultClasses.Rows
                If row.Cells.Item("colMedium").Value <> "" Then
                    .DefaultClasses.Add(row.Cells.Item("colMedium").Value & "|" & row.Cells.Item("colClass").Value)
                End If
            Next
        End With

        ' Entrant details are synced only when a competition is open and it is members-only.
        If currComp IsNot Nothing Then
            If currComp.IsMembersOnly Then
                updateEntrantStatus()
            End If
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns another member that already holds the typed number, or Nothing when the number is
    ''' free. Members whose number equals the number stored on _member are excluded, so keeping the
    ''' member's own number is never a clash. For example, changing "12" to "15" when someone else
    ''' holds 15 returns that member.
    ''' </summary>
    Private Function memberNumberValid() As clsEntrant
        Dim sameNumberMembers As List(Of clsEntrant) = membersList.FindAll(Function(m As clsEntrant) m.MembershipNumber = txtMemberNo.Text.Trim())
        Dim otherMembers As New List(Of clsEntrant)

        For Each em As clsEntrant In sameNumberMembers
            If em.MembershipNumber <> _member.MembershipNumber Then
                otherMembers.Add(em)
            End If
        Next
        If otherMembers.Count = 0 Then
            Return Nothing
        End If

        Return otherMembers(0)
    End Function

    Private Sub updateEntrantStatus()
        Dim firstEntrant As clsEntrant

        If currEntrantList IsNot Nothing Then
            ' Matched by the SortName held before the edit, since the entrant still carries the
            ' old name.
            firstEntrant = currEntrantList.Find(Function(e As clsEntrant) e.SortName = _oldSortName)
            ' Copies names, honours, contact details, number and paid status. Alias, address,
            ' notes and classes stay only on the member.
            If firstEntrant IsNot Nothing Then
                With _member
                    firstEntrant.FirstName = .FirstName
                    firstEntrant.LastName = .LastName
                    firstEntrant.Honours = .Honours
                    firstEntrant.Email = .Email
                    firstEntrant.Phone = .Phone
                    firstEntrant.MembershipNumber = .MembershipNumber
                    firstEntrant.IsPaidUp = .IsPaidUp
                    firstEntrant.IsLocalMember = True
                End With
            End If
        End If
    End Sub

    Private Sub setToolTips()

        With ToolTip
            .SetToolTip(lblFirstName, "The member's first name(s)")
            .SetToolTip(lblLastName, "The member's surname")
            .SetToolTip(lblHonours, "The member's photographic honours (if any), such as LRPS or DPAGB")
            .SetToolTip(lblEmail, "The member's e-mail address, if any")
            .SetToolTip(lblPhone, "The member's phone number")
            .SetToolTip(lblMemberNo, "The membership number, if any")
            .SetToolTip(lblAlias, "The first and last name used as an alias for this member." & vbCr & _
                                  "For example, Dave Smith and David Smith")
            .SetToolTip(chkPaid, "If ticked, the member has paid their subscription")
            ' Only the first two sentences go through setCompOrEx. The last sentence is appended
            ' after it unchanged.
            .SetToolTip(lblDefaultClasses, setCompOrEx("Default classes for selected media." & vbCrLf & _
                                                        "You can specify, for example, that this member is in the ""Advanced"" class for competitons that have the ""Print"" medium and ""Intermediate"" for those that have the ""PDI"" medium") & _
                                                        vbCrLf & "If you do not specify a default class for a medium, the member will be offered the first class of that medium.")
            .SetToolTip(lblNotes, "This section is for general notes about the member")
        End With

    End Sub

    Private Sub dgvDefaultClasses_SelectionChanged(sender As Object, e As EventArgs) Handles dgvDefaultClasses.SelectionChanged

        If dgvDefaultClasses.SelectedRows.Count > 0 Then
            ' Delete stays disabled while the new-entry row is selected.
            cmdDelete.Enabled = Not dgvDefaultClasses.SelectedRows(0).IsNewRow
        End If

    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub
End Class

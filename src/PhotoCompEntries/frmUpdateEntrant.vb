' Lets the user pick an entrant from the competition list, edit their name, email, honours and
' club, add a new entrant or remove one, and keep the separate members list in step. setEntrants
' sorts the shared currEntrantList and fills the listbox in the same order, so a listbox index is
' used directly as a list index. currEntrant is shared state: Nothing means Update creates a new
' entrant, and selecting an item loads that entrant into it and into the fields. Typing a last
' name completes it from allPeople, and home-club membership changes are copied into membersList
' after confirmation prompts.
Option Compare Text
Public Class frmUpdateEntrant
    ''' <summary>
    ''' Entrant to preselect when the list is filled, set through the write-only property before the
    ''' form is shown; Nothing means no preselection.
    ''' </summary>
    Private _entrant As clsEntrant = Nothing
    Public WriteOnly Property entrant As clsEntrant
        Set(ByVal value As clsEntrant)
            _entrant = value
        End Set
    End Property

    Private Sub frmUpdateEntrant_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        nameEntryListAllPeople()
        ' The first-name combo is placed exactly over the textbox, and nameEntryLastNameChanged
        ' switches between them by toggling txtFirstName.Visible.
        If allPeople.Count > 0 Then
            txtLastName.AutoCompleteCustomSource = nameEntryEntrantNames()
            cboFirstName.Location = txtFirstName.Location
        End If
        setNameEntryTT(ToolTip)
        ' Set up clubs combo
        cboClub.Items.Add("")
        For Each c As clsClub In clubList
            cboClub.Items.Add(c.Name)
        Next


    End Sub

    Private Sub frmUpdateEntrant_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The entrant another screen left in currEntrant is not the one edited here; with none
        ' selected, Update adds a new entrant.
        currEntrant = Nothing
        setEntrants()
    End Sub

    Private Sub setEntrants()
        'Fill the listbox with entrants on the list
        Try
            ' The form is disabled while the list is rebuilt; Finally re-enables it and resizes
            ' even when the rethrown exception escapes.
            Me.Enabled = False
            ' The sort key is set immediately before sorting, which fixes the order of
            ' currEntrantList and therefore of the listbox.
            clsEntrant.setSortKey({cskEntrantName})
            currEntrantList.Sort()
            lstEntrants.Items.Clear()
            Dim entrantIndex As Integer = -1
            For Each Entrant As clsEntrant In currEntrantList
                With Entrant
                    ' The member link is refreshed on every fill; Find gives Nothing when no
                    ' member has this ShortName, and the comparison ignores case under Option
                    ' Compare Text.
                    .memberListEntry = membersList.Find(Function(m) m.ShortName = .ShortName)
                    lstEntrants.Items.Add(Entrant.ShortName)
                    If _entrant IsNot Nothing AndAlso Entrant.ShortName = _entrant.ShortName Then
                        entrantIndex = lstEntrants.Items.Count - 1
                    End If
                End With
            Next
            ' Setting the index raises SelectedIndexChanged, which loads the preselected entrant
            ' or, at -1, leaves the fields cleared.
            lstEntrants.SelectedIndex = entrantIndex
        Catch
            Throw
        Finally
            resizeToList(Me, 0)
            Me.Enabled = True
        End Try
    End Sub


    Private Sub cmdAcceptReturn_Click(sender As Object, e As EventArgs) Handles cmdAcceptReturn.Click
        Me.Close()
    End Sub

    Private Sub lstEntrants_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstEntrants.SelectedIndexChanged
        ' Show details of the selected entrant
        If lstEntrants.SelectedIndex > -1 Then
            ' Valid only because setEntrants added the items in currEntrantList order, so both
            ' share the same index.
            currEntrant = currEntrantList(lstEntrants.SelectedIndex)
            With currEntrant
                txtFirstName.Text = .FirstName
                txtLastName.Text = .LastName
                txtEmail.Text = .Email
                txtHonours.Text = .Honours
                cboClub.Text = .ClubName
                If .memberListEntry Is Nothing Then
                    chkClubMember.Checked = False
                    chkPaidUp.Checked = False
                Else
                    chkClubMember.Checked = True
                    chkPaidUp.Checked = .memberListEntry.IsPaidUp
                End If
            End With
            pnlEntrant.Enabled = True
        Else
            clearEntrantText()
        End If

    End Sub
    Private Sub clearEntrantText()
        txtFirstName.Text = ""
        txtLastName.Text = ""
        txtEmail.Text = ""
        txtHonours.Text = ""
        cboClub.Text = ""
        chkClubMember.Checked = False
        chkPaidUp.Checked = False
        pnlEntrant.Enabled = False
        currEntrant = Nothing
        cmdUpdate.Enabled = False
    End Sub
    Private Sub txtLastName_TextChanged(sender As Object, e As EventArgs) Handles txtLastName.TextChanged
        nameEntryLastNameChanged(sender)
    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        With currEntrant
            ' Answering No leaves everything unchanged.
            If MsgBox("Are you sure you want to remove " & .ShortName & " from the competition?", vbYesNo, appTitle) = vbNo Then Exit Sub
        End With
        ' Must run before delete, because it reads currEntrant.memberListEntry to offer removal
        ' from the members list.
        checkRemoveMember()
        currEntrant.delete(optDeleteDiscarded, True, False)
        nameEntryListAllPeople()
        setEntrants()
        clearEntrantText()
        cmdUpdate.Enabled = False
        ' Closes the form once the last entrant has been removed.
        If lstEntrants.Items.Count = 0 Then Me.Close()
    End Sub

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        'Check input data

        ' Last name mandatory
        isInvalid(txtLastName.Text, "Last name", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, True)

        'Check email format
        isInvalid(txtEmail.Text, "Email address", True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, True, False)
        ' Both checks run before hasError is tested, so the exit happens only after both fields
        ' have been checked.
        If hasError Then Exit Sub


        ' Save entry
        Dim isNewEntrant As Boolean = currEntrant Is Nothing
        If isNewEntrant Then
            ' With no selection, Update creates a new entrant and appends it once the names pass.
            currEntrant = New clsEntrant(Nothing)
        End If
        With currEntrant
            Dim oldFirstName As String = .FirstName
            Dim oldLastName As String = .LastName

            'Check for duplicate; the previous names are restored if one is found
            .FirstName = formatName(If(txtFirstName.Visible, txtFirstName.Text, cboFirstName.Text).Trim)
            .LastName = formatName(txtLastName.Text.Trim)
            Dim dupEntrant As clsEntrant = checkDuplicateMember(.FirstName, .LastName)
            ' Accepted when no duplicate is found or the match is this same entrant (same
            ' ShortName); for example, renaming an entrant to their own name still passes.
            If dupEntrant Is Nothing OrElse dupEntrant.ShortName = .ShortName Then
                ' OK
                If isNewEntrant Then currEntrantList.Add(currEntrant)

                .Email = txtEmail.Text
                .Honours = makeHonoursString(txtHonours.Text)
                .ClubName = cboClub.Text
                ' Membership is only maintained for the home club, matched without regard to case;
                ' there are four cases: new or existing member link, with the box ticked or not.
                If .ClubName = optHomeClubName Then
                    If .memberListEntry Is Nothing Then
                        If chkClubMember.Checked Then
                            .IsLocalMember = True
                            .IsPaidUp = chkPaidUp.Checked
                            ' A fresh members-list record is filled from the entrant and the form,
                            ' then sorted into membersList, and allPeople is rebuilt so the name
                            ' is suggested.
                            .memberListEntry = New clsEntrant(Nothing)
                            setMemberListEntry()
                            membersList.Add(.memberListEntry)
                            membersList.Sort()
                            nameEntryListAllPeople()
                        Else
                            ' nothing to do: they are not a member
                        End If
                    Else
                        If chkClubMember.Checked Then
                            ' An existing member record is overwritten only if the user agrees;
                            ' the entrant's own flags are set either way.
                            If MsgBox(.ShortName & " is a club member - update their membership information?", vbYesNo, appTitle) = vbYes Then
                                setMemberListEntry()
                            End If
                            .IsLocalMember = True
                            .IsPaidUp = chkPaidUp.Checked
                        Else
                            ' With the box unticked, the user may remove the member record; the
                            ' entrant is marked as a non-member in every case.
                            checkRemoveMember()
                            .IsLocalMember = False
                            .IsPaidUp = False
                        End If
                    End If
                End If
            Else
                .FirstName = oldFirstName
                .LastName = oldLastName
                ' A new entrant that fails the duplicate check is dropped here and was never added
                ' to currEntrantList.
                If isNewEntrant Then currEntrant = Nothing
                MsgBox("This entrant is already on the list as an alias for " & dupEntrant.ShortName, , appTitle)
                Exit Sub
            End If
        End With
        ' tidy up
        setEntrants()
        ' Clearing the selection runs clearEntrantText, which sets currEntrant to Nothing so the
        ' next Update starts a new entrant.
        lstEntrants.SelectedIndex = -1
    End Sub
    Private Sub checkRemoveMember()
        ' The user unticks "club member" - check if they really want to remove the entrant
        ' Should be called before the entrant is updated/deleted
        With currEntrant
            ' Only prompts when the entrant is linked to a members-list record.
            If .memberListEntry IsNot Nothing Then
                If MsgBox("Do you want to remove " & .ShortName & " from the members list?", vbYesNo, appTitle) = vbYes Then
                    membersList.Remove(.memberListEntry)
                    nameEntryListAllPeople()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Precondition: currEntrant.memberListEntry is not Nothing. The names are copied from
    ''' currEntrant, so they are already formatted by cmdUpdate_Click.
    ''' </summary>
    Private Sub setMemberListEntry()
        With currEntrant.memberListEntry
            .FirstName = currEntrant.FirstName
            .LastName = currEntrant.LastName
            .Email = txtEmail.Text
            .Honours = txtHonours.Text
            .IsLocalMember = True 'all entries in the member list are members of the club ;-)
            .IsPaidUp = chkPaidUp.Checked
        End With
    End Sub

    Private Sub chkClubMember_CheckedChanged(sender As Object, e As EventArgs) Handles chkClubMember.CheckedChanged
        If chkClubMember.Checked Then
            ' Ticking membership selects the home club; unticking clears the club only when it is
            ' still the home club, by selecting the blank item 0.
            setCboFromValue(cboClub, optHomeClubName)
        ElseIf cboClub.Text = optHomeClubName Then
            cboClub.SelectedIndex = 0 'Set it to null
        End If
        chkPaidUp.Enabled = chkClubMember.Checked
        cmdUpdate.Enabled = True 'They may have clicked on the entrant in the list, and then took a change of mind
    End Sub

#Region "Entrant name entry"
    Private Sub nameEntryLastNameChanged(sender As Object)

        ' Prefix match ignores case; completion happens only when exactly one person matches, so
        ' ambiguous prefixes leave the text as typed.
        Dim possibleEntries As List(Of clsEntrant) = allPeople.FindAll(Function(p) p.LastName.StartsWith(txtLastName.Text, StringComparison.OrdinalIgnoreCase))
        If possibleEntries.Count = 1 Then
            ' Just one match so far
            RemoveHandler txtLastName.TextChanged, AddressOf txtLastName_TextChanged
            Dim typed As Integer = txtLastName.Text.Length
            txtLastName.Text = possibleEntries(0).LastName
            ' The suggested rest of the name is selected, so typing on replaces it.
            txtLastName.Select(typed, txtLastName.Text.Length - typed)
            AddHandler txtLastName.TextChanged, AddressOf txtLastName_TextChanged
            If allPeople.Count > 0 Then
                ' Combine all the first names with this last name
                cboFirstName.Items.Clear()
                For i As Integer = 0 To allPeople.Count - 1
                    ' Collects first names of everyone with the completed last name; the =
                    ' comparison ignores case under Option Compare Text.
                    If allPeople(i).LastName = txtLastName.Text Then
                        cboFirstName.Items.Add(allPeople(i).FirstName)
                    End If
                Next
                txtFirstName.Visible = True
                ' With several first names the combo is shown over the textbox; with one, the
                ' textbox gets that name directly.
                If cboFirstName.Items.Count > 1 Then
                    ' Several first names possible 
                    cboFirstName.SelectedIndex = 0
                    txtFirstName.Visible = False
                ElseIf cboFirstName.Items.Count = 1 Then
                    txtFirstName.Text = cboFirstName.Items(0)
                End If
            End If
            sender.tag = True
            cmdUpdate.Enabled = True
            Me.Refresh()
        End If
    End Sub
    Private Function nameEntryIsExistingName() As clsEntrant

        ' Returns Nothing when no person matches both trimmed names; comparisons ignore case.
        Return allPeople.Find(Function(e) e.LastName = txtLastName.Text.Trim AndAlso e.FirstName = txtFirstName.Text.Trim)  'given last name and first names, are we in the list already
    End Function
    Private Sub nameEntryAddEntrant()
        allPeople.Add(currEntrant)
        ' The autocomplete source is rebuilt after sorting so the added name is offered from now
        ' on.
        allPeople.Sort()

        txtLastName.AutoCompleteCustomSource = nameEntryEntrantNames()

    End Sub
    Private Sub setNameEntryTT(ByVal tt As ToolTip)
        tt.SetToolTip(lblLastName, "As you type,the names of entrants and members will be suggested")
        tt.SetToolTip(lblFirstName, "As you type a last name, the first name of entrants and members with that last name will be suggested" & vbCrLf &
            "If the box is a drop-down list, then several people share this last name")
        tt.SetToolTip(lblHonours, "Type the entrant's photographic honours (eg LRPS MPAGB) separated by spaces")
        tt.SetToolTip(cboClub, "Select or type the name of the entrant's club")
        tt.SetToolTip(txtEmail, "Enter the entrant's email address")
    End Sub


#End Region

    ''' <summary>
    ''' Shared by the club and first-name combos; any choice there makes an Update worth allowing.
    ''' </summary>
    Private Sub cboClub_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboClub.SelectedIndexChanged, cboFirstName.SelectedIndexChanged
        cmdUpdate.Enabled = True
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub

    Private Sub chkPaidUp_CheckedChanged(sender As Object, e As EventArgs) Handles chkPaidUp.CheckedChanged
        cmdUpdate.Enabled = True
    End Sub

    Private Sub Entrant_TextChanged(sender As Object, e As EventArgs) Handles txtEmail.TextChanged, txtHonours.TextChanged
        cmdUpdate.Enabled = True
    End Sub

End Class

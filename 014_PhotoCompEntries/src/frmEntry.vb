Option Compare Text
''' <summary>
''' The entry editor: an entrant, chosen from the list or new, with their entries on one tab per
''' medium and class built by clsEntryEditorFrameMaker. Set entryRecord (open at that entry) or
''' entrant before the form is shown; with neither it opens on a new entrant.
''' </summary>
Public Class frmEntry
    Private WithEvents frameMaker As New clsEntryEditorFrameMaker
    Private changed As Boolean = False
    Private filling As Boolean = False

    Public Property entryRecord As clsEntry
    Public Property entrant As clsEntrant

    Private Sub frmEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = appTitle & " - entries"
        For Each c As clsClub In clubList
            cboClub.Items.Add(c.Name)
        Next
        frameMaker.makeEntryEditorTabs(tcEntries, AddressOf entryChanged, True, False)
        If entryRecord IsNot Nothing Then entrant = entryRecord.entrant
        fillEntrants(entrant)
        If entryRecord IsNot Nothing Then frameMaker.showClassTab(entryRecord.compClass)
        With ToolTip
            .SetToolTip(cboEntrant, "Choose the entrant whose entries you want to change, or [New entrant]")
            .SetToolTip(cmdSave, "Save the entrant and their entries")
        End With
    End Sub

    ''' <summary>
    ''' Lists [New entrant] and the entrants by name, selecting ent (or [New entrant]).
    ''' </summary>
    Private Sub fillEntrants(ent As clsEntrant)
        filling = True
        cboEntrant.Items.Clear()
        cboEntrant.Items.Add("[New entrant]")
        clsEntrant.setSortKey(cskName)
        currEntrantList.Sort()
        For Each en As clsEntrant In currEntrantList
            cboEntrant.Items.Add(en)
        Next
        cboEntrant.SelectedIndex = Math.Max(0, cboEntrant.Items.IndexOf(ent))
        filling = False
        showEntrant(ent)
    End Sub

    Private Sub showEntrant(ent As clsEntrant)
        filling = True
        If ent Is Nothing Then
            ent = New clsEntrant(Nothing)
            ent.isNew = True
        End If
        currEntrant = ent
        txtFirstName.Text = ent.FirstName
        txtLastName.Text = ent.LastName
        txtEmail.Text = ent.Email
        cboClub.Text = ent.ClubName
        frameMaker.populateTabFrames(ent)
        filling = False
        setChanged(False)
    End Sub

    Private Sub setChanged(tf As Boolean)
        changed = tf
        cmdSave.Enabled = tf
        If tf Then lblStatus.Text = ""
    End Sub

    Private Sub entryChanged(er As clsEntry)
        If Not filling Then setChanged(True)
    End Sub

    Private Sub entrant_TextChanged(sender As Object, e As EventArgs) Handles txtFirstName.TextChanged, txtLastName.TextChanged, txtEmail.TextChanged, cboClub.TextChanged
        If Not filling Then setChanged(True)
    End Sub

    ''' <summary>
    ''' Offers to save unsaved changes. False means the user cancelled.
    ''' </summary>
    Private Function checkSaved() As Boolean
        If Not changed Then Return True
        Select Case MsgBox("Save the changes to " & currEntrant.ShortName & "?", MsgBoxStyle.YesNoCancel, appTitle)
            Case MsgBoxResult.Yes
                Return saveEntrant()
            Case MsgBoxResult.No
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Takes the entrant's details and the entries from the frames, gives a new entrant and new
    ''' entries their IDs and saves the entrants.
    ''' </summary>
    Private Function saveEntrant() As Boolean
        If isInvalid(txtLastName.Text, "Last name", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, True) Then Return False
        If txtEmail.Text <> "" AndAlso isInvalid(txtEmail.Text, "Email address", True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, True, False) Then Return False
        If Not frameMaker.gatherEntries() Then Return False
        With currEntrant
            .FirstName = formatName(txtFirstName.Text.Trim)
            .LastName = formatName(txtLastName.Text.Trim)
            .Email = txtEmail.Text.Trim
            .ClubName = cboClub.Text.Trim
            .EntrantLastUpdated = Now
            If Not currEntrantList.Contains(currEntrant) Then
                .ID = currComp.NextEntrantID
                .EntrantCreatedBy = appTitle
                .isNew = False
                currEntrantList.Add(currEntrant)
            End If
            For Each er As clsEntry In .entries
                er.EntrantID = .ID
                If er.ID = 0 Then er.ID = er.compClass.nextEntryID(currComp.IsExhibition)
            Next
        End With
        saveEntrantData(lblStatus, Nothing)
        Dim saved As clsEntrant = currEntrant
        fillEntrants(saved)
        lblStatus.Text = saved.ShortName & " saved"
        Return True
    End Function

    Private Sub cboEntrant_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEntrant.SelectedIndexChanged
        If filling Then Exit Sub
        Dim ent As clsEntrant = TryCast(cboEntrant.SelectedItem, clsEntrant)
        If ent Is currEntrant Then Exit Sub
        If Not checkSaved() Then
            ' Back to the entrant being edited.
            filling = True
            cboEntrant.SelectedIndex = Math.Max(0, cboEntrant.Items.IndexOf(currEntrant))
            filling = False
            Exit Sub
        End If
        showEntrant(ent)
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        saveEntrant()
    End Sub

    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        If checkSaved() Then Me.Close()
    End Sub

    ''' <summary>
    ''' An image whose structured file name gives another entrant is added to that entrant, who is
    ''' then shown.
    ''' </summary>
    Private Sub frameMaker_changeEntrant(fPath As String) Handles frameMaker.changeEntrant
        If Not checkSaved() Then Exit Sub
        addSFNentrant(sfnEntrant, fPath)
        saveEntrantData(lblStatus, Nothing)
        fillEntrants(currEntrant)
    End Sub
End Class

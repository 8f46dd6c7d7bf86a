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
    ''' <summary>The entry frame that last held the focus: Delete entry acts on its entry.</summary>
    Private lastFrame As Panel = Nothing

    Public Property entryRecord As clsEntry
    Public Property entrant As clsEntrant

    Private Sub frmEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = appTitle & " - entries"
        For Each c As clsClub In clubList
            cboClub.Items.Add(c.Name)
        Next
        ' Each entry gets a Status button (frmEntryStatus), and each print a Print label button when
        ' a label printer has been set up; both are read when the frames are built.
        clsEntryEditorFrameMaker.showEntryStatus = True
        If LabelPrinterSpecList.Count = 0 Then importProperties(appFamilyFolder("Labels_Specification.xml"))
        frameMaker.makeEntryEditorTabs(tcEntries, AddressOf entryChanged, True, False)
        trackFrames(tcEntries)
        If entryRecord IsNot Nothing Then entrant = entryRecord.entrant
        fillEntrants(entrant)
        If entryRecord IsNot Nothing Then frameMaker.showClassTab(entryRecord.compClass)
        setCurrentClass()
        AddHandler tcEntries.SelectedIndexChanged, AddressOf setCurrentClass
        showUnassociated()
        With ToolTip
            .SetToolTip(cboEntrant, "Choose the entrant whose entries you want to change, or [New entrant]")
            .SetToolTip(cmdSave, "Save the entrant and their entries")
            .SetToolTip(cmdDeleteEntry, "Delete the entry you last clicked in, with or without an e-mail to the entrant")
            .SetToolTip(cmdPFtitles, "Titles for the entrant's portfolio image sets")
            .SetToolTip(cmdEmail, "Write an e-mail to the entrant")
            .SetToolTip(lnkUnassociated, "Lists the image files in the competition folder that no entry uses")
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
        cboEntrant.SelectedIndex = If(ent Is Nothing, 0, Math.Max(0, cboEntrant.Items.IndexOf(ent)))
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

    ''' <summary>
    ''' currMedium and currClass follow the tab shown: an image's structured name is decoded by
    ''' them, and portfolio titles belong to the medium.
    ''' </summary>
    Private Sub setCurrentClass()
        If tcEntries.SelectedTab Is Nothing Then Exit Sub
        currMedium = tcEntries.SelectedTab.Tag
        Dim classTabs As TabControl = tcEntries.SelectedTab.Controls("tabClasses")
        If classTabs.SelectedTab IsNot Nothing Then currClass = classTabs.SelectedTab.Tag
        cmdPFtitles.Visible = currMedium.IsPortfolio
    End Sub

    ''' <summary>Remembers the entry frame the user last worked in.</summary>
    Private Sub trackFrames(c As Control)
        For Each child As Control In c.Controls
            If TypeOf child Is Panel AndAlso TypeOf child.Parent.Tag Is clsClass Then
                AddHandler child.Enter, Sub(s, ev) lastFrame = CType(s, Panel)
            Else
                trackFrames(child)
            End If
        Next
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
    ''' entries their IDs (and a new entry its place in the class as its round) and saves the
    ''' entrants.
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
                If er.Round = 0 Then er.Round = er.entryClass.EntryList.IndexOf(er) + 1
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
    ''' Deletes the entry of the frame last worked in, with or without an e-mail to the entrant
    ''' (frmDeleteEntry).
    ''' </summary>
    Private Sub cmdDeleteEntry_Click(sender As Object, e As EventArgs) Handles cmdDeleteEntry.Click
        Dim er As clsEntry = If(lastFrame Is Nothing, Nothing, TryCast(lastFrame.Tag, clsEntry))
        If er Is Nothing OrElse er.ID = 0 Then
            lblStatus.Text = "Click in a saved entry, then Delete entry"
            Exit Sub
        End If
        If Not checkSaved() Then Exit Sub
        showForm(New frmDeleteEntry With {.entry = er}, True)
        If Not er.entryClass.EntryList.Contains(er) Then
            saveEntrantData(lblStatus, Nothing)
            showEntrant(currEntrant)
            showUnassociated()
            lblStatus.Text = "Entry " & er.ID & " deleted"
        End If
    End Sub

    Private Sub cmdPFtitles_Click(sender As Object, e As EventArgs) Handles cmdPFtitles.Click
        If currEntrant.findMedium(currMedium.Name) Is Nothing Then
            lblStatus.Text = currEntrant.ShortName & " has no " & currMedium.Name & " entries"
            Exit Sub
        End If
        If Not checkSaved() Then Exit Sub
        If showForm(New frmPFtitles, True) <> DialogResult.Cancel Then
            saveEntrantData(lblStatus, Nothing)
            showEntrant(currEntrant)
        End If
    End Sub

    Private Sub cmdEmail_Click(sender As Object, e As EventArgs) Handles cmdEmail.Click
        Dim editor As New EmailTextEditor With {.ToAddress = txtEmail.Text.Trim, .Subject = currComp.DisplayName}
        If showForm(editor, True) = DialogResult.OK Then lblStatus.Text = "E-mail sent to " & editor.ToAddress
    End Sub

    Private Sub showUnassociated() Handles frameMaker.associationChanged
        lnkUnassociated.Text = unassociatedText()
        lnkUnassociated.Enabled = unassociatedImageList.Count > 0
    End Sub

    Private Sub lnkUnassociated_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkUnassociated.LinkClicked
        unassociatedText()
        Call New frmUnassociated().Show()
    End Sub

    ''' <summary>
    ''' An image whose structured file name gives another entrant is added to that entrant, who is
    ''' then shown.
    ''' </summary>
    Private Sub frameMaker_changeEntrant(fPath As String) Handles frameMaker.changeEntrant
        If Not checkSaved() Then Exit Sub
        ' The entry that the image was dropped on is left empty, unless the save above dropped it.
        For Each er As clsEntry In currEntrant.entries.FindAll(Function(x) x.isEmpty)
            er.delete(False, False)
        Next
        addSFNentrant(sfnEntrant, fPath)
        saveEntrantData(lblStatus, Nothing)
        fillEntrants(currEntrant)
    End Sub
End Class

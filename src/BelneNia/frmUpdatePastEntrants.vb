' Maintains the current competition's past entrants list. On Shown it loads the saved file into
' the grid. The user can add, edit or remove people, merge another entrants file, remove in bulk,
' send invitation or reminder emails, export to CSV or text, and save on Finish. pastEntrantList
' is the working list, and each grid row stores its position in that list. That is why
' setPastEntrants is rerun after every change to rebuild the rows. Option Compare Text makes the =
' and <> string comparisons below case-insensitive, for example the email matching and the ".xml"
' extension test.
Option Compare Text

Imports System.IO
Imports System.Windows.Forms.DialogResult

Public Class frmUpdatePastEntrants
    Private pastEntrantList As New List(Of clsEntrant)                                          'the list of entrants read from the file
    Private Const cLitReminder As String = "Send a reminder email"
    ''' <summary>
    ''' Entrants imported by updateFrom. Each one matched to a past entrant is removed, so only
    ''' unmatched ones remain at the end to be added as new entrants.
    ''' </summary>
    Private updateList As New List(Of clsEntrant)

    Private Sub frmUpdatePastEntrants_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' importProperties fills the shared EntrantList, so it is emptied first. The result is
        ' then copied into a new list so that later uses of EntrantList do not change
        ' pastEntrantList.
        EntrantList.Clear()
        ' If the import returns False, pastEntrantList keeps its initial empty list and the button
        ' offers "Create from file".
        If importProperties(currComp.pastEntrantsFilePath, False) Then
            pastEntrantList = New List(Of clsEntrant)(EntrantList)
        End If
        setPastEntrants()
    End Sub

    Private Sub setPastEntrants()
        Dim rowIndex As Integer

        Try
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            dgvPastEntrants.SuspendLayout()
            dgvPastEntrants.Rows.Clear()

            If pastEntrantList.Count > 0 Then
                'copy the past entrants to the datagridview and add an ID number
                cmdCreateUpdate.Text = "Update from file"
                ' All rows are created in one call and then filled by index, so rowIndex must stay
                ' in step with the list enumeration.
                dgvPastEntrants.Rows.Add(pastEntrantList.Count)

                rowIndex = 0
                For Each ent As clsEntrant In pastEntrantList
                    With dgvPastEntrants.Rows(rowIndex)
                        .Cells(colName.Name).Value = ent.ShortName
                        .Cells(colEmail.Name).Value = ent.Email
                        ' The ID is the entrant's position in pastEntrantList, which CellClick
                        ' uses to find it again. The positions stop being valid once the list
                        ' changes, so the grid is rebuilt after each change.
                        .Cells(colID.Name).Value = rowIndex
                    End With
                    rowIndex += 1
                Next

            Else
                cmdCreateUpdate.Text = "Create from file"
            End If
            dgvPastEntrants.ResumeLayout()
            Me.Cursor = Cursors.Default

            lblCount.Text = setPlural(pastEntrantList.Count, "past entrant")
            pnlEmail.Enabled = (pastEntrantList.Count > 0)

        Catch ex As Exception
            ' An exception whose message begins with this DataGridView text is ignored. Any other
            ' exception is rethrown, and the Finally block still runs.
            If Not ex.Message.StartsWith("No row can be added to a DataGridView") Then
                Throw
            End If
        Finally
            ' This runs on both success and rethrow, so the form is always re-enabled.
            resizeToList(Me)
            Me.Enabled = True
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdFinish_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFinish.Click
        'save and finish
        If pastEntrantList.Count > 0 Then
            ' The list is saved in name order. An empty list skips the save and leaves any
            ' existing file as it was.
            clsEntrant.setSortKey(cskName)
            pastEntrantList.Sort()
            ' Any existing file is deleted permanently before exportProperties writes the new one.
            If FileIO.FileSystem.FileExists(currComp.pastEntrantsFilePath) Then
                FileIO.FileSystem.DeleteFile(currComp.pastEntrantsFilePath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            End If
            exportProperties(pastEntrantList, currComp.pastEntrantsFilePath, False)
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub dgvPastEntrants_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPastEntrants.CellClick
        ' Clicks on the column header row have RowIndex -1 and are ignored.
        If e.RowIndex > -1 Then
            With dgvPastEntrants.Rows(e.RowIndex)
                ' The list position is taken from the hidden ID cell.
                Dim rx As Integer = CInt(.Cells(colID.Name).Value)
                ' frmUpdatePastEntrant works on the shared currEntrant, so edits change the list
                ' item in place.
                currEntrant = pastEntrantList.Item(rx)              'set the entrant whose row cell was clicked
                If currEntrant IsNot Nothing Then
                    Dim frm As New frmUpdatePastEntrant
                    showForm(frm, True)
                    ' A No result from the edit form means delete this entrant. Any other result
                    ' keeps it, and the grid is rebuilt either way so edited names and emails
                    ' appear.
                    If frm.DialogResult = System.Windows.Forms.DialogResult.No Then
                        pastEntrantList.Remove(currEntrant)
                    End If
                    setPastEntrants()
                End If
            End With
        End If
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' The new entrant is added to the list only if the edit form closes with OK; otherwise it
        ' is dropped.
        currEntrant = New clsEntrant(Nothing)                                   'create a new entrant
        Dim frm As New frmUpdatePastEntrant
        showForm(frm, True)
        If frm.DialogResult = System.Windows.Forms.DialogResult.OK Then
            pastEntrantList.Add(currEntrant)                                    'add the new entrant to the list
            setPastEntrants()
        End If
    End Sub

    Private Sub cmdEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmailInvitation.Click
        sendEmail(False)
    End Sub
    Private Sub cmdEmailReminder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmailReminder.Click
        sendEmail(True)
    End Sub
    Private Sub sendEmail(ByVal reminder As Boolean)
        ' If the competition's EntriesOpen time is still in the future, the user must confirm
        ' before emails are sent.
        If currComp.EntriesOpen > Now Then
            If MsgBox("Your exhibition is not yet open for entries - send anyway?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then Exit Sub
        End If
        If reminder Then
            ' Reminders pass selectNonEntrants as a per-entrant filter, while invitations pass
            ' Nothing.
            sendBatchEmails("Reminder", Nothing, "", "", Nothing, "", Nothing, AddressOf selectNonEntrants)
        Else
            sendBatchEmails("Invitation", Nothing, "", "", Nothing, "", Nothing, Nothing)
        End If
    End Sub

    Private Function selectNonEntrants(ByVal ent As clsEntrant) As Boolean
        Dim pent As clsEntrant = findEntrantByEmailID(ent.emailID)                    'get the past entrant associated with this emailID - it MUST exist 
        ' Returns True when no entrant is found for the email ID or when that entrant has no
        ' entry. For example, a past entrant who has already entered gives False.
        Return pent Is Nothing OrElse Not pent.hasEntry
    End Function

    Private Sub cmdUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCreateUpdate.Click
        With New OpenFileDialog
            .Title = "Select a previous Entrants.xml, a PastEntrants.xml file or a .csv or .txt file"
            .Filter = "Entrants|Entrants.xml;PastEntrants.xml;*.csv;*.txt"
            .CheckFileExists = True
            If .ShowDialog <> DialogResult.Cancel Then
                ' Because of Option Compare Text, ".XML" also takes the merge path. CSV and TXT
                ' files are handled by frmCreatePastEntrants.
                If Path.GetExtension(.FileName) = ".xml" Then
                    updateFrom(.FileName)
                Else
                    Dim frm As New frmCreatePastEntrants
                    ' The replace-or-add question is asked only when the list already has entries.
                    ' Yes clears the list and asks for defaults; No or an empty list appends.
                    If pastEntrantList.Count > 0 AndAlso MsgBox("Do you want to replace the current Past Entrants data (Yes) or add to it (No)?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                        pastEntrantList.Clear()                                                 'clear existing data if required
                        frm.setDefaults = True                                                  'create defaults if replacing the existing data only
                    End If
                    frm.txtFilePath.Text = .FileName
                    ' The child form gets a reference to the working list. Whatever list it holds
                    ' when it closes becomes the working list.
                    frm.pastEntrantList = Me.pastEntrantList                                                'copy this list so the defaults are not recreated
                    showForm(frm, True)
                    Me.pastEntrantList = frm.pastEntrantList                                                'copy the new list
                End If
                setPastEntrants()
            End If
        End With
    End Sub

    Private Sub cmdBulkRemoval_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBulkRemoval.Click
        'select a batch of entrants to remove from the list
        Dim frm As New frmRemovePastEntrants
        ' This passes the working list reference itself, so any changes frmRemovePastEntrants
        ' makes are seen here once the grid is rebuilt.
        frm.pastEntrantList = Me.pastEntrantList

        showForm(frm, True)
        setPastEntrants()
    End Sub

    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(lblAdd, "Add a person's details to the past entrants list")
            .SetToolTip(lblEmailInvitation, "Send a email to past entrants or past entrants who have not yet entered")
            .SetToolTip(cmdCreateUpdate, "Update the list with a previous competition's entrants")
            .SetToolTip(cmdBulkRemoval, "Remove multiple email addresses from the list")
        End With
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout()
    End Sub

    Private Sub updateFrom(ByVal fPath As String)
        Me.Cursor = Cursors.WaitCursor

        EntrantList.Clear()
        importProperties(fPath, False)                              'import the existing entrants into the entrantList
        updateList = New List(Of clsEntrant)(EntrantList)

        ' Both lists are sorted by email and then by name before matching.
        clsEntrant.setSortKey(cskEmail, cskName)                    'sort by fullname within email
        pastEntrantList.Sort()
        updateList.Sort()

        For Each ent As clsEntrant In pastEntrantList               'for each past entrant
            ' Each past entrant is matched by email, ignoring case. With one match it is updated.
            ' With several, only the one whose SortName equals the past entrant's ShortName is
            ' used. With none, or no name match, nothing changes, and those imports stay in
            ' updateList to be added as new.
            Dim updateEnts As List(Of clsEntrant) = updateList.FindAll(Function(fe) fe.Email = ent.Email)
            If updateEnts.Count = 1 Then
                updateEntrant(ent, updateEnts(0))                        'update the entrant with the updated info

            ElseIf updateEnts.Count > 1 Then
                'if more than 1 entrant with the same email - use the one with the same name
                Dim uEnt As clsEntrant = updateEnts.Find(Function(fe) fe.SortName = ent.ShortName)
                If uEnt IsNot Nothing Then
                    updateEntrant(ent, uEnt)
                End If
            End If
        Next

        'what about new entrants?
        'add any further updates as new entrants to the list
        For Each ent As clsEntrant In updateList
            ' Leftover imports are copied into fresh entrants rather than added directly. This
            ' gives them the same field rules as updates and leaves their usernames unset.
            Dim nent As New clsEntrant(Nothing)
            updateEntrantData(nent, ent)
            pastEntrantList.Add(nent)
        Next

        ' The merged list goes through removeDuplicates and assignSuffixes, and is then sorted
        ' again by email and name.
        removeDuplicates(pastEntrantList)
        assignSuffixes(pastEntrantList)
        clsEntrant.setSortKey(cskEmail, cskName)
        pastEntrantList.Sort()

        ' The merge is written to the past entrants file at once, not deferred to Finish.
        exportProperties(pastEntrantList, currComp.pastEntrantsFilePath, False)
        setPastEntrants()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub updateEntrant(ByVal sEnt As clsEntrant, ByVal uEnt As clsEntrant)
        updateEntrantData(sEnt, uEnt)
        ' Removing the matched import stops the second loop in updateFrom from also adding it as a
        ' new entrant.
        updateList.Remove(uEnt)
    End Sub

    Private Sub updateEntrantData(ByVal sEnt As clsEntrant, ByVal uEnt As clsEntrant)
        With uEnt
            'do not change the username
            sEnt.FirstName = .FirstName
            sEnt.LastName = .LastName
            If .Language <> "" Then sEnt.Language = .Language
            If .Email <> "" Then sEnt.Email = .Email
            If .Honours <> "" Then sEnt.Honours = .Honours
            If .Title <> "" Then sEnt.Title = .Title
            If .Post <> "" Then sEnt.Post = .Post
            If .Country <> "" Then sEnt.Country = .Country
            If .Phone <> "" Then sEnt.Phone = .Phone
            If .DateOfBirth <> #1/1/1900# Then sEnt.DateOfBirth = .DateOfBirth
            If .ClubName <> "" Then sEnt.ClubName = .ClubName
            If .PrintDisposal <> "" Then sEnt.PrintDisposal = .PrintDisposal
            If .PDIDisposal <> "" Then sEnt.PDIDisposal = .PDIDisposal
            If .FeeCcy <> "" Then sEnt.FeeCcy = .FeeCcy
            If .Language <> "" Then sEnt.Language = .Language
        End With
    End Sub

    Private Sub cmdExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExport.Click
        'use a tab or a comma as a field separator
        With New outputWriter("ExportedPastEntrants", ".csv", currComp.directory)                   'the file print stream - default extension
            ' outputWriter supplies the chosen file name. A .txt extension gives tab-separated
            ' output, and anything else gives commas.
            Dim sep As String = IIf(Path.GetExtension(.fileName) = ".txt", vbTab, ",")              'the print field separator
            ' The Address heading is followed by four empty headings, giving five columns for the
            ' five address lines written below.
            .writeLine("Name" & sep & "Honours" & sep & "Email" & sep & "Address" & sep & sep & sep & sep & sep & "Country" & sep & "Phone" & sep & "Local" & sep & "Language")
            For Each ent As clsEntrant In pastEntrantList
                ' Separators inside the name are replaced with spaces so the columns stay aligned.
                .write(ent.ShortName.replace(sep, " ") & sep)
                .write(ent.Honours & sep)

                .write(ent.Email & sep)
                For i As Integer = 1 To 5
                    ' The five address columns come from the entrant's indexed default property
                    ' for i from 1 to 5, with any separators replaced by spaces.
                    .write(ent(i, 5, False).Replace(sep, " ") & sep)
                Next
                .write(ent.Country & sep)
                .write(ent.Phone & sep)
                ' The Local column is "Yes" for local members and empty otherwise.
                .write(IIf(ent.IsLocalMember, "Yes", "") & sep)
                .writeLine(IIf(ent.Language = "EN", "", ent.Language) & sep)    'only print the language if not EN
            Next
            .close()
        End With
    End Sub
End Class

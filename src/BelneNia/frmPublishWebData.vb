Option Compare Text
''' <summary>
''' Uploads the current competition's specification to the web entry site, which then takes
''' entries for it: a competition whose dates have passed first gets next year's dates
''' (frmUpdateDates), and the organisation code is confirmed (frmOrgUpload). An old competition
''' from the recent list can be removed from the web (frmRemoveOldComp).
''' </summary>
Public Class frmPublishWebData
    Private Sub frmPublishWebData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        showComp()
        lblOld.Text = setCompOrEx(lblOld.Text)
        For Each recent As clsRecentComp In RecentCompList
            If Not recent.isTemplate AndAlso recent.Path <> currComp.CompFilePath AndAlso FileIO.FileSystem.FileExists(recent.Path) Then cboOldComps.Items.Add(recent)
        Next
        If cboOldComps.Items.Count > 0 Then cboOldComps.SelectedIndex = 0
        cmdRemoveOld.Enabled = cboOldComps.Items.Count > 0
    End Sub

    Private Sub showComp()
        With currComp
            lblComp.Text = .DisplayName
            lblDates.Text = "Entries open " & IIf(.EntriesOpen = #1/1/1900#, "now", Format(.EntriesOpen, "d-MMM-yyyy")) &
                            ", close " & Format(.EntriesClose, "d-MMM-yyyy HH:mm") & setCompOrEx(", competition ") & Format(.CompDate, "d-MMM-yyyy")
            lblFolder.Text = "Web folder: " & IIf(.PCSEntryDirectory = "", "made when first published", .PCSEntryDirectory)
        End With
    End Sub

    Private Sub cmdPublish_Click(sender As Object, e As EventArgs) Handles cmdPublish.Click
        If currComp.CompDate = #1/1/1900# Then
            lblStatus.Text = setCompOrEx("First set the dates in ""Update the competition's data""")
            Exit Sub
        End If
        ' Last year's competition is published again with next year's dates.
        If currComp.CompDate < Today Then
            showForm(New frmUpdateDates, True)
            showComp()
            If currComp.CompDate < Today Then
                lblStatus.Text = setCompOrEx("The competition date has passed")
                Exit Sub
            End If
        End If
        If showForm(New frmOrgUpload, True) <> DialogResult.OK Then
            lblStatus.Text = setCompOrEx("The competition was not published")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim ok As Boolean = uploadPCSStoWeb(currComp)
        Cursor = Cursors.Default
        showComp()
        lblStatus.Text = IIf(ok, setCompOrEx("The competition is published on the web"), setCompOrEx("The competition was not published"))
    End Sub

    ''' <summary>
    ''' Reads the chosen competition, leaving the current one current, and removes it from the web
    ''' with its download/backup data (and its images if the user agrees).
    ''' </summary>
    Private Sub cmdRemoveOld_Click(sender As Object, e As EventArgs) Handles cmdRemoveOld.Click
        Dim recent As clsRecentComp = cboOldComps.SelectedItem
        If MsgBox("Remove " & recent.Name & " from the web?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then Exit Sub
        Dim keep As clsCompetition = currComp
        Dim oldComp As clsCompetition = Nothing
        If importComp(recent.Path) Then oldComp = currComp
        currComp = keep
        If oldComp Is Nothing Then
            lblStatus.Text = recent.Name & " could not be read"
            Exit Sub
        End If
        CompetitionList.Remove(oldComp)
        If oldComp.PCSEntryDirectory = "" Then
            lblStatus.Text = recent.Name & " was never published"
            Exit Sub
        End If
        ' The old competition is removed with the web login of the current one, which is the
        ' organisation's until the current one has been published.
        With currComp
            If .PCSEntryFTPPassword = "" Then .PCSEntryFTPPassword = optPCSentryFTPPassword
            If .PCSEntryFTPUserID = "" Then .PCSEntryFTPUserID = optPCSentryFTPUserID
        End With
        Dim frm As New frmRemoveOldComp With {.oldComp = oldComp}
        Dim removed As Boolean = showForm(frm, True) = DialogResult.OK
        lblStatus.Text = recent.Name & IIf(removed, " is removed from the web", " was not removed from the web")
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class

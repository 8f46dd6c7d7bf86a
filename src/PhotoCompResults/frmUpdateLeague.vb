' Option Compare Text makes every = and <> on strings in this form ignore case, which affects the
' league name and competition checks below. The form edits the shared currLeague: it lists the
' league's competitions, sorts its class specs into included, merged and ignored lists, and
' rebuilds both after each change. Adding or removing competitions and editing class specs change
' currLeague straight away. Only the name and the two exclusion flags wait for Apply, which also
' sorts the competitions and returns OK. After each change, setEnabled refreshes the buttons from
' the list contents.
Option Compare Text

Imports System.ComponentModel

Public Class frmUpdateLeague
    ''' <summary>
    ''' The lists are filled first because setEnabled, called last, reads their counts to enable
    ''' Remove, Apply and Add class.
    ''' </summary>
    Private Sub frmUpdateLeague_shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        buildCompList()
        setLeagueClassList()
        txtLeagueName.Text = currLeague.Name
        cmdApply.Enabled = True
        chkExcludeNonMembers.Checked = currLeague.ExcludeNonMembers
        chkExcludeNonPaidUpMembers.Checked = currLeague.ExcludeNonPaidUpMembers
        settooltips()
        setEnabled()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        If isInvalid(txtLeagueName.Text, "The league name", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False) Then Exit Sub
        ' If the name is taken, Retry leaves the form open to change it, and Cancel closes it with
        ' Cancel.
        If leagueNameExists(txtLeagueName.Text) Then
            If MsgBox("A league with this name already exists", MsgBoxStyle.RetryCancel, appTitle) = MsgBoxResult.Cancel Then
                DialogResult = DialogResult.Cancel
                Close()
                Exit Sub
            End If
        Else
            currLeague.Name = txtLeagueName.Text
            currLeague.LeagueCompList.Sort()
            currLeague.ExcludeNonMembers = chkExcludeNonMembers.Checked
            currLeague.ExcludeNonPaidUpMembers = chkExcludeNonPaidUpMembers.Checked
            DialogResult = DialogResult.OK
            Close()
        End If
    End Sub

    Private Sub cmdAddAll_Click(sender As Object, e As EventArgs) Handles cmdAddAll.Click
        ' getFolder gives "" when no folder is chosen. Only direct subfolders holding exactly one
        ' .pcss file are added. With subfolders A (one file), B (two) and C (none), only A's
        ' competition is added.
        Dim fn As String = getFolder("Select a folder", False, "")
        If fn <> "" Then
            Dim foundOne As Boolean = False
            Dim di As New IO.DirectoryInfo(fn)
            For Each subFolder As IO.DirectoryInfo In di.GetDirectories
                Dim compFiles() As IO.FileInfo = subFolder.GetFiles("*.pcss")
                If compFiles.Count = 1 Then
                    foundOne = True
                    addComp(compFiles(0).FullName, False)
                End If
            Next
            If Not foundOne Then
                MsgBox("No competition folders were found in " & vbCr & fn, MsgBoxStyle.OkOnly, appTitle)
            End If
        End If
        setEnabled()
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Dim fd As New OpenFileDialog
        fd.Title = "Select a competition file"
        fd.Filter = ".pcss,.talvalix|*.pcss;*.talvalix"
        fd.CheckFileExists = True
        fd.DereferenceLinks = True
        If fd.ShowDialog = DialogResult.Cancel Then Exit Sub
        addComp(fd.FileName, True)
        setEnabled()
        fd = Nothing
    End Sub
    Private Sub addComp(fn As String, showDup As Boolean)
        ' If the import fails, nothing is added. The code below relies on currComp describing the
        ' file just imported.
        If Not importProperties(fn, False) Then Exit Sub
        For Each leagueComp As clsLeagueComp In currLeague.LeagueCompList
            ' Paths are compared without regard to case under Option Compare Text. Exit For
            ' straight after the Remove is needed because changing the list would break the For
            ' Each on its next step.
            If leagueComp.Path = currComp.CompFilePath Then
                If MsgBox("The league already includes this competition, replace it", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then Exit Sub
                currLeague.LeagueCompList.Remove(leagueComp)
                lstComps.Items.Remove(leagueComp.Name)
                Exit For
            End If
        Next
        ' The new name goes at the end of lstComps. It is only sorted the next time buildCompList
        ' runs.
        lstComps.Items.Add(currComp.Name)
        Dim l As New clsLeagueComp(currLeague)
        l.Name = currComp.Name
        l.CompDate = currComp.CompDate
        l.Path = fn
        currLeague.LeagueCompList.Add(l)
        ' Rebuilding here lets classes from the new competition show up in the three class lists.
        setLeagueClassList()
    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        Dim lc As clsLeagueComp = Nothing
        ' lc ends up as the match for the last selected item that has one, and only that
        ' competition is removed.
        For Each s As Object In lstComps.SelectedItems
            For Each l As clsLeagueComp In currLeague.LeagueCompList
                ' The " *" marker that buildCompList adds is stripped before matching, so "Spring
                ' Open *" matches the competition named "Spring Open".
                If l.Name = s.replace("*", "").trim Then
                    lc = l
                    Exit For
                End If
            Next
        Next
        If lc IsNot Nothing Then
            currLeague.LeagueCompList.Remove(lc)
            ' now check we don't have any classes with no competitions
            For Each lcs As clsLeagueClass In lc.LeagueClassList
                Dim found As Boolean = False
                For Each otherComp As clsLeagueComp In currLeague.LeagueCompList
                    If otherComp.LeagueClassList.Find(Function(l As clsLeagueClass) l.Name = lcs.Name) IsNot Nothing Then
                        found = True
                        Exit For
                    End If
                Next
                If Not found Then currLeague.LeagueClassSpecList.Remove(lcs.Spec)
            Next
            ' The list is rebuilt from the sorted LeagueCompList so names and markers stay
            ' consistent.
            lstComps.Items.Clear()
            buildCompList()
            setLeagueClassList()
            currLeague.buildLeague()
            setEnabled()
        End If
    End Sub


    Private Sub lstClasses_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstIncluded.SelectedIndexChanged, lstMerged.SelectedIndexChanged, lstIgnored.SelectedIndexChanged
        ' One handler serves all three class lists. The items are clsLeagueClassSpec objects put
        ' there by setLeagueClassList.
        If sender.selectedindex > -1 Then
            Dim spec As clsLeagueClassSpec = sender.SelectedItem
            ' The list lets the mouse go: under Mono it keeps it until this click's handler returns,
            ' and each click on the spec screen would then select a class here and open it too.
            sender.Capture = False
            showForm(New frmLeagueClassSpec With {.leagueClassSpec = spec}, True)
            ' Rebuilding may move the edited spec to another list if its Ignore or MergeWith
            ' setting changed.
            setLeagueClassList()
        End If
    End Sub

    Private Sub cmdAddClass_Click(sender As Object, e As EventArgs) Handles cmdAddClass.Click
        Dim cloneForm As New frmLeagueCloneClassSpec
        If cloneForm.ShowDialog = DialogResult.OK Then
            ' The chosen spec is cloned into currLeague and its name is blanked, so the new class
            ' must be given its own name.
            Dim specForm As New frmLeagueClassSpec With {.leagueClassSpec = cloneForm.leagueClassSpec.clone(currLeague, True)}
            specForm.leagueClassSpec.Name = ""
            showForm(specForm, True)
            setLeagueClassList()
        End If
    End Sub

    Private Sub settooltips()
        With ToolTip
            .SetToolTip(txtLeagueName, "The name of the league")
            .SetToolTip(lstComps, "Add competitions to the list with the Add button")
            .SetToolTip(lblCompetitions, "The competitions that make up this league")
            .SetToolTip(cmdAdd, "Click to add a competition to the list")
            .SetToolTip(lblClasses, "The competitions that make up this league - click on a class to change it")
            .SetToolTip(lblIncluded, "Click on an entry to change it")
            .SetToolTip(lblMerged, "Click on an entry to change it")
            .SetToolTip(lblIgnored, "Click on an entry to change it")
            .SetToolTip(cmdAddClass, "Add a new class to the league for reporting purposes." & vbCr & "You can then combine other classes with this new class")
        End With
    End Sub

    Private Sub buildCompList()
        ' A plain name means the file exists. " *" marks a competition with no path, or one whose
        ' file is missing but which useStoredComp agreed to use.
        currLeague.LeagueCompList.Sort()
        For Each l As clsLeagueComp In currLeague.LeagueCompList
            If l.Path <> "" AndAlso FileIO.FileSystem.FileExists(l.Path) Then
                lstComps.Items.Add(l.Name)
            ElseIf l.Path = "" Then
                lstComps.Items.Add(l.Name & " *")
            ElseIf l.useStoredComp() Then
                lstComps.Items.Add(l.Name & " *")
            Else
                ' Cancel at the missing competition leaves it out; the others are still listed.
                Continue For
            End If
        Next
    End Sub

    ' check the league name not already in use
    Private Sub txtLeagueName_Validating(sender As Object, e As CancelEventArgs) Handles txtLeagueName.Validating
        ' Retry returns with the form still open for another name. Cancel closes the whole form
        ' with Cancel.
        If Not leagueNameExists(txtLeagueName.Text) Then Exit Sub
        If MsgBox("A league with this name already exists", MsgBoxStyle.RetryCancel, appTitle) = MsgBoxResult.Retry Then Exit Sub
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Function leagueNameExists(name As String) As Boolean
        If LeaguesList.Count = 0 Then Return False ' can't have duplicate names when there are no leagues
        ' Under text comparison, changing "Winter" to "winter" counts as the same name and is not
        ' treated as a duplicate.
        If name = currLeague.Name Then Return False ' we're not changing the name
        ' Only the leagues in LeaguesList(0) are searched. The typed name is trimmed, but stored
        ' names are compared as they are.
        For Each l As clsLeague In LeaguesList(0).LeagueList
            If l.Name = name.Trim Then Return True
        Next
        Return False
    End Function

    Private Sub setLeagueClassList()
        lstIncluded.Items.Clear()
        lstMerged.Items.Clear()
        lstIgnored.Items.Clear()
        ' The league is rebuilt first so the spec list matches the current competitions. Ignore
        ' takes precedence, so a spec that is both ignored and merged appears only under ignored.
        currLeague.buildLeague()
        For Each s As clsLeagueClassSpec In currLeague.LeagueClassSpecList
            If s.Ignore Then
                lstIgnored.Items.Add(s)
            ElseIf s.MergeWith <> "" Then
                lstMerged.Items.Add(s)
            Else
                lstIncluded.Items.Add(s)
            End If
        Next
    End Sub

    Private Sub lstComps_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstComps.SelectedIndexChanged
        setEnabled()
    End Sub

    Private Sub setEnabled()
        ' Remove needs a selected competition, Apply needs at least one competition, and Add class
        ' needs an existing spec to clone.
        cmdRemove.Enabled = (lstComps.SelectedIndex > -1)
        cmdApply.Enabled = (lstComps.Items.Count > 0)
        cmdAddClass.Enabled = (currLeague.LeagueClassSpecList.Count > 0)
        With ToolTip
            If cmdRemove.Enabled Then
                .SetToolTip(cmdRemove, "Select a competition and click here to remove it from the list")
            Else
                .SetToolTip(cmdRemove, "Removes the selected competition from the list")
            End If
        End With
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub

End Class

' Builds next year's competitions from last year's folder. Browsing last year's folder fills the
' shared compFolderList with subfolders that hold .pcss files. Browsing next year's folder records
' nextYearFolderPath and turns on Review. The Next button is enabled once both paths are set. Next
' then loops over compFolderList: it imports each folder's first .pcss, clones it into currComp
' and opens frmMakeComp for it. After the loop it copies the HTML folder, Members.xml and
' Clubs.xml and exports options.
Option Compare Text

Imports System.IO

Public Class frmAction
    Private URL As String = ""

    Private Sub frmAction_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        lblVersion.Text = getApplicationVersion()
        bypassSaveCurrent = True
        makeAllComps = True
        lblDebug.Visible = optDebug
    End Sub

    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        Dim htmlFolder As String
        Dim membersFile As String
        Dim clubsFile As String

        ' the last year's folder must exist
        isInvalid(txtLastYear.Text, "The last year folder", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, True)
        ' but the next year's may not. 
        isInvalid(txtNextYear.Text, "The next year folder", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False)

        ' Check that they're not the same
        If txtLastYear.Text = txtNextYear.Text Then
            ' Option Compare Text makes the equality test above ignore case, so two paths
            ' differing only in letter case count as the same folder.
            MsgBox("Next year's folder is the same as this year's", MsgBoxStyle.OkOnly,
                   appTitle)
            hasError = True ' and go no further
        End If

        If Not hasError Then
            'Loop through the competition folder to make each competition
            For Each cFolder As DirectoryInfo In compFolderList
                ' The new folder takes the source folder's name under next year's path, so last
                ' year's "Prints" becomes "<next year>\Prints".
                newCompsFolder = New DirectoryInfo(Path.Combine(txtNextYear.Text, cFolder.Name))
                Dim proceed As Boolean = True
                If newCompsFolder.Exists() Then
                    Dim filesExist() As FileInfo = newCompsFolder.GetFiles("*.pcss")
                    ' Only .pcss files trigger the prompt. A folder holding other files is reused
                    ' without asking.
                    If filesExist.Length > 0 Then
                        ' if this folder already exists, then delete its files
                        If MsgBox(newCompsFolder.Name & " already exists in " & txtNextYear.Text & " : recreate it?", vbYesNo, appTitle) = vbNo Then
                            proceed = False
                        End If
                        If proceed Then
                            For Each f As FileInfo In filesExist
                                ' Only the .pcss files are deleted, and any other files in the
                                ' folder are kept.
                                f.Delete()
                            Next
                        End If
                    End If
                End If
                ' Taking element 0 below relies on the browse step having kept only folders with
                ' at least one .pcss file.
                If proceed Then
                    ' just taking the first pcss file and using its options. Might want to have an option here.
                    If importCompetition(cFolder.GetFiles("*.pcss")(0).FullName, Nothing, False) Then
                        ' currComp is replaced only when the import succeeds. Otherwise
                        ' frmMakeComp still opens with whatever currComp already held.
                        currComp = currComp.clone(Nothing, True)
                    End If
                    ' Abort stops the remaining folders, but the HTML, options, members and clubs
                    ' steps after the loop still run.
                    If showForm(New frmMakeComp, True) = DialogResult.Abort Then
                        Exit For
                    End If
                End If
            Next

            htmlFolder = Path.Combine(txtLastYear.Text, "HTML")
            If FileIO.FileSystem.DirectoryExists(htmlFolder) Then
                ' With overwrite set to True, files with the same name in an existing HTML folder
                ' are replaced and other files there stay.
                FileIO.FileSystem.CopyDirectory(htmlFolder, Path.Combine(
                                                txtNextYear.Text, "HTML"), True)
            End If

            ' Export new options file with new competition
            Call exportPCSoptions(Nothing)

            membersFile = Path.Combine(txtLastYear.Text, "Members.xml")
            If FileIO.FileSystem.FileExists(membersFile) Then
                ' Members.xml is copied only if last year has one, and it overwrites any copy
                ' already there.
                FileIO.FileSystem.CopyFile(membersFile, Path.Combine(
                                                txtNextYear.Text, "Members.xml"), True)
            End If

            clubsFile = Path.Combine(txtLastYear.Text, "Clubs.xml")
            If FileIO.FileSystem.FileExists(clubsFile) Then
                FileIO.FileSystem.CopyFile(clubsFile, Path.Combine(
                                               txtNextYear.Text, "Clubs.xml"), True)
            End If

            ' Clean up after completion. Folder blanking in case app is not closed!
            txtLastYear.Text = ""
            txtNextYear.Text = ""
            ' Blanking both paths and disabling Next means both folders must be browsed again
            ' before another run. compFolderList is rebuilt on the next browse.
            cmdNext.Enabled = False
        End If
    End Sub

    Private Sub cmdBrowseLastYear_Click(sender As Object, e As EventArgs) Handles cmdBrowseLastYear.Click
        Dim nextFolder As DirectoryInfo
        ' defaulting to 'my documents'

        txtLastYear.Text = getFolder("Select last year's competitions folder", False, Environment.GetFolderPath(Environment.SpecialFolder.Personal))
        ' If cancel is pressed, just leave it

        If txtLastYear.Text <> "" Then
            ToolTip.SetToolTip(txtLastYear, txtLastYear.Text)
            Me.Cursor = Cursors.WaitCursor
            Dim ourCompFolders As New DirectoryInfo(txtLastYear.Text)
            ' The list is cleared first, so a second browse replaces the earlier folders rather
            ' than adding to them.
            compFolderList.Clear()
            ' get competitions folders
            For Each nextFolder In ourCompFolders.GetDirectories
                ' they should have pcss files in them
                If nextFolder.GetFiles("*.pcss").Length > 0 Then
                    compFolderList.Add(nextFolder)
                End If
            Next
            If compFolderList.Count = 0 Then
                Me.Cursor = Cursors.Default
                MsgBox("No competitions found in Last Year's folder", MsgBoxStyle.Exclamation, appTitle)
                ' Leaves before enableCreate, so the Next button keeps the state it had before
                ' this browse.
                Exit Sub
            End If

            Me.Cursor = Cursors.Default
        End If
        ' Enable create button if both folders

        Call enableCreate()
        Me.Refresh()
    End Sub

    Private Sub cmdBrowseNextYear_Click(sender As Object, e As EventArgs) Handles cmdBrowseNextYear.Click

        ' Review stays off when the dialog is cancelled and is only enabled once a path comes
        ' back.
        cmdReview.Enabled = False

        txtNextYear.Text = getFolder("Select or create next year's competitions folder", True, Environment.GetFolderPath(Environment.SpecialFolder.Personal))
        ' If cancel is pressed, just leave it
        If txtNextYear.Text <> "" Then
            ToolTip.SetToolTip(txtNextYear, txtNextYear.Text)
            ' Shared copy of the target path, which the review form can read.
            nextYearFolderPath = txtNextYear.Text
            cmdReview.Enabled = True

        End If
        ' Enable create button if both folders
        Call enableCreate()
    End Sub

    ''' <summary>
    ''' Because of Trim, a path made only of spaces does not count as chosen.
    ''' </summary>
    Private Sub enableCreate()

        ' Enable create button
        cmdNext.Enabled = txtLastYear.Text.Trim <> "" AndAlso txtNextYear.Text.Trim <> ""

    End Sub

    Private Sub cmdReview_Click(sender As Object, e As EventArgs) Handles cmdReview.Click
        ' makeAllComps is false only while the review form is open and is set back to True when it
        ' closes.
        makeAllComps = False
        Call showForm(New frmReview, True)
        makeAllComps = True
    End Sub

    Private Sub cmdPrefOptions_Click(sender As Object, e As EventArgs) Handles cmdPrefOptions.Click
        Call showForm(New frmUpdateOptions, True)
        ' The options form may change optDebug, so the label is read again afterwards.
        lblDebug.Visible = optDebug
    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        ' Setting bypassSaveCurrent before closing skips saving the current competition on exit.
        bypassSaveCurrent = True
        Call CloseMainForm(True)
    End Sub

    Private Sub setToolTips()
        ToolTip.SetToolTip(cmdReview, "Shows next year's competitions")
    End Sub
End Class

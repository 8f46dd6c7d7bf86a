' Moves or copies a chosen subset of entries from the current competition into a new competition
' folder. Loading fills the medium list with media that have entries, and choosing a medium
' refills the class list; the radio buttons and score criterion then decide which entries qualify.
' On Split, split asks for a folder and a name, writes a clone of the competition, then walks each
' entrant's media, classes and entries and hands each qualifying entry to moveEntry. moveEntry
' copies any image and thumbnail files and attaches the entry to a cloned entrant. Option Compare
' Text makes every string comparison here ignore case, including the "All" and name tests.
Option Compare Text
Imports System.IO

Public Class frmSplitCompetition
    ''' <summary>
    ''' Set by split before any entry is moved and read by moveEntry as the destination for image
    ''' and thumbnail copies.
    ''' </summary>
    Dim newCompetitionFolder As String = ""
    ''' <summary>
    ''' Gets only the cloned entrants that received at least one entry, and is what gets exported as
    ''' Entrants.xml.
    ''' </summary>
    Dim newEntrantList As New List(Of clsEntrant)
    ''' <summary>
    ''' Cleared for each entrant and refilled with that entrant's qualifying entries.
    ''' </summary>
    Dim entriesToMove As New List(Of clsEntry)

    Private Sub frmSplitCompetition_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lblMove.Text = setCompOrEx("Move entries to a new competition where...")
        chkRemoveQualifiers.Text = setCompOrEx("Remove qualifying entries from the exisitng competition")

        ' "All" becomes index 0, which cmdSplit_Click treats as meaning every medium.
        If currComp.MediumList.Count > 0 Then cboMedium.Items.Add("All")
        For Each oM In currComp.MediumList
            'include only media where entries have been assigned
            If oM.hasEntry Then cboMedium.Items.Add(oM)
        Next
        cboMedium.SelectedIndex = 0

        ' The order of these items matches the Select Case in split: 0 any score, 1 less than, 2
        ' equal to, 3 more than.
        With cboScoreType
            .Items.Add("of anything")
            .Items.Add("less than")
            .Items.Add("equal to")
            .Items.Add("more than")
            .SelectedIndex = 0
        End With

        setToolTips()
    End Sub

    Private Sub frmSplitCompetition_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If Not appIsExhibition Then
            btnSelected.Visible = False
            btnNotSelected.Visible = False
            btnAccepted.Visible = False
            btnNotAccepted.Visible = False
            ' The height removed is the distance from the first hidden button down to the
            ' checkbox, which takes out the space the hidden buttons used.
            resizeToForm(Me.Width, Me.Height - (chkRemoveQualifiers.Top - btnSelected.Top), False)
        End If
    End Sub

    Private Sub cboMedium_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMedium.SelectedIndexChanged
        cboClass.Items.Clear()
        ' The "All" item is a string, not a clsMedium, so choosing it leaves currMedium as it was
        ' and offers only "All" for the class.
        If TypeOf (cboMedium.SelectedItem) Is clsMedium Then
            currMedium = CType(cboMedium.SelectedItem, clsMedium)
            If currMedium.ClassList.Count > 0 Then cboClass.Items.Add("All")
            For Each oC In currMedium.ClassList
                'include only classes where entries have been assigned
                If oC.hasEntry Then cboClass.Items.Add(oC.Name)
            Next


        Else
            cboClass.Items.Add("All")
        End If
        cboClass.SelectedIndex = 0
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSplit_Click(sender As Object, e As EventArgs) Handles cmdSplit.Click
        ' This refuses a split that would move every entry: any score, the only class and the only
        ' medium. The class count is the first medium's, which is the only one when this matters
        ' (while "All" is chosen, currMedium is whatever was set before, possibly nothing).
        If (btnScoreIs.Checked And cboScoreType.SelectedIndex = 0) AndAlso (cboClass.SelectedIndex = 0 _
                       And currComp.MediumList(0).ClassList.Count = 1) AndAlso (cboMedium.SelectedIndex = 0 _
                 And currComp.MediumList.Count = 1) Then
            MsgBox("You can't select all the entries in the only class in the only medium", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        ' A score is needed only for a comparison. IsNumeric also accepts "12.5", which CInt in
        ' split rounds to 12.
        If btnScoreIs.Checked AndAlso cboScoreType.SelectedIndex > 0 AndAlso Not IsNumeric(txtScore.Text) Then
            MsgBox("Type a number for the score", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        ' If the folder or name prompt is cancelled, split returns False and the form stays open.
        If split() Then
            Me.Close()
        End If
    End Sub

    Private Sub cboScoreType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboScoreType.SelectedIndexChanged
        txtScore.Visible = cboScoreType.SelectedIndex > 0
    End Sub

    Private Sub txtScore_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtScore.Validating
        Dim sMaxScore As Integer
        ' With no current class, the score is checked against a maximum of 20.
        If currClass Is Nothing Then
            sMaxScore = 20
        Else
            sMaxScore = CInt(currClass.MaxScore)
        End If
        ' Hidden, the box is never rejected. Visible, isInvalid is given 0 and the maximum as the
        ' allowed range.
        e.Cancel = txtScore.Visible AndAlso isInvalid(txtScore.Text, "The score", True, False, False, 0, sMaxScore, Nothing, Nothing, False, False, False, False, False, False)
    End Sub

    Private Sub btn_CheckedChanged(sender As Object, e As EventArgs) Handles _
                 btnScoreIs.CheckedChanged, btnMarked.CheckedChanged, btnNotMarked.CheckedChanged
        ' The score controls only work while "score is" is chosen.
        cboScoreType.Enabled = btnScoreIs.Checked
        txtScore.Enabled = btnScoreIs.Checked

    End Sub

    Private Function split() As Boolean
        Dim newCompName As String

        Dim selectedFolder As String = getFolder("Create or select the folder for the new competition", True, Environment.GetFolderPath(Environment.SpecialFolder.Personal))
        ' An empty path means the folder dialog was cancelled, so nothing has been written yet.
        If selectedFolder = "" Then Return False
        newCompetitionFolder = selectedFolder
        If Not My.Computer.FileSystem.DirectoryExists(newCompetitionFolder) Then My.Computer.FileSystem.CreateDirectory(newCompetitionFolder)
        ' The thumbnail folder is created up front so moveEntry can copy thumbnails into it.
        If Not My.Computer.FileSystem.DirectoryExists(getThumbPath(newCompetitionFolder, "")) Then My.Computer.FileSystem.CreateDirectory(getThumbPath(newCompetitionFolder, ""))

        newCompName = InputBox(setCompOrEx("Enter a name for the new competition"), My.Application.Info.Title)
        If newCompName = "" Then Return False

        Dim nC As clsCompetition = currComp.clone(True, True)
        nC.Name = newCompName
        ' The new competition file is written, named after the competition with a .pcss extension,
        ' before any entries are processed.
        nC.writeData(Path.Combine(newCompetitionFolder, newCompName & ".pcss"), False)

        For Each oEnt In currEntrantList
            ' Every entrant is cloned, but the clone is kept only if some entry qualifies.
            Dim nEnt As clsEntrant = oEnt.clone(nC, False)


            entriesToMove.Clear()
            For Each oM In oEnt.MediumList
                ' Media and classes are matched by the text shown in the combo boxes, so matching
                ' is by name, not by object.
                If cboMedium.Text = "All" Or cboMedium.Text = oM.Name Then
                    For Each oC In oM.ClassList
                        If cboClass.Text = "All" Or cboClass.Text = oC.Name Then
                            For Each oEr In oC.EntryList
                                Dim qualifies As Boolean = False
                                ' These tests can only set qualifies to True, never back to False.
                                If btnMarked.Checked And oEr.held Then qualifies = True
                                If btnNotMarked.Checked And Not oEr.held Then qualifies = True
                                If btnSelected.Checked And oEr.PreSelected Then qualifies = True
                                If btnNotSelected.Checked And Not oEr.PreSelected Then qualifies = True
                                If btnAccepted.Checked And oEr.IsAccepted Then qualifies = True
                                If btnNotAccepted.Checked And Not oEr.IsAccepted Then qualifies = True

                                If btnScoreIs.Checked Then
                                    Select Case cboScoreType.SelectedIndex
                                        Case 0
                                            qualifies = True
                                        Case 1
                                            ' For example, with "less than" and 15, a sortScore of
                                            ' 14 qualifies and 15 does not.
                                            If oEr.sortScore < CInt(txtScore.Text) Then qualifies = True
                                        Case 2
                                            If oEr.sortScore = CInt(txtScore.Text) Then qualifies = True
                                        Case 3
                                            If oEr.sortScore > CInt(txtScore.Text) Then qualifies = True
                                    End Select
                                End If
                                If qualifies Then
                                    ' Entries are collected first and moved afterwards, because
                                    ' moveEntry can remove them from oC.EntryList, and changing
                                    ' that list inside this For Each loop would throw.
                                    entriesToMove.Add(oEr)
                                End If
                            Next
                        End If
                        ' This runs for every class of a matching medium, whether or not the class
                        ' itself matched.
                        oC.compClass.invalidateCompEntriesCache()


                    Next
                End If
            Next

            If entriesToMove.Count > 0 Then
                newEntrantList.Add(nEnt)
                For Each oEr In entriesToMove
                    moveEntry(oEr, oEnt, nEnt)
                Next
            End If

        Next

        exportProperties(newEntrantList, Path.Combine(newCompetitionFolder, "Entrants.xml"), False, False, False)
        If appIsExhibition Then
            ' For exhibitions, the packages file is copied too, replacing any Packages.xml already
            ' in the folder.
            If My.Computer.FileSystem.FileExists(currComp.packagesFilePath) Then
                My.Computer.FileSystem.CopyFile(currComp.packagesFilePath, Path.Combine(newCompetitionFolder, "Packages.xml"), True)
            End If
        End If

        Return True


    End Function

    Private Sub moveEntry(er As clsEntry, ByRef ent As clsEntrant, ByRef newEnt As clsEntrant)
        ' Image and thumbnail files are handled only for PDI media. For other media, just the
        ' entry data moves.
        If ent.getEntryClass(er.compClass).medium.isPDI Then
            If My.Computer.FileSystem.FileExists(er.imageFilePath) Then
                ' The image keeps its file name and goes straight into the new competition folder.
                Dim newPath As String = Path.Combine(newCompetitionFolder, er.ImageFileName)
                My.Computer.FileSystem.CopyFile(er.imageFilePath, newPath, True)
                If chkRemoveQualifiers.Checked Then My.Computer.FileSystem.DeleteFile(er.imageFilePath, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                ' An empty folder gives the thumbnail path in the current competition.
                Dim tP As String = getThumbPath("", er.ImageFileName)
                If My.Computer.FileSystem.FileExists(tP) Then
                    Dim ntP As String = getThumbPath(newCompetitionFolder, er.ImageFileName)
                    My.Computer.FileSystem.CopyFile(tP, ntP, True)
                    If chkRemoveQualifiers.Checked Then My.Computer.FileSystem.DeleteFile(tP, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                End If
            End If
        End If

        ' Ticked, the entry itself moves to the new entrant; unticked, a copy goes and the current
        ' entrant keeps the entry.
        If chkRemoveQualifiers.Checked Then er.entryClass.EntryList.Remove(er) Else er = er.clone(er.parent)
        ' The entry's medium and class are looked up by name in the new entrant, so the cloned
        ' entrant must hold a medium and class with the same names.
        Dim nC As clsClass = newEnt.getMedium(er.compClass.medium.Name, Nothing).getClass(er.compClass.Name)
        nC.EntryList.Add(er)
        ' The entry is re-parented so it refers to its new class and not the old one.
        er.parent = nC
    End Sub

    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(cboScoreType, "Select a criterion")
            .SetToolTip(txtScore, "Type a number")
            .SetToolTip(chkRemoveQualifiers, setCompOrEx("Leave the box unticked to leave the current competition unchanged"))
        End With

    End Sub

    Private Sub lnkShowAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkShowAbout.LinkClicked
        showAbout("")
    End Sub
End Class

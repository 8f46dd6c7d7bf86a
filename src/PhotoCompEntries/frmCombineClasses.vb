' Merges a caller-supplied set of classes into one target class, which the user picks or creates
' as a medium and class through two combo boxes. Loading the form fills the medium list and the
' grid of source classes, picking a medium fills the class list, and Combine is enabled once both
' have a selection. Combine confirms through frmNewCombinedClass, then folds each listed class
' into the target, optionally removes the old classes, optionally shuffles the entries, and saves.
' Shared state is held in currComp, currMedium, currClass and currEntrantList. Option Compare Text
' makes every string comparison here, including the "[New]" checks, case-insensitive.
Option Compare Text
Imports System.Windows.Forms.DataGridView

Public Class frmCombineClasses
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be set before the form is shown: the grid is built from it, and a new target class
    ''' copies the description of its first item.
    ''' </summary>
    Friend Property selectedItems As List(Of clsClass)
    ''' <summary>
    ''' True only when the target class was created here, so the dialog's virtual setting applies
    ''' only to a new class.
    ''' </summary>
    Dim newClass As Boolean = False

    Private Sub frmCombineClasses_Load(sender As Object, e As EventArgs) Handles Me.Load
        ToolTip.SetToolTip(cmdReset, "Resets the list")
        ToolTip.SetToolTip(chkRandomise, "Sets the entries in the combined class into a random order")
    End Sub

    Private Sub frmCombineClasses_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim med As clsMedium, newMed As clsMedium
        ' Portfolio media cannot be a combine target, so they are left out of the list.
        For Each med In currComp.MediumList
            If Not med.IsPortfolio Then cboMedTo.Items.Add(med)
        Next
        If cboMedTo.Items.Count = 0 Then
            MsgBox("You have no eligible media (you can't combine into Portfolios)", vbOKOnly + vbApplicationModal, appTitle)
            Me.Close()
        Else
            ' A placeholder medium named "[New]" goes last; choosing it asks for a real name.
            newMed = New clsMedium(currComp)
            newMed.Name = "[New]" : cboMedTo.Items.Add(newMed)
            cmdMoveUp.Image = My.Resources.UpArrow
            cmdMoveDown.Image = My.Resources.DownArrow
            btnRemoveYes.Text = setCompOrEx("3. Remove the old classes from the competition ?       Yes")
            buildList()
        End If
    End Sub

    Private Sub cboMedTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMedTo.SelectedIndexChanged
        Dim newCls As clsClass, med As clsMedium, cls As clsClass
        currMedium = cboMedTo.SelectedItem
        ' If getValidMedClsName returns False, the handler leaves and the class list is not
        ' refilled.
        If currMedium.Name = "[New]" Then
            If Not getValidMedClsName(currMedium.Name, "Combined", Nothing) Then Exit Sub
            med = currComp.findMedium(currMedium.Name)
            ' If the name is unused, the placeholder itself becomes a real medium; otherwise the
            ' user may reuse the existing one.
            If med Is Nothing Then
                currMedium.IsPrint = False
                currComp.MediumList.Add(currMedium)
                cboMedTo.Items.Add(currMedium)
                ' Setting SelectedIndex raises this handler again for the new medium before this
                ' call finishes.
                cboMedTo.SelectedIndex = cboMedTo.Items.Count - 1
            Else
                If (MsgBox("This medium already exits - do you want to use it?", vbYesNo, My.Application.Info.Title) = vbNo) Then Exit Sub
                currMedium = med
            End If
        End If
        cboClsTo.Items.Clear()
        For Each cls In currMedium.ClassList
            cboClsTo.Items.Add(cls)
        Next
        ' MaxScore starts at 0 so that combineClass raises it to the highest source score, e.g.
        ' sources with 20 and 25 give 25.
        newCls = New clsClass(currMedium) : newCls.MaxScore = 0 : newCls.Name = "[New]" : cboClsTo.Items.Add(newCls)
        ' The class list was just cleared, so Combine stays disabled until a class is chosen.
        cmdCombine.Enabled = (cboMedTo.SelectedIndex > -1) And (cboClsTo.SelectedIndex > -1)
        cboClsTo.Enabled = True
    End Sub

    Private Sub cboClsTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboClsTo.SelectedIndexChanged
        Dim cls As clsClass
        currClass = cboClsTo.SelectedItem
        If currClass.Name = "[New]" Then
            If Not getValidMedClsName(currClass.Name, "Combined", currMedium) Then Exit Sub
            cls = currMedium.findClass(currClass.Name)
            If cls Is Nothing Then
                currMedium.ClassList.Add(currClass)
                ' A new class takes its description from the first selected class.
                currClass.Description = selectedItems(0).Description
                cboClsTo.Items.Add(currClass)
                cboClsTo.SelectedIndex = cboClsTo.Items.Count - 1
                newClass = True
            Else
                If (MsgBox("This class already exits - do you want to use it?", vbYesNo, My.Application.Info.Title) = vbNo) Then Exit Sub
                ' Setting SelectedItem raises this handler again with the existing class.
                currClass = cls : cboClsTo.SelectedItem = cls
            End If
        End If
        cmdCombine.Enabled = (cboMedTo.SelectedIndex > -1) And (cboClsTo.SelectedIndex > -1)
    End Sub

    Private Sub buildList()
        Try
            ' The form is disabled while the grid is rebuilt; Finally re-enables it even if the
            ' build throws.
            Me.Enabled = False : doBuildList()
        Finally
            Me.Enabled = True
        End Try
    End Sub

    Private Sub doBuildList()
        Dim cls As clsClass, row As Integer
        dgvClasses.Rows.Clear()
        For Each cls In selectedItems
            ' Each row's Tag holds its clsClass, and Combine works from the grid rows, so rows
            ' removed with cmdRemove are left out until Reset rebuilds the list.
            row = dgvClasses.Rows.Add({cls.medium.Name, cls.Name}) : dgvClasses.Rows(row).Tag = cls
        Next
        resizeToForm(Me, False)
    End Sub

    Private Sub cmdCombine_Click(sender As Object, e As EventArgs) Handles cmdCombine.Click
        Dim toFile As clsClass, newForm As frmNewCombinedClass
        Me.Enabled = False : toFile = cboClsTo.SelectedItem
        newForm = New frmNewCombinedClass
        With newForm
            ' The virtual option is only offered when the old classes are kept.
            .chkVirtual.Visible = btnRemoveNo.Checked
            showForm(newForm, True)
        End With
        ' Enabled again so that the screen can be used after Cancel, and closed after combining.
        Me.Enabled = True
        ' Any result other than Cancel goes ahead with the combine.
        If Not newForm.DialogResult = Windows.Forms.DialogResult.Cancel Then
            If newClass Then toFile.isVirtual = newForm.chkVirtual.Checked
            With newForm
                For Each row As DataGridViewRow In dgvClasses.Rows
                    ' The target's own row is skipped, matched by class and medium name, so a
                    ' selected class used as the target is not merged into itself.
                    If (row.Tag.name <> toFile.Name OrElse row.Tag.medium.name <> toFile.medium.Name) Then
                        combineClass(row.Tag, toFile)
                    End If
                Next
                If chkRandomise.Checked Then
                    randomiseEntries(toFile.compEntries)
                    currClass.ExhibitionSeqRandom = True
                    toFile.DisplaySequenceSet = True    ' make sure the random order is recorded on the file
                End If
                ' Competition and entrant data are saved only after every class has been merged.
                currComp.save()
                saveEntrantData(Nothing, Nothing)
            End With
            Me.Close()
        End If
    End Sub

    Private Sub combineClass(ByVal fromClass As clsClass, ByVal toClass As clsClass)
        Dim award As clsAward, redAwd As clsAward
        For Each award In fromClass.AwardList
            With award
                ' Awards are matched by name: a missing award is cloned into the target and a
                ' matching one has its counts added, e.g. Gold with 1 plus Gold with 2 gives 3.
                redAwd = toClass.AwardList.Find(Function(a) a.Name = award.Name)
                If redAwd Is Nothing Then
                    toClass.AwardList.Add(award.clone(toClass, True))
                Else
                    redAwd.MaxAwards += award.MaxAwards
                    redAwd.Available += award.Available
                End If
            End With
        Next
        ' The target's entry limit grows by the source's limit.
        toClass.MaxEntries += fromClass.MaxEntries
        transferClass(fromClass, toClass)
        If btnRemoveYes.Checked Then
            ' When removing, a medium left with no classes is also dropped from the competition.
            fromClass.medium.ClassList.Remove(fromClass)
            If fromClass.medium.ClassList.Count = 0 Then currComp.MediumList.Remove(fromClass.medium)
        End If

        If fromClass.MaxScore > toClass.MaxScore Then toClass.MaxScore = fromClass.MaxScore
        If fromClass.DisplaySequenceSet Then toClass.DisplaySequenceSet = True
        ' The target is re-ranked once the entries have been moved in.
        toClass.rankEntries(False)
        toClass.invalidateCompEntriesCache()    ' get this to rebuild
    End Sub

    ''' <summary>
    ''' Each entrant keeps its own class objects, looked up from the competition class;
    ''' getEntryClass supplies the entrant's target class.
    ''' </summary>
    Private Sub transferClass(ByVal fromCompClass As clsClass, ByVal toCompClass As clsClass)
        Dim entrant As clsEntrant, fromDetClass As clsClass, toDetClass As clsClass
        For Each entrant In currEntrantList
            fromDetClass = entrant.findEntryClass(fromCompClass)
            If Not fromDetClass Is Nothing Then
                If fromDetClass.EntryList.Count > 0 Then
                    toDetClass = entrant.getEntryClass(toCompClass)
                    For Each entry As clsEntry In fromDetClass.EntryList
                        ' Entries are moved as the same objects when the target is virtual or the
                        ' old classes are removed; otherwise clones are added, so the old class
                        ' keeps its entries.
                        If toCompClass.isVirtual Or btnRemoveYes.Checked Then
                            toDetClass.EntryList.Add(entry)
                            ' Moved entries are reparented only when the old class goes away, but
                            ' their awards are reparented in both move cases.
                            If btnRemoveYes.Checked Then entry.parent = toDetClass
                            For Each award As clsAward In entry.AwardList
                                award.parent = toDetClass
                            Next
                        Else
                            toDetClass.EntryList.Add(entry.clone(toDetClass, True))
                        End If
                    Next
                End If
                ' The entrant's copy of the old class is removed, along with its medium if that
                ' medium is now empty.
                If btnRemoveYes.Checked Then
                    fromDetClass.medium.removeClass(fromDetClass)
                    If fromDetClass.medium.ClassList.Count = 0 Then entrant.MediumList.Remove(fromDetClass.medium)
                End If
            End If
        Next
    End Sub

    Private Sub cmdMoveUp_Click(sender As Object, e As EventArgs) Handles cmdMoveUp.Click
        moveEntry(-1)
    End Sub

    Private Sub cmdMoveDown_Click(sender As Object, e As EventArgs) Handles cmdMoveDown.Click
        moveEntry(+1)
    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        If dgvClasses.SelectedRows.Count = 0 Then Exit Sub
        dgvClasses.Rows.Remove(dgvClasses.SelectedRows(0))
        ' Combine needs at least two rows left as well as a chosen medium and class.
        cmdCombine.Enabled = (dgvClasses.Rows.Count > 1) And (cboMedTo.SelectedIndex > -1) And (cboClsTo.SelectedIndex > -1)
    End Sub

    Private Sub cmdReset_Click(sender As Object, e As EventArgs) Handles cmdReset.Click
        buildList()
    End Sub

    Public Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moving and removing need a selected row, and the tooltips say so when none is selected.
    ''' </summary>
    Private Sub enableActions(ByVal tf As Boolean)
        cmdMoveUp.Enabled = tf : cmdMoveDown.Enabled = tf : cmdRemove.Enabled = tf
        If tf Then
            ToolTip.SetToolTip(cmdMoveUp, "Moves the selected class up the list")
            ToolTip.SetToolTip(cmdMoveDown, "Moves the selected class down the list")
            ToolTip.SetToolTip(cmdRemove, "Removes the selected class from the list")
        Else
            ToolTip.SetToolTip(cmdMoveUp, "...first select class from the list")
            ToolTip.SetToolTip(cmdMoveDown, "...first select class from the list")
            ToolTip.SetToolTip(cmdRemove, "...first select class from the list")
        End If
    End Sub

    Private Sub lstClasses_SelectedIndexChanged(sender As Object, e As EventArgs)
        enableActions(dgvClasses.SelectedRows.Count > 0)
    End Sub

    Private Sub moveEntry(ByVal inc As Integer)
        Dim currIndex As Integer, cls As DataGridViewRow
        ' Works only with exactly one selected row.
        If dgvClasses.SelectedRows.Count = 1 Then
            currIndex = dgvClasses.SelectedRows(0).Index
            dgvClasses.Rows(currIndex).Selected = False
            cboClsTo.Enabled = False : cmdReset.Enabled = False
            cls = dgvClasses.Rows(currIndex)
            ' Rows at the edges stay put, e.g. the last of four rows moved down is not moved.
            If (inc = -1 And currIndex > 0) Or (inc = +1 And currIndex < dgvClasses.Rows.Count - 1) Then
                dgvClasses.Rows.RemoveAt(currIndex)
                dgvClasses.Rows.Insert(currIndex + inc, cls)
            End If
            ' All rows are deselected so that only the moved row ends up selected.
            For Each row As DataGridViewRow In dgvClasses.Rows
                row.Selected = False
            Next
            cls.Selected = True : cboClsTo.Enabled = True : cmdReset.Enabled = True
        End If
    End Sub

    Private Sub frmCombineClasses_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        ' Clicking the form background clears the grid selection.
        If dgvClasses.SelectedRows.Count > 0 Then dgvClasses.SelectedRows(0).Selected = False
    End Sub
End Class

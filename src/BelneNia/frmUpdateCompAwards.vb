''' <summary>
''' Lets the user edit the award list for the current class of the current medium, then write it
''' back to that class, to every class in the medium, or to every class in the competition. All
''' edits work on a private working list, and no class is changed until Apply. Loading, copying from
''' another class, adding, updating, removing, reordering and auto-filling all change that list and
''' then call setList. setList redraws the list box and renumbers each award's report sequence from
''' its position. Selection state decides which edit buttons and arrows are enabled.
''' </summary>
Public Class frmUpdateCompAwards
    Private tempAwardList As New List(Of clsAward)
    Private Sub frmUpdateCompAwards_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not optDebug Then
            Me.Text = "Update the awards for " & currClass.nameLit & " " & currMedium.NameLit(False)
        End If
        ' The sort key is set here because the Sort call in cloneAwards orders awards by this key.
        clsAward.setSortKey(cskAwardSeq)
        For Each med As clsMedium In currComp.MediumList
            For Each cls As clsClass In med.ClassList
                ' Only classes that already have awards are offered as copy sources; the "medium ~
                ' class" text is split apart again when an item is picked.
                If cls.AwardList.Count > 0 Then
                    cboCopyFrom.Items.Add(med.Name & " ~ " & cls.Name)
                End If
            Next
        Next
        cloneAwards(currClass)
        enableEdit(False)
        setToolTips()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        For Each med As clsMedium In currComp.MediumList
            If chkApplyAllComp.Checked OrElse med Is currMedium Then
                For Each cls As clsClass In med.ClassList
                    ' Apply-to-competition covers every class in every medium; apply-to-medium
                    ' covers every class in the current medium, because the outer test admits only
                    ' the current medium unless the competition box is ticked.
                    If chkApplyAllMed.Checked OrElse chkApplyAllComp.Checked OrElse cls Is currClass Then
                        cls.AwardList.Clear()
                        For Each awd As clsAward In tempAwardList
                            ' Available is reset to MaxAwards before cloning. Each class then gets
                            ' its own copy, so no two classes share an award instance.
                            awd.Available = awd.MaxAwards
                            cls.AwardList.Add(awd.clone(True, True))
                        Next
                    End If
                Next
            End If
        Next
        Me.Close()
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Dim frmAward As New frmClubAward
        frmAward.awd = New clsAward(Nothing)
        frmAward.awd.Available = 1
        frmAward.awd.scoreValue = 1
        frmAward.ShowDialog()
        If frmAward.DialogResult = DialogResult.OK Then
            frmAward.awd.ReportSeq = tempAwardList.Count + 1
            tempAwardList.Add(frmAward.awd)
            setList()
        End If
        frmAward = Nothing
    End Sub

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        Dim frmAward As New frmClubAward
        Dim tempAwd As clsAward

        ' This is reached only with a selected row, because enableEdit disables the button when
        ' nothing is selected.
        tempAwd = CType(lstAwards.SelectedItem, clsAward)
        frmAward.awd = tempAwd.clone(True, True)
        frmAward.ShowDialog()
        If frmAward.DialogResult = DialogResult.OK Then
            ' The edited award takes the place of the original, so its position is kept.
            tempAwardList(tempAwardList.IndexOf(tempAwd)) = frmAward.awd
        End If
        setList()
        enableEdit(False)
    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        ' The list box index matches the working list index because setList adds the items in list
        ' order.
        tempAwardList.RemoveAt(lstAwards.SelectedIndex)
        setList()
        enableEdit(False)
    End Sub

    Private Sub lstAwards_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAwards.SelectedIndexChanged
        enableEdit(True)
    End Sub

    Private Sub enableEdit(tf As Boolean)
        cmdUpdate.Enabled = tf And lstAwards.SelectedIndex > -1
        cmdRemove.Enabled = cmdUpdate.Enabled
        ' The arrows depend only on having a selection, so they stay active after moveRow disables
        ' Update and Remove.
        pnlArrows.Enabled = lstAwards.SelectedIndex > -1
    End Sub

    Private Sub cboCopyFrom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCopyFrom.SelectedIndexChanged
        Dim s() As String
        Dim med As clsMedium
        Dim cls As clsClass

        s = cboCopyFrom.SelectedItem.split("~")
        med = currComp.findMedium(s(0).Trim)
        cls = med.findClass(s(1).Trim)
        ' The chosen class's awards are appended to the current working list, not swapped in for
        ' it.
        cloneAwards(cls)
    End Sub

    Private Sub cloneAwards(cls As clsClass)
        Dim added As New List(Of clsAward)
        For Each awd As clsAward In cls.AwardList
            added.Add(awd.clone(True, True))
        Next
        ' The copies are sorted among themselves before being appended after any awards already in
        ' the list.
        added.Sort()
        tempAwardList.AddRange(added)
        setList()
    End Sub

    Private Sub setList()
        lstAwards.Items.Clear()
        For i As Integer = 0 To tempAwardList.Count - 1
            ' Each report sequence is rewritten from its position, so the third item gets 3
            ' whatever value it held before.
            tempAwardList(i).ReportSeq = i + 1
            lstAwards.Items.Add(tempAwardList(i))
        Next
    End Sub

    Private Sub setToolTips()
        With Me.ToolTip
            .SetToolTip(cboCopyFrom, "Select an existing class that contains the awards for this class")
            .SetToolTip(cmdAuto, "Clears any existing awards and adds First, Second, Third, Highly Commended and Commended with points values of 5,4,3,2,1")
            .SetToolTip(chkApplyAllMed, "Applies this award list to all classes in the current medium")
            .SetToolTip(chkApplyAllComp, "Applies this award list to all classes in the competition")
            .SetToolTip(pnlArrows, "Select an award and use the arrows to set the sequence in which the award will appear in reports etc.")
        End With
    End Sub
    Private Sub pbUp_Click(sender As Object, e As EventArgs) Handles pbUp.Click
        ' For example, with row 2 selected the target is row 1, and moveRow swaps the two awards.
        Dim targetRow As Integer = lstAwards.SelectedIndex - 1
        If targetRow >= 0 Then  'Can't move up the first row
            moveRow(targetRow, lstAwards.SelectedIndex)
        End If
    End Sub

    Private Sub pbDown_Click(sender As Object, e As EventArgs) Handles pbDown.Click
        Dim targetRow As Integer = lstAwards.SelectedIndex + 1
        If targetRow <= lstAwards.Items.Count - 1 Then  'Can't move it down the last row
            moveRow(targetRow, lstAwards.SelectedIndex)
        End If
    End Sub

    Private Sub moveRow(toRow As Integer, fRow As Integer)
        Dim tempAwd As clsAward = tempAwardList(fRow)

        tempAwardList.RemoveAt(fRow) 'Its sequence in the list determines it in the listbox
        ' For a downward move from 1 to 2, removing row 1 shifts the old row 2 up to 1, so
        ' inserting at 2 puts the award just after it.
        tempAwardList.Insert(toRow, tempAwd)

        setList()
        lstAwards.SelectedItems.Clear()
        ' Setting the selection raises SelectedIndexChanged, which enables editing; the following
        ' enableEdit(False) turns Update and Remove back off.
        lstAwards.SelectedIndex = toRow
        enableEdit(False)
    End Sub

    Private Sub cmdAuto_Click(sender As Object, e As EventArgs) Handles cmdAuto.Click
        ' Any awards already in the working list are discarded. Only the first three awards are
        ' capped at one winner; both commendations allow up to 99.
        tempAwardList.Clear()
        setAwd(1, "First", 5, 1)
        setAwd(2, "Second", 4, 1)
        setAwd(3, "Third", 3, 1)
        setAwd(4, "Highly Commended", 2, 99)
        setAwd(5, "Commended", 1, 99)
        setList()
    End Sub

    Private Sub setAwd(seq As Integer, awardName As String, points As Integer, maxAwards As Integer)
        Dim awd As New clsAward(Nothing)
        awd.Name = awardName
        awd.MaxAwards = maxAwards
        awd.scoreValue = points
        ' This sequence matches the one setList assigns, since the awards are added in the same
        ' order.
        awd.ReportSeq = seq
        tempAwardList.Add(awd)
    End Sub
End Class

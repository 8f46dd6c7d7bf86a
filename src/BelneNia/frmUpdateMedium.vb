Option Compare Text
''' <summary>
''' Updates currMedium: its name, title, description and limits per entrant, and its classes, each
''' with its title, description, awards, entry limit and judges. The classes, titles, descriptions,
''' awards and judges are changed at once; Apply stores the name and the limits.
''' </summary>
Public Class frmUpdateMedium
    Private Sub frmUpdateMedium_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Update the " & currMedium.Name & " medium"
        txtName.Text = currMedium.Name
        ' A limit of zero or less leaves the box blank rather than showing 0.
        If currMedium.MaxClasses > 0 Then txtMaxClasses.Text = currMedium.MaxClasses
        If currMedium.MaxEntries > 0 Then txtMaxEntries.Text = currMedium.MaxEntries
        ' The checklist rows are added in JudgeList order, so row i stands for JudgeList(i);
        ' classSelected, the item-check handler and both judge buttons rely on that match.
        For Each judge As clsJudge In currComp.JudgeList
            clbJudges.Items.Add(judge.fullName)
        Next
        showClasses()
        If lstClasses.Items.Count > 0 Then lstClasses.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Lists the classes, each with its title when it has one; the list follows ClassList's order.
    ''' </summary>
    Private Sub showClasses()
        Dim selected As Integer = lstClasses.SelectedIndex
        lstClasses.Items.Clear()
        For Each cls As clsClass In currMedium.ClassList
            ' The title is appended only when it differs from the name, so a class "A" titled
            ' "Landscape" shows as "A - Landscape" and an untitled one as just "A".
            lstClasses.Items.Add(cls.Name & IIf(cls.nameLit(False) <> cls.Name, " - " & cls.nameLit(False), ""))
        Next
        ' After Clear nothing is selected; the old index is put back only if the rebuilt list
        ' still reaches it, and -1 leaves nothing selected.
        If selected < lstClasses.Items.Count Then lstClasses.SelectedIndex = selected
        ' This is called directly because the selection may end where it started, which raises no
        ' change event, yet currClass must match the rebuilt list.
        classSelected()
    End Sub

    Private Sub lstClasses_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstClasses.SelectedIndexChanged
        classSelected()
    End Sub

    ''' <summary>
    ''' The selected class becomes currClass, whose entry limit and judges are shown.
    ''' </summary>
    Private Sub classSelected()
        ' The list follows ClassList's order, so the list index is also the ClassList index.
        currClass = If(lstClasses.SelectedIndex < 0, Nothing, currMedium.ClassList(lstClasses.SelectedIndex))
        For Each ctl As Control In {cmdRemoveClass, cmdClassTitle, cmdClassDescription, cmdAwards, txtClassMaxEntries, clbJudges}
            ctl.Enabled = currClass IsNot Nothing
        Next
        If currClass Is Nothing Then Exit Sub
        txtClassMaxEntries.Text = currClass.MaxEntries
        ' A stored "|1|3|" splits to {"1","3"}; the empty pieces at the ends are dropped.
        Dim ids() As String = currClass.Judges.Split({"|"c}, StringSplitOptions.RemoveEmptyEntries)
        For i As Integer = 0 To clbJudges.Items.Count - 1
            clbJudges.SetItemChecked(i, ids.Contains(currComp.JudgeList(i).ID))
        Next
    End Sub

    Private Sub cmdAddClass_Click(sender As Object, e As EventArgs) Handles cmdAddClass.Click
        Dim name As String = ""
        If getValidMedClsName(name, "", currMedium) Then
            currMedium.getClass(name)
            showClasses()
            ' Selecting the new last row raises the change event, which makes the new class
            ' currClass.
            lstClasses.SelectedIndex = lstClasses.Items.Count - 1
        End If
    End Sub

    Private Sub cmdRemoveClass_Click(sender As Object, e As EventArgs) Handles cmdRemoveClass.Click
        If currClass Is Nothing Then Exit Sub
        If currClass.hasEntry AndAlso MsgBox("This class has entries - remove it all the same?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then Exit Sub
        currMedium.removeClass(currClass)
        ' Clearing the selection first means showClasses restores none, so after a removal no
        ' class is current and the class buttons are disabled.
        lstClasses.SelectedIndex = -1
        showClasses()
    End Sub

    Private Sub cmdTitle_Click(sender As Object, e As EventArgs) Handles cmdTitle.Click
        showForm(New frmUpdateNameLit With {.isMed = True}, True)
    End Sub

    Private Sub cmdClassTitle_Click(sender As Object, e As EventArgs) Handles cmdClassTitle.Click
        showForm(New frmUpdateNameLit With {.isMed = False}, True)
        ' The list is rebuilt so that a changed class title shows in it.
        showClasses()
    End Sub

    Private Sub cmdDescription_Click(sender As Object, e As EventArgs) Handles cmdDescription.Click
        Dim frm As New frmUpdateDescription With {.target = currMedium, .dType = "medium description"}
        frm.lblTypeLit.Text = "Description of the " & currMedium.Name & " medium"
        showForm(frm, True)
    End Sub

    Private Sub cmdClassDescription_Click(sender As Object, e As EventArgs) Handles cmdClassDescription.Click
        Dim frm As New frmUpdateDescription With {.target = currClass, .dType = "class description"}
        frm.lblTypeLit.Text = "Description of the " & currClass.Name & " class"
        showForm(frm, True)
    End Sub

    Private Sub cmdAwards_Click(sender As Object, e As EventArgs) Handles cmdAwards.Click
        showForm(New frmUpdateCompAwards, True)
    End Sub

    Private Sub txtClassMaxEntries_TextChanged(sender As Object, e As EventArgs) Handles txtClassMaxEntries.TextChanged
        ' The limit is written at each keystroke once the text is numeric, so typing "12" stores 1
        ' and then 12; non-numeric text leaves the stored limit as it was.
        If currClass IsNot Nothing AndAlso IsNumeric(txtClassMaxEntries.Text) Then currClass.MaxEntries = parseInt(txtClassMaxEntries.Text)
    End Sub

    ''' <summary>
    ''' Ticking a judge makes them a judge of the selected class: the class keeps its judges' IDs as
    ''' "|1|3|".
    ''' </summary>
    Private Sub clbJudges_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles clbJudges.ItemCheck
        If currClass Is Nothing Then Exit Sub
        Dim judges As String = ""
        For i As Integer = 0 To clbJudges.Items.Count - 1
            ' ItemCheck fires before the box changes, so the clicked row uses e.NewValue while the
            ' others use their current state. With judges 1, 2 and 3 and row 0 ticked, ticking row
            ' 2 builds "1|3|".
            If If(i = e.Index, e.NewValue = CheckState.Checked, clbJudges.GetItemChecked(i)) Then judges &= currComp.JudgeList(i).ID & "|"
        Next
        ' The leading bar completes "|1|3|"; with no judge ticked the field becomes empty.
        currClass.Judges = IIf(judges = "", "", "|" & judges)
    End Sub

    Private Sub cmdAddJudge_Click(sender As Object, e As EventArgs) Handles cmdAddJudge.Click
        Dim judge As New clsJudge(currComp)
        ' The new judge joins JudgeList only on OK, so a cancelled judge leaves no row behind.
        If showForm(New frmUpdateJudge With {.judge = judge}, True) <> DialogResult.OK Then Exit Sub
        currComp.JudgeList.Add(judge)
        clbJudges.Items.Add(judge.fullName)
        ' A new judge judges the selected class.
        If currClass IsNot Nothing Then clbJudges.SetItemChecked(clbJudges.Items.Count - 1, True)
    End Sub

    Private Sub cmdUpdateJudge_Click(sender As Object, e As EventArgs) Handles cmdUpdateJudge.Click
        Dim i As Integer = clbJudges.SelectedIndex
        If i < 0 Then Exit Sub
        ' The row text is refreshed only when the judge form returns OK.
        If showForm(New frmUpdateJudge With {.judge = currComp.JudgeList(i)}, True) = DialogResult.OK Then clbJudges.Items(i) = currComp.JudgeList(i).fullName
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        Dim name As String = txtName.Text
        hasError = False
        If isInvalid(name, "The name of the medium") OrElse invalidClassName(name, New clsMedium(Nothing)) Then Exit Sub
        ' Another medium of the same name is refused.
        Dim other As clsMedium = currComp.findMedium(name)
        ' Finding currMedium itself, as when the name is unchanged, is allowed.
        If other IsNot Nothing AndAlso other IsNot currMedium Then
            showDuplicateMediumError(name)
            Exit Sub
        End If
        ' The class limit must lie from 1 to the number of classes, with at least 1. A medium with
        ' 4 classes allows 1 to 4, and one with none allows only 1.
        isInvalid(txtMaxClasses.Text, "The limit of classes", True, False, False, 1, Math.Max(1, currMedium.ClassList.Count), Nothing, Nothing, False, False, False, False, True)
        isInvalid(txtMaxEntries.Text, "The limit of entries", True, False, False, 1, 999, Nothing, Nothing, False, False, False, False, True)
        ' The class's entry limit was already stored as it was typed; it is only checked here, and
        ' only when a class is selected.
        If currClass IsNot Nothing Then isInvalid(txtClassMaxEntries.Text, "The entries in the class", True, False, False, 1, 999)
        If hasError Then Exit Sub
        ' Only the name and the two medium limits are stored here; the other changes were made
        ' while the form was open.
        currMedium.Name = name
        currMedium.MaxClasses = parseInt(txtMaxClasses.Text)
        currMedium.MaxEntries = parseInt(txtMaxEntries.Text)
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class

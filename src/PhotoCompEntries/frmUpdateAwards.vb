' Edits the current class's awards and its points for an acceptance. Adds, edits and deletes
' change currClass.awardList at once, and the load-time copy lets Cancel restore it. Apply checks
' the points, saves them and keeps the add-to-master choice. setAwardsLists rebuilds both list
' boxes after every change, so their rows stay in step with the lists behind them. With Option
' Compare Text, every name comparison here ignores case.
Option Compare Text
Option Explicit On
Option Infer Off

Imports System.Reflection.Emit
Imports cmSupport

Public Class frmUpdateAwards

    Private recoveryList As List(Of clsAward)
    Private allAwards As New List(Of clsAward)
    ''' <summary>
    ''' Shared, so the checkbox choice carries over to later openings of this form, but only once
    ''' Apply has been clicked.
    ''' </summary>
    Private Shared addNewAwardToMaster As Boolean = False

    Private Sub frmUpdateAwards_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        setAwardsLists()
        txtAcceptancePoints.Text = currClass.acceptancePoints
        ' Copies the list of references, so later adds and deletes on awardList do not reach this
        ' copy, but the award objects are shared.
        recoveryList = New List(Of clsAward)(currClass.awardList)
        chkAddToMaster.Checked = addNewAwardToMaster
    End Sub

    Private Sub frmUpdateAwards_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Dim graphicsObj As Graphics = e.Graphics
        Dim oPen As Pen = New Pen(Color.LightBlue, 5)
        oPen.EndCap = Drawing2D.LineCap.ArrowAnchor

        ' Draws an arrow 10 pixels below the top of lstAllAwards, from its left edge to the right
        ' edge of lstClassAwards.
        graphicsObj.DrawLine(oPen, lstAllAwards.Left, lstAllAwards.Top + 10, lstClassAwards.Left + lstClassAwards.Width,
                             lstAllAwards.Top + 10)
        oPen.Dispose()


    End Sub

    Private Sub lstAwards_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles lstClassAwards.SelectedIndexChanged

        cmdUpdate.Enabled = lstClassAwards.SelectedIndex > -1
        cmdDelete.Enabled = cmdUpdate.Enabled

    End Sub

    Private Sub lstAwardsAll_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles lstAllAwards.SelectedIndexChanged

        cmdAdd.Enabled = lstAllAwards.SelectedIndex > -1

    End Sub


    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' Row numbers index allAwards directly, because setAwardsLists fills lstAllAwards from
        ' allAwards in the same order.
        For Each i As Integer In lstAllAwards.SelectedIndices
            Dim awd As clsAward = allAwards(i).clone(currClass, True)
            awd.available = -1
            currClass.awardList.Add(awd)
        Next
        setAwardsLists()
        cmdAdd.Enabled = False
    End Sub


    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click

        Dim defineAwardForm As New frmDefineAward
        defineAwardForm.addNewAwardToMaster = chkAddToMaster.Checked
        showAwardForm(defineAwardForm)
        ' Any result other than Cancel counts as accepting the new award.
        If defineAwardForm.DialogResult <> DialogResult.Cancel Then
            defineAwardForm.award.parent = currClass
            addCheckAward(defineAwardForm.award, currClass.awardList)
            setAwardsLists()
        End If
        defineAwardForm = Nothing
    End Sub

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        ' The button is enabled only while a row is selected, so the index is valid here.
        addUpdateAward(currClass.awardList(lstClassAwards.SelectedIndex))

    End Sub

    Private Sub lstAwards_DoubleClick(sender As Object, e As EventArgs) Handles lstClassAwards.DoubleClick
        ' A double-click can come with no row selected, which would make the index -1.
        If lstClassAwards.SelectedIndex < 0 Then Exit Sub
        addUpdateAward(currClass.awardList(lstClassAwards.SelectedIndex))

    End Sub

    Private Sub addUpdateAward(Optional awd As clsAward = Nothing)

        Dim defineAwardForm As New frmDefineAward
        defineAwardForm.award = awd
        showAwardForm(defineAwardForm)
        setAwardsLists()

    End Sub


    Private Sub showAwardForm(defineAwardForm As Object)
        Me.Hide()
        ' ShowDialog blocks, so callers refresh the lists only after the dialog closes; this form
        ' stays hidden until then.
        defineAwardForm.ShowDialog()
        Me.Visible = True

    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click

        currClass.awardList.RemoveAt(lstClassAwards.SelectedIndex)
        setAwardsLists()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Puts back the list captured at load, undoing every add, edit-list change and delete.
        currClass.replaceAwardList(recoveryList)
        Me.Close()

    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        Dim problem As Boolean
        problem = isInvalid( _
            txtAcceptancePoints.Text, _
            "Points for an Acceptance", _
            True, False, False, Nothing, Nothing, Nothing, Nothing, _
            False, False, False, False, True, False)
        ' Leaves the form open so the points can be corrected.
        If problem Then Exit Sub
        currClass.acceptancePoints = parseInt(txtAcceptancePoints.Text)
        addNewAwardToMaster = chkAddToMaster.Checked
        Me.Close()

    End Sub

    Private Sub setAwardsLists()
        setAwardListBox(currClass.awardList, lstClassAwards)
        allAwards.Clear()
        For Each m As clsMedium In currComp.mediumList
            For Each cls As clsClass In m.classList
                ' Skips the class being edited, matched by medium name and class name.
                If currClass.medium.name = cls.medium.name _
                And cls.name = currClass.name Then Continue For
                For Each awd As clsAward In cls.awardList
                    addToTempList(awd, allAwards)
                Next

            Next
        Next
        cmdUpdate.Enabled = False
        cmdDelete.Enabled = False
        ' The master list is added after the other classes, so when names clash the class award
        ' wins, for example a class "Gold" hides a master "gold".
        For Each awd As clsAward In allAwardsList
            addToTempList(awd, allAwards)
        Next
        ' Sets the shared sort key that the next Sort call uses.
        clsAward.setSortKey({cskName})
        allAwards.Sort()
        setAwardListBox(allAwards, lstAllAwards)
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub
    Private Sub addToTempList(awd As clsAward, ByRef tAwards As List(Of clsAward))

        ' Rejects a name already held by the current class or already gathered, so each name is
        ' offered once.
        If currClass.awardList.Find(Function(x) x.name = awd.name) Is Nothing _
        AndAlso tAwards.Find(Function(x) x.name = awd.name) Is Nothing Then
            tAwards.Add(awd)
        End If

    End Sub

End Class

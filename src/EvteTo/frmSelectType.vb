' Lets the user pick which kind of data the current export spec covers and which file format it
' writes, restoring both choices when an existing spec is opened. gatherData copies the checked
' buttons back into currSpec, and every path onward (field setup, export, or returning to the
' caller) runs it first. Delete, Cancel and Return only set DialogResult and close, leaving any
' further action to the caller.
Option Compare Text

Public Class frmSelectType

#Region "Initialisation"

    Private Sub frmSelectType_shown(sender As Object, e As EventArgs) _
        Handles MyBase.Shown

        ' Excel output is offered only when clsExcelExport reports Excel is available; otherwise
        ' focus falls to CSV.
        btnExcel.Enabled = clsExcelExport.hasExcel
        If btnExcel.Enabled Then btnExcel.Select() Else btnCSV.Select()

        btnGroups.Visible = _
            currComp.IsExhibition AndAlso currComp.GroupFeeThreshold > 0
        btnPackages.Visible = currComp.IsExhibition

        ' Measured before the group shrinks, so it is the form's height outside the group. For
        ' example, a form of 400 with a group of 250 gives 150; hiding two 30-high buttons leaves
        ' a group of 190 and a form of 340.
        Dim spaceToDisplay As Integer = Me.Height - grpSelect.Height

        If Not btnGroups.Visible Then _
            grpSelect.Height -= btnGroups.Height
        If Not btnPackages.Visible Then _
            grpSelect.Height -= btnPackages.Height

        resizeToForm(Me.Width, spaceToDisplay + grpSelect.Height, False)

        With currSpec
            cmdDelete.Visible = Not .isNew

            ' A new spec keeps the designer defaults; only a saved spec has choices to restore.
            If Not currSpec.isNew Then
                Select Case .DataType
                    Case "S" : btnClubs.Checked = True
                    Case "P" : btnPackages.Checked = True
                    Case "G" : btnGroups.Checked = True
                    Case "M" : btnMedia.Checked = True
                    Case "C" : btnClasses.Checked = True
                    Case "E" : btnEntrants.Checked = True
                    Case "Y" : btnEntries.Checked = True
                End Select

                Select Case .OutputType
                    Case "E"c : btnExcel.Checked = True
                    Case "C"c : btnCSV.Checked = True
                    Case "T"c : btnTxt.Checked = True
                End Select
            End If
        End With
    End Sub

#End Region

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) _
        Handles cmdUpdate.Click
        If gatherData() Then
            showForm(New frmSpec, False)
        Else
            MsgBox("First select a data type", MsgBoxStyle.OkOnly, appTitle)
        End If
    End Sub

    Private Sub cmdExport_Click(sender As Object, e As EventArgs) _
        Handles cmdExport.Click

        ' Exporting needs at least one output field already chosen on the spec.
        If currSpec Is Nothing Or currSpec.UEElemTypeList.Count = 0 Then
            MsgBox("First select some fields to output", MsgBoxStyle.OkOnly, appTitle)
            Exit Sub
        End If

        If gatherData() Then showForm(New frmSelection, False)
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) _
        Handles cmdDelete.Click
        ' Abort lets the caller tell a delete request apart from a plain cancel.
        Me.DialogResult = DialogResult.Abort
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) _
        Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) _
        Handles cmdReturn.Click
        Me.DialogResult = _
            IIf(gatherData(), DialogResult.OK, DialogResult.Cancel)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True once DataType is non-empty. Unchecked buttons leave the existing values in
    ''' place, so a saved spec keeps its old type.
    ''' </summary>
    Private Function gatherData() As Boolean
        With currSpec
            If btnClubs.Checked Then .DataType = "S"
            If btnPackages.Checked Then .DataType = "P"
            If btnGroups.Checked Then .DataType = "G"
            If btnMedia.Checked Then .DataType = "M"
            If btnClasses.Checked Then .DataType = "C"
            If btnEntrants.Checked Then .DataType = "E"
            If btnEntries.Checked Then .DataType = "Y"
            If btnExcel.Checked Then .OutputType = "E"c
            If btnCSV.Checked Then .OutputType = "C"c
            If btnTxt.Checked Then .OutputType = "T"c
            gatherData = Not .DataType = ""
        End With
    End Function

End Class

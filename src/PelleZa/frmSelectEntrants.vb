' Lets the user filter entrants by accepted, award, club-member and forwarding status and choose a
' sort order, keeping the criteria on currUPEselType. On load, setSelection shows the stored
' criteria on the buttons. Select reads them back as Y, N or A, saves the sort keys, runs
' selectEntrants, and closes with OK only when it returns True. Option Compare Text makes checks
' such as .SelAcc = "Y" ignore case.
Option Compare Text
Public Class frmSelectEntrants

    Private Sub frmSelectEntrants_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call setSequenceCombos(Me)
        Call setSelection()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Cancel never calls getSelection, so currUPEselType keeps its earlier criteria.
        Me.DialogResult = DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' The dialog stays open when nothing matches, so the user can widen the criteria. The criteria
    ''' are stored on currUPEselType before selectEntrants runs.
    ''' </summary>
    Private Sub cmdSelect_Click(sender As Object, e As EventArgs) Handles cmdSelect.Click
        Call getSelection()
        ' The sort keys are saved before selectEntrants runs, so they persist even when nothing
        ' matches.
        currUPEselType.saveSortKeys(clsEntrant.sortKeys)
        If selectEntrants() Then
            Me.DialogResult = DialogResult.OK
            Close()
        Else
            MsgBox("There are no entries that meet your criteria", MsgBoxStyle.Information, My.Application.Info.Title)
        End If
    End Sub

    Private Sub setSelection()
        With currUPEselType
            ' Only Y or N checks a button; any other value, such as A, leaves that pair as it is.
            If .SelAcc = "Y" Then btnAcceptedTrue.Checked = True
            If .SelAcc = "N" Then btnAcceptedFalse.Checked = True
            If .SelAward = "Y" Then btnHasAwardTrue.Checked = True
            If .SelAward = "N" Then btnHasAwardFalse.Checked = True
            chkIncludeCommendeds.Checked = .SelAwardCommended
            If .SelMember = "Y" Then btnClubMemberTrue.Checked = True
            If .SelMember = "N" Then btnClubMemberFalse.Checked = True
            If .SelFwd = "Y" Then btnForwardingTrue.Checked = True
            If .SelFwd = "N" Then btnForwardingFalse.Checked = True
        End With
    End Sub

    Private Sub getSelection()
        With currUPEselType
            ' A means no filter and is overridden by a checked button. The False test runs last,
            ' so it wins if both are checked.
            .SelAcc = "A"c
            If btnAcceptedTrue.Checked Then .SelAcc = "Y"c
            If btnAcceptedFalse.Checked Then .SelAcc = "N"c
            .SelAward = "A"c
            If btnHasAwardTrue.Checked Then .SelAward = "Y"c
            If btnHasAwardFalse.Checked Then .SelAward = "N"c
            .SelAwardCommended = chkIncludeCommendeds.Checked
            ' No control on this form sets SelEntAward, so Select always resets it to A.
            .SelEntAward = "A"c
            .SelMember = "A"c
            If btnClubMemberTrue.Checked Then .SelMember = "Y"c
            If btnClubMemberFalse.Checked Then .SelMember = "N"c
            .SelFwd = "A"c
            If btnForwardingTrue.Checked Then .SelFwd = "Y"c
            If btnForwardingFalse.Checked Then .SelFwd = "N"c
            Call setSortKeyFromCombo(Me)
        End With
    End Sub

End Class

' Lists the awards that the entry's class can still give and that this entry qualifies for, plus
' every award already given in that class. Entry must be set before the form loads, because Load
' reads it. Apply assigns the chosen award and closes the form. Remove takes the selected award
' off its entry and rebuilds both lists. awardList and awards are filled in step with the combo
' box and the list box, so a selected index maps to its record.
Option Compare Text
Public Class frmAssignAward
    Structure strucAward
        Dim awd As clsAward
        Dim er As clsEntry
    End Structure
    Dim awards As New Collection
    Dim _Entry As clsEntry = Nothing
    Dim awardList As New List(Of clsAward)

    Public WriteOnly Property Entry As Object
        Set(value As Object)
            _Entry = value
        End Set
    End Property

    Private Sub frmAssignAward_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title & " - Add an award"
        setTooltips()
        buildLists()
    End Sub

    Private Sub buildLists()
        ' Build a list of awards available to assign
        cboToAward.Items.Clear()
        awardList.Clear()
        For Each award In _Entry.compClass.AwardList
            With award
                Dim nAvailable = .Available
                Dim qualifies = nAvailable > 0
                ' An award is offered only if some remain, the entry has a qualifier when the
                ' award needs one, and the entrant's local membership matches a Member or
                ' NonMember restriction.
                If .Qualified And Not _Entry.HasQualifier Then qualifies = False
                If (.Member And Not _Entry.entrant.IsLocalMember) Or (.NonMember And _Entry.entrant.IsLocalMember) Then qualifies = False
                If qualifies Then
                    ' The count shows only when more than one remains: 3 gives "Name(3)", 99 gives
                    ' "Name(*)", and 1 gives just "Name".
                    cboToAward.Items.Add(.Name & IIf(nAvailable > 1, "(" & IIf(nAvailable = 99, "*", nAvailable) & ")", ""))
                    awardList.Add(award)
                End If
            End With
        Next

        'list of awards already assigned to entrant
        lstAwarded.Items.Clear()
        ' awards is a 1-based Collection, so list row k is item k+1 when an award is removed.
        awards.Clear()
        For Each er In _Entry.compClass.compEntries()
            If er.AwardList.Count > 0 Then
                For Each Award In er.AwardList
                    lstAwarded.Items.Add(Award.Name & " " & er.entrant.ShortName & " [" & er.ID & "]")
                    Dim rec As strucAward
                    With rec
                        .er = er    ' set entry record
                        .awd = Award    ' set award record
                    End With
                    awards.Add(rec)   ' add awards record to collection
                Next
            End If
        Next
    End Sub

    Private Sub lstAwarded_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAwarded.SelectedIndexChanged
        cmdRemove.Enabled = (lstAwarded.SelectedIndex > -1)
    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        ' remove the selected award (from the entry to which it is assigned)
        Dim rec As strucAward = CType(awards(lstAwarded.SelectedIndex + 1), strucAward)
        rec.er.removeAward(rec.awd, True)
        ' remove the awardname(s) from the list
        buildLists()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        ' With no award picked, the form closes without assigning anything.
        If cboToAward.SelectedItem <> "" Then
            _Entry.assignAward(awardList(cboToAward.SelectedIndex), True)
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cuts the name at the first "(" or, if there is none, at the first "[", so "Gold(3)" gives
    ''' "Gold". A bracket at position 0 or no bracket leaves the name unchanged.
    ''' </summary>
    Private Function awardName(ByVal name As String) As String
        If name <> "" Then
            Dim i = name.IndexOf("(")
            If i < 0 Then i = name.IndexOf("[")
            If i > 0 Then Return name.Substring(0, i).Trim
        End If
        Return name
    End Function

    Private Sub setTooltips()
        With ToolTip
            .SetToolTip(lblAvailable, "Select an award from the list" & vbCr &
                                      "Only those awards for which this entry qualifies are shown")
            .SetToolTip(lblAwarded, "These awards have already been awarded in this class. Click one to select it and then click 'Remove' to remove the award from the entry to which it is assigned.")
            .SetToolTip(cmdRemove, "Removes the selected award from the entry to which it is assigned.")
        End With
    End Sub

End Class

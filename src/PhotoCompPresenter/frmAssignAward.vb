' Lets the user give one award to the entry passed in through entryRecord, or take awards back
' from any entry in that entry's class. On load, buildLists fills the combo box with the awards
' from currClass.AwardList that are still available and whose rules the entry meets. It also fills
' the list box with every award already held in the class. Remove and Apply act through indexes
' that match those two lists, and Remove rebuilds both lists. entryRecord must be set before the
' form loads, because buildLists reads _Entry.
Option Compare Text

Public Class frmAssignAward
    ''' <summary>
    ''' Parallel to lstAwarded: list box item n describes awards(n), so cmdRemove_Click finds the
    ''' pair by the list box's selected index.
    ''' </summary>
    Private awards As List(Of strucAward) = New List(Of strucAward)
    Private _Entry As clsEntry = Nothing
    ''' <summary>
    ''' Parallel to the cboToAward items and recreated on each buildLists call, so the combo's
    ''' selected index picks the award directly.
    ''' </summary>
    Private awardList As List(Of clsAward)

    Structure strucAward
        Dim awd          As clsAward
        Dim er        As clsEntry
    End Structure

    Public WriteOnly Property entryRecord As Object
        Set(ByVal value As Object)
            _Entry = value
        End Set
    End Property

    Private Sub frmAssignAward_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = My.Application.Info.Title & " - Add an award"
        setTooltips()
        buildLists()
    End Sub

    Private Sub buildLists()
        'Build the list of selectable awards
        cboToAward.Items.Clear()
        awardList = New List(Of clsAward)
        For Each a In currClass.AwardList
            Dim aw As clsAward = a
            Dim i As Integer = aw.Available
            Dim add As Boolean = (i > 0)

            With aw
                ' A qualifier-only award needs HasQualifier, and member-only or non-member-only
                ' awards are filtered by the entrant's IsLocalMember.
                If (.Qualified) And Not _Entry.HasQualifier Then add = False
                If (.Member And Not _Entry.entrant.IsLocalMember) Or (.NonMember And _Entry.entrant.IsLocalMember) Then add = False
                If add Then
                    awardList.Add(a)
                    ' Shows the remaining count only when it is above one. For example, Available
                    ' 3 gives "Name(3)", Available 1 gives "Name", and Available 99 gives
                    ' "Name(*)".
                    cboToAward.Items.Add(.Name & IIf(i > 1, "(" & IIf(i = 99, "*", i) & ")", ""))
                End If
            End With
        Next
        'Build the list of awarded entries
        lstAwarded.Items.Clear()
        awards.Clear()
        ' Covers every entry in the class, not just the one being edited, so an award can be
        ' removed from another entry.
        For Each c As clsEntry In _Entry.entryClass.EntryList
            If c.awards.Count > 0 Then
                For Each a In c.awards
                    lstAwarded.Items.Add(a.Name & " " & c.entrant.ShortName & " [" & c.ID & "]")
                    Dim s As New strucAward
                    s.er = c
                    s.awd = a
                    awards.Add(s)
                Next
            End If
        Next
    End Sub

    Private Sub lstAwarded_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAwarded.SelectedIndexChanged
        cmdRemove.Enabled = (lstAwarded.SelectedIndex > -1)
    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        Dim w As strucAward = awards(lstAwarded.SelectedIndex)
        w.er.removeAward(w.awd, True)
        ' Rebuilding refreshes the offered awards and their counts, and it realigns both parallel
        ' lists after the removal.
        buildLists()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        ' With nothing selected, Apply closes the form without assigning anything.
        If cboToAward.SelectedIndex > -1 Then _Entry.assignAward(awardList(cboToAward.SelectedIndex), True)
        Me.Close()
    End Sub

    Private Function awardName(ByVal name As String) As String
        'Strip any embedded value such as (6)
        If name <> "" Then
            Dim i As Integer = name.IndexOf("(")

            If i < 0 Then i = name.IndexOf("[")
            ' Cuts at the first "(" or, if there is none, the first "[", but only when it comes
            ' after position 0. For example, "Gold (3)" gives "Gold", while "(3)" is returned
            ' unchanged.
            If i > 0 Then Return name.Substring(0, i).Trim
        End If
        Return name
    End Function
    Private Sub setTooltips()
        With ToolTip
            .SetToolTip(lblAvailable, "Select an award from the list" & vbCr & "Only those awards for which this entry qualifies are shown")
            .SetToolTip(lblAwarded, "These awards have already been awarded in this class. Click one to select it and then click 'Remove' to remove the award from the entry to which it is assigned.")
            .SetToolTip(cmdRemove, "Removes the selected award from the entry to which it is assigned.")
        End With
    End Sub

End Class

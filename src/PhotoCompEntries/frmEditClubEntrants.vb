Option Compare Text
''' <summary>
''' Lists one club's entries in the current class (currClass, a competition class) so that excess
''' entries can be ticked and deleted.
''' </summary>
Public Class frmEditClubEntrants
    ''' <summary>
    ''' Set before the form is shown; it decides which entrants' entries are listed.
    ''' </summary>
    Private _clubname As String = ""
    Public WriteOnly Property clubname As String
        Set(value As String)
            _clubname = value
        End Set
    End Property

    ''' <summary>
    ''' Wraps an entry so the checked list shows entrant, ID and text while keeping the entry itself
    ''' for deletion.
    ''' </summary>
    Private Class entryItem
        Friend er As clsEntry
        Public Overrides Function ToString() As String
            Return er.entrant.ShortName & " : " & er.ID & " " & er.Text
        End Function
    End Class

    Private Sub frmEditClubEntrants_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = appTitle & " - club entries"
        ' currClass must be set before the form loads; the caption and fillList both read it.
        lblCaption.Text = _clubname & " : " & currClass.medium.Name & " " & currClass.Name & " class"
        fillList()
    End Sub

    Private Sub frmEditClubEntrants_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        resizeToList(Me, 0)
    End Sub

    ''' <summary>
    ''' Lists the entries of entrants in the named club, compared without regard to case under
    ''' Option Compare Text, whose own class matches currClass by medium and class name. An entrant
    ''' counts only with at least one entry, so two members with 2 and 1 entries give 3 entries from
    ''' 2 entrants.
    ''' </summary>
    Private Sub fillList()
        clbEntries.Items.Clear()
        Dim entrants As Integer = 0
        For Each ent As clsEntrant In currEntrantList
            If ent.ClubName <> _clubname Then Continue For
            Dim med As clsMedium = ent.findMedium(currClass.medium.Name)
            Dim cls As clsClass = If(med Is Nothing, Nothing, med.findClass(currClass.Name))
            If cls Is Nothing OrElse cls.EntryList.Count = 0 Then Continue For
            entrants += 1
            For Each er As clsEntry In cls.EntryList
                clbEntries.Items.Add(New entryItem With {.er = er})
            Next
        Next
        lblLimits.Text = setPlural(clbEntries.Items.Count, "entry", "entries", True, False) & " from " & setPlural(entrants, "entrant", "", True, False) &
            " - the class allows " & currClass.MinClubEntries & " to " & currClass.MaxClubEntries & " entries from " &
            currClass.MinClubEntrants & " to " & currClass.MaxClubEntrants & " entrants per club"
        ' A refill leaves nothing ticked, so Delete starts disabled.
        cmdDelete.Enabled = False
    End Sub

    Private Sub clbEntries_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles clbEntries.ItemCheck
        ' ItemCheck fires before the new state is stored, so the count is corrected by this change.
        cmdDelete.Enabled = clbEntries.CheckedItems.Count + IIf(e.NewValue = CheckState.Checked, 1, -1) > 0
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        If MsgBox("Delete " & setPlural(clbEntries.CheckedItems.Count, "entry", "entries", True, False) & "?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then Exit Sub
        ' The ticked items are copied to a list before any entry is deleted.
        For Each itm As entryItem In clbEntries.CheckedItems.Cast(Of entryItem).ToList
            itm.er.delete(optDeleteDiscarded)
        Next
        ' The data is saved, then the list is refilled so the deleted entries disappear and the
        ' counts update.
        saveEntrantData(Nothing, Nothing)
        fillList()
    End Sub

    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        Me.Close()
    End Sub
End Class

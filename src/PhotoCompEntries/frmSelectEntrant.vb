' Shows entrants or members in a list view and hands back the one or several the user picked.
' Callers set the write-only flags before the form loads, because Load reads them once to filter
' and fill the list. Each row's Tag holds its clsEntrant. After the dialog closes, callers read
' selectedentrant or selectedentrants. Option Compare Text makes the string comparisons
' case-insensitive.
Option Compare Text

Public Class frmSelectEntrant
    Dim _SelectEntrants As Boolean = True
    Dim _SelectMembers As Boolean = False
    Dim _SelectWithEmail As Boolean = False
    Dim _MultipleSelect As Boolean = False

    WriteOnly Property selectEntrants() As Boolean
        Set(ByVal value As Boolean)
            _SelectEntrants = value
        End Set
    End Property

    WriteOnly Property selectMembers() As Boolean
        Set(ByVal value As Boolean)
            _SelectMembers = value
        End Set
    End Property

    WriteOnly Property selectWithEmail() As Boolean
        Set(ByVal value As Boolean)
            _SelectWithEmail = value
        End Set
    End Property

    WriteOnly Property multipleSelect() As Boolean
        Set(ByVal value As Boolean)
            _MultipleSelect = value
        End Set
    End Property

    Private Sub frmSelectentrant_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = IIf(optDebug, Me.Name, My.Application.Info.Title & " - entrants")


        Dim CurrentList As List(Of clsEntrant) = currEntrantList

        If _SelectMembers Then
            ' The members list replaces the current entrant list as the source.
            CurrentList = membersList
        End If

        For Each entrant As clsEntrant In CurrentList
            ' Every member passes when members are selected; otherwise only entrants with an entry
            ' pass, so with both flags false nothing is listed.
            If _SelectMembers OrElse (_SelectEntrants And entrant.hasEntry) Then
                ' The email filter skips anyone whose Email is empty.
                If Not _SelectWithEmail OrElse entrant.Email <> "" Then
                    With lsvEntrants.Items.Add(entrant.SortName)
                        .SubItems.Add(entrant.ShortName)
                        .SubItems.Add(entrant.ClubName)
                        .Tag = entrant
                    End With
                End If
            End If
        Next entrant

        ' Here this flag only changes the tooltip and whether double-click confirms.
        If _MultipleSelect Then
            ToolTip.SetToolTip(lsvEntrants, "Click a entrant to select")
        Else
            ToolTip.SetToolTip(lsvEntrants, "Click or double-click a entrant")
        End If

    End Sub

    Private Sub frmSelectEntrant_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        resizeToList(Me, 0)
    End Sub

    Friend Function selectedentrant() As clsEntrant
        ' Returns Nothing after Cancel or with no selection; otherwise the first selected row's
        ' entrant.
        If Not cmdSelect.Enabled Or lsvEntrants.SelectedItems.Count = 0 Then
            selectedentrant = Nothing
        Else
            selectedentrant = lsvEntrants.SelectedItems(0).Tag
        End If
    End Function

    ''' <summary>
    ''' Unlike selectedentrant, this does not check cmdSelect, so it still returns the selected rows
    ''' after Cancel.
    ''' </summary>
    Friend Function selectedentrants() As Collection
        selectedentrants = New Collection

        With lsvEntrants
            For Each cell As ListViewItem In .SelectedItems
                selectedentrants.Add(cell.Tag)
            Next cell
        End With
    End Function

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' A disabled Select button is how selectedentrant recognises a cancel.
        cmdSelect.Enabled = False
        Me.Close()
    End Sub

    Private Sub cmdSelect_Click(sender As Object, e As EventArgs) Handles cmdSelect.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub lsventrants_DoubleClick(sender As Object, e As EventArgs) Handles lsvEntrants.DoubleClick
        If Not _MultipleSelect Then
            cmdSelect_Click(sender, e)
        End If
    End Sub

    Private Sub lsventrants_Resize(sender As Object, e As EventArgs) Handles lsvEntrants.Resize
        With lsvEntrants
            ' For a width of 300, column 1 gets 100 and column 2 gets 192, leaving 8 spare.
            .Columns(1).Width = .Width / 3
            .Columns(2).Width = .Width - .Columns(1).Width - 8
        End With
    End Sub

    Private Sub lsventrants_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsvEntrants.SelectedIndexChanged
        ' Select stays enabled only while at least one row is selected.
        cmdSelect.Enabled = lsvEntrants.SelectedIndices.Count > 0
    End Sub
End Class

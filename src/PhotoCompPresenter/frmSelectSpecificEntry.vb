''' <summary>
''' Shows a list of entries from which the user picks one, and the pick closes the form. The caller
''' sets imageset before showing the form. When the form is shown, it is centred horizontally on
''' controlScreen and fills one row per entry with a running sequence number, the ID, the row(-1)
''' value, the identifier and the entrant's short name, then resizes to fit. The form is disabled
''' while the rows are filled. After closing, selectedIndex gives the chosen row, or -1 if none was
''' chosen.
''' </summary>
Public Class frmSelectSpecificEntry
    Private _imageset As List(Of clsEntry)
    Friend WriteOnly Property imageset() As Generic.List(Of clsEntry)
        Set(ByVal value As List(Of clsEntry))
            _imageset = value
        End Set
    End Property

    Friend ReadOnly Property selectedIndex() As String
        Get
            If lsvEntries.SelectedIndices.Count > 0 Then
                Return lsvEntries.SelectedIndices(0)
            Else
                Return -1
            End If
        End Get
    End Property

    Private Sub frmSelectSpecificEntry_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = My.Application.Info.Title & " - select an entry"
        If optDebug Then Me.Text = Me.Name
    End Sub

    Private Sub frmSelectSpecificEntry_shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Left = CInt(controlScreen.WorkingArea.Left + (controlScreen.WorkingArea.Width - Width) / 2)

        Dim seqNo As Integer = 1
        Try
            Enabled = False
            For Each row In _imageset
                With lsvEntries.Items.Add(CStr(seqNo))
                    .SubItems.Add(CStr(row.ID))
                    .SubItems.Add(CStr(row(-1)))
                    .SubItems.Add(row.identifier)
                    .subitems.add(row.entrant.ShortName)
                End With
                seqNo += 1
            Next
            resizeToList(Me, 0)
        Catch ex As Exception
            Throw
        Finally
            Me.Enabled = True
        End Try
    End Sub

    Private Sub lsvEntries_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsvEntries.SelectedIndexChanged
        Me.Close()
    End Sub
End Class

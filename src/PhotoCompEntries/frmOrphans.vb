''' <summary>
''' Lets the user pick which orphan image files to move or print, showing one checkbox per file from
''' the list handed in through the orphans property. Each checkbox's index matches its file's
''' position in that list, so apply and print map ticks back to files by index. Apply moves the
''' ticked files into an "Orphan Images" folder and then closes the form.
''' </summary>
Public Class frmOrphans
    Private _orphans As List(Of IO.FileInfo)

    ''' <summary>
    ''' Must be set before the form loads, because the Load handler iterates this list.
    ''' </summary>
    Public WriteOnly Property orphans() As List(Of IO.FileInfo)
        Set(ByVal value As List(Of IO.FileInfo))
            _orphans = value
        End Set
    End Property

    Private Sub frmOrphans_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cklOrphans.Items.Clear()
        For Each orphan As IO.FileInfo In _orphans
            cklOrphans.Items.Add(orphan.Name)
        Next

        ' When this changes the value, CheckedChanged ticks every item, so all files start
        ' selected.
        btnTickAll.Checked = True
        lblInfo.Text = setCompOrEx(lblInfo.Text)
    End Sub

    Private Sub frmOrphans_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        resizeToList(Me, 0)
    End Sub

    Private Sub btnTickAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTickAll.CheckedChanged
        For i_item As Integer = 0 To cklOrphans.Items.Count - 1
            cklOrphans.SetItemChecked(i_item, btnTickAll.Checked)
        Next
    End Sub

    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        If cklOrphans.CheckedIndices.Count > 0 Then
            'We have orphans to move to directory
            Dim s_orphanPath = IO.Path.Combine(IO.Path.GetDirectoryName(currComp.ImageFolder), "Orphan Images")
            If Not My.Computer.FileSystem.DirectoryExists(s_orphanPath) Then
                My.Computer.FileSystem.CreateDirectory(s_orphanPath)
            End If

            'Move orphans
            For i As Integer = 0 To cklOrphans.Items.Count - 1
                If cklOrphans.GetItemChecked(i) Then
                    Dim o As IO.FileInfo = _orphans(i)
                    ' Files that no longer exist are skipped silently.
                    If o.Exists Then
                        ' An existing same-named file in the folder is overwritten, and the
                        ' original is deleted only if the copy succeeds.
                        o.CopyTo(IO.Path.Combine(s_orphanPath, o.Name), True)
                        o.Delete()
                    End If
                End If
            Next
        End If

        ' Closes even when nothing was ticked.
        Me.Close()
    End Sub

    Private Sub cdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdPrint.Click
        initialiseStringPrinter(False)
        ' A header line with the competition name and the current time, then one line per ticked
        ' file name.
        Dim s_print = currComp.Name & " - Orphan images at " & FormatDateTime(Now()) & vbCrLf & vbCrLf
        For i As Integer = 0 To cklOrphans.Items.Count - 1
            If cklOrphans.GetItemChecked(i) Then
                s_print = s_print & _orphans(i).Name & vbCrLf
            End If
        Next
        PrintString(s_print, True)
    End Sub
End Class

Option Compare Text
Imports System.IO
Imports System.Threading
Public Class frmAction
    Dim baseHeight As Integer = 0
    Private WithEvents progressForm As frmProgress
    Private Sub frmAction_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Show the version number
        lblVersion.Text = "v" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
    End Sub

    Private Sub frmAction_shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Taken in Shown, once layout is done: the form height not used by the grid. For example,
        ' baseHeight 140 plus a grid of 88 gives a form height of 228.
        baseHeight = Me.Height - dgvBatches.Height
        setDGVBatches()
    End Sub
    Sub setDGVBatches()
        'Shows batches waiting to be sent
        With dgvBatches
            .Rows.Clear()
            For Each bt In batchList
                Dim lines() As String = appExtensions.linesToArray(FileIO.FileSystem.ReadAllText(bt.FullName), True)
                Dim batchIDs As New List(Of String)
                'First is a header line. Lines starting with R hold the batch IDs
                For l = 1 To lines.Length - 1
                    If lines(l)(0) = "R" Then
                        ' IDs can span several R lines. Empty entries are dropped, so "R12|34|"
                        ' adds 2.
                        batchIDs.AddRange(lines(l).Substring(1).Split({"|"}, StringSplitOptions.RemoveEmptyEntries))
                    End If
                Next

                Dim hdr() As String = lines(0).Split("|")
                ' A batch whose competition file (header field 1) is missing, or that has no IDs,
                ' is deleted for good.
                If FileIO.FileSystem.FileExists(hdr(1)) AndAlso batchIDs.Count > 0 Then
                    Dim rw = .Rows.Add()
                    With .Rows(rw)
                        .Cells("colCreated").Value = Format(bt.CreationTime, "d MMM HH:mm")
                        .Cells("colComp").Value = getCname(hdr(1))
                        .Cells("colType").Value = hdr(2)
                        .Cells("colCount").Value = batchIDs.Count
                        .Tag = bt.FullName
                    End With
                Else
                    'Bad batch
                    FileIO.FileSystem.DeleteFile(bt.FullName, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                End If

            Next
            If .Rows.Count = 0 Then
                'Nothing to do; stop
                Me.Close()
            Else
                resizeDGV(dgvBatches)
                Me.Height = baseHeight + .Height
            End If
        End With

    End Sub
    Private Function getCname(cPath As String) As String
        'Returns the competition name
        Const cName As String = "Name=" & Chr(34)
        Dim compText As String = FileIO.FileSystem.ReadAllText(cPath)
        ' For Name="Spring Cup", startP points just past the opening quote and endP at the closing
        ' quote.
        Dim startP As Integer = compText.IndexOf(cName) + cName.Length
        Dim endP As Integer = compText.IndexOf(Chr(34), startP)
        Return compText.Substring(startP, endP - startP)

    End Function
    Private Sub dgvBatches_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvBatches.CellContentClick
        Dim dgv As DataGridView = sender
        ' RowIndex -1 is the header row, so header clicks are ignored.
        If TypeOf dgv.Columns(e.ColumnIndex) Is DataGridViewButtonColumn AndAlso e.RowIndex >= 0 Then
            If e.ColumnIndex = dgv.Columns("colSend").Index Then
                progressForm = New frmProgress
                With progressForm
                    .fiBatch = New FileInfo(dgv.Rows(e.RowIndex).Tag)
                    .Show()
                End With
            ElseIf e.ColumnIndex = dgv.Columns("colDelete").Index Then
                'Delete batch file if not being processed
                Dim owned As Boolean = False
                ' owned is True only when this call created the mutex, so it owns it. If a mutex
                ' named after the batch file already exists, the batch is reported as being sent
                ' and is not deleted.
                Dim batchMutex As New Mutex(True, System.IO.Path.GetFileName(dgv.Rows(e.RowIndex).Tag), owned)
                If owned Then
                    Try
                        If MsgBox("Are you sure you want to delete this batch?", MsgBoxStyle.YesNo, appTitle) <> MsgBoxResult.Yes Then Exit Sub
                        If FileIO.FileSystem.FileExists(dgv.Rows(e.RowIndex).Tag) Then
                            FileIO.FileSystem.DeleteFile(dgv.Rows(e.RowIndex).Tag, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                        End If
                    Finally
                        ' Released only in the branch that owns the mutex. The Finally releases it
                        ' even if the dialog or the delete throws.
                        batchMutex.ReleaseMutex()
                    End Try
                Else
                    MsgBox("The batch is currently being processed", MsgBoxStyle.OkOnly, appTitle)
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            ' The send branch and a confirmed delete reach this point, so the clicked row is removed
            ' in those cases.
            With dgvBatches
                .Rows.RemoveAt(e.RowIndex)
                If .Rows.Count = 0 Then
                    'Nothing to do; stop
                    Me.Close()
                Else
                    resizeDGV(dgvBatches)
                    Me.Height = baseHeight + .Height
                End If
            End With
        End If
    End Sub
    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        Me.Close()
    End Sub
    Public Sub resizeDGV(dgv As DataGridView)
        'Adjust the dgvHeight depending on the number of rows
        Dim ht As Integer = getDGVHeight(dgv)
        With dgv
            ' Caps the grid so it ends 5 pixels above the bottom of its parent.
            If ht > .Parent.Height - .Top - 5 Then
                ht = .Parent.Height - .Top - 5
            End If
            .Height = ht
        End With

    End Sub
    Public Function getDGVHeight(dgvCtl As DataGridView) As Integer
        'Returns the height of the data gridview
        With dgvCtl
            Dim ht As Integer = IIf(.ColumnHeadersVisible, .ColumnHeadersHeight, 0)
            For Each r As DataGridViewRow In .Rows
                ht += r.Height
            Next
            If dgvHasHScrollbar(dgvCtl) Then
                ht += 26 ' Add in height of horizontal scrollbar
            End If
            Return ht
        End With
    End Function
    Public Function dgvHasHScrollbar(dgv As DataGridView)
        Dim cWidth As Integer = 0
        For Each c As DataGridViewColumn In dgv.Columns
            If c.Visible Then
                cWidth += c.Width
            End If
        Next
        ' Columns must exceed the grid width by more than 2 pixels before a horizontal scrollbar
        ' is counted.
        Return cWidth > dgv.Width + 2

    End Function

End Class

Option Compare Text

''' <summary>
''' Lays the images of several entries out side by side in a container: a portfolio on the show
''' screens, or an entrant's entries on the results preview. The grid takes the number of columns
''' that gives the largest images inside the margins; a missing image shows its placeholder.
''' </summary>
Friend Class clsComposite

    Private Const cTag As String = "composite"
    Private ReadOnly container As Control
    Private ReadOnly marginLeft, marginRight, marginTop, marginBottom, gap As Integer

    ''' <summary>The entries shown, in order (filled by the caller before show).</summary>
    Friend ReadOnly Property Components As New List(Of clsEntry)

    Friend Sub New(container As Control, marginLeft As Integer, marginRight As Integer, marginTop As Integer, marginBottom As Integer, gap As Integer)
        Me.container = container
        Me.marginLeft = marginLeft
        Me.marginRight = marginRight
        Me.marginTop = marginTop
        Me.marginBottom = marginBottom
        Me.gap = gap
    End Sub

    ''' <summary>
    ''' Replaces the images of an earlier composite in the container by one per component.
    ''' </summary>
    Friend Sub show()
        For Each old In container.Controls.OfType(Of cmImage.CMimage).Where(Function(c) cTag.Equals(c.Tag)).ToList
            container.Controls.Remove(old)
            old.Dispose()
        Next
        Dim n As Integer = Components.Count
        If n = 0 Then Exit Sub

        Dim w As Integer = container.ClientSize.Width - marginLeft - marginRight
        Dim h As Integer = container.ClientSize.Height - marginTop - marginBottom
        Dim cols As Integer = 1
        Dim best As Single = 0
        For c As Integer = 1 To n
            Dim r As Integer = CInt(Math.Ceiling(n / c))
            ' Cells are 4:3; the usable size is the smaller of the width and height limits.
            Dim size As Single = Math.Min((w - (c - 1) * gap) / c, (h - (r - 1) * gap) / r * 4 / 3)
            If size > best Then best = size : cols = c
        Next
        Dim cellW As Integer = Math.Max(1, CInt(best))
        Dim cellH As Integer = Math.Max(1, CInt(best * 3 / 4))
        Dim rows As Integer = CInt(Math.Ceiling(n / cols))
        ' The grid is centred in the area inside the margins.
        Dim x0 As Integer = marginLeft + (w - (cols * cellW + (cols - 1) * gap)) \ 2
        Dim y0 As Integer = marginTop + (h - (rows * cellH + (rows - 1) * gap)) \ 2

        For i As Integer = 0 To n - 1
            Dim cmi As New cmImage.CMimage
            With cmi
                .Tag = cTag
                .BackColor = container.BackColor
                .Bounds = New Rectangle(x0 + (i Mod cols) * (cellW + gap), y0 + (i \ cols) * (cellH + gap), cellW, cellH)
            End With
            container.Controls.Add(cmi)
            If FileIO.FileSystem.FileExists(Components(i).imageFilePath) Then
                cmi.Show(Components(i).imageFilePath, True)
            Else
                showMissingImage(cmi, Components(i))
            End If
        Next
    End Sub

End Class

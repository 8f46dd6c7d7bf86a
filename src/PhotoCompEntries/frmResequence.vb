Option Compare Text
''' <summary>
''' A list to put in order by dragging (or with Up/Down): clubs or entrants (setFromCollection /
''' getFromList) or a class's entries (setFromEntryList / getFromEntryList, which also numbers
''' SeqNo). PDI entries are shown with their thumbnails.
''' </summary>
Public Class frmResequence
    ''' <summary>
    ''' The index of the item being dragged, -1 when no drag is in progress; DragOver refuses a drop
    ''' unless a drag started in this list.
    ''' </summary>
    Private dragIndex As Integer = -1
    ''' <summary>
    ''' Keyed by the list item object itself, so a thumbnail still finds its entry after the item is
    ''' moved.
    ''' </summary>
    Private thumbs As New Dictionary(Of Object, Image)

    Public Sub setFromCollection(Of T)(list As List(Of T))
        lstItems.Items.Clear()
        For Each itm In list
            lstItems.Items.Add(itm)
        Next
    End Sub

    ''' <summary>
    ''' Puts the list into the order shown.
    ''' </summary>
    Public Sub getFromList(Of T)(list As List(Of T))
        ' The caller's list is cleared and refilled, so the same list object ends up in the order
        ' shown.
        list.Clear()
        For Each itm In lstItems.Items
            list.Add(CType(itm, T))
        Next
    End Sub

    Public Sub setFromEntryList(list As List(Of clsEntry), isPDI As Boolean)
        setFromCollection(list)
        If isPDI Then
            ' Only PDI lists are owner-drawn with 64-pixel rows; an entry without a thumbnail is
            ' drawn as text only.
            lstItems.DrawMode = DrawMode.OwnerDrawFixed
            lstItems.ItemHeight = 64
            For Each er In list
                Dim thb As String = getThumbnail(er)
                If thb <> "" Then
                    Using img = Image.FromFile(thb)
                        ' Copying into a new Bitmap lets the loaded image be disposed, so the
                        ' thumbnail file is not held open.
                        thumbs(er) = New Bitmap(img)
                    End Using
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Puts the entries into the order shown and numbers their SeqNo 1, 2, 3...
    ''' </summary>
    Public Sub getFromEntryList(list As List(Of clsEntry))
        getFromList(list)
        For i As Integer = 0 To list.Count - 1
            ' Numbering starts at 1 and follows the order shown.
            list(i).SeqNo = i + 1
        Next
    End Sub

    Private Sub frmResequence_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If lstItems.Items.Count > 0 Then lstItems.SelectedIndex = 0
    End Sub

    Private Sub lstItems_DrawItem(sender As Object, e As DrawItemEventArgs) Handles lstItems.DrawItem
        ' The index is -1 when the list has no item to draw.
        If e.Index < 0 Then Exit Sub
        e.DrawBackground()
        Dim itm As Object = lstItems.Items(e.Index)
        Dim x As Integer = e.Bounds.Left + 2
        If thumbs.ContainsKey(itm) Then
            Dim img As Image = thumbs(itm)
            Dim h As Integer = e.Bounds.Height - 4
            ' The width is scaled to keep the thumbnail's shape: a 120 by 80 image drawn 60 high
            ' is 90 wide. Math.Max avoids dividing by zero.
            Dim w As Integer = CInt(img.Width * h / Math.Max(1, img.Height))
            e.Graphics.DrawImage(img, x, e.Bounds.Top + 2, w, h)
            x += w + 6
        End If
        TextRenderer.DrawText(e.Graphics, itm.ToString, e.Font, New Point(x, e.Bounds.Top + (e.Bounds.Height - e.Font.Height) \ 2), e.ForeColor)
        e.DrawFocusRectangle()
    End Sub

    Private Sub lstItems_MouseDown(sender As Object, e As MouseEventArgs) Handles lstItems.MouseDown
        dragIndex = lstItems.IndexFromPoint(e.Location)
        If dragIndex >= 0 AndAlso e.Button = MouseButtons.Left Then
            lstItems.SelectedIndex = dragIndex
            lstItems.DoDragDrop(lstItems.Items(dragIndex), DragDropEffects.Move)
        End If
    End Sub

    Private Sub lstItems_DragOver(sender As Object, e As DragEventArgs) Handles lstItems.DragOver
        e.Effect = If(dragIndex >= 0, DragDropEffects.Move, DragDropEffects.None)
    End Sub

    Private Sub lstItems_DragDrop(sender As Object, e As DragEventArgs) Handles lstItems.DragDrop
        ' The drop point comes in screen coordinates and is converted to the list's own
        ' coordinates.
        Dim target As Integer = lstItems.IndexFromPoint(lstItems.PointToClient(New Point(e.X, e.Y)))
        ' A drop below the last item moves the item to the end.
        If target < 0 Then target = lstItems.Items.Count - 1
        moveItem(dragIndex, target)
        dragIndex = -1
    End Sub

    Private Sub cmdUp_Click(sender As Object, e As EventArgs) Handles cmdUp.Click
        If lstItems.SelectedIndex > 0 Then moveItem(lstItems.SelectedIndex, lstItems.SelectedIndex - 1)
    End Sub

    Private Sub cmdDown_Click(sender As Object, e As EventArgs) Handles cmdDown.Click
        If lstItems.SelectedIndex > -1 AndAlso lstItems.SelectedIndex < lstItems.Items.Count - 1 Then moveItem(lstItems.SelectedIndex, lstItems.SelectedIndex + 1)
    End Sub

    Private Sub moveItem(fromIndex As Integer, toIndex As Integer)
        ' Invalid or no-op moves are ignored. Removal comes before insertion, so moving 0 to 2 in
        ' A B C D gives B C A D.
        If fromIndex < 0 OrElse toIndex < 0 OrElse fromIndex = toIndex Then Exit Sub
        Dim itm As Object = lstItems.Items(fromIndex)
        lstItems.Items.RemoveAt(fromIndex)
        lstItems.Items.Insert(toIndex, itm)
        lstItems.SelectedIndex = toIndex
    End Sub

    Private Sub frmResequence_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        For Each img In thumbs.Values
            ' The thumbnails are disposed when the form closes.
            img.Dispose()
        Next
    End Sub
End Class

' Wires Windows Forms clipboard menu actions and drag-and-drop onto text-bearing controls. Dropped
' text or file paths are written into the target control, or into the file path box of a CMimage.
' Files dropped as a FileGroupDescriptor stream are first saved into the competition image folder
' under a name that no PDI entry already uses. moveDroppedImage relies on checkDupName, and
' dragDropHandler relies on getOutlookFileName and moveDroppedImage.
Option Compare Text

Imports System.IO

Module modCopyDrag
    ''' <summary>
    ''' Recurses through children before the parent, attaching drop handlers only to controls with
    ''' AllowDrop set; drag start is never enabled this way.
    ''' </summary>
    Friend Sub addDropHandlers(ByVal ctl As Control)
        For Each child As Control In ctl.Controls
            addDropHandlers(child)
        Next
        If ctl.AllowDrop Then
            addDragDropHandlers(ctl, False)
        End If
    End Sub

    Friend Sub addDragDropHandlers(ByVal ctl As Control, Optional ByVal allowDrag As Boolean = False)
        AddHandler ctl.DragEnter, AddressOf dragEnterHandler
        AddHandler ctl.DragDrop, AddressOf dragDropHandler
        If allowDrag Then
            AddHandler ctl.MouseDown, AddressOf dragStartHandler
        End If
    End Sub

    Friend Sub CopyMenuItemHandler(ByVal activeControl As Control, ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf activeControl Is TextBox AndAlso CType(activeControl, TextBox).SelectedText <> "" Then
            Clipboard.Clear()
            Clipboard.SetText(CType(activeControl, TextBox).SelectedText)
        End If
    End Sub

    Friend Sub PasteMenuItemHandler(ByVal activeControl As Control, ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf activeControl Is TextBox Or TypeOf activeControl Is ComboBox Then
            Dim pasteText As String = ""
            If Clipboard.ContainsFileDropList() Then
                activeControl.Cursor = Cursors.WaitCursor
                ' Only the first path in a file drop list is pasted.
                pasteText = Clipboard.GetFileDropList()(0)
                activeControl.Cursor = Cursors.Default
            Else
                pasteText = Clipboard.GetText()
            End If
            If TypeOf activeControl Is TextBox Then
                Dim tb As TextBox = CType(activeControl, TextBox)
                Dim selStart As Integer = tb.SelectionStart
                ' The selection is removed first so the inserted text lands at the old
                ' SelectionStart.
                tb.Text = tb.Text.Remove(selStart, tb.SelectionLength)
                tb.Text = tb.Text.Insert(selStart, pasteText)
                Return
            End If
            ' Controls other than TextBox, such as ComboBox, have their whole text replaced.
            activeControl.Text = pasteText
        End If
    End Sub

    Friend Sub CutMenuItemHandler(ByVal activeControl As Control, ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf activeControl Is TextBox Then
            Clipboard.Clear()
            CopyMenuItemHandler(activeControl, sender, e)
            ' Clearing the selected text after copying completes the cut.
            CType(activeControl, TextBox).SelectedText = ""
        End If
    End Sub

    Friend Sub dragStartHandler(ByVal sender As Object, ByVal e As MouseEventArgs)
        If TypeOf sender Is TextBox Then
            sender.DoDragDrop(sender.SelectedText, DragDropEffects.Copy)
        End If
    End Sub

    Friend Sub dragDropHandler(ByVal sender As Object, ByVal e As DragEventArgs)
        ' Formats are checked in priority order: stream descriptor, then plain text, then file
        ' list. Only the descriptor case copies content into the image folder.
        If e.Data.GetDataPresent("FileGroupDescriptor") Then
            Dim fileName As String = getOutlookFileName(e)
            Dim filePath As String = Path.Combine(currComp.ImageFolder, moveDroppedImage(fileName, e))
            If TypeOf sender Is TextBox Then
                sender.text = filePath
            ElseIf TypeOf sender Is cmImage.CMimage AndAlso sender.filePathTextBox IsNot Nothing Then
                sender.filePathTextBox.text = filePath
            End If
        ElseIf e.Data.GetDataPresent(DataFormats.Text) Then
            ' Text is assigned late-bound to any sender, so the sender must expose a text
            ' property.
            sender.text = e.Data.GetData(DataFormats.Text)
        ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then
            If TypeOf sender Is TextBox Then
                sender.text = e.Data.GetData(DataFormats.FileDrop, True)(0)
            ElseIf TypeOf sender Is cmImage.CMimage AndAlso sender.filePathTextBox IsNot Nothing Then
                sender.filePathTextBox.text = e.Data.GetData(DataFormats.FileDrop, True)(0)
            End If
        End If
    End Sub

    Friend Sub dragEnterHandler(ByVal sender As Object, ByVal e As DragEventArgs)
        ' Copy is offered for any of the four formats; dragDropHandler has no branch of its own
        ' for FileNameW.
        If e.Data.GetDataPresent(DataFormats.Text) Or e.Data.GetDataPresent("FileNameW") Or e.Data.GetDataPresent("FileDrop") Or e.Data.GetDataPresent("FileGroupDescriptor") Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' The plain file name is tried first, then "_0", "_1" and so on before the extension (e.g.
    ''' pic.jpg, pic_0.jpg, pic_1.jpg) until checkDupName finds no PDI entry using it. Returns the
    ''' chosen name, or an empty string when fileInUse reports the source or destination.
    ''' </summary>
    Friend Function moveDroppedImage(ByVal fileName As String, ByVal e As DragEventArgs) As String
        Dim newName As String = Path.GetFileName(fileName)
        Dim dupNo As Integer = 0
        While checkDupName(newName)
            newName = Path.GetFileNameWithoutExtension(fileName) & "_" & CStr(dupNo) & Path.GetExtension(fileName)
            dupNo += 1
        End While
        Dim destPath As String = Path.Combine(currComp.ImageFolder, newName)
        If e IsNot Nothing AndAlso e.Data.GetDataPresent("FileGroupDescriptor") Then
            ' For descriptor drops, the file bytes come from the FileContents stream rather than
            ' from a path on disk.
            Dim ms As MemoryStream = CType(e.Data.GetData("FileContents", True), MemoryStream)
            Dim buffer(CInt(ms.Length) - 1) As Byte
            ms.Position = 0
            ms.Read(buffer, 0, CInt(ms.Length))
            Dim fs As New FileStream(destPath, FileMode.Create)
            fs.Write(buffer, 0, buffer.Length)
            fs.Close()
            ms.Close()
        Else
            If fileInUse(fileName, False, False) Then Return ""
            If fileInUse(destPath, False, False) Then Return ""
            ' The copy overwrites any file of the same name at the destination, and the read-only
            ' flag is then cleared on that copy.
            FileIO.FileSystem.CopyFile(fileName, destPath, True)
            Dim fi As New FileInfo(destPath)
            If (fi.Attributes And FileAttributes.ReadOnly) <> 0 Then
                fi.Attributes = fi.Attributes And Not FileAttributes.ReadOnly
            End If
        End If
        Return newName
    End Function

    Friend Function getOutlookFileName(ByVal e As DragEventArgs) As String
        Dim descStream As Stream = CType(e.Data.GetData("FileGroupDescriptor"), Stream)
        Dim buffer(512) As Byte
        descStream.Read(buffer, 0, 512)
        Dim fileName As String = ""
        ' The file name is read byte by byte from offset 76 of the descriptor up to the first zero
        ' byte.
        Dim inx As Integer = 76
        While buffer(inx) <> 0
            fileName &= Convert.ToChar(buffer(inx))
            inx += 1
        End While
        Return fileName
    End Function

    ''' <summary>
    ''' Searches every entry in every PDI medium of every entrant; under Option Compare Text the
    ''' match ignores case.
    ''' </summary>
    Private Function checkDupName(ByVal fileName As String) As Boolean
        For Each entrant As clsEntrant In currEntrantList
            For Each med As clsMedium In entrant.MediumList
                If med.isPDI Then
                    For Each cls As clsClass In med.ClassList
                        For Each ent As clsEntry In cls.EntryList
                            If ent.ImageFileName = fileName Then Return True
                        Next
                    Next
                End If
            Next
        Next
        Return False
    End Function
End Module

' Asks what to do when an email attachment file cannot be found. The caller sets filePath and
' msgCount, shows the form, then reads DialogResult and filePath. Abort returns Abort. Ignore
' returns OK with the path swapped for a blank one-pixel bitmap so sending can continue. Browse
' returns OK with the chosen file, or with the blank bitmap if fileInUse reports that file.
Imports System.IO

Public Class frmCheckAttachment
    Dim _msgCount As Integer = 0
    WriteOnly Property msgCount As Integer
        Set(ByVal value As Integer)
            _msgCount = value
        End Set
    End Property
    Property filePath As String = ""

    Private Sub frmMissingAtt_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        lblFileName.Text = _filePath
        ' A msgCount of exactly 1 gives singular wording; any other value, including 0, gives
        ' plural.
        lblMessage.Text = "Cannot be found. Click Ignore to send " &
                  IIf(_msgCount = 1, "the message", "messages") &
                  " without the file, or click Abort to stop sending " &
                  IIf(_msgCount = 1, "this message", " them") &
                  " or Browse to locate it."
    End Sub

    Private Sub cmdAbort_Click(sender As Object, e As EventArgs) Handles cmdAbort.Click
        DialogResult = DialogResult.Abort
        Me.Close()
    End Sub

    Private Sub cmdIgnore_Click(sender As Object, e As EventArgs) Handles cmdIgnore.Click
        nullImage()
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancelling the file dialog leaves this form open with no result set, so the user can still
    ''' choose another button.
    ''' </summary>
    Private Sub cmdBrowse_Click(sender As Object, e As EventArgs) Handles cmdBrowse.Click
        Dim fd As New OpenFileDialog
        fd.CheckFileExists = True
        fd.DereferenceLinks = True
        fd.Title = setCompOrEx(appTitle & " : locate the file")
        If fd.ShowDialog() = DialogResult.OK Then
            _filePath = fd.FileName
            If fileInUse(_filePath, True, False) Then
                nullImage()
            End If
            DialogResult = DialogResult.OK
            Me.Close()
        End If

        fd = Nothing
    End Sub


    ''' <summary>
    ''' Creates nullImage.bmp in appFamilyFolder only when it is absent and reuses it afterwards.
    ''' </summary>
    Private Sub nullImage()
        Dim tmpFileInfo As New FileInfo(appFamilyFolder("nullImage.bmp"))
        If Not tmpFileInfo.Exists Then
            Dim bmp As New Bitmap(1, 1)
            bmp.Save(tmpFileInfo.FullName, Imaging.ImageFormat.Bmp)
            bmp.Dispose()
        End If
        _filePath = tmpFileInfo.FullName
    End Sub
End Class

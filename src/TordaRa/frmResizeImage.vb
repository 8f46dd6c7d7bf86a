''' <summary>
''' Offers to make a picture narrower before it goes into the text: at most pageWidth wide when one
''' is given. A narrower width is saved as a copy in the temporary folder, and filePath then names
''' the copy.
''' </summary>
Public Class frmResizeImage

    Public Property filePath As String = ""
    Public WriteOnly Property pageWidth As Integer
        Set(value As Integer)
            _pageWidth = value
        End Set
    End Property
    Private _pageWidth As Integer = 0
    Private imageSize As Size

    Private Sub frmResizeImage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using img As Image = Image.FromFile(filePath)
            imageSize = img.Size
        End Using
        lblSize.Text = IO.Path.GetFileName(filePath) & ": " & imageSize.Width & " x " & imageSize.Height & " pixels"
        nudWidth.Maximum = imageSize.Width
        nudWidth.Value = If(_pageWidth > 0, Math.Min(_pageWidth, imageSize.Width), imageSize.Width)
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Dim width As Integer = CInt(nudWidth.Value)
        If width < imageSize.Width Then
            Dim height As Integer = CInt(imageSize.Height * width / imageSize.Width)
            Dim copy As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetFileNameWithoutExtension(filePath) & "_" & width & IO.Path.GetExtension(filePath))
            Using img As Image = Image.FromFile(filePath), bmp As New Bitmap(img, width, height)
                bmp.Save(copy, img.RawFormat)
            End Using
            filePath = copy
        End If
        DialogResult = DialogResult.OK
    End Sub

End Class

' Builds full-screen title images ("headers") for a slide show as PNG files and holds the show's
' shared settings. getHeader reuses a PNG already saved under headerPath; otherwise makeHeader
' sizes a bitmap to the image screen and paints a filled panel, a border and the show logo in the
' top third, then lets the caller's delegate draw the text. makeHeader creates textBrush before
' calling the delegate, and setLine draws with it, so setLine depends on that call. Fonts are also
' turned to and from a "name|size|BI" string. Option Compare Text makes the string comparisons
' here case-insensitive.
Option Compare Text

Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO

Module modSoldeZo

    Friend currSlideShow As clsSlideShow = Nothing
    Friend imageList As New List(Of clsImageSpec)  ' list of slides to show
    Friend displayImageForm As Form               ' the form to show the images
    Friend headerPath As String = ""
    Friend hasTitleLine As Boolean = False
    Friend continuous As Boolean = False
    Friend delay As Integer = 5
    Friend showLoop As Boolean = False
    Friend showAward As Boolean
    Friend showScore As Boolean
    Friend showTitle As Boolean
    Friend showEntrant As Boolean
    Friend fadeInOut As Integer
    Friend fadeTime As Integer
    Friend hideTime As Integer
    Friend sequence As Integer
    Friend header As String
    Friend footer As String
    Private fillBrush As System.Drawing.SolidBrush
    Private textBrush As System.Drawing.SolidBrush
    ''' <summary>
    ''' Callback that draws the header's text onto the bitmap after the panel and logo are painted.
    ''' </summary>
    Friend Delegate Sub setTextDelegate(ByRef bmp As Bitmap)
    ''' <summary>
    ''' Inset of the header panel: 20 while the fill is drawn, then 30 for the border and for
    ''' setLogo's layout.
    ''' </summary>
    Friend offset As Integer = 20
    ''' <summary>
    ''' Keeps the missing-logo message to a single showing for as long as this module's state lives.
    ''' </summary>
    Private logoMsgShown As Boolean = False

    Friend Function getHeader(setText As setTextDelegate, headerName As String) As String
        headerName = getLegalFileName(headerName, "")
        ' An existing PNG is reused as is, so changed colours or text do not reach it until the
        ' file is removed.
        If FileIO.FileSystem.FileExists(getHeaderFilePath(headerName)) Then Return headerName
        Return makeHeader(setText, headerName)
    End Function

    Private Function makeHeader(setText As setTextDelegate, headerName As String) As String

        ' Returns "none" rather than a name, and no file is written.
        If currSlideShow.NoHeaders Then Return "none"

        Dim sr As New Size
        Dim slideScreen = imageScreen()
        Dim screenBounds = slideScreen.Bounds
        sr = screenBounds.Size
        Dim bmp As Bitmap = New Bitmap(sr.Width, sr.Height)
        ' Reset here because the previous call left it at 30.
        offset = 20
        ' Brushes are replaced on each build and kept at module level so setLine, called through
        ' the delegate, can draw with textBrush.
        If fillBrush IsNot Nothing Then fillBrush.Dispose()
        If textBrush IsNot Nothing Then textBrush.Dispose()
        fillBrush = New System.Drawing.SolidBrush(colourFromName(currSlideShow.FillColour))
        textBrush = New System.Drawing.SolidBrush(colourFromName(currSlideShow.FontColour))
        Dim gr As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
        ' Subtracting 1 keeps the right and bottom edges inside the bitmap.
        gr.FillRectangle(fillBrush, offset, offset, sr.Width - offset * 2 - 1, sr.Height - offset * 2 - 1)
        offset += 10
        Dim pen As New Pen(textBrush)
        gr.DrawRectangle(pen, offset, offset, sr.Width - offset * 2 - 1, sr.Height - offset * 2 - 1)
        pen.Dispose()

        setLogo(bmp)
        setText(bmp)
        gr.Dispose()

        Dim headerFile As String = getHeaderFilePath(headerName)
        If Not FileIO.FileSystem.DirectoryExists(headerPath) Then FileIO.FileSystem.CreateDirectory(headerPath)
        ' Any old file is removed permanently before the save.
        If FileIO.FileSystem.FileExists(headerFile) Then FileIO.FileSystem.DeleteFile(headerFile, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
        bmp.Save(headerFile, ImageFormat.Png)
        bmp.Dispose()
        Return headerName
    End Function

    Friend Function getHeaderFilePath(headerName As String) As String
        Dim headerFile As String = getLegalFileName(headerName, "")
        ' Drops an extension so that "Gold.jpg" is saved as "Gold.png".
        If Path.GetExtension(headerFile) <> "" Then headerFile = headerFile.Replace(Path.GetExtension(headerFile), "")
        Return Path.Combine(headerPath, headerFile & ".png")
    End Function

    Private Sub setLogo(bmp As Bitmap)
        If currComp.showLogoPath(True) <> "" Then
            If Not FileIO.FileSystem.FileExists(currComp.showLogoPath(True)) Then
                If Not logoMsgShown Then
                    MsgBox("The Show logo specified in the .pcss file does not exist:" & vbCr & currComp.showLogoPath(True), , appTitle)
                    logoMsgShown = True
                End If
                Exit Sub
            End If

            Dim image = getImage(currComp.showLogoPath(True))
            Dim w = image.Width
            Dim h = image.Height
            Dim ratio = CDbl(w) / CDbl(h)
            ' Logo is capped at two-thirds of the inner width and one-third of the inner height,
            ' keeping its ratio. For a 1920x1080 screen with offset 30 the caps are 1240 and 340,
            ' so a 2000x1000 logo becomes 1240x620, then 680x340.
            Dim maxW As Double = (bmp.Width - (offset * 2)) * 2 / 3
            If w > maxW Then
                w = CInt(maxW)
                h = CInt(w / ratio)
            End If
            Dim maxH As Double = (bmp.Height - (offset * 2)) / 3
            If h > maxH Then
                h = CInt(maxH)
                w = CInt(h * ratio)
            End If
            ' Centres horizontally and vertically within the top third: for that 680x340 logo, x =
            ' 30 + (1860 - 680) / 2 = 620 and y = 30 + (360 - 340) / 2 = 40.
            Dim x As Integer = offset + CInt((bmp.Width - (offset * 2) - w) / 2)
            Dim y As Integer = offset + CInt(((bmp.Height / 3) - h) / 2)
            Using gr As Graphics = Graphics.FromImage(bmp)
                gr.DrawImage(image, x, y, w, h)
            End Using

        End If

    End Sub

    Friend Sub setLine(text As String, fsize As Integer, ByRef bmp As Bitmap, maxW As Integer)
        Dim gr As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
        Dim family As New System.Drawing.FontFamily(currSlideShow.font.Name)
        Dim font As Font = New Drawing.Font(family, fsize, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)

        ' Shrinks one point at a time until the line fits maxW; if it never fits, the loop stops
        ' at size 5 and the line is drawn wider than maxW.
        While gr.MeasureString(text, font).Width > maxW And fsize >= 6
            fsize -= 1
            font.Dispose()
            font = New Drawing.Font(family, fsize, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        End While


        Dim fmt As StringFormat = New StringFormat()
        fmt.Alignment = StringAlignment.Center

        gr.DrawString(text, font, textBrush, CSng(bmp.Width / 2), yPos, fmt)
        ' Moves the next line down by 1.4 times this line's height.
        yPos = CSng(yPos + gr.MeasureString(text, font).Height * 1.4)
        font.Dispose()
        family.Dispose()
        fmt.Dispose()
        gr.Dispose()
    End Sub

    Friend Function serialiseFont(font As System.Drawing.Font) As String
        If font Is Nothing Then
            serialiseFont = ""
        Else
            ' Bold Arial 12 becomes "Arial|12|YN": the two flags are bold then italic.
            serialiseFont = font.Name & "|" & font.Size & "|" & IIf(((font.Style And Drawing.FontStyle.Bold) <> 0), "Y", "N") & IIf(((font.Style And Drawing.FontStyle.Italic) <> 0), "Y", "N")
        End If
    End Function

    Friend Sub deSerialiseFont(spec As String, ByRef font As System.Drawing.Font)
        If spec <> "" Then font = deSerialisedFont(spec)
    End Sub

    Friend Function deSerialisedFont(spec As String) As System.Drawing.Font
        Dim bits() = spec.Split("|"c)
        ' Nothing gives style 0, which is Regular.
        Dim fstyle As Drawing.FontStyle = Nothing
        ' Expects at least three fields with a two-character flag part, or an exception is thrown;
        ' under Option Compare Text a lower-case "y" also counts.
        If bits(2).Substring(0, 1) = "Y" Then fstyle = fstyle Or Drawing.FontStyle.Bold
        If bits(2).Substring(1, 1) = "Y" Then fstyle = fstyle Or Drawing.FontStyle.Italic
        Return New System.Drawing.Font(bits(0), parseSng(bits(1)), fstyle)
    End Function

End Module

''' <summary>
''' How the title line appears and goes, in the order of the presenter's fade list.
''' </summary>
Friend Enum FadeTypes
    Babble = 0  ' fade in and fade out
    Snap = 1
    FadeIn = 2
    FadeOut = 3
    Spacebar = 4
End Enum

Friend Class clsImageSpec

    Friend er As clsEntry = Nothing
    Friend headerFile As String = ""

End Class

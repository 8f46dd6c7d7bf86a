Option Compare Text
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO


Module modMakeImage
    ''' <summary>
    ''' Award mode codes, followed by caption position codes; the position codes are compared with
    ''' optEIportraitCaption and optEIlandscapeCaption in layout.
    ''' </summary>
    Friend Const clitAwardsFirst = "F"c
    Friend Const clitAwardsLast = "L"c
    Friend Const clitAwardsCombined = "C"c
    Friend Const clitCaptionLeft = "L"c
    Friend Const clitCaptionRight = "R"c
    Friend Const clitCaptionTop = "T"c
    Friend Const clitCaptionBottom = "B"c
    ''' <summary>
    ''' Read by layout and printElement for caption line height and font, so it must be assigned
    ''' before makeImage runs; otherwise the failure lands in makeImage's Catch.
    ''' </summary>
    Friend captionFont As Font
    Private captionSize As SizeF

    Friend prevName As String = ""

    Friend tempIndex As Integer = 1
    ''' <summary>
    ''' One-slot parameter set, filled with JPEG quality 100 by makeImage and passed to every Save
    ''' in saveAndDispose.
    ''' </summary>
    Private encoderParms As EncoderParameters = New EncoderParameters(1)
    Private gfxBrush As Brush = Nothing
    Private titleWidth As Integer, nameWidth As Integer
    Private Const lMargin = 5
    ''' <summary>
    ''' Horizontal margin used only in the portrait side-caption layout, where the local lMargin
    ''' hides the module constant.
    ''' </summary>
    Private Const phMargin = 40
    ''' <summary>
    ''' Used as a multiplier for the line advance in printElement, but added as plain pixels to
    ''' caption heights in layout.
    ''' </summary>
    Private Const lineSpace As Single = 1.2

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Any exception from loading through saving is caught per entry, so one bad file does not end
    ''' a batch. Entries with an empty path or a missing file are skipped silently.
    ''' </summary>
    Friend Sub makeImage(imgFolder As DirectoryInfo, er As clsEntry, imgIndex As Integer,
                         crossfade As Boolean)
        Dim xencoder As System.Drawing.Imaging.Encoder = System.Drawing.Imaging.Encoder.Quality
        encoderParms.Param(0) = New EncoderParameter(xencoder, 100)
        If er.imageFilePath <> "" Then
            If FileIO.FileSystem.FileExists(er.imageFilePath) Then
                Try

                    Using bmap As Bitmap = New Bitmap(er.imageFilePath)

                        ' Tag 274 is the EXIF Orientation tag. Value 3 means upside down, 6 needs
                        ' a 90° clockwise turn and 8 a 270° turn, so the pixels match how the
                        ' camera was held.
                        For Each pi As PropertyItem In bmap.PropertyItems
                            If pi.Id = 274 Then 'the PopertyTagOrientation
                                Select Case pi.Value(0)
                                    Case 3
                                        bmap.RotateFlip(RotateFlipType.RotateNoneFlipXY)
                                    Case 6
                                        bmap.RotateFlip(RotateFlipType.Rotate90FlipNone)
                                    Case 8
                                        bmap.RotateFlip(RotateFlipType.Rotate270FlipNone)
                                End Select
                                pi.Value(0) = 0
                                Exit For
                            End If
                        Next

                        Using gfx As Graphics = Graphics.FromImage(bmap)
                            gfx.InterpolationMode = InterpolationMode.HighQualityBicubic
                            If optEIcopyright = True Then
                                Dim xtxt As String = ""

                                If OptWaterMarkClub AndAlso er.entrant.ClubName <> "" Then xtxt = ", " & optHomeClubName
                                Dim txt As String = "© " & er.entrant.ShortName & " " & Format(Now, "yyyy") & xtxt

                                Dim fnt As Font = Nothing
                                With gfx
                                    ' Tries sizes from the configured watermark size down to 6 px
                                    ' and stops at the first one whose text fits the photo width.
                                    ' If none fits, the 6 px font is kept even if the text
                                    ' overflows.
                                    For sz As Integer = OptWatermarkFontSize To 6 Step -1
                                        If fnt IsNot Nothing Then fnt.Dispose()
                                        fnt = New Font(New FontFamily("Arial"), sz, FontStyle.Regular, GraphicsUnit.Pixel)
                                        If .MeasureString(txt, fnt).Width <= bmap.Width Then Exit For
                                    Next
                                    ' Samples the box where the text will be drawn, starting at
                                    ' (50, height-50) and clamped to the image edges, summing
                                    ' R+G+B for each pixel.
                                    Dim nPixels As Long = 0
                                    For x As Integer = 1 To .MeasureString(txt, fnt).Width
                                        For y As Integer = 1 To .MeasureString(txt, fnt).Height
                                            Dim xpix As Color = bmap.GetPixel(Math.Min(49 + x, bmap.Width - 1), Math.Min(bmap.Height - 51 + y, bmap.Height - 1))
                                            nPixels += CInt(xpix.R) + xpix.G + xpix.B
                                        Next
                                    Next
                                    Dim cBrush As Brush = Brushes.White
                                    ' The brightest possible average is 765 (3×255). Above 630 the
                                    ' area is treated as light and black text is used. For
                                    ' example, white (765) gives black text and mid grey
                                    ' (128×3=384) gives white text.
                                    If nPixels / (.MeasureString(txt, fnt).Width * .MeasureString(txt, fnt).Height) > 630 Then
                                        cBrush = Brushes.Black
                                    End If
                                    .DrawString(txt, fnt, cBrush, 50, bmap.Height - 50)
                                    fnt.Dispose()
                                    .Dispose()
                                End With
                            End If
                            If imgFolder.Exists = False Then imgFolder.Create()
                            ' A fresh canvas is needed for each slide because saveAndDispose
                            ' disposes the bitmap it is given.
                            Dim cmap As Bitmap = New Bitmap(optEIimgWidth, optEIimgHeight)
                            layout(er, cmap, bmap, False, False)
                            ' The A suffix is added only in crossfade mode, so the main slide
                            ' pairs with the B and C files of the same index.
                            saveAndDispose(cmap, New FileInfo(Path.Combine(imgFolder.FullName, getFileName(er, imgIndex, IIf(crossfade = True, "A", "")))))

                            If crossfade = True Then
                                Dim typeBfolder As New DirectoryInfo(Path.Combine(imgFolder.FullName, "Type B"))
                                If typeBfolder.Exists = False Then typeBfolder.Create()
                                cmap = New Bitmap(optEIimgWidth, optEIimgHeight)
                                ' The B slide repeats the layout with captions suppressed, so the
                                ' photo sits in the same place for a crossfade.
                                layout(er, cmap, bmap, True, False)                         'compose the image on canvas
                                saveAndDispose(cmap, New FileInfo(Path.Combine(typeBfolder.FullName, getFileName(er, imgIndex, "B"))))

                                ' The C slide shows only the class and award names, and only
                                ' entries with an award get one.
                                If er.hasAward(False) Then
                                    Dim typeCfolder As New DirectoryInfo(Path.Combine(imgFolder.FullName, "Type C"))
                                    If typeCfolder.Exists = False Then typeCfolder.Create()
                                    cmap = New Bitmap(optEIimgWidth, optEIimgHeight)
                                    layout(er, cmap, bmap, True, True)                         'compose the image on canvas
                                    saveAndDispose(cmap, New FileInfo(Path.Combine(typeCfolder.FullName, getFileName(er, imgIndex, "C"))))
                                End If

                            End If
                        End Using
                    End Using
                Catch ex As Exception
                    ' Cancel sets abort to True. Either way, this entry's remaining slides are not
                    ' produced.
                    If MsgBox("Error creating image from " & er.ImageFileName & vbCrLf & ex.Message, MsgBoxStyle.OkCancel, appTitle) = vbCancel Then abort = True
                End Try

            End If
        End If
    End Sub
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

    ''' <summary>
    ''' Reads the whole file into memory as a byte array. The stream is disposed in the Finally,
    ''' even when reading throws.
    ''' </summary>
    Private Function getImageData(filePath As String) As Byte()

        Dim s As FileStream = Nothing
        Try
            s = New FileStream(filePath, FileMode.Open, FileAccess.Read)
            Using OBReader As BinaryReader = New BinaryReader(s)
                Dim xarrData As Byte() = OBReader.ReadBytes(s.Length)
                OBReader.Close()
                Return xarrData
            End Using

        Finally
            If s IsNot Nothing Then s.Dispose()
            s = Nothing
        End Try
    End Function
    ''' <summary>
    ''' The bitmap is always disposed, whether it is saved or not. An existing target that is in use
    ''' is left alone and the new slide is dropped. Otherwise the old file is deleted first, then
    ''' saved with the codec for its extension and quality 100.
    ''' </summary>
    Private Sub saveAndDispose(ByRef bMap As Bitmap, savePath As FileInfo)
        If savePath.Exists Then
            If fileInUse(savePath, False, False) Then
                bMap.Dispose()
                Exit Sub
            End If
            savePath.Delete()
        End If
        bMap.Save(savePath.FullName, getCodec(savePath.FullName), encoderParms)
        bMap.Dispose()
    End Sub
    ''' <summary>
    ''' Example: index 7, suffix "B", class names on, awarded entry gives "00007B", then the
    ''' legal-file-name form of the class name, then "$.jpg". The $ marks awarded slides.
    ''' </summary>
    Private Function getFileName(er As clsEntry, ndx As Integer, sfx As String) As String

        Dim xfn As String = Format(ndx, "00000") & sfx
        If optEIbyClass = False Then xfn &= getLegalFileName(er.compClass.Name, "")
        If er.hasAward(False) Then xfn &= "$"
        Return xfn & ".jpg"

    End Function

    ''' <summary>
    ''' Two layouts are used. Portrait photos with a left or right caption get a side text column.
    ''' Every other case gets a centred caption block above or below the photo. The photo is scaled
    ''' down only when it exceeds its box, never enlarged.
    ''' </summary>
    Private Sub layout(er As clsEntry, ByRef canvasBmap As Bitmap, ByRef imgBmap As Bitmap,
                       suppCaption As Boolean, awdOnly As Boolean)
        gfx = Graphics.FromImage(canvasBmap)  'make the canvas

        gfx.FillRectangle(New SolidBrush(ColorTranslator.FromHtml(optEIbackColour)), 0, 0, canvasBmap.Width, canvasBmap.Height)
        gfx.InterpolationMode = InterpolationMode.HighQualityBicubic
        ' Kept at module level because printElement draws every caption line with this brush.
        gfxBrush = New SolidBrush(ColorTranslator.FromHtml(optEItextColour))
        Dim imgRect As New RectangleF, tRect As New RectangleF
        Dim imgSize As New SizeF(imgBmap.Size)
        ' The keyline is 2 px wide and drawn only when its colour differs from the background. The
        ' same width is added to the margins so the border stays on the canvas.
        Dim ofs As Integer = IIf(optEIkeylineColour <> optEIbackColour, 2, 0)
        If aspectRatio(imgBmap) < 1 AndAlso (optEIportraitCaption = clitCaptionLeft Or optEIportraitCaption = clitCaptionRight) Then 'it's portrait and Caption will go on the left or right
            Dim lMargin As Integer = phMargin + ofs
            Dim uMargin As Integer = 5 + ofs
            ' The box is square-based on the canvas height. For a 1920×1080 canvas with ofs 2, the
            ' margins are 42 and 7, giving a 996×1066 box.
            Dim bBoundary As New SizeF(canvasBmap.Height - lMargin * 2, canvasBmap.Height - uMargin * 2)    'work out a rectangle to fit the image into based on margins                   
            If imgSize.Width > bBoundary.Width Or imgSize.Height > bBoundary.Height Then   'image is too wide or tall, so set it to the boundary size
                imgSize = setImageSize(imgBmap, bBoundary)
            End If
            ' A left caption pushes the photo to the right edge. In the example above, x = 1920 -
            ' width - 42.
            If optEIportraitCaption = clitCaptionLeft Then lMargin = canvasBmap.Width - imgSize.Width - lMargin
            imgRect = New RectangleF(lMargin, uMargin, imgSize.Width, imgSize.Height)
            ' The text column starts a third of the way down. Its width is whatever the photo and
            ' two margins leave, and it sits beside the photo on the right or at the left margin.
            tRect = New RectangleF(phMargin + ofs + IIf(optEIportraitCaption = clitCaptionRight, imgRect.Right, 0), canvasBmap.Height / 3, canvasBmap.Width - imgRect.Width - (phMargin + ofs) * 2, captionFont.Height + lineSpace)

            If suppCaption = False Then
                If optEIshowID Then printElement("Entry " & er.ID, tRect)
                If optEIshowName Then printElement(IIf(optEIshowHonours, er.entrant.FullName, er.entrant.ShortName), tRect)
                If optEIshowCountry Then printElement(er.entrant.Country, tRect)
                If optEIshowClub AndAlso er.entrant.ClubName <> "None" Then printElement(er.entrant.ClubName, tRect)
                If optEIshowTitle Then printElement(er.Text, tRect)
                If optEIshowClass Then printElement(er.compClass.nameLit(False), tRect)
                If optEIshowScore Then printElement("Score - " & er.formattedScore(True), tRect)
                If optEIshowAward Then
                    For Each aw As clsAward In er.AwardList
                        printElement(aw.Name, tRect)
                    Next
                End If
            End If
            ' Awards-only text is printed after any normal caption and continues from the same
            ' tRect.Y.
            If awdOnly Then
                printElement(er.compClass.nameLit(False).ToUpper, tRect)
                For Each aw As clsAward In er.AwardList
                    printElement(aw.Name.ToUpper, tRect)
                Next
            End If

        Else        'LANDSCAPE, or Square
            Dim ofsy As Integer = 5 + ofs
            ' X stays 0 here, which tells printElement to centre each line.
            tRect = New RectangleF(0, 0, canvasBmap.Width, captionFont.Height + lineSpace)
            Dim captionLines As Integer = 0

            If optEIshowID Then captionLines += 1
            If optEIshowName Then captionLines += 1
            If optEIshowCountry Then captionLines += 1
            If optEIshowClub AndAlso er.entrant.ClubName <> "None" Then captionLines += 1
            If optEIshowScore Then captionLines += 1
            If optEIshowTitle Then captionLines += 1
            If optEIshowAward Then captionLines += er.AwardList.Count
            ' Reserves one base line plus one per counted item. For example, a 30 px font with ID,
            ' name and title shown gives (30+1.2)×4 = 124.8 px.
            tRect.Height += (captionFont.Height + lineSpace) * captionLines

            Dim bBoundary As New SizeF(canvasBmap.Width - ofsy * 2, canvasBmap.Height - tRect.Height - ofsy * 2)    'work out a rectangle to fit the image into based on margins                   
            If imgSize.Width > bBoundary.Width Or imgSize.Height > bBoundary.Height Then   'image is too wide or tall, so set it to the boundary size
                imgSize = setImageSize(imgBmap, bBoundary)
            End If
            ' The photo is centred in the space the caption leaves free.
            imgRect = New RectangleF(ofsy + (bBoundary.Width - imgSize.Width) / 2, ofsy + (bBoundary.Height - imgSize.Height) / 2, imgSize.Width, imgSize.Height)
            ' Portrait photos also arrive here when their caption is set to top or bottom, so the
            ' portrait top setting is honoured too.
            If optEIlandscapeCaption = clitCaptionTop OrElse (aspectRatio(imgBmap) < 1 And optEIportraitCaption = clitCaptionTop) Then
                ' With a top caption, the photo moves down by the caption height and the text
                ' starts at the top margin. Otherwise the caption block is anchored to the canvas
                ' bottom.
                imgRect.Y += tRect.Height
                tRect.Y = 5 + ofs
            Else
                tRect.Y = canvasBmap.Height - tRect.Height
            End If

            If suppCaption = False Then
                Dim name_rank As String = ""
                If optEIshowID Then printElement("Entry " & er.ID, tRect)
                ' Name, country, club, score, awards and class are joined on one line separated by
                ' spaces. The ID and title get lines of their own.
                If optEIshowName Then name_rank = IIf(optEIshowHonours, er.entrant.FullName, er.entrant.ShortName)
                If optEIshowCountry Then name_rank &= "    " & er.entrant.Country
                If optEIshowClub AndAlso er.entrant.ClubName <> "None" Then name_rank &= "    " & er.entrant.ClubName
                If optEIshowScore Then name_rank &= "    Score - " & er.formattedScore(True)
                If optEIshowAward Then
                    For Each aw As clsAward In er.AwardList
                        name_rank &= "   " & aw.Name
                    Next
                End If
                If optEIshowClass Then name_rank &= "    " & er.compClass.nameLit(False)
                printElement(name_rank, tRect)
                If optEIshowTitle Then printElement(er.Text, tRect)
            End If
            If awdOnly Then
                For Each aw As clsAward In er.AwardList
                    printElement(er.compClass.nameLit(False).ToUpper, tRect)
                    printElement(aw.Name.ToUpper, tRect)
                Next
            End If

        End If

        ' The photo is drawn after the text. The keyline rectangle is then offset outward by ofs
        ' on every side so it frames the photo without covering it.
        gfx.DrawImage(imgBmap, imgRect)
        If ofs > 0 Then
            Dim p As New Pen(ColorTranslator.FromHtml(optEIkeylineColour), ofs)
            gfx.DrawRectangle(p, imgRect.X - ofs, imgRect.Y - ofs, imgRect.Width + ofs * 2, imgRect.Height + ofs * 2)
            p.Dispose()
        End If
        gfx.Dispose()
    End Sub
    ''' <summary>
    ''' rect is ByRef, so each call moves rect.Y down by one line height × 1.2 and successive calls
    ''' stack their lines.
    ''' </summary>
    Private Sub printElement(s As String, ByRef rect As RectangleF)
        ' The point size is reused as a pixel size, so lines start at the caption font's nominal
        ' size in pixels.
        Dim lineFont As New Font(captionFont.FontFamily, captionFont.SizeInPoints, captionFont.Style, GraphicsUnit.Pixel)
        ' Shrinks by 1 px while the text is wider than rect. Shrinking stops once the size drops
        ' below 8, so the smallest font is 7 px, and overlong text may still overflow.
        Do While lineFont.Size >= 8 AndAlso gfx.MeasureString(s, lineFont).Width > rect.Width
            Dim smallerFont As New Font(lineFont.FontFamily, lineFont.SizeInPoints - 1, lineFont.Style, GraphicsUnit.Pixel)
            lineFont.Dispose()
            lineFont = smallerFont
        Loop
        ' X = 0 marks the centred landscape caption. Any other X left-aligns the text at that
        ' position.
        If rect.X = 0 Then
            gfx.DrawString(s, lineFont, gfxBrush, (rect.Width - gfx.MeasureString(s, lineFont).Width) / 2, rect.Y)
        Else
            gfx.DrawString(s, lineFont, gfxBrush, rect.X, rect.Y)
        End If

        rect.Y += gfx.MeasureString(s, lineFont).Height * lineSpace
        lineFont.Dispose()
    End Sub
End Module

Option Compare Text
''' <summary>
''' One certificate at a time is held in the shared bmp and gfx. setCert creates them and saveCert
''' disposes them, so calls for two certificates must not interleave.
''' </summary>
Module modCert
    Private bmp As Bitmap
    Private gfx As Graphics
    ''' <summary>
    ''' Pixels per inch, so a 4 x 6 inch card is 1200 x 1800 pixels.
    ''' </summary>
    Private res As Integer = 300
    Private baseFontSize As Single = 12.0F
    Private fontSize As Single = 0.0F
    ''' <summary>
    ''' Top of the next text line in pixels. Each setText call moves it down.
    ''' </summary>
    Private ypos As Integer = 0

    Sub makeEntrantCert(ent As clsEntrant, diAttach As IO.DirectoryInfo, awd As clsAward)
        REM Entrant-level certificate. Contains Club, Comp, entrant & award
        setCert()

        REM make certificate text
        ypos += 100
        setText(ent.FullName, fontSize, FontStyle.Italic)
        ypos += 25
        setText("was awarded", fontSize, FontStyle.Italic)
        ypos += 50
        setText(awd.Name, fontSize, FontStyle.Regular, Brushes.Blue)
        ' The logo is drawn in the remaining space only when ShowLogo is set. The image comes from
        ' optClubShowLogo.
        If currComp.ShowLogo <> "" Then drawThumbnail(optClubShowLogo)

        saveCert(ent, diAttach)
    End Sub

    Sub makeEntryCert(er As clsEntry, diAttach As IO.DirectoryInfo, Optional awd As clsAward = Nothing)
        REM Entry-level certificate. Contains Club, Comp, entrant, entry & award
        REM (caller defines whether there's an award)
        setCert()

        REM make certificate text
        setText(er.Text, fontSize, FontStyle.Italic)
        setText("by", fontSize, FontStyle.Regular)
        setText(er.entrant.FullName, fontSize, FontStyle.Italic)
        setAwardText(er, awd, fontSize, FontStyle.Regular, Brushes.Blue)

        ' Assumes MediumList holds at least one medium. The class line appears only when there is
        ' more than one medium, or more than one class in the single medium.
        If currComp.MediumList.Count > 1 OrElse currComp.MediumList(0).ClassList.Count > 1 Then
            setText("in the " & er.compClass.className & " class", fontSize, FontStyle.Regular)
        End If
        ' Date is drawn at 80% of the base size, which is 40 when fontSize is 50.
        setText(Format(currComp.CompDate, "d MMMM yyyy"), fontSize * 0.8, FontStyle.Regular)
        drawThumbnail(er.imageFilePath)

        saveCert(er.entrant, diAttach)
    End Sub

    Private Sub setCert()
        ' Recomputed for every card: 12 * 300 / 72 = 50.
        fontSize = baseFontSize * res / 72

        REM create new bitmap and graphics objects of 4" x 6" certificate
        bmp = New Bitmap(4 * res, 6 * res)
        ' The bitmap resolution is set after the Graphics object has been created from it.
        gfx = Graphics.FromImage(bmp)
        gfx.Clear(Color.White)
        bmp.SetResolution(res, res)
        Dim pen As New Pen(Color.Blue, 3)
        ' The blue border is inset 25 pixels, which makes it 1150 x 1750 on the 1200 x 1800 card.
        DrawRoundedRectangle(gfx, 25, 25, bmp.Width - 50, bmp.Height - 50, 10, pen)

        REM Club and comp name
        ypos = 50
        setText(optHomeClubName, fontSize, FontStyle.Bold)
        setText(currComp.DisplayName, fontSize, FontStyle.Regular)
        ' Rule under the club and competition names, with a 75 pixel margin on each side.
        gfx.DrawLine(pen, New Point(75, ypos), New Point(bmp.Width - 75, ypos))
        ypos += 50
    End Sub

    ''' <summary>
    ''' fsize is an Integer, so a fractional size is rounded. The loop drops one point at a time
    ''' until the text fits 1100 pixels (card width minus 100). If it still does not fit, it stops
    ''' at size 5, and text may then overflow.
    ''' </summary>
    Private Sub setText(text As String, fsize As Integer, fstyle As FontStyle, Optional brush As Brush = Nothing)
        REM set default brush if not specified
        If brush Is Nothing Then brush = Brushes.Black

        REM change font size until it fits the width or reaches a small font
        Dim ff As New FontFamily("Tahoma")
        Dim fnt As New Font(ff, fsize, fstyle, GraphicsUnit.Point)
        While gfx.MeasureString(text, fnt).Width > bmp.Width - 100 And fsize >= 6
            fsize -= 1
            fnt.Dispose()
            fnt = New Font(ff, fsize, fstyle, GraphicsUnit.Point)
        End While

        REM write text
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        ' Centred on x = 600, with ypos as the top of the text.
        gfx.DrawString(text, fnt, brush, bmp.Width / 2, ypos, sf)
        ' Advances by 1.2 line heights, which leaves a gap before the next line.
        ypos += gfx.MeasureString(text, fnt).Height * 1.2
        sf.Dispose()
        fnt.Dispose()
        ff.Dispose()
    End Sub

    Private Sub setAwardText(er As clsEntry, awd As clsAward, fsize As Integer, fstyle As FontStyle, Optional brush As Brush = Nothing)
        REM set default brush if not specified
        If brush Is Nothing Then brush = Brushes.Black

        ' No award: an exhibition shows "Accepted", and any other competition shows the score.
        If awd Is Nothing Then
            REM no award - is score but different for exhibitions
            If currComp.IsExhibition Then
                REM Label only "Accepted", not score
                setText("was", fsize, FontStyle.Regular)
                setText("Accepted", fsize, fstyle, brush)
            Else
                REM Score only
                setText("scored", fsize, FontStyle.Regular, brush)
                setText(er.formattedScore(True), fsize, FontStyle.Bold, brush)
            End If
        Else
            ' The name matches if, lowercased, it is the end of "first", "second" or "third" (for
            ' example "First", "THIRD", "rd"). An empty name also matches.
            If awd.isCommended And Not awd.isRibbon Then
                REM some label assumed commended to be "vv" etc - handle this by name
                REM we don't push ribbons down to entry level because we want to preserve name (eg "Highly Commended")
                If "first,second,third,".Contains(awd.Name.ToLower & ",") Then
                    REM this catches eg "1", "First", "2nd", "THIRD!", but ignores "2", "4", etc.
                    setText("was placed", fsize, FontStyle.Regular)
                    setText(awd.Name, fsize, fstyle, brush)
                Else
                    REM this is a commended, not an award
                    setText("was", fsize, FontStyle.Regular)
                    setText(awd.Name, fsize, fstyle, brush)
                End If
            Else
                REM this is an award (indeed, this covers ribbon commended, but we want to leave this karma aside for now)
                setText("was awarded a", fsize, FontStyle.Regular)
                setText(awd.Name, fsize, fstyle, brush)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The photo is fitted inside a 1050 pixel wide box below ypos that ends 50 pixels above the
    ''' card bottom. Example: with ypos 900 the box side is min(1050, 850) = 850. An aspect ratio of
    ''' 1.5 then gives 850 x 567 at x = (1050 - 850) / 2 + 75 = 175.
    ''' </summary>
    Private Sub drawThumbnail(imgPath As String)
        REM add photo - if we can find it
        Dim img As Bitmap = Nothing
        Try
            ' A missing or unreadable file leaves img Nothing, and the card is saved without a
            ' photo.
            img = Image.FromFile(imgPath)
        Catch
            REM do nothing as img=null handles the error case
        End Try

        If Not img Is Nothing Then
            REM if file exists, maximise image to occupy as much of the space as it can
            Dim imgMaxD = Math.Min(bmp.Width - 150, bmp.Height - ypos - 50)
            Dim imgW As Integer
            Dim imgH As Integer
            If aspectRatio(img) > 1 Then
                REM landscape
                imgW = imgMaxD
                imgH = imgMaxD / aspectRatio(img)
            Else
                REM portrait
                imgW = imgMaxD * aspectRatio(img)
                imgH = imgMaxD
            End If
            REM set top left of image
            REM need to set width and height separately because scaling is done from top left, not centre
            Dim imgX As Integer = (bmp.Width - 150 - imgW) / 2 + 75
            Dim imgY As Integer = (bmp.Height - ypos - 50 - imgH) / 2 + ypos
            gfx.DrawImage(img, imgX, imgY, imgW, imgH)

            REM dispose of image
            img.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The counter is incremented before the path is built, so an entrant's first file is
    ''' "&lt;emailID&gt;_1.jpg". The bitmap and graphics are disposed here, so setCert must run
    ''' before the next drawing.
    ''' </summary>
    Private Function saveCert(ent As clsEntrant, diAttach As IO.DirectoryInfo) As String
        REM save certificate with unique filename
        If Not diAttach.Exists Then diAttach.Create()

        REM construct attachment path (locally) and increment counter
        REM counter is stored at entrant level to ensure uniquenes. If two entries for the same
        REM person got an award, there'd be two certs - one per entry - and filenames count have to be unique
        REM some entries could have a photo, some not, so can't count entries
        ent.emailAttachmentCount += 1

        REM this is certificate path
        Dim lfi As String = IO.Path.Combine(diAttach.FullName, ent.emailID & "_" & ent.emailAttachmentCount & ".jpg")

        REM set low compression and save bitmap
        Dim eParams As New System.Drawing.Imaging.EncoderParameters(1)
        Dim eParam As System.Drawing.Imaging.Encoder = System.Drawing.Imaging.Encoder.Quality
        ' Quality 100 is the top of the JPEG 0-100 scale.
        eParams.Param(0) = New System.Drawing.Imaging.EncoderParameter(eParam, 100)
        bmp.Save(lfi, getJpegCodec, eParams)

        REM finished at last
        eParams.Dispose()
        gfx.Dispose()
        bmp.Dispose()

        Return lfi
    End Function


    ''' <summary>
    ''' Four quarter arcs joined by straight edges. With diameter 10, each corner has radius 5 and
    ''' each straight edge is shortened by 5 at both ends.
    ''' </summary>
    Public Sub DrawRoundedRectangle(objGraphics As Graphics, m_intxAxis As Integer, m_intyAxis As Integer, m_intWidth As Integer, m_intHeight As Integer, m_diameter As Integer, Optional pen As Pen = Nothing)
        If pen Is Nothing Then pen = Pens.Black
        Dim rectf As New RectangleF(m_intxAxis, m_intyAxis, m_intWidth, m_intHeight)
        Dim Recta As New RectangleF(rectf.Location, New SizeF(m_diameter, m_diameter))
        objGraphics.DrawArc(pen, Recta, 180, 90)
        objGraphics.DrawLine(pen, m_intxAxis + CInt(m_diameter / 2), m_intyAxis, m_intxAxis + m_intWidth - CInt(m_diameter / 2), m_intyAxis)
        Recta.X = rectf.Right - m_diameter
        objGraphics.DrawArc(pen, Recta, 270, 90)
        objGraphics.DrawLine(pen, m_intxAxis + m_intWidth, m_intyAxis + CInt(m_diameter / 2), m_intxAxis + m_intWidth, m_intyAxis + m_intHeight - CInt(m_diameter / 2))
        Recta.Y = rectf.Bottom - m_diameter
        objGraphics.DrawArc(pen, Recta, 0, 90)
        objGraphics.DrawLine(pen, m_intxAxis + CInt(m_diameter / 2), m_intyAxis + m_intHeight, m_intxAxis + m_intWidth - CInt(m_diameter / 2), m_intyAxis + m_intHeight)
        Recta.X = rectf.Left
        objGraphics.DrawArc(pen, Recta, 90, 90)
        objGraphics.DrawLine(pen, m_intxAxis, m_intyAxis + CInt(m_diameter / 2), m_intxAxis, m_intyAxis + m_intHeight - CInt(m_diameter / 2))
    End Sub

End Module

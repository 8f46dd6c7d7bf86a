' Lets the user pick output format, size, caption parts and which entries to include, then renders
' one framed image per selected entry, and optionally one HTML page per image, into
' HTMLImageFolder. The Create handler validates the inputs and stores the choices in the module
' options through saveOptions. It then sorts and filters the entries and passes them to
' createLargeHTMLImages. That method sizes the shared title font once for the whole batch, then
' calls createLargeHTMLImage for each entry, which composes the title, the picture, the overprint
' and the sequence number on a fixed-size canvas. The module counter HTMLImageIndex numbers the
' files across calls, and abortFlag lets Cancel stop the batch between images.
Option Compare Text

Imports System.IO
Imports PhotoCompResults.modPCR

Public Class frmLargeImageSpec
    ''' <summary>
    ''' The entries selected
    ''' </summary>
    Public entryCollection As List(Of clsEntry)
    ''' <summary>
    ''' Set by Cancel. It is read after each image so a running batch stops early, and it decides
    ''' whether the form returns Cancel or OK.
    ''' </summary>
    Private abortFlag As Boolean = False
    ''' <summary>
    ''' Title font shared by every image in a batch. It is sized in createLargeHTMLImages before any
    ''' createLargeHTMLImage call, and each resize disposes the previous font.
    ''' </summary>
    Private basefont As Font
    Private Sub frmPublishImages_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title & " - Format for large HTML images"
        If optDebug Then
            Me.Text = Me.Name
        End If
        setDefaults()
        setToolTips()
    End Sub

    Private Sub cboFiletype_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboFiletype.SelectedIndexChanged
        ' The quality controls are shown only while the first file type in the list is selected.
        lblQuality.Visible = cboFiletype.SelectedIndex = 0
        cboQuality.Visible = lblQuality.Visible
    End Sub

    Private Sub btnselectAll_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles btnSelectAll.CheckedChanged
        ' Each selection radio button passes the same label and minimum combo to its own module
        ' helper, so all four modes share one pair of controls.
        selBtnAll(Me.lblSelectDownTo, Me.cboSelectMinimum, ToolTip)
    End Sub
    Private Sub btnselectRank_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles btnSelectRank.CheckedChanged
        selBtnRank(Me.lblSelectDownTo, Me.cboSelectMinimum, ToolTip)
    End Sub
    Private Sub btnselectScore_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles btnSelectScore.CheckedChanged
        selBtnScore(Me.lblSelectDownTo, Me.cboSelectMinimum, ToolTip)
    End Sub
    Private Sub btnselectTop_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles btnSelectTop.CheckedChanged
        selBtnTop(Me.lblSelectDownTo, Me.cboSelectMinimum, ToolTip)
    End Sub
    Private Sub cmdCreate_Click(sender As System.Object, e As System.EventArgs) Handles cmdCreate.Click
        With cboMaxWidth
            isInvalid(.Text, "Maximum width", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, True)
        End With
        With cboMaxHeight
            isInvalid(.Text, "Maximum height", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False)
        End With
        ' The comparison upper-cases the text first, so any mix of case such as "thb" or "Thb" is
        ' rejected as well.
        If txtFileNamePrefix.Text.ToUpper = "THB" Then
            MsgBox("The file name prefix cannot be 'THB'", MsgBoxStyle.OkOnly, My.Application.Info.Title)
            hasError = True
        End If
        ' hasError is module state; the width and height checks above do not assign it in this
        ' method.
        If Not hasError Then
            saveOptions()
            ' Entries are ranked before selection so that top-N and minimum-rank filters see them
            ' in rank order.
            clsEntry.setSortKey(New Short() {cskRank})
            entryCollection.Sort()
            Dim eList As List(Of clsEntry) = selectEntries(optHTMLISelectRank, optHTMLISelectScore, optHTMLISelectTop, parseInt(cboSelectMinimum.Text), optHTMLISeqDescending, optHTMLISeqAscending, entryCollection)
            createLargeHTMLImages(eList, cboFiletype.Text, CInt(cboQuality.Text), txtFileNamePrefix.Text, CInt(cboMaxWidth.Text), CInt(cboMaxHeight.Text), chkTLRank.Checked, chkTLScore.Checked, chkTLImageTitle.Checked, chkTLCopyright.Checked, chkTLEntrant.Checked, chkTLClub.Checked, chkOPRank.Checked, chkOPScore.Checked, chkOPCopyright.Checked, chkOPEntrant.Checked, chkOPSeqNo.Checked)
            Me.DialogResult = If(abortFlag, System.Windows.Forms.DialogResult.Cancel, System.Windows.Forms.DialogResult.OK)
            Me.Close()
        End If

    End Sub
    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        abortFlag = True
        Me.Close()
    End Sub

    Private Sub createLargeHTMLImages(ByVal eList As List(Of clsEntry), ByVal fileType As String, ByVal quality As Integer, ByVal fileNamePrefix As String, ByVal maxWidth As Integer, ByVal maxHeight As Integer, ByVal tlRank As Boolean, ByVal tlScore As Boolean, ByVal tlTitle As Boolean, ByVal tlCopyright As Boolean, ByVal tlEntrant As Boolean, ByVal tlClub As Boolean, ByVal opRank As Boolean, ByVal opScore As Boolean, ByVal opCopyright As Boolean, ByVal opEntrant As Boolean, ByVal opSeqNo As Boolean)
        Dim maxLen As String = ""
        abortFlag = False
        Me.Cursor = Cursors.WaitCursor
        For Each e As clsEntry In eList
            ' Finds the longest title line by character count, not by drawn width. The font is
            ' then fitted to that one string.
            If imageTitleLine(e, tlRank, tlScore, tlTitle, tlCopyright, tlEntrant, tlClub).Length > maxLen.Length Then
                maxLen = imageTitleLine(e, tlRank, tlScore, tlTitle, tlCopyright, tlEntrant, tlClub)
            End If
        Next
        Dim testBmp As New Bitmap(maxWidth, maxHeight)
        Dim testGr As Graphics = Graphics.FromImage(testBmp)
        Dim baseFontSize As Integer = 22
        Dim testString As SizeF
        ' Steps the bold font down one pixel at a time from 22 until the longest title fits
        ' maxWidth. If even 6 px is too wide, the loop ends with the 6 px font still in basefont.
        ' For example, a title 900 px wide at 22 px against an 800 px limit is retried at 21, 20
        ' and so on.
        Do
            If basefont IsNot Nothing Then basefont.Dispose()
            basefont = New Font(New FontFamily("Arial"), baseFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
            testString = testGr.MeasureString(maxLen, basefont)
            If testString.Width <= maxWidth Then
                Exit Do
            End If
            baseFontSize -= 1
        Loop While baseFontSize >= 6
        testGr.Dispose()
        testBmp.Dispose()

        ' The progress bar gets one step per selected entry, even when a source file is missing
        ' and no image is written.
        setProgress(pgrBar, eList.Count)
        For Each e As clsEntry In eList
            ' The number comes from the running HTMLImageIndex, which the menu sets to 1 before
            ' this screen opens. For example, prefix IMG, index 7 and jpg give
            ' IMG007.jpg. From 1000 upward the number has four digits.
            e.largeHTMLImage = fileNamePrefix & Format(HTMLImageIndex, "000") & "." & fileType
            createLargeHTMLImage(e, imageTitleLine(e, tlRank, tlScore, tlTitle, tlCopyright, tlEntrant, tlClub), imageOverprint(e, opRank, opScore, opCopyright, opEntrant), seqString(opSeqNo, HTMLImageIndex, eList.Count), New SizeF(maxWidth, maxHeight), quality * 10)
            ' The page is written to the same folder as the image and refers to it by bare file
            ' name, so the two must stay together. The entry identifier is HTML-encoded for the
            ' title; the file name in src is not.
            If createHTMLPages Then
                Dim strm As StreamWriter = Microsoft.VisualBasic.FileIO.FileSystem.OpenTextFileWriter(HTMLImageFolder & "\" & fileNamePrefix & Format(HTMLImageIndex, "000") & ".html", False)
                strm.WriteLine("<!DOCTYPE HTML PUBLIC '-//W3C//DTD HTML 4.01 Transitional//EN'>")
                strm.WriteLine("<HTML><HEAD><TITLE>" & System.Net.WebUtility.HtmlEncode(e.identifier) & "</TITLE>")
                strm.WriteLine("</HEAD><BODY bgcolor = 'black'>")
                strm.WriteLine("<P align=center><IMG src='" & e.largeHTMLImage & "'>")
                strm.WriteLine("</BODY></HTML>")
                strm.Close()
            End If
            ' Incremented after both files are named, so the image, its HTML page and its sequence
            ' text all share one number.
            HTMLImageIndex += 1
            progress(pgrBar)
            ' Processes pending UI messages so a Cancel click can set abortFlag. The batch then
            ' stops after the image that was just finished.
            Application.DoEvents()
            If abortFlag Then Exit For
        Next
        setProgress(pgrBar, 0)
        Me.Cursor = Cursors.Default
    End Sub
    Private Function imageTitleLine(er As clsEntry, tlRank As Boolean, tlScore As Boolean, tlTitle As Boolean, tlCopyright As Boolean, tlEntrant As Boolean, tlClub As Boolean) As String
        Dim s As String = ""
        With er
            If tlRank Then
                s &= .formattedRank() & " "
            End If
            If tlScore Then
                s &= .formattedScore() & " "
            End If
            If tlTitle Then
                s &= .identifier & " "
            End If
            ' "by " is added only when both the title and the entrant are shown and the title is
            ' not empty, so it never dangles.
            If tlTitle And tlEntrant And .identifier <> "" Then
                s &= "by "
            End If
            If tlCopyright Then
                s &= "©"
            End If
            If tlEntrant Then
                s &= .entrant.FullName & " "
            End If
            If tlClub Then
                ' "of " is used only when the entrant's name comes before the club.
                s &= IIf(tlEntrant, "of ", "") & .entrant.ClubName & " "
            End If
            If s.Length = 0 Then
                Return ""
            Else
                Return s.Substring(0, s.Length - 1)
            End If
        End With
    End Function
    Private Function imageOverprint(er As clsEntry, opRank As Boolean, opScore As Boolean, opCopyright As Boolean, opEntrant As Boolean) As String
        Dim s As String = ""
        With er
            If opRank Then
                s &= .formattedRank() & " "
            End If
            If opScore Then
                s &= .formattedScore() & " "
            End If
            If opCopyright Then
                s &= "©"
            End If
            If opEntrant Then
                s &= .entrant.FullName & " "
            End If
            If opCopyright Then
                s &= Now.ToString("yyyy") & " "
            End If
            If s.Length = 0 Then
                Return ""
            Else
                Return s.Substring(0, s.Length - 1)
            End If
        End With
    End Function
    ''' <summary>
    ''' With numbering on, image index 3 in a batch of 10 gives "3/10". The total is the count of
    ''' selected entries.
    ''' </summary>
    Private Function seqString(opSeqNo As Boolean, imgSeq As Integer, totalImages As Integer) As String
        If opSeqNo Then
            seqString = imgSeq & "/" & totalImages
        Else
            seqString = ""
        End If
    End Function
    ''' <summary>
    ''' Composes one output image on a canvas of exactly canvasSize. If the entry's source file does
    ''' not exist, nothing is drawn or saved and no message is shown.
    ''' </summary>
    Private Sub createLargeHTMLImage(ByVal er As clsEntry, ByVal imageTitle As String, ByVal imageOverPrint As String, ByVal seqString As String, ByVal canvasSize As SizeF, ByVal qualityPC As Integer)
        Dim srcImage As Bitmap
        Dim canvas As Bitmap
        Dim gr As Graphics
        Dim availableSize As SizeF
        Dim imageSize As SizeF
        Dim fx As Font = Nothing
        Dim top As Integer
        Dim left As Integer
        Dim fccolor As Brush
        Dim overprintLuminosity As Long
        If FileIO.FileSystem.FileExists(er.imageFilePath) Then
            canvas = New Bitmap(CInt(canvasSize.Width), CInt(canvasSize.Height))
            gr = Graphics.FromImage(canvas)
            srcImage = New Bitmap(er.imageFilePath)
            ' The picture gets the canvas height minus one line of title text, measured with the
            ' batch title font.
            availableSize = New SizeF(canvasSize.Width, canvasSize.Height - gr.MeasureString(imageTitle, basefont).Height)
            imageSize = setImageSize(srcImage, availableSize)

            Dim r As New System.Drawing.RectangleF(0, 0, canvasSize.Width, canvasSize.Height - gr.MeasureString(imageTitle, basefont).Height)
            Dim sf As New System.Drawing.StringFormat
            sf.Alignment = StringAlignment.Center
            gr.DrawString(imageTitle, basefont, Brushes.White, r, sf) '   place the image title

            If srcImage.HorizontalResolution > 0 Then canvas.SetResolution(srcImage.HorizontalResolution, srcImage.VerticalResolution)
            ' Centres the picture inside the area below the title. With an 800x600 canvas, a 26 px
            ' title, an available height of 574 and a 700x500 picture, top is 26 + 37 = 63 and
            ' left is 50.
            top = gr.MeasureString(imageTitle, basefont).Height + (availableSize.Height - imageSize.Height) / 2  '  centre the image in the area below the title
            left = (canvasSize.Width - imageSize.Width) / 2
            gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            gr.DrawImage(srcImage, left, top, CInt(imageSize.Width), CInt(imageSize.Height))
            If imageOverPrint <> "" Then
                ' The overprint font shrinks from 14 px toward 6 px until the text fits the drawn
                ' picture's width, not the canvas width.
                Dim fsize As Integer = 14   '   starting font size
                Do
                    If fx IsNot Nothing Then fx.Dispose()
                    fx = New System.Drawing.Font(New FontFamily("Arial"), fsize, FontStyle.Regular, GraphicsUnit.Pixel)
                    If gr.MeasureString(imageOverPrint, fx).Width <= imageSize.Width Then
                        Exit Do
                    End If
                    fsize -= 1
                Loop While fsize >= 6
                overprintLuminosity = 0
                'Measure the overprint area and calculate luminosity
                For x As Integer = 1 To gr.MeasureString(imageOverPrint, fx).Width
                    For y As Integer = 1 To gr.MeasureString(imageOverPrint, fx).Height
                        Dim fcolor As Color = canvas.GetPixel(left + 49 + x, CInt(top + imageSize.Height - 51 + y))
                        overprintLuminosity += (CInt(fcolor.R) + fcolor.G + fcolor.B)
                    Next
                Next
                fccolor = Brushes.White
                ' The average per pixel ranges from 0 to 765. Above 630, which is roughly every
                ' channel at 210, the background counts as light and the text is drawn in black;
                ' otherwise it is white.
                If (overprintLuminosity / (gr.MeasureString(imageOverPrint, fx).Width * gr.MeasureString(imageOverPrint, fx).Height)) > 630 Then
                    fccolor = Brushes.Black
                End If
                gr.DrawString(imageOverPrint, fx, fccolor, left + 50, top + imageSize.Height - 50)
                fx.Dispose()
            End If
            If seqString <> "" Then
                ' The sequence number is drawn in 10 px white text, right-aligned at the bottom
                ' edge of the canvas.
                Dim fs As Font = New System.Drawing.Font(New FontFamily("Arial"), 10, FontStyle.Regular, GraphicsUnit.Pixel)
                Dim maxWidth As Single = gr.MeasureString(seqString & "A", fs).Width
                Dim r2 As New System.Drawing.RectangleF(0, canvasSize.Height - gr.MeasureString(seqString, fs).Height, canvasSize.Width, canvasSize.Height - gr.MeasureString(seqString, fs).Height)
                Dim sf2 As New System.Drawing.StringFormat
                sf2.Alignment = StringAlignment.Far
                gr.DrawString(seqString, fs, Brushes.White, r2, sf2) '   place the seq number
                fs.Dispose()
            End If
            gr.Dispose()
            ' Path.Combine, as Bitmap.Save under Mono takes a backslash as part of the file name.
            Dim destPath As String = Path.Combine(HTMLImageFolder, er.largeHTMLImage)
            Dim encoderParams As System.Drawing.Imaging.EncoderParameters = Nothing
            ' Only JPEG output gets a quality parameter. qualityPC is the combo value times ten,
            ' so a quality of 8 is saved as 80. Other formats are saved with no encoder
            ' parameters.
            If isJpeg(destPath) Then
                encoderParams = New System.Drawing.Imaging.EncoderParameters(1)
                Dim Encdr As System.Drawing.Imaging.Encoder = System.Drawing.Imaging.Encoder.Quality
                encoderParams.Param(0) = New System.Drawing.Imaging.EncoderParameter(Encdr, qualityPC)
            End If
            Try
                ' A save failure is reported in a message box and the batch carries on with the
                ' next entry.
                If FileIO.FileSystem.FileExists(destPath) Then
                    '   destination pre-exists, so delete it.
                    FileIO.FileSystem.DeleteFile(destPath)
                End If
                canvas.Save(destPath, getCodec(destPath.ToLower), encoderParams)
            Catch ex As Exception
                MsgBox("Error creating " & destPath & vbCr & ex.Message)
            End Try

            srcImage.Dispose()
            canvas.Dispose()
        End If
    End Sub


    Private Sub setToolTips()
        ' Set up the ToolTip text for the object.
        ToolTip.SetToolTip(lblFormat, "Select the format for the output images")
        ToolTip.SetToolTip(lblPrefix, "Images will be named 001, 002 etc. You can provide a prefix - eg. IMG001,IMG002")
        ToolTip.SetToolTip(lblImageDimension, "Select or type the maximum dimensions of the resulting images in pixels")
        ToolTip.SetToolTip(grpTitleLine, "Check the elements you would line written above the image")
        ToolTip.SetToolTip(grpOP, "Check the elements you would line overprinted on the image")
        ToolTip.SetToolTip(grpSelect, "Select which entries you want to include")
        ToolTip.SetToolTip(grpSequence, "Select the sequence in which you want the images produced")
    End Sub
    Private Sub lnkAboutThisPage_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub

    Private Sub setDefaults()
        '         HTML output defaults
        setIndex(cboFiletype, optHTMLFiletype)
        setIndex(cboQuality, optHTMLQuality)
        txtFileNamePrefix.Text = optHTMLFileNamePrefix
        setIndex(cboMaxWidth, optHTMLMaxWidth)
        setIndex(cboMaxHeight, optHTMLMaxHeight)
        chkTLRank.Checked = optHTMLTLRank
        chkTLScore.Checked = optHTMLTLScore
        chkTLCopyright.Checked = optHTMLTLCopyright
        chkTLEntrant.Checked = optHTMLTLEntrant
        chkTLImageTitle.Checked = optHTMLTLImageTitle
        chkTLClub.Checked = optHTMLTLClub
        chkOPRank.Checked = optHTMLOPRank
        chkOPScore.Checked = optHTMLOPScore
        chkOPCopyright.Checked = optHTMLOPCopyright
        chkOPEntrant.Checked = optHTMLOPEntrant
        chkOPSeqNo.Checked = optHTMLOPSeqNo
        btnSelectAll.Checked = optHTMLISelectAll
        btnSelectRank.Checked = optHTMLISelectRank
        btnSelectScore.Checked = optHTMLISelectScore
        btnSelectTop.Checked = optHTMLISelectTop > 0
        ' optHTMLISelectTop stores the combo index plus one, with 0 meaning top-N is off. An index
        ' of 4 is saved as 5 and restored as 4. A 0 restores to -1, which leaves the combo with no
        ' selection.
        setIndex(cboSelectMinimum, optHTMLISelectTop - 1)
        btnSeqDescending.Checked = optHTMLISeqDescending
        btnSeqAscending.Checked = optHTMLISeqAscending
        btnSeqAsShown.Checked = optHTMLISeqAsShown
    End Sub
    ''' <summary>
    ''' An index beyond the last item falls back to the first item. When the combo has no items, or
    ''' for values such as -1, the value is assigned as given.
    ''' </summary>
    Private Sub setIndex(ByVal cbo As ComboBox, ByVal val As Integer)
        If cbo.Items.Count > 0 Then
            If val > cbo.Items.Count - 1 Then
                cbo.SelectedIndex = 0
                Exit Sub
            End If
        End If
        cbo.SelectedIndex = val
    End Sub

    Private Sub saveOptions()
        ' Combos are saved as selected indexes, to pair with setIndex in setDefaults.
        optHTMLFiletype = cboFiletype.SelectedIndex
        optHTMLQuality = cboQuality.SelectedIndex
        optHTMLFileNamePrefix = txtFileNamePrefix.Text
        optHTMLMaxWidth = cboMaxWidth.SelectedIndex
        optHTMLMaxHeight = cboMaxHeight.SelectedIndex
        optHTMLTLRank = chkTLRank.Checked
        optHTMLTLScore = chkTLScore.Checked
        optHTMLTLCopyright = chkTLCopyright.Checked
        optHTMLTLEntrant = chkTLEntrant.Checked
        optHTMLTLImageTitle = chkTLImageTitle.Checked
        optHTMLTLClub = chkTLClub.Checked
        optHTMLOPRank = chkOPRank.Checked
        optHTMLOPScore = chkOPScore.Checked
        optHTMLOPCopyright = chkOPCopyright.Checked
        optHTMLOPEntrant = chkOPEntrant.Checked
        optHTMLOPSeqNo = chkOPSeqNo.Checked
        optHTMLISelectAll = btnSelectAll.Checked
        optHTMLISelectRank = btnSelectRank.Checked
        optHTMLISelectScore = btnSelectScore.Checked
        optHTMLISelectTop = IIf(btnSelectTop.Checked, cboSelectMinimum.SelectedIndex + 1, 0)
        optHTMLISeqDescending = btnSeqDescending.Checked
        optHTMLISeqAscending = btnSeqAscending.Checked
        optHTMLISeqAsShown = btnSeqAsShown.Checked
    End Sub
End Class

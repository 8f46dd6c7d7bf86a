' A Windows Forms dialog that exports a chosen set of competition entries as image files, each
' named from up to five user-chosen elements and separators, and can also build an HTML index page
' plus a linked gallery of per-image pages with thumbnails. Load restores the saved options.
' Publish validates the naming and picks a folder. In gallery mode publishHTML writes the index
' page and rebuilds imgEntries in page order; otherwise imgEntries is sorted by the chosen
' sequence. publishImages then calls createImage once per entry. The abort flag, the shared
' overwrite answer, HTMLtemplate and htmlIndexSpecForm are shared across these steps, and
' makeGallery must be set before the form loads.
Option Compare Text
Imports System.ComponentModel
Imports System.IO
Imports System.Net

Imports LaMarvin.Windows.Forms

Public Class frmPublishImages
    ''' <summary>
    ''' Set by Cancel, by checkOverwrite when the user cancels the overwrite prompt, and by the
    ''' image and thumbnail error dialogs. publishImages resets it at the start of a run and leaves
    ''' its loop after the entry during which it became True.
    ''' </summary>
    Private abort As Boolean = False
    Public selectAwdCandidates As Boolean = False
    ''' <summary>
    ''' Holds the text of galleryTemplate.htm, which cmdPublish_Click reads before publishImages
    ''' runs. createImage copies it for each image and fills in its % placeholders, so in gallery
    ''' mode it must be loaded first.
    ''' </summary>
    Private HTMLtemplate As String = ""
    ''' <summary>
    ''' Created and shown only in gallery mode. Its checkboxes and thumbnail size drive the column
    ''' choices in the HTML writers and the thumbnail width, so those methods run only after
    ''' cmdPublish_Click has created it.
    ''' </summary>
    Private htmlIndexSpecForm As frmHTMLindexSpec
    ''' <summary>
    ''' Load reads the backing field to choose which panel to show, so this must be set before the
    ''' form is shown. Every later method also tests _makeGallery, so the value chooses gallery or
    ''' plain output for the whole run.
    ''' </summary>
    Public WriteOnly Property makeGallery As Boolean
        Set(value As Boolean)
            _makeGallery = Value
        End Set
    End Property
    Dim _makeGallery As Boolean = False
    ''' <summary>
    ''' Filled by the caller with the entries to publish. cmdPublish_Click sorts it in plain mode,
    ''' and publishHTML clears and refills it in gallery mode, so after publishing its order is the
    ''' order in which images and pages were written.
    ''' </summary>
    Public Property imgEntries As New List(Of clsEntry)
    ''' <summary>
    ''' Remembers the answer to the overwrite prompt for the rest of a run. 0 means the user has not
    ''' been asked yet, 1 means replace existing files, and 2 means keep them and save under
    ''' suffixed names. publishImages resets it to 0.
    ''' </summary>
    Private overwrite As Integer = 0

    ''' <summary>
    ''' optReportFNelements holds five combo indexes separated by commas, e.g. "1,6,0,0,0" selects
    ''' Entry ID then Title. optReportFNseps holds five separators joined by "|". Each combo is
    ''' filled by setElemCbo before its index is set, because an index only exists once the items
    ''' are there.
    ''' </summary>
    Private Sub frmPublishImages_Load(sender As Object, e As EventArgs) Handles Me.Load
        cboFiletype.SelectedIndex = 0
        cboQuality.SelectedIndex = 0
        chkWatermark.Checked = optPublishWatermark
        chkExif.Checked = optPublishExif
        ' The saved element string must hold at least five integers, each a valid index into the
        ' 15 items that setElemCbo adds.
        Dim vElem() As String = optReportFNelements.Split(CChar(","))
        setElemCbo(cboElement1)
        cboElement1.SelectedIndex = CInt(vElem(0))
        setElemCbo(cboElement2)
        cboElement2.SelectedIndex = CInt(vElem(1))
        setElemCbo(cboElement3)
        cboElement3.SelectedIndex = CInt(vElem(2))
        setElemCbo(cboElement4)
        cboElement4.SelectedIndex = CInt(vElem(3))
        setElemCbo(cboElement5)
        cboElement5.SelectedIndex = CInt(vElem(4))
        Dim squishedSeps As String = optReportFNseps
        ' Only the separators actually present are copied, so a shorter saved string leaves the
        ' later separator boxes as they were.
        Dim sep() As String = squishedSeps.Split(CChar("|"))
        If sep.Length > 0 Then txtSep1.Text = sep(0)
        If sep.Length > 1 Then txtSep2.Text = sep(1)
        If sep.Length > 2 Then txtSep3.Text = sep(2)
        If sep.Length > 3 Then txtSep4.Text = sep(3)
        If sep.Length > 4 Then txtSep5.Text = sep(4)
        ' A saved maximum of 0 means "use the projector resolution". For example,
        ' optPublishMaxWidth = 0 with a projector width of 1920 shows 1920.
        txtMaxWidth.Text = CStr(IIf(optPublishMaxWidth = 0, currComp.ProjectorResolutionX, optPublishMaxWidth))
        txtMaxHeight.Text = CStr(IIf(optPublishMaxHeight = 0, currComp.ProjectorResolutionY, optPublishMaxHeight))
        ' Award lists sorted later, including er.AwardList in createImage, use the award sequence key.
        clsAward.setSortKey({cskAwardSeq})
        ' Only plain mode fills the DPI box, restores the sequence choice and shows the sequence
        ' panel. Gallery output takes its order from publishHTML instead.
        If _makeGallery Then
            pnlGallery.Visible = True
        Else
            txtDPI.Text = optPublishDPI.ToString
            ' The codes 0 to 4 stand for score, ID, name, file name and sequence number, the same
            ' mapping that gatherOptions writes back.
            Select Case optPublishSeq
                Case 0
                    btnSeqScore.Checked = True
                Case 1
                    btnSeqID.Checked = True
                Case 2
                    btnSeqName.Checked = True
                Case 3
                    btnSeqFileName.Checked = True
                Case 4
                    btnSeqSeqNo.Checked = True
            End Select
            pnlSequence.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Closing through here skips gatherOptions, so nothing typed into the form is saved.
    ''' </summary>
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        abort = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Previews the naming without writing any files. For each medium with images, it shows the
    ''' name built for the first entry of the first class that has entries. Exit For leaves only the
    ''' class loop, so one sample appears for each such medium.
    ''' </summary>
    Private Sub Test_Click(sender As Object, e As EventArgs) Handles Test.Click
        If elementsValid() Then
            Dim foundComp As Boolean = False
            For Each medium As clsMedium In currComp.MediumList
                If medium.hasImages Then
                    For Each compClass As clsClass In medium.ClassList
                        If compClass.compEntries.Count > 0 Then
                            foundComp = True
                            MsgBox(getExportFileName(compClass.compEntries(0), cboFiletype.Text, 20), MsgBoxStyle.OkOnly, My.Application.Info.Title)
                            Exit For
                        End If
                    Next
                End If
            Next
            If Not foundComp Then
                MsgBox("There are no entries in this competition", MsgBoxStyle.OkOnly, appTitle)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The steps run in this order: validate the name elements, ask the space-separator question,
    ''' collect the gallery settings, choose and check the folder, order the entries (or write the
    ''' index), then write the images and save the options. Any early Exit Sub leaves the form open
    ''' with the options unsaved.
    ''' </summary>
    Private Sub cmdPublish_Click(sender As Object, e As EventArgs) Handles cmdPublish.Click
        If elementsValid() Then
            If _imgEntries.Count = 0 Then
                MsgBox("No entries were selected", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End If

            '   Start processing
            getExportFileName(_imgEntries.Item(0), cboFiletype.Text, 20)
            If _makeGallery Then
                htmlIndexSpecForm = New frmHTMLindexSpec
                If htmlIndexSpecForm.ShowDialog() = DialogResult.Cancel Then Exit Sub
                ' hasError is a shared flag. It is cleared here, then set if any of the three
                ' checked template files is missing.
                hasError = False
                If Not FileIO.FileSystem.FileExists(Path.Combine(Application.StartupPath, "GalleryTemplates/gallery.js")) Then hasError = True
                If Not FileIO.FileSystem.FileExists(Path.Combine(Application.StartupPath, "GalleryTemplates/gallery.css")) Then hasError = True
                If Not FileIO.FileSystem.FileExists(Path.Combine(Application.StartupPath, "GalleryTemplates/galleryTemplate.htm")) Then hasError = True
                If hasError Then
                    MsgBox("The gallery template files are missing from the application directory", MsgBoxStyle.OkOnly, appTitle)
                    Exit Sub
                End If
                ' Offers watermark and EXIF only for images at least 600 pixels wide when the
                ' watermark is off. For example, a width of 1024 prompts and 400 does not. The
                ' watermark is still applied only while chkWatermark is enabled, which happens for
                ' widths above 500.
                If Not chkWatermark.Checked AndAlso parseInt(txtMaxWidth.Text) >= 600 AndAlso
                        MsgBox("If you are publishing to the Web, do you want to watermark the images and add EXIF data to help prevent theft?",
                        MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                    chkWatermark.Checked = True
                    chkExif.Checked = True
                End If
            End If

            If btnSeqFileName.Checked Then ' assign file names in order so they are in numerical order
                ' An empty ext makes the stored name end in a bare ".". The name serves only as
                ' the sort value for the file-name sequence.
                For Each er As clsEntry In _imgEntries
                    ' The stored name is the value that the cskExportFileName sort below uses.
                    er.exportFileName = getExportFileName(er, "")
                Next
            End If

            Dim folder As String = getFolder("Select a folder for the images and HTML", True)
            ' An empty folder means the selection was abandoned, so the publish ends with nothing
            ' written.
            If folder = "" Then Exit Sub
            ' A backslash is added so that the chosen path matches ImageFolder's
            ' trailing-backslash form. Option Compare Text makes the comparison ignore case, so
            ' "c:\comp\images" also matches "C:\Comp\Images\".
            If folder & "\" = currComp.ImageFolder Then
                MsgBox("You cannot store the images in your exhibition image folder", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            ' currClass comes from the first entry only. The HTML writers use its hasScores,
            ' hasAwards and medium for every row, so the table columns follow that class.
            currClass = _imgEntries.Item(0).compClass
            'only sort by entry order if no awards otherwise award sequence is preserved
            If _makeGallery Then
                ' The gallery layout is Images for the published files, Thumbnails for the
                ' thumbnails, and Gallery for the per-image pages, scripts, styles and buttons.
                ' The pages reach the other folders by relative paths. CopyFile and CopyDirectory
                ' with True replace any template files left from an earlier run.
                Dim imgFolder As String = Path.Combine(folder, "Images")
                If Not FileIO.FileSystem.DirectoryExists(imgFolder) Then FileIO.FileSystem.CreateDirectory(imgFolder)
                Dim galleryFolder As String = Path.Combine(folder, "Gallery")
                If Not FileIO.FileSystem.DirectoryExists(galleryFolder) Then FileIO.FileSystem.CreateDirectory(galleryFolder)
                Dim thumbFolder As String = Path.Combine(folder, "Thumbnails")
                If Not FileIO.FileSystem.DirectoryExists(thumbFolder) Then FileIO.FileSystem.CreateDirectory(thumbFolder)
                FileIO.FileSystem.CopyFile(Path.Combine(Application.StartupPath, "GalleryTemplates/gallery.js"), Path.Combine(galleryFolder, "gallery.js"), True)
                FileIO.FileSystem.CopyFile(Path.Combine(Application.StartupPath, "GalleryTemplates/gallery.css"), Path.Combine(galleryFolder, "gallery.css"), True)
                FileIO.FileSystem.CopyFile(Path.Combine(Application.StartupPath, "GalleryTemplates/index.css"), Path.Combine(galleryFolder, "index.css"), True)
                FileIO.FileSystem.CopyDirectory(Path.Combine(Application.StartupPath, "GalleryTemplates/Buttons"), Path.Combine(galleryFolder, "Buttons"), True)
                HTMLtemplate = FileIO.FileSystem.ReadAllText(Path.Combine(Application.StartupPath, "GalleryTemplates/galleryTemplate.htm"))
                ' publishHTML clears _imgEntries and refills it in index-page order (awards first,
                ' then accepted entries), keeping only entries with an image file name.
                ' publishImages then walks that list, so image numbering and the
                ' back/forward links follow the index page.
                publishHTML(folder)
                ' The group ranking page is written only for interclub competitions, next to the
                ' index page.
                If currComp.IsInterclub Then
                    publishInterGroup(folder)
                End If
            Else
                ' For the score sequence, the award order is used whenever the class has awards,
                ' otherwise the score. Only this choice reverses the list after sorting; the other
                ' keys keep Sort's order.
                If btnSeqScore.Checked Then
                    clsEntry.setSortKey({CShort(IIf(currClass.hasAwards, cskAwardSeq, cskScore))})
                    _imgEntries.Sort()
                    _imgEntries.Reverse()
                Else
                    If btnSeqID.Checked Then
                        clsEntry.setSortKey({cskID})
                    ElseIf btnSeqName.Checked Then
                        clsEntry.setSortKey({cskEntrantName})
                    ElseIf btnSeqSeqNo.Checked Then
                        clsEntry.setSortKey({cskSeqNo})
                    Else
                        clsEntry.setSortKey({cskExportFileName})
                    End If
                    _imgEntries.Sort()

                End If
            End If
            ' Index-only skips all image, thumbnail and gallery page output, but the index page
            ' written above stays. The options are saved only after a publish that gets this far.
            If Not chkIndexOnly.Checked Then publishImages(folder)
            gatherOptions()
            Me.Cursor = Cursors.Default
            Me.Close()
        End If
    End Sub

    Private Sub cboFiletype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFiletype.SelectedIndexChanged
        ' The quality box applies only to the first file type. createImage reads cboQuality only
        ' when the save path is a JPEG.
        lblQuality.Visible = (cboFiletype.SelectedIndex = 0)
        cboQuality.Visible = lblQuality.Visible
    End Sub

    Private Sub txtMaxWidth_Validating(sender As Object, e As CancelEventArgs) Handles txtMaxWidth.Validating
        ' A failed check cancels the focus change. A valid width also enables the watermark box
        ' for widths above 500, e.g. 501 enables it and 500 does not.
        If isInvalid(txtMaxWidth.Text, "Maximum width", True, , , 100) Then
            e.Cancel = True
        Else
            chkWatermark.Enabled = (Integer.Parse(txtMaxWidth.Text) > 500)
        End If
    End Sub

    Private Sub txtMaxHeight_Validating(sender As Object, e As CancelEventArgs) Handles txtMaxHeight.Validating
        e.Cancel = isInvalid(txtMaxHeight.Text, "Maximum height", True, , , 100)
    End Sub

    Private Sub txtdpi_Validating(sender As Object, e As CancelEventArgs) Handles txtDPI.Validating
        e.Cancel = isInvalid(txtDPI.Text, "dpi", True, , , 72)
    End Sub

    ''' <summary>
    ''' Writes the index page, named after the competition, into toFolder. It builds an awarded list
    ''' and an accepted list from _imgEntries, writes their rows, and refills _imgEntries in the
    ''' same order so that publishImages numbers and links images as the page lists them. The
    ''' gallery redirect page is added afterwards.
    ''' </summary>
    Private Sub publishHTML(toFolder As String)
        If _imgEntries.Count = 0 Then
            MsgBox("No entries selected", MsgBoxStyle.Exclamation, appTitle)
            Exit Sub
        End If
        Dim fileName As String = toFolder & "\" & getLegalFileName(currComp.Name) & ".htm"
        Dim txf As TextWriter = Nothing
        ' Repeats the open until it succeeds or the user picks Cancel. Cancel returns with no page
        ' written and _imgEntries unchanged.
        Do
            Try
                txf = FileIO.FileSystem.OpenTextFileWriter(fileName, False, System.Text.Encoding.UTF8)
                Exit Do
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel, appTitle) = MsgBoxResult.Cancel Then Exit Sub
            End Try
        Loop

        Dim galFile As String = ""
        ' galFile only marks that a gallery is being built; below, it is used just as a non-empty
        ' test before the redirect page is written.
        If _makeGallery Then
            Dim er As clsEntry = _imgEntries.Item(0)
            galFile = "./Gallery/" & getExportFileName(er, ".htm", toFolder.Length, True)
        End If

        ' These shared settings control how acceptedList.Sort orders the accepted entries, so they
        ' must be set before that sort.
        clsAcceptedEntry.byCountry = chkByCountry.Checked
        clsAcceptedEntry.ukFirst = chkUKFirst.Checked
        Dim acceptedList As New List(Of clsAcceptedEntry)
        Dim awardedList As New List(Of clsAwardedEntry)
        ' An awarded entry goes only into awardedList. An entry without an award goes into
        ' acceptedList if it was accepted, or always when the competition is not an exhibition. In
        ' an exhibition, entries that were neither awarded nor accepted are left out of the page
        ' and, once _imgEntries is cleared below, out of the images too.
        For Each er As clsEntry In _imgEntries
            If er.hasAward Then
                awardedList.Add(New clsAwardedEntry(er))
            ElseIf er.IsAccepted Or Not appIsExhibition Then
                acceptedList.Add(New clsAcceptedEntry(er))
            End If
        Next
        ' Both lists can be empty only in an exhibition where nothing was awarded or accepted.
        ' Then every entry gets a row and _imgEntries keeps its caller-given order.
        If acceptedList.Count = 0 And awardedList.Count = 0 Then
            ' no awards, acceptances or exhibition - just images. Ignore unaccepted.
            writeHeader(txf, _imgEntries.Item(0))
            writeAccHeader(txf)
            For Each er As clsEntry In _imgEntries
                writeAccEntryLine(er, txf)
            Next
        Else
            awardedList.Sort()
            ' Clearing and re-adding gives _imgEntries the page order and drops entries without an
            ' image file name, which therefore get no published image.
            _imgEntries.Clear()
            If awardedList.Count > 0 Then
                writeHeader(txf, awardedList.Item(0).er)
                ' When the award column is off or the class has no awards, the awarded entries are
                ' moved into acceptedList and sorted together with the accepted ones, so no
                ' separate awards table appears.
                If htmlIndexSpecForm.chkAward.Checked AndAlso currClass.hasAwards Then
                    ' awardSpan is the number of award-table columns, used as the colspan of the
                    ' "Accepted entries" heading row.
                    Dim awardSpan As Integer = writeAwardHeader(txf)
                    For Each awardedEntry As clsAwardedEntry In awardedList
                        writeAwdEntryLine(awardedEntry.er, txf)
                        If awardedEntry.er.ImageFileName <> "" Then _imgEntries.Add(awardedEntry.er)
                    Next
                    ' Add row to write heading to accepted list
                    txf.WriteLine("<tr><td colspan='" & awardSpan & "' align='center'><span style='font-weight:bold;font-size:large'>Accepted entries</span></td></tr>")
                Else
                    For Each awardedEntry As clsAwardedEntry In awardedList
                        acceptedList.Add(New clsAcceptedEntry(awardedEntry.er))
                    Next
                End If
            End If
            acceptedList.Sort()
            ' continue writing <tr> lines without reprinting header. If acceptedList is empty, header will have already been written.
            writeAccHeader(txf)
            Dim lastCountry As String = ""
            For Each awards As clsAcceptedEntry In acceptedList
                ' When grouping by country with the country column chosen, a country heading row
                ' is inserted each time the country changes. writeAccHeader and writeAccEntryLine
                ' then leave out the per-row country cell.
                If awards.country <> lastCountry AndAlso chkByCountry.Checked AndAlso htmlIndexSpecForm.chkCountry.Checked Then
                    txf.WriteLine("<tr><td colspan='3'><b>" & WebUtility.HtmlEncode(awards.er.entrant.Country.ToUpper) & "</b></td></tr>")
                    lastCountry = awards.country
                End If
                writeAccEntryLine(awards.er, txf)
                If awards.er.ImageFileName <> "" Then _imgEntries.Add(awards.er)
            Next
        End If
        writeFooter(txf)
        txf.Close()

        ' Writes a small redirect page, <competition>_Gallery.htm, whose onload goes to the first
        ' gallery page. Single quotes in the name are escaped because it sits inside a quoted
        ' JavaScript string.
        If galFile <> "" AndAlso _imgEntries.Count > 0 Then
            fileName = toFolder & "\" & getLegalFileName(currComp.Name) & "_Gallery.htm"
            txf = FileIO.FileSystem.OpenTextFileWriter(fileName, False, System.Text.Encoding.UTF8)
            txf.WriteLine("<!DOCTYPE HTML PUBLIC '-//W3C//DTD HTML 4.01 Transitional//EN'>")
            txf.WriteLine("<html><head><title>" & currComp.DisplayName & "</title></head>")
            txf.WriteLine("<body onload=""window.location.href='./Gallery/" & getExportFileName(_imgEntries(0), ".htm").Replace("'", "\'") & "'"">")
            txf.WriteLine("</body></html>")
            txf.Close()
        End If

    End Sub

    ''' <summary>
    ''' Opens the index page and links to the gallery page of the given entry, which is the first
    ''' entry of the page's first list.
    ''' </summary>
    Private Sub writeHeader(txf As TextWriter, er As clsEntry)
        ' Intentionally use single quotes to avoid the need to do special character replacement
        txf.WriteLine("<!DOCTYPE HTML PUBLIC '-//W3C//DTD HTML 4.01 Transitional//EN'>")
        txf.WriteLine("<html><head><title>" & currComp.DisplayName & "</title>")
        txf.WriteLine("<link rel='stylesheet' href='./Gallery/index.css' type='text/css' /> ")
        txf.WriteLine("</head><body style='font-family:" & optPrintFontFamily & ";font-size:" & optPrintFontSize & "pt;'>")
        txf.WriteLine("<p align='center'><span class='info'>")
        txf.WriteLine("<br />Click an image thumbnail to view the image on the full screen")
        txf.WriteLine("<br />Click <a href='./Gallery/" & getExportFileName(er, ".htm", 20, True) & "'>here</a> to view a gallery of images")
        txf.WriteLine("</span></p>")
    End Sub

    ''' <summary>
    ''' Returns the column count, starting at 1 for the blank first column. For example, with ID,
    ''' Entrant and Title checked it returns 4. writeAwdEntryLine applies the same conditions in the
    ''' same order, so each row lines up with these headings.
    ''' </summary>
    Private Function writeAwardHeader(txf As TextWriter) As Integer
        ' Columns are empty strings but ensure balanced width images
        ' Intentionally use single quotes to avoid the need to do special character replacement
        '           Widths must be integers to ensure uniform column widths
        Dim cols As Integer = 1
        With htmlIndexSpecForm
            txf.WriteLine("<p align='center'><table border='0' cellspacing='5' cellpadding='5'>")
            txf.WriteLine("<tr>")
            txf.WriteLine("<th width='60'>&nbsp;</th>")
            If .chkEntryID.Checked Then txf.WriteLine("<th width='60'>ID</th>") : cols += 1
            If .chkName.Checked Then txf.WriteLine("<th width='200'>Entrant</th>") : cols += 1
            If .chkTitle.Checked Then txf.WriteLine("<th width='300'>Title</th>") : cols += 1
            If .chkCountry.Checked Then txf.WriteLine("<th width='100'>Country</th>") : cols += 1
            If .chkScore.Checked AndAlso currClass.hasScores Then txf.WriteLine("<th width='60'>Score</th>") : cols += 1
            If .chkAward.Checked AndAlso currClass.hasAwards Then txf.WriteLine("<th width='200'>Awards</th>") : cols += 1
            If .chkThumb.Checked AndAlso currClass.medium.hasImages Then txf.WriteLine("<th width='" & .txtThumbsize.Text & "'>Image</th>") : cols += 1
            txf.WriteLine("</tr>")
        End With
        Return cols
    End Function
    ''' <summary>
    ''' Writes one row of the awards table. The thumbnail cell links to ./Gallery/&lt;name&gt;.htm
    ''' and shows ./Thumbnails/&lt;name&gt;_thumb.png, using the same base name that createImage and
    ''' makeThumbnail use when they write those files.
    ''' </summary>
    Private Sub writeAwdEntryLine(er As clsEntry, txf As TextWriter)
        With htmlIndexSpecForm
            txf.WriteLine("<tr><td>&nbsp;</td>")
            If .chkEntryID.Checked Then txf.WriteLine("<td align=right>" & er.ID & "</td>")
            If .chkName.Checked Then
                If .chkHonours.Checked Then
                    txf.WriteLine("<td>" & WebUtility.HtmlEncode(er.entrant.FullName))
                Else
                    txf.WriteLine("<td>" & WebUtility.HtmlEncode(er.entrant.ShortName) & "</td>")
                End If
            End If
            If .chkTitle.Checked Then txf.WriteLine("<td>" & WebUtility.HtmlEncode(er.identifier) & "</td>")
            If .chkCountry.Checked Then txf.WriteLine("<td>" & WebUtility.HtmlEncode(er.entrant.Country) & "</td>")
            If .chkScore.Checked AndAlso currClass.hasScores Then txf.WriteLine("<td align=right>" & er.Score & "</td>")
            If .chkAward.Checked AndAlso currClass.hasAwards Then txf.WriteLine("<td>" & er.awardString & "</td>")
            If .chkThumb.Checked AndAlso currClass.medium.hasImages Then
                Dim fNoExt As String = Path.GetFileNameWithoutExtension(getExportFileName(er, cboFiletype.Text))
                txf.WriteLine("<td><a href='./Gallery/" & fNoExt & ".htm'><img src='./Thumbnails/" & fNoExt & "_thumb.png' width=" & .txtThumbsize.Text & " class='thumb'></a></td>")
            End If
            txf.WriteLine("</tr>")
        End With
    End Sub

    ''' <summary>
    ''' Unlike the award table, this has no Awards column, and it leaves out Country when entries
    ''' are grouped by country, because the country is then shown as a heading row.
    ''' </summary>
    Private Sub writeAccHeader(txf As TextWriter)
        With htmlIndexSpecForm
            txf.WriteLine("<p align='center'><table border='0' cellspacing='5' cellpadding='5'>")
            txf.WriteLine("<tr>")
            txf.WriteLine("<th width='60'>&nbsp;</th>")
            If .chkEntryID.Checked Then txf.WriteLine("<th width='60'>ID</th>")
            If .chkName.Checked Then txf.WriteLine("<th width='200'>Entrant</th>")
            If .chkTitle.Checked Then txf.WriteLine("<th width='300'>Title</th>")
            If Not chkByCountry.Checked And .chkCountry.Checked Then txf.WriteLine("<th width='100'>Country</th>")
            If .chkScore.Checked AndAlso currClass.hasScores Then txf.WriteLine("<th width='60'>Score</th>")
            If .chkThumb.Checked AndAlso currClass.medium.hasImages Then txf.WriteLine("<th width='" & .txtThumbsize.Text & "'>Image</th>")
            txf.WriteLine("</tr>")
        End With
    End Sub
    ''' <summary>
    ''' Must apply the same conditions as writeAccHeader, in the same order, so each cell sits under
    ''' its heading.
    ''' </summary>
    Private Sub writeAccEntryLine(er As clsEntry, txf As TextWriter)
        With htmlIndexSpecForm
            txf.WriteLine("<tr><td>&nbsp;</td>")
            If .chkEntryID.Checked Then txf.WriteLine("<td align=right>" & er.ID & "</td>")
            If .chkName.Checked Then
                If .chkHonours.Checked Then
                    txf.WriteLine("<td>" & WebUtility.HtmlEncode(er.entrant.FullName))
                Else
                    txf.WriteLine("<td>" & WebUtility.HtmlEncode(er.entrant.ShortName) & "</td>")
                End If
            End If
            If .chkTitle.Checked Then txf.WriteLine("<td>" & WebUtility.HtmlEncode(er.identifier) & "</td>")
            If Not chkByCountry.Checked And .chkCountry.Checked Then txf.WriteLine("<td>" & WebUtility.HtmlEncode(er.entrant.Country) & "</td>")
            If .chkScore.Checked AndAlso currClass.hasScores Then txf.WriteLine("<td align=right>" & er.Score & "</td>")
            If .chkThumb.Checked AndAlso currClass.medium.hasImages Then
                Dim fNoExt As String = Path.GetFileNameWithoutExtension(getExportFileName(er, cboFiletype.Text))
                txf.WriteLine("<td><a href='./Gallery/" & fNoExt & ".htm'><img src='./Thumbnails/" & fNoExt & "_thumb.png' width=" & .txtThumbsize.Text & " class='thumb'></a></td>")
            End If
            txf.WriteLine("</tr>")
        End With
    End Sub

    Private Sub writeFooter(txf As TextWriter)
        txf.WriteLine("</table></p>")
        txf.WriteLine("</body></html>")
    End Sub

    ''' <summary>
    ''' Resets abort and the overwrite answer so that each run asks afresh. It then publishes the
    ''' entries in their current list order; the index i gives each gallery page its position and
    ''' its back and forward neighbours.
    ''' </summary>
    Private Sub publishImages(toFolder As String)
        setProgress(pgrBar, _imgEntries.Count)
        abort = False
        overwrite = 0
        baseFont = New Font("Arial", 14)
        For i As Integer = 0 To _imgEntries.Count - 1
            Dim er As clsEntry = _imgEntries.Item(i)

            Dim overprint As String = ""
            ' The watermark is "© <short name> <year>". It is applied only while the checkbox is
            ' both enabled (width above 500) and checked.
            If chkWatermark.Enabled And chkWatermark.Checked Then
                overprint = "© " & er.entrant.ShortName & " " & Format(Now, "yyyy")
            End If
            If _makeGallery Then
                createImage(Path.Combine(toFolder, "Images"), er, overprint, i, Path.Combine(toFolder, "Thumbnails"), CInt(htmlIndexSpecForm.txtThumbsize.Text), Path.Combine(toFolder, "Gallery"))
            Else
                createImage(toFolder, er, overprint, i)
            End If

            progress(pgrBar)
            If abort Then Exit For
        Next i
        setProgress(pgrBar)
    End Sub

    ''' <summary>
    ''' Writes one published image, either by copying the original or by re-rendering it. In gallery
    ''' mode it then makes the thumbnail and fills the page template. imgIndex is the entry's
    ''' position in _imgEntries.
    ''' </summary>
    Private Sub createImage(imgFolder As String, er As clsEntry, overprint As String, imgIndex As Integer,
                            Optional thumbFolder As String = "", Optional thumbsize As Integer = 0, Optional galleryFolder As String = "")
        Dim copyDirect As Boolean = False
        ' With the image options group disabled, the original file is copied as it is, without any
        ' size check.
        If Not grpImages.Enabled Then
            copyDirect = True
            ' if not checking dimensions, but preparing gallery thumbnails, re-size image
        ElseIf Not chkExif.Checked And Not chkWatermark.Checked Then
            ' only copy a file if publishing uncharged images and not to gallery
            Dim bm As Bitmap = Nothing
            ' prevent crash because cannot load another file format by renaming the file.
            If FileIO.FileSystem.FileExists(er.imageFilePath) AndAlso isSameFileType(er.imageFilePath, "A." & cboFiletype.Text) Then
                bm = New Bitmap(er.imageFilePath)
                copyDirect = (bm.Size.Width <= CInt(txtMaxWidth.Text) And bm.Size.Height <= CInt(txtMaxHeight.Text))
                bm.Dispose()
            End If
        End If

        ' The folder length is passed so that the name is shortened enough for the full path to
        ' stay within the length limit.
        Dim savePath As String = Path.Combine(imgFolder, getExportFileName(er, cboFiletype.Text, imgFolder.Length))
        If copyDirect Then
            ' check for overwrite in case saving into e.g. manage images folder
            If checkOverwrite(savePath) Then
                If FileIO.FileSystem.FileExists(er.imageFilePath) Then FileIO.FileSystem.CopyFile(er.imageFilePath, savePath, True)
            Else
                Exit Sub
            End If
        Else
            ' savePath is passed ByRef, so a name changed by checkOverwrite inside the re-render
            ' comes back here and is used for the thumbnail and the page.
            createImage(er, savePath, overprint)
        End If

        If _makeGallery Then
            makeThumbnail(er, savePath, thumbsize, thumbFolder)
            Dim indHTML As String = HTMLtemplate
            ' Shows the position in the run, e.g. the third of 12 images reads "<class> (3 of
            ' 12)".
            indHTML = indHTML.Replace("%class", er.compClass.nameLit & " (" & (imgIndex + 1) & " of " & _imgEntries.Count & ")")
            indHTML = indHTML.Replace("%imageTitle", currComp.DisplayName)
            indHTML = indHTML.Replace("%imagePath", "../Images/" & HTMLReplaceSpecial(Path.GetFileName(savePath)))
            ' The first page hides the back control and the last hides forward. The link
            ' placeholders below are filled only where a neighbour exists.
            indHTML = indHTML.Replace("%backClass", IIf(imgIndex = 0, "hidden", "visible"))
            indHTML = indHTML.Replace("%fwdClass", IIf(imgIndex = _imgEntries.Count - 1, "hidden", "visible"))
            If imgIndex > 0 Then
                Dim backFile As String = getExportFileName(_imgEntries.Item(imgIndex - 1), ".htm", imgFolder.Length, True)
                indHTML = indHTML.Replace("%backImage", "./" & backFile)
            End If
            If imgIndex < _imgEntries.Count - 1 Then
                Dim fwdFile As String = getExportFileName(_imgEntries.Item(imgIndex + 1), ".htm", imgFolder.Length, True)
                indHTML = indHTML.Replace("%fwdImage", "./" & fwdFile)
                ' The next image's path is taken from the next page name with ".htm" swapped for
                ' this image's extension. This works because every published image uses the same
                ' chosen file type.
                indHTML = indHTML.Replace("%preload", "../Images/" & fwdFile.Replace(".htm", Path.GetExtension(savePath)))
            Else
                ' The last page's forward link returns to the index page.
                indHTML = indHTML.Replace("%fwdImage", "../" & getLegalFileName(currComp.Name) & ".htm")
            End If
            indHTML = indHTML.Replace("%mainPage", "../" & getLegalFileName(currComp.Name) & ".htm")

            ' Sorts by the award sequence key set in Load, so the awards are listed in that order.
            er.AwardList.Sort()
            Dim info As String = ""
            If optEIshowID Then info &= "Entry " & er.ID & "<p/>"
            If optEIshowTitle Then info &= """" & WebUtility.HtmlEncode(er.Text) & """<p/>"
            If optEIshowName Then info &= WebUtility.HtmlEncode(CStr(IIf(optEIshowHonours, er.entrant.FullName, er.entrant.ShortName))) & "<p/>"
            If optEIshowCountry Then info &= WebUtility.HtmlEncode(er.entrant.Country) & "<p/>"
            ' A club name of "None" is left out of the info block.
            If optEIshowClub AndAlso er.entrant.ClubName <> "None" Then info &= WebUtility.HtmlEncode(er.entrant.ClubName) & "<p/>"
            If optEIshowClass Then info &= er.compClass.nameLit & "<p/>"
            If optEIshowScore Then info &= er.Score & "<p/>"
            If optEIshowAward Then
                For Each aw As clsAward In er.AwardList
                    info &= "<p /><span class='awardText'>" & aw.Name & "</span>"
                Next
            End If
            indHTML = indHTML.Replace("%info", info)

            ' The page is saved under the entry's export name with .htm, the same name the
            ' neighbouring pages and the index link to.
            writeAllText(Path.Combine(galleryFolder, getExportFileName(er, ".htm", imgFolder.Length)), indHTML)
        End If
    End Sub

    ''' <summary>
    ''' Loads the source image, or a grey placeholder if the file is absent. It then scales to the
    ''' size limits, draws the optional watermark, copies the source metadata, optionally writes
    ''' EXIF fields, applies the DPI and saves in the format given by savepath's extension.
    ''' </summary>
    Private Sub createImage(er As clsEntry, ByRef savepath As String, overprint As String)
        Dim currimage As Bitmap = Nothing
        Dim newImage As Bitmap = Nothing
        Try
            If FileIO.FileSystem.FileExists(er.imageFilePath) Then
                currimage = New Bitmap(er.imageFilePath)
            Else ' use grey image if no entry
                currimage = New Bitmap(10, 10)    ' minimal size
                Dim mygraphic As Graphics = Graphics.FromImage(currimage)
                mygraphic.FillRectangle(Brushes.LightGray, New Rectangle(0, 0, currimage.Width, currimage.Height))
                ' The placeholder gets no watermark, since there is no image to protect.
                overprint = ""      ' will now be a grey image so don't overprint
            End If

            ' reduce image size proportionally if maximum dimension is exceeded
            Dim newSize As SizeF = setImageSize(currimage, New SizeF(CInt(txtMaxWidth.Text), CInt(txtMaxHeight.Text)))
            newImage = New Bitmap(CInt(newSize.Width), CInt(newSize.Height))
            Dim gfx As Graphics = Graphics.FromImage(newImage)
            ' The source resolution is carried over here, but the DPI setting replaces it just
            ' before the save.
            If currimage.HorizontalResolution > 0 Then newImage.SetResolution(currimage.HorizontalResolution, currimage.VerticalResolution)
            gfx.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            gfx.DrawImage(currimage, 0, 0, newSize.Width, newSize.Height)

            If overprint <> "" Then
                ' need to find size of font to fit image size
                Dim overFont As Font = Nothing
                Dim wmFamily As New FontFamily("Arial")
                ' Tries sizes from optWMfontSize down to 6 pixels and keeps the first whose text
                ' width fits the image. If none fits, the 6-pixel font made last is used.
                ' optWMfontSize must be at least 6, or no font is created.
                For fontSize As Integer = optWMfontSize To 6 Step -1
                    If overFont IsNot Nothing Then overFont.Dispose()
                    overFont = New Font(wmFamily, fontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                    If gfx.MeasureString(overprint, overFont).Width <= newSize.Width Then Exit For
                Next
                ' Calculate average brightness of area to be overprinted
                Dim sum As Long = 0
                Dim sampled As Long = 0
                ' Samples the box the text will cover, starting at (50, height - 50) where
                ' DrawString places it. Pixels beyond the right or bottom edge, or above the top,
                ' are skipped.
                For c As Integer = 1 To CInt(gfx.MeasureString(overprint, overFont).Width)
                    For r As Integer = 1 To CInt(gfx.MeasureString(overprint, overFont).Height)
                        Dim px As Integer = 49 + c
                        Dim py As Integer = newImage.Height - 51 + r
                        If px < newImage.Width AndAlso py >= 0 AndAlso py < newImage.Height Then
                            Dim colour As Color = newImage.GetPixel(px, py)
                            sum += (CInt(colour.R) + colour.G + colour.B)
                            sampled += 1
                        End If
                    Next
                Next
                Dim brHole As Brush = Brushes.White
                ' sum is R+G+B added over the sampled pixels of the text area, so 630 per pixel means an average
                ' channel value above 210. A light area like that gets black text; anything darker
                ' gets white.
                If sampled > 0 AndAlso sum / sampled > 630 Then
                    brHole = Brushes.Black
                End If
                gfx.DrawString(overprint, overFont, brHole, 50, newSize.Height - 50)
                overFont.Dispose()
                wmFamily.Dispose()
            End If
            gfx.Dispose()


            ' Copies the source's metadata items, such as camera EXIF, onto the new bitmap. The
            ' grey placeholder has none to copy.
            For Each pItem As System.Drawing.Imaging.PropertyItem In currimage.PropertyItems
                newImage.SetPropertyItem(pItem)
            Next

            If chkExif.Checked Then
                ' The entry's fields are set on a clsExif wrapper around newImage before the save
                ' below.
                Dim myExif As New clsExif(newImage)
                myExif.Entrant = er.entrant.FullName & " (" & er.entrant.country & ")"
                myExif.MediumName = er.compClass.medium.Name
                myExif.ClassName = er.compClass.Name
                ' Only add title to image if it is a title-driven comp, as set in Entry properties
                If er.compClass.TitlesRequired Or (er.compClass.TitlesPermitted And er.TextIsTitle) Then
                    myExif.title = er.Text
                Else
                    myExif.title = ""
                End If
                myExif.score = CInt(er.Score)
                If er.hasAward Then
                    myExif.Award = er.award.Name
                Else
                    myExif.Award = ""
                End If
                myExif = Nothing
            End If

            newImage.SetResolution(CSng(txtDPI.Text), CSng(txtDPI.Text))
            ' checkOverwrite may change savepath to a suffixed name, and the image is saved under
            ' that name, which the caller receives. Cancel there leaves abort set and saves nothing.
            If Not checkOverwrite(savepath) Then Exit Sub
            ' JPEG quality is the combo value times 10, e.g. 8 gives 80. Only .bmp, .gif and .png
            ' are handled otherwise; any other extension writes nothing.
            Dim encParams As New Imaging.EncoderParameters(1)
            If isJpeg(savepath) Then
                Dim quality As Imaging.Encoder = Imaging.Encoder.Quality
                encParams.Param(0) = New Imaging.EncoderParameter(quality, CInt(cboQuality.Text) * 10) 'sets image quality
                newImage.Save(savepath, getCodec(savepath), encParams)
            Else
                Select Case Path.GetExtension(savepath).ToLower
                    Case ".bmp"
                        newImage.Save(savepath, Imaging.ImageFormat.Bmp)
                    Case ".gif"
                        newImage.Save(savepath, Imaging.ImageFormat.Gif)
                    Case ".png"
                        newImage.Save(savepath, Imaging.ImageFormat.Png)
                End Select
            End If
        Catch ex As Exception
            ' OK goes on to the next entry; Cancel sets abort so that publishImages stops. Finally
            ' frees both bitmaps either way.
            If MsgBox("Error creating image from " & er.ImageFileName & vbCrLf & ex.Message, MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then
                abort = True
            End If
        Finally
            If currimage IsNot Nothing Then currimage.Dispose()
            If newImage IsNot Nothing Then newImage.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns False only when the user cancels the prompt. The first existing file triggers the
    ''' prompt, and the answer is kept in overwrite for later files. Yes deletes the existing file
    ''' so the caller writes under the same name. No changes savepath by appending _1, _2 and so on
    ''' to the current name, e.g. A.jpg becomes A_1.jpg, then A_1_2.jpg if that also exists.
    ''' </summary>
    Public Function checkOverwrite(ByRef savepath As String) As Boolean
        If FileIO.FileSystem.FileExists(savepath) Then
            ' Clearing abort means an earlier cancel does not carry over into a later file that
            ' already exists.
            abort = False
            If overwrite = 0 Then
                Dim response As MsgBoxResult = MsgBox("Image files already exists - overwrite them?", MsgBoxStyle.YesNoCancel, appTitle)
                If response = MsgBoxResult.Cancel Then
                    abort = True
                    Return False
                End If
                overwrite = If(response = MsgBoxResult.Yes, 1, 2)
            End If
            If overwrite = 1 AndAlso FileIO.FileSystem.FileExists(savepath) Then ' exists now?
                ' Replaced images go to the recycle bin; thumbnails (makeThumbnail) are deleted
                ' permanently.
                FileIO.FileSystem.DeleteFile(savepath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
            Else
                Dim index As Integer = 1
                While FileIO.FileSystem.FileExists(savepath)
                    savepath = Path.Combine(Path.GetDirectoryName(savepath), Path.GetFileNameWithoutExtension(savepath) & "_" & index & Path.GetExtension(savepath))
                    index += 1
                End While
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds the thumbnail from the published image at baseImgPath, not from the original entry
    ''' file, scaled to fit a thumbsize square. It is saved as &lt;export name&gt;_thumb.png, the
    ''' name that the index rows link to.
    ''' </summary>
    Private Sub makeThumbnail(er As clsEntry, baseImgPath As String, thumbsize As Integer, thumbfolder As String)
        ' Image file is in PNG format regardless of format chosen on the Publish options - PNG preserves transparency
        ' Image file is always the same dimensions - size of the longest side
        ' Image orientation will be proportional to the original shape

        Dim currimage As Bitmap = Nothing
        Dim newImage As Bitmap = Nothing
        Try
            currimage = New Bitmap(baseImgPath)
            ' reduce image size proportionally if maximum dimension is exceeded
            Dim newSize As SizeF = setImageSize(currimage, New SizeF(thumbsize, thumbsize))
            newImage = New Bitmap(CInt(newSize.Width), CInt(newSize.Height))
            ' gfx is not a local variable; the Finally block disposes it with the bitmaps.
            gfx = Graphics.FromImage(newImage)
            If currimage.HorizontalResolution > 0 Then newImage.SetResolution(currimage.HorizontalResolution, currimage.VerticalResolution)
            gfx.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            gfx.DrawImage(currimage, 0, 0, CInt(newSize.Width), CInt(newSize.Height))

            Dim savepath As String = Path.Combine(thumbfolder, Path.GetFileNameWithoutExtension(getExportFileName(er, cboFiletype.Text)) & "_thumb.png")
            ' An old thumbnail is deleted without any prompt, unlike published images, which go
            ' through checkOverwrite.
            If FileIO.FileSystem.FileExists(savepath) Then FileIO.FileSystem.DeleteFile(savepath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            ' rotate thumbnail in the correct orientation based on original image Exif
            setOrientation(currimage, newImage)
            newImage.Save(savepath, Imaging.ImageFormat.Png)
        Catch ex As Exception
            If MsgBox("Error creating thumbnail from " & baseImgPath & vbCrLf & ex.Message, MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then
                abort = True
            End If
        Finally
            If currimage IsNot Nothing Then currimage.Dispose()
            If newImage IsNot Nothing Then newImage.Dispose()
            If gfx IsNot Nothing Then gfx.Dispose()
        End Try

    End Sub

    Private Function elementsValid() As Boolean
        ' Every combo index is 0 or more, so a sum of 0 means all five are "-" and no name could
        ' be built. The separators are then checked in order, and the first bad one shows its
        ' message and stops the check.
        If cboElement1.SelectedIndex + cboElement2.SelectedIndex + cboElement3.SelectedIndex + cboElement4.SelectedIndex + cboElement5.SelectedIndex = 0 Then
            MsgBox("You must specify at least one file name element", MsgBoxStyle.Information, My.Application.Info.Title)
            Return False
        ElseIf Not sepOK(txtSep1.Text) Then
            Return False
        ElseIf Not sepOK(txtSep2.Text) Then
            Return False
        ElseIf Not sepOK(txtSep3.Text) Then
            Return False
        ElseIf Not sepOK(txtSep4.Text) Then
            Return False
        ElseIf Not sepOK(txtSep5.Text) Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Rejects characters that are invalid in file names or paths. In gallery mode it also rejects
    ''' # ' &lt; &gt; and &amp;, since the names appear in href and src attributes and in
    ''' single-quoted HTML.
    ''' </summary>
    Private Function sepOK(sep As String) As Boolean
        Dim invalid As String = New String(Path.GetInvalidFileNameChars) & New String(Path.GetInvalidPathChars)
        For Each c As Char In sep
            If _makeGallery AndAlso "#'<>&".Contains(c) Then
                MsgBox(c & " can not be used as a separator when producing HTML output", MsgBoxStyle.OkOnly, appTitle)
                Return False
            ElseIf invalid.Contains(c) Then
                MsgBox(c & " can not be used as a separator", MsgBoxStyle.OkOnly, appTitle)
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' The item order must match the Case numbers in getFileNameElement and the indexes saved in
    ''' optReportFNelements.
    ''' </summary>
    Private Sub setElemCbo(cbo As ComboBox)
        cbo.Items.Clear()
        cbo.Items.Add("-")
        cbo.Items.Add("Entry ID")
        cbo.Items.Add("Entrant's short name (first name, last name)")
        cbo.Items.Add("Entrant's full name (with honours)")
        cbo.Items.Add("Entrant's sort name (last name, first name)")
        cbo.Items.Add("Entrant's country")
        cbo.Items.Add("Title")
        cbo.Items.Add("Section (medium, class)")
        cbo.Items.Add("Class")
        cbo.Items.Add("Round")
        cbo.Items.Add("Award")
        cbo.Items.Add("Score")
        cbo.Items.Add("Sequence no.")
        cbo.Items.Add("Honours")
        cbo.Items.Add("Club/School")

    End Sub
    ''' <summary>
    ''' Joins the selected elements, each followed by its separator or a space, then removes the
    ''' last separator. For example, elements ID and Title with separators "_" and "" give
    ''' "000123_Sunset " and then "000123_Sunset.jpg", assuming cleaning leaves those elements
    ''' unchanged. If no element yields anything, the image file name without its extension is used.
    ''' The result is shortened to the path budget, stripped of diacritics, HTML-escaped when href
    ''' is True, and stripped of "+" characters.
    ''' </summary>
    Private Function getExportFileName(er As clsEntry, ext As String, Optional toFolderLength As Integer = 20, Optional href As Boolean = False) As String
        Dim eSeps As String = txtSep1.Text & txtSep2.Text & txtSep3.Text & txtSep4.Text & txtSep5.Text
        Dim exportFileName As String = ""
        If cboElement1.SelectedIndex > 0 Then exportFileName &= getFileNameElement(er, cboElement1, eSeps) & If(txtSep1.Text = "", " ", txtSep1.Text)
        If cboElement2.SelectedIndex > 0 Then exportFileName &= getFileNameElement(er, cboElement2, eSeps) & If(txtSep2.Text = "", " ", txtSep2.Text)
        If cboElement3.SelectedIndex > 0 Then exportFileName &= getFileNameElement(er, cboElement3, eSeps) & If(txtSep3.Text = "", " ", txtSep3.Text)
        If cboElement4.SelectedIndex > 0 Then exportFileName &= getFileNameElement(er, cboElement4, eSeps) & If(txtSep4.Text = "", " ", txtSep4.Text)
        If cboElement5.SelectedIndex > 0 Then exportFileName &= getFileNameElement(er, cboElement5, eSeps) & If(txtSep5.Text = "", " ", txtSep5.Text)
        ' Each element above is followed by its separator, or a space if the separator is empty.
        ' The separator (or space) after the last element is dropped.
        Dim lastSep As String = If(cboElement5.SelectedIndex > 0, txtSep5.Text, If(cboElement4.SelectedIndex > 0, txtSep4.Text, If(cboElement3.SelectedIndex > 0, txtSep3.Text, If(cboElement2.SelectedIndex > 0, txtSep2.Text, txtSep1.Text))))
        If exportFileName <> "" Then exportFileName = getLegalFileName(exportFileName.Substring(0, exportFileName.Length - Math.Max(lastSep.Length, 1)))
        If exportFileName = "" Then exportFileName = Path.GetFileNameWithoutExtension(er.ImageFileName)

        If Not ext.StartsWith(".") Then ext = "." & ext
        ' The name may take 258 minus the folder length and the extension length. For example, a
        ' 40-character folder with ".jpg" allows 214 characters.
        Dim maxFNlen As Integer = 258 - (toFolderLength + ext.Length)
        If exportFileName.Length > maxFNlen Then exportFileName = exportFileName.Substring(0, maxFNlen)
        exportFileName = RemoveDiacritics(exportFileName)
        If href Then exportFileName = HTMLReplaceSpecial(exportFileName)
        ' A leading dot is prefixed with "~", so the file is not given a name that starts with a
        ' dot.
        If exportFileName.StartsWith(".") Then exportFileName = "~" & exportFileName
        ' Plus signs on filename result in displays of smaller images in Windows
        Return exportFileName.Replace("+", "") & ext
    End Function

    ''' <summary>
    ''' The space-separator question is asked at most once per form. If it is never asked, because
    ''' no separator contains a space, removeDelims stays True and each element is still cleaned.
    ''' </summary>
    Dim askRemoveDelims As Boolean = False
    Dim removeDelims As Boolean = True
    ''' <summary>
    ''' Returns one name element chosen by the combo's index, e.g. Entry ID 42 becomes "000042". An
    ''' index of 0 returns an empty string. When removeDelims is set, cleanFileNameElement processes
    ''' the text together with all five separators.
    ''' </summary>
    Private Function getFileNameElement(er As clsEntry, cbo As ComboBox, seps As String) As String
        Dim elem As String = ""
        Select Case cbo.SelectedIndex
            Case 1
                elem = Format(er.ID, "000000")
            Case 2
                elem = er.entrant.ShortName
            Case 3
                elem = er.entrant.FullName
            Case 4
                elem = er.entrant.SortName
            Case 5
                elem = er.entrant.Country
            Case 6
                elem = er.Text
            Case 7
                elem = er.entryClass.medium.nameLit & " " & er.entryClass.nameLit
            Case 8
                elem = er.entryClass.nameLit
            Case 9
                elem = er.Round
            Case 10
                If er.hasAward() Then elem = er.award.Name Else elem = ""
            Case 11
                elem = er.Score
            Case 12
                elem = er.SeqNo
            Case 13 ' honours
                elem = er.entrant.Honours
            Case 14
                elem = er.entrant.ClubName
            Case Else
                Return ""
        End Select
        If seps.Contains(" ") And Not askRemoveDelims Then
            removeDelims = (MsgBox("Your delimiters inlcude the space character." & vbCrLf &
            "Do you want spaces to be removed from names and titles when the file names are formed, so you can deconstruct them later?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes)
            askRemoveDelims = True
        End If

        If removeDelims Then Return cleanFileNameElement(elem, seps)
        Return elem
    End Function

    Private Sub gatherOptions()
        ' Options are saved only if hasError is False after these checks. The saved element and
        ' separator strings use the same comma and "|" formats that Load parses.
        isInvalid(txtMaxHeight.Text, "Maximum image height", True, , , 0, 10000, , , , , , , True, True)
        isInvalid(txtMaxWidth.Text, "Maximum image width", True, , , 0, 10000, , , , , , , True)
        isInvalid(txtDPI.Text, "dpi", True, , , 72)
        If Not hasError Then
            optReportFNelements = cboElement1.SelectedIndex & "," & cboElement2.SelectedIndex & "," & cboElement3.SelectedIndex & "," & cboElement4.SelectedIndex & "," & cboElement5.SelectedIndex
            optReportFNseps = txtSep1.Text & "|" & txtSep2.Text & "|" & txtSep3.Text & "|" & txtSep4.Text & "|" & txtSep5.Text
            optPublishExif = chkExif.Checked
            optPublishWatermark = chkWatermark.Checked
            optPublishMaxHeight = parseInt(txtMaxHeight.Text)
            optPublishMaxWidth = parseInt(txtMaxWidth.Text)
            ' DPI and sequence are saved only in plain mode, since Load fills those controls only
            ' in that mode.
            If Not _makeGallery Then
                optPublishDPI = CInt(txtDPI.Text)
                If btnSeqScore.Checked Then optPublishSeq = 0
                If btnSeqID.Checked Then optPublishSeq = 1
                If btnSeqName.Checked Then optPublishSeq = 2
                If btnSeqFileName.Checked Then optPublishSeq = 3
                If btnSeqSeqNo.Checked Then optPublishSeq = 4
            End If
        End If
    End Sub

    Private Sub txtSep_TextChanged(sender As Object, e As EventArgs) Handles txtSep1.TextChanged, txtSep2.TextChanged, txtSep3.TextChanged, txtSep4.TextChanged, txtSep5.TextChanged
        ' "|" is refused as well as invalid file-name characters, because the saved separators are
        ' joined with "|" and one inside a separator would split wrongly when loaded. An offending
        ' separator is cleared.
        If sender.Text.IndexOfAny(New String(Path.GetInvalidFileNameChars) & "|") > -1 Then
            MsgBox("The separator cannot be any of " & "*" & "|" & "\" & "/" & ":" & """" & "<" & ">" & "?", MsgBoxStyle.OkOnly, appTitle)
            sender.text = ""
        End If
    End Sub

    ''' <summary>
    ''' Fills GroupTemplate.htm with the competition name and one row per group, showing its rank as
    ''' an ordinal and its encoded name, and saves it as GroupRanking.htm in the publish folder.
    ''' </summary>
    Private Sub publishInterGroup(toFolder As String)
        Dim HTML As String = FileIO.FileSystem.ReadAllText(Path.Combine(Application.StartupPath, "GalleryTemplates/GroupTemplate.htm"))
        HTML = HTML.Replace("%comp", currComp.DisplayName)
        Dim rows As String = ""
        For Each group As clsGroup In GroupManagement.groupList
            rows &= "<tr><td width='80'>" & ordinal(group.rank) & "</td><td>" & WebUtility.HtmlEncode(group.Name) & "</td></tr>" & vbCrLf
        Next
        HTML = HTML.Replace("%rows", rows)
        writeAllText(Path.Combine(toFolder, "GroupRanking.htm"), HTML)
    End Sub

End Class

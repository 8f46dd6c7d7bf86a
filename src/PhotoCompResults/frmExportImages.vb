' Loads saved image-export options into the form's controls, renders a single preview card on
' request, and writes a numbered set of JPEG cards for the entries in imgEntries. gatherOptions
' validates the text fields and copies every control back into the shared option variables and
' captionFont, so both the test and create paths call it before makeImage. Create sorts entries by
' class, splits each group into award and non-award lists, and passes them to processSelection,
' which caps, orders and renders them before the options are saved. The shared abort flag, set by
' Cancel, is checked between images.
Option Compare Text
Option Explicit On
Public Class frmExportImages
  ''' <summary>
  ''' exportFolder is set by cmdCreate from the folder the user picks; pcsTempFolder is a fixed
  ''' folder under the user's temp path, used only for test previews and removed when the form
  ''' closes.
  ''' </summary>
  Private exportFolder As System.IO.DirectoryInfo, pcsTempFolder As System.IO.DirectoryInfo
  ''' <summary>
  ''' Filled by the caller before the form is shown; cmdCreate re-sorts this list in place.
  ''' </summary>
  Public Property imgEntries As List(Of clsEntry) = New List(Of clsEntry)

  Private Sub frmExportImages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' The options must be imported before any control below is set from them.
    modImageExport_Options.importImageExport_Options(appFamilyFolder("ImageExport_Options.xml"))
    chkExportByClass.Checked = optEIbyClass
    txtImgW.Text = CStr(optEIimgWidth)
    txtImgH.Text = CStr(optEIimgHeight)
    setFonts(optEIfont, optEIfontSize)
    chkBold.Checked = optEIfontBold
    chkName.Checked = optEIshowName
    chkTitle.Checked = optEIshowTitle
    chkCountry.Checked = optEIshowCountry
    chkClass.Checked = optEIshowClass
    chkScore.Checked = optEIshowScore
    chkAward.Checked = optEIshowAward
    chkCopyright.Checked = optEIcopyright
    chkGroup.Checked = optEIshowClub
    ' Colours are stored as HTML colour strings and are converted back with ToHtml in
    ' gatherOptions.
    cpBackground.Color = System.Drawing.ColorTranslator.FromHtml(optEIbackColour)
    cpText.Color = System.Drawing.ColorTranslator.FromHtml(optEItextColour)
    cpKeyLine.Color = System.Drawing.ColorTranslator.FromHtml(optEIkeylineColour)
    ' There is no case for clitAwardsCombined, so that button keeps its designer state when it is
    ' the saved value.
    Select Case optEIseq
      Case Is = clitAwardsFirst
        btnAwardsFirst.Checked = True
      Case Is = clitAwardsLast
        btnAwardsLast.Checked = True
    End Select
    Select Case optEIportraitCaption
      Case Is = clitCaptionRight
        btnPortraitR.Checked = True
      Case Is = clitCaptionLeft
        btnPortraitL.Checked = True
      Case Is = clitCaptionTop
        btnPortraitT.Checked = True
      Case Is = clitCaptionBottom
        btnPortraitB.Checked = True
    End Select
    Select Case optEIlandscapeCaption
      Case Is = clitCaptionBottom
        btnLandscapeB.Checked = True
      Case Is = clitCaptionTop
        btnLandscapeT.Checked = True
    End Select
    chkSortCountry.Checked = optEIseqCountry
    chkCrossFade.Checked = optPublishCrossfade
    txtMaxImages.Text = zeroSupp(optEImaxImages)
    pcsTempFolder = New System.IO.DirectoryInfo(IO.Path.Combine(IO.Path.GetTempPath, "PCS_GalleryMakerTemp"))
    ' tempIndex numbers the preview images and starts again at 1 each time the form loads.
    tempIndex = 1
    chkGroup.Text = setGroupType(chkGroup.Text)
  End Sub

  Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
    abort = True
    Me.Close()
  End Sub

  Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click
    Dim cardType As Boolean, er As clsEntry, result As MsgBoxResult

    abort = False
    ' gatherOptions returns False when validation failed, and then nothing is rendered.
    If gatherOptions() Then
      result = MsgBox("Click ""Yes"" for Portrait, ""No"" for landscape", MsgBoxStyle.YesNoCancel, appTitle)
      If result <> MsgBoxResult.Cancel Then
        cardType = (result = MsgBoxResult.Yes)
        ' Emptying and recreating the folder means the file opened below comes from this run.
        If pcsTempFolder.Exists Then FileIO.FileSystem.DeleteDirectory(pcsTempFolder.FullName, FileIO.DeleteDirectoryOption.DeleteAllContents)
        pcsTempFolder.Create()

        For Each er In imgEntries
          Dim ar As Single = getAspectRatio(er.imageFilePath)
          If abort Then Exit Sub
          ' And binds tighter than Or, so this reads (portrait chosen And ar < 1) Or (landscape
          ' chosen And ar >= 1); an image with ar 0.75 matches only a portrait request.
          If cardType And ar < 1 Or (Not cardType And ar >= 1) Then
            makeImage(pcsTempFolder, er, tempIndex, False)
            tempIndex += 1
            Dim tempFiles() As System.IO.FileInfo = pcsTempFolder.GetFiles()
            ' Process.Start opens the file with the shell's default application for .jpg.
            If tempFiles.Length > 0 Then Process.Start(tempFiles(tempFiles.Length - 1).FullName)
            Exit Sub
          End If
          Application.DoEvents()
        Next
        ' Reached only when no entry matched the requested orientation.
        MsgBox("No " & IIf(cardType, "portrait", "landscape") & " images available", , appTitle)
      End If
    End If
  End Sub

  Private Sub cmdCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreate.Click
    Dim parentFolder As String
    abort = False
    If gatherOptions() Then
      parentFolder = getFolder("Select a folder for the images", True, "")
      ' An empty string means the folder dialog was cancelled.
      If parentFolder = "" Then Exit Sub
      Me.exportFolder = New System.IO.DirectoryInfo(parentFolder)
      If chkCopyright.Checked Then
        'display copyright details
        If New frmCopyright().ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
      End If
      Me.cmdCreate.Enabled = False

      Dim noAwardList As New List(Of clsEntry)
      Dim withAwardList As New List(Of clsEntry)

      If exportFolder.Exists Then
        ' The prompt appears only for a non-empty folder; answering No keeps the existing files,
        ' and processSelection then skips indexes whose file names already exist.
        If (exportFolder.GetDirectories().Length + exportFolder.GetFiles().Length) > 0 Then
          Select Case MsgBox("Delete the contents of the export folder?", MsgBoxStyle.YesNoCancel, appTitle)
            Case MsgBoxResult.Cancel
              Me.Close()
              Exit Sub
            Case MsgBoxResult.Yes
              Try
                ' Delete(True) removes the folder itself, which is why it is recreated afterwards.
                exportFolder.Delete(True)
              Catch ex As Exception
                MsgBox("The contents of the export folder could not be deleted - close any open files and try again" & vbCrLf & ex.Message, , appTitle)
                Me.Close()
                Exit Sub
              End Try
          End Select
        End If
      End If
      exportFolder.Create()

      Dim ec As clsClass = Nothing
      ' Sorting by class keeps each class's entries together, so a change of class below marks the
      ' end of a group.
      clsEntry.setSortKey({cskMedClass})
      imgEntries.Sort()

      For Each er As clsEntry In imgEntries
        ' ec is Nothing for the first entry, so no group is written until a second class appears;
        ' classes are compared by reference.
        If optEIbyClass AndAlso Not ec Is Nothing Then
          If Not er.compClass Is ec Then
            processSelection(noAwardList, withAwardList, New IO.DirectoryInfo(getLegalFilePath(exportFolder.FullName, ec.Name)))
            noAwardList.Clear()
            withAwardList.Clear()
          End If
        End If
        ec = er.compClass
        If er.hasAward Then
          withAwardList.Add(er)
        Else
          noAwardList.Add(er)
        End If
      Next
      ' The last group is written after the loop; with an empty imgEntries ec stays Nothing and
      ' nothing is written.
      If optEIbyClass Then
        If Not ec Is Nothing Then processSelection(noAwardList, withAwardList, New IO.DirectoryInfo(getLegalFilePath(exportFolder.FullName, ec.Name)))
      Else
        processSelection(noAwardList, withAwardList, exportFolder)
      End If
      ' Options are saved only after a completed create, not after a test or a cancelled prompt.
      exportImageExport_Options(appFamilyFolder("ImageExport_Options.xml"))
      Me.Close()
    End If
  End Sub

  Private Sub processSelection(ByVal noAwardList As List(Of clsEntry), ByVal withAwardList As List(Of clsEntry), ByVal outDir As System.IO.DirectoryInfo)
    Dim index As Integer

    ' This changes the shared option, so award captions stay off in the options saved after the
    ' export.
    If Me.chkCrossFade.Checked Then optEIshowAward = False
    'determine which images will appear in the published output
    Dim combinedList As List(Of clsEntry), selNoAwdList As New List(Of clsEntry)
    ' Award entries are always exported. Only the non-award entries are drawn at random and capped
    ' so that the total does not exceed optEImaxImages. When the limit is zero or does not exceed
    ' the award count, every entry is kept.
    If optEImaxImages > 0 AndAlso optEImaxImages > withAwardList.Count Then
      randomiseEntries(noAwardList)
      ' Example: a limit of 10 with 3 award entries and 20 others keeps the first 7 shuffled
      ' non-award entries, giving 10; with only 4 others, Math.Min keeps all 4.
      For i As Integer = 1 To Math.Min(optEImaxImages - withAwardList.Count, noAwardList.Count)
        selNoAwdList.Add(noAwardList(i - 1))
      Next
    Else
      selNoAwdList = New List(Of clsEntry)(noAwardList)
    End If

    If optEIseqCountry Then
      clsEntry.setSortKey({cskCountry, cskEntrantName})
    Else
      clsEntry.setSortKey({cskEntrantName})
    End If

    ' In combined mode award and non-award entries are sorted together by entrant, or by country
    ' then entrant.
    If optEIseq = clitAwardsCombined Then
      combinedList = New List(Of clsEntry)(selNoAwdList)
      combinedList.AddRange(withAwardList)
      combinedList.Sort()
    Else

      selNoAwdList.Sort()

      ' The sort key is changed only after selNoAwdList is sorted, so that list keeps the name
      ' order.
      clsEntry.setSortKey({cskAwardSeq, cskEntrantName})
      withAwardList.Sort()

      If optEIseq = clitAwardsFirst Then
        ' Reversing puts the largest award sequence value first and also reverses the name order
        ' within each value.
        withAwardList.Reverse()
        combinedList = New List(Of clsEntry)(withAwardList)
        combinedList.AddRange(selNoAwdList)
      Else
        combinedList = New List(Of clsEntry)(selNoAwdList)
        combinedList.AddRange(withAwardList)
      End If
    End If

    index = 1
    ' The bar's maximum is the full list count, but it advances only for images actually written.
    setProgress(Me.pgrBar, combinedList.Count)
    For Each er In combinedList
      ' When a file with the current index already exists, the entry is skipped and index is not
      ' advanced, so the next entry is tried under the same number.
      If Not FileIO.FileSystem.FileExists(IO.Path.Combine(outDir.FullName, getFileName(er, index, CStr(IIf(Me.chkCrossFade.Checked, "A", ""))))) Then
        If abort Then Exit Sub
        makeImage(outDir, er, index, Me.chkCrossFade.Checked)
        index += 1
        progress(Me.pgrBar)
      End If
    Next
  End Sub

  Private Function getFileName(ByVal er As clsEntry, ByVal ndx As Integer, ByVal sfx As String) As String
    Dim filename As String

    ' Example: index 7 with suffix "A" starts the name as "00007A"; the class name follows only
    ' when not exporting by class, "$" marks award entries, and ".jpg" ends it.
    filename = Format(ndx, "00000") & sfx
    If Not optEIbyClass Then filename &= getLegalFileName(er.compClass.Name, "")
    If er.hasAward Then filename &= "$"
    filename &= ".jpg"
    Return filename
  End Function

  ''' <summary>
  ''' Gives each entry a distinct random SeqNo from 1 to n by drawing without replacement, then
  ''' sorts by SeqNo to shuffle the list in place. It changes the shared sort key, which is why
  ''' processSelection sets its own key afterwards.
  ''' </summary>
  Friend Sub randomiseEntries(ByRef eList As List(Of clsEntry))
    ' Static keeps one Random for all calls; it is seeded once from the current millisecond.
    Static r As Random = New Random(Now.Millisecond)
    Dim index As Integer, aclsEntry As clsEntry, tempList As List(Of clsEntry)

    index = 1
    tempList = New List(Of clsEntry)(eList)
    Do While tempList.Count > 0
      aclsEntry = tempList(r.Next(0, tempList.Count))
      aclsEntry.SeqNo = index
      index += 1
      tempList.Remove(aclsEntry)
    Loop
    clsEntry.setSortKey({cskSeqNo})
    eList.Sort()
  End Sub

  Private Function gatherOptions() As Boolean
    isInvalid(Me.txtImgW.Text, "Image width", True, False, False, 100, 4096, Nothing, Nothing, False, False, False, False, False, True)
    isInvalid(Me.txtImgH.Text, "Image height", True, False, False, 100, 2160, Nothing, Nothing, False, False, False, False, False, False)
    isInvalid(Me.txtMaxImages.Text, "Maximum images", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False)

    ' The result of the three checks above is read from hasError, and on failure none of the
    ' options are changed.
    If hasError Then Return False
    optEIbyClass = chkExportByClass.Checked
    optEIimgWidth = CInt(txtImgW.Text)
    optEIimgHeight = CInt(txtImgH.Text)
    optEIfont = cboFont.Text
    optEIfontSize = CInt(cboFontSize.Text)
    optEIfontBold = chkBold.Checked
    optEIshowName = chkName.Checked
    optEIshowTitle = chkTitle.Checked
    optEIshowCountry = chkCountry.Checked
    optEIshowClass = chkClass.Checked
    optEIshowScore = chkScore.Checked
    optEIshowAward = chkAward.Checked
    optEIcopyright = chkCopyright.Checked
    optEIshowClub = chkGroup.Checked
    optEIbackColour = System.Drawing.ColorTranslator.ToHtml(cpBackground.Color)
    optEItextColour = System.Drawing.ColorTranslator.ToHtml(cpText.Color)
    optEIkeylineColour = System.Drawing.ColorTranslator.ToHtml(cpKeyLine.Color)
    ' Only a checked button assigns a value, so with none checked the previous value remains.
    If btnAwardsCombined.Checked Then optEIseq = clitAwardsCombined
    If btnAwardsFirst.Checked Then optEIseq = clitAwardsFirst
    If btnAwardsLast.Checked Then optEIseq = clitAwardsLast
    optEIseqCountry = chkSortCountry.Checked
    optEImaxImages = parseInt(txtMaxImages.Text)
    If btnPortraitL.Checked Then optEIportraitCaption = clitCaptionLeft
    If btnPortraitR.Checked Then optEIportraitCaption = clitCaptionRight
    If btnPortraitT.Checked Then optEIportraitCaption = clitCaptionTop
    If btnPortraitB.Checked Then optEIportraitCaption = clitCaptionBottom
    If btnLandscapeT.Checked Then optEIlandscapeCaption = clitCaptionTop
    If btnLandscapeB.Checked Then optEIlandscapeCaption = clitCaptionBottom
    ' IIf returns Object, so CType is needed to get a FontStyle back.
    Dim captionStyle As System.Drawing.FontStyle = CType(IIf(optEIfontBold, System.Drawing.FontStyle.Bold, System.Drawing.FontStyle.Regular), System.Drawing.FontStyle)
    ' captionFont is shared and rebuilt on every successful gather so it matches the current
    ' choices.
    captionFont = New System.Drawing.Font(optEIfont, optEIfontSize, captionStyle)
    optPublishCrossfade = (chkCrossFade.Checked)

    Return True
  End Function

  ''' <summary>
  ''' Lists every installed font family and the sizes 8 to 60 in steps of 2, selecting the saved
  ''' values. A saved font that is not installed leaves no font selected (index -1), and a size not
  ''' in the list falls back to the first item, 8.
  ''' </summary>
  Private Sub setFonts(ByVal selFont As String, ByVal selFontsize As Integer)
    Dim installedFonts As System.Drawing.Text.InstalledFontCollection, ifam As System.Drawing.FontFamily, ndx As Integer
    Dim i As Integer

    installedFonts = New System.Drawing.Text.InstalledFontCollection
    ndx = -1
    For Each ifam In installedFonts.Families
      Me.cboFont.Items.Add(ifam.Name)
      If ifam.Name = selFont Then ndx = Me.cboFont.Items.Count - 1
    Next
    Me.cboFont.SelectedIndex = ndx

    ndx = 0
    For i = 8 To 60 Step 2
      Me.cboFontSize.Items.Add(i)
      If i = selFontsize Then ndx = Me.cboFontSize.Items.Count - 1
    Next
    Me.cboFontSize.SelectedIndex = ndx
  End Sub

  ''' <summary>
  ''' Delete errors, such as a preview file still open in another program, are ignored so the form
  ''' can still close.
  ''' </summary>
  Private Sub frmExportImages_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Try
      If pcsTempFolder.Exists Then pcsTempFolder.Delete(True)
    Catch ex As Exception

    End Try
  End Sub

  Private Sub lnkAbout_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAbout.LinkClicked
    showAbout("")
  End Sub
End Class

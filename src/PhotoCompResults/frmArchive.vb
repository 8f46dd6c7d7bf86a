' Archives the competition's images that match the chosen medium and class by renaming them in
' place, copying them to another folder, or copying them under new names. cmdApply_Click validates
' the settings and writes them back to the shared option variables. It then gathers and sorts the
' matching entries and passes each one to renameOnly, copyOnly or copyRename, optionally appending
' a line per file to a text list. New names come from makeNewFileName and its helpers, which share
' the form-level delimiters string with cleanFileName. Option Compare Text makes "=" and Select
' Case comparisons case-insensitive.
Option Compare Text
Option Explicit On

Imports System.IO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports VB = Microsoft.VisualBasic


Partial Class frmArchive

  ''' <summary>
  ''' Cleared and refilled on every Apply with the entries to process, then sorted by the key chosen
  ''' in cmdApply_Click.
  ''' </summary>
  Private imageList As New List(Of clsEntry)
  ''' <summary>
  ''' Shared state: makeNewFileName sets it before getSFNelement and getTitleDesc read it, and the
  ''' export loop sets it to a tab, so its value is whatever the last of these assigned.
  ''' </summary>
  Private delimiters As String = "" 'delimiters to be replaced in filename except in interpreting SFN

  ''' <summary>
  ''' Restores the last-used settings from the option variables; the stored action letter maps C to
  ''' copy-and-rename, R to rename only and B to copy only. The folder and numbers are applied only
  ''' when the folder exists or the number is positive, and sfnElementControls is filled before the
  ''' SFN combo helpers are called.
  ''' </summary>
  Private Sub frmArchive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    '-----------------------------------
    setSelectionCombos(cboMedium, cboClass, Nothing, Nothing, True, True, True)
    Select Case optArchiveAction
      Case "C"
        btnActionBoth.Checked = True
      Case "R"
        btnActionRename.Checked = True
      Case "B"
        btnActionCopy.Checked = True
    End Select
    If DirectoryExists(optArchiveCopyPath) Then txtCopyTo.Text = optArchiveCopyPath
    If optArchiveProjectorResolutionX > 0 Then txtResX.Text = CStr(optArchiveProjectorResolutionX)
    If optArchiveProjectorResolutiony > 0 Then txtResY.Text = CStr(optArchiveProjectorResolutiony)
    If optArchiveMaxFileSize > 0 Then txtMaxFileSize.Text = CStr(optArchiveMaxFileSize)
    makeControlArrays()
    setSFNcomboLiterals(True)
    setSFNcombosFromSFNString(optArchiveSFNspec, btnInterpretKeyWord, btnInterpretDelimited, btnInterpretPositional, cboTitleDelimiter, True)
    setCboFromValue(cboSaveAs, optArchiveSaveAs)
    settooltips()
  End Sub

  ''' <summary>
  ''' A medium text of "None" is treated as nothing to archive; the message and Close run in Shown,
  ''' after Load has filled the combos.
  ''' </summary>
  Private Sub frmArchive_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
    '------------------------------------------------------------------------
    If cboMedium.Text = "None" Then
      MsgBox("There are no PDI classes in this competition", MsgBoxStyle.Exclamation, appTitle)
      Me.Close()
    End If
  End Sub

  Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
    '------------------------------------------------------------------------------------
    Me.Close()
  End Sub

  Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
    '-------------------------------------------------------------------------------------
    Dim archiveSortKey As Short
    Dim elementvalue As String

    ' The copy folder and size options only matter when copying, so rename-only skips this
    ' validation.
    If btnActionBoth.Checked Or btnActionCopy.Checked Then
      'validate only if rename/copy or copy is selected as this is the only time folder and resize options are active
      If isInvalid(txtCopyTo.Text, "A folder to copy into", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False) Then Exit Sub
      If txtCopyTo.Text = currComp.ImageFolder Then
        MsgBox("You cannot copy into the competition folder", MsgBoxStyle.OkOnly, appTitle)
        Exit Sub
      End If
      ' A file-size limit needs a target pixel size, because copyImage passes X and Y as the SizeF
      ' to the resizer.
      If parseSng(txtMaxFileSize.Text) > 0 Then
        If (parseInt(txtResX.Text) = 0) Or (parseInt(txtResY.Text) = 0) Then
          MsgBox("Specify the desired pixel size", MsgBoxStyle.OkOnly, appTitle)
          Exit Sub
        End If
      End If
    End If

    ' The action buttons are radio buttons, so exactly one of these three assignments runs.
    If btnActionBoth.Checked Then
      optArchiveAction = "C"
    End If

    If btnActionRename.Checked Then
      optArchiveAction = "R"
    End If

    If btnActionCopy.Checked Then
      optArchiveAction = "B"
    End If
    optArchiveSaveAs = cboSaveAs.Text
    optArchiveCopyPath = txtCopyTo.Text
    optArchiveProjectorResolutionX = parseInt(txtResX.Text)
    optArchiveProjectorResolutiony = parseInt(txtResY.Text)
    optArchiveMaxFileSize = parseSng(txtMaxFileSize.Text)
    optArchiveSFNspec = getSFNStringFromCombos(btnInterpretKeyWord.Checked, btnInterpretDelimited.Checked, btnInterpretPositional.Checked, cboTitleDelimiter.Text)

    'get all entries to be convered into a list
    Me.imageList.Clear()
    ' A Nothing currMedium or currClass means all; for example, a PDI medium with no class
    ' selected adds every PDI class's entries for every entrant.
    For Each en As clsEntrant In currEntrantList
      For Each md As clsMedium In en.MediumList
        If (currMedium Is Nothing) OrElse (currMedium.Name = md.Name) Then
          For Each cls As clsClass In md.ClassList
            If (currClass Is Nothing) OrElse (currClass.Name = cls.Name) Then
              Me.imageList.AddRange(cls.EntryList)
            End If
          Next
        End If
      Next
    Next

    'sort according to specified criterion
    archiveSortKey = cskSeqNo 'Initialise to a value that will always exist

    ' Only rename-only sorts by the first name element; the copy modes keep sequence-number order.
    ' Name+Honours sorts like Name and Award like Score, and any other text such as "None" leaves
    ' the sequence number.
    If btnActionRename.Checked Then
      elementvalue = cboElement1.Text
      Select Case elementvalue
        Case "Name", "Name+Honours"
          archiveSortKey = cskEntrantName
        Case "Class"
          archiveSortKey = cskMedClass
        Case "Club"
          archiveSortKey = cskEntrantClub
        Case "Title/Description"
          archiveSortKey = cskTitle
        Case "ID"
          archiveSortKey = cskID
        Case "SeqNo"
          archiveSortKey = cskSeqNo
        Case "Score", "Award"
          archiveSortKey = cskScore
      End Select
    End If

    ' The sort key is set on clsEntry rather than on the list, so it must be set before Sort runs.
    clsEntry.setSortKey(archiveSortKey)
    imageList.Sort()

    Dim writer As TextWriter = Nothing
    Try
    If chkExport.Checked Then
      ' Opened for append, so repeated runs add to one list named after the competition; the first
      ' line declares tab as the separator for programs that read it.
      writer = OpenTextFileWriter(Path.Combine(txtCopyTo.Text, currComp.Name + ".txt"), True)
      writer.WriteLine("sep=" + ControlChars.Tab)
    End If

    setProgress(Me.pgrBar, imageList.Count)
    ' Entries whose image file is missing are skipped but still advance the progress bar, so it
    ' reaches the count given to setProgress.
    For Each er As clsEntry In imageList
      If FileExists(er.imageFilePath) Then
        If btnActionCopy.Checked Then
          ' Cancel in copyOnly stops the whole run: the progress bar is reset, Finally still
          ' closes the writer and the form stays open because Me.Close is skipped.
          If Not copyOnly(er) Then
            setProgress(pgrBar, 0)
            Exit Sub
          End If
        ElseIf btnActionRename.Checked Then
          renameOnly(er)
        Else
          copyRename(er)
        End If
        If chkExport.Checked Then
          ' The tab-separated element list is written only when renaming with delimited names;
          ' otherwise the entry's file name is written, which renameOnly has already updated and
          ' copyRename leaves unchanged.
          If Not btnActionCopy.Checked And btnInterpretDelimited.Checked Then
            'set delimiters to tab to expoe as delimted list
            delimiters = ControlChars.Tab
            Dim line As String = getSFNelement(er, cboElement1) & ControlChars.Tab & getSFNelement(er, cboElement2) & ControlChars.Tab & getSFNelement(er, cboElement3) & ControlChars.Tab & getSFNelement(er, cboElement4)
            writer.WriteLine(line)
          Else
            writer.WriteLine(er.ImageFileName)
          End If
        End If
      End If
      progress(pgrBar) 'Advance progress bar
    Next
    Finally
      If writer IsNot Nothing Then writer.Close()
    End Try
    Me.Close()

  End Sub

  ''' <summary>
  ''' Renames within the competition folder: getUniqueName gives a free path, RenameFile takes only
  ''' the new name, and the entry's ImageFileName is updated to point at the renamed file.
  ''' </summary>
  Private Sub renameOnly(er As clsEntry)
    '------------------------------
    Dim newPath As String = getUniqueName(Path.Combine(currComp.ImageFolder, CStr(makeNewFileName(er))))
    RenameFile(er.imageFilePath, Path.GetFileName(newPath))
    er.ImageFileName = Path.GetFileName(newPath)
  End Sub

  ''' <summary>
  ''' Builds the new name under the copy folder saved from txtCopyTo; the entry keeps its original
  ''' file name.
  ''' </summary>
  Private Sub copyRename(er As clsEntry)
    '----------------------------------
    'copy renamed image
    Dim newPath As String = getUniqueName(Path.Combine(optArchiveCopyPath, CStr(makeNewFileName(er))))
    Call copyImage(er, newPath)
  End Sub

  ''' <summary>
  ''' Keeps the original base name and changes only the extension to the Save As type. On a name
  ''' clash, Yes falls through and overwrites, No picks a unique name, and Cancel returns False to
  ''' stop the loop.
  ''' </summary>
  Private Function copyOnly(er As clsEntry) As Boolean
    '-------------------------------
    'just copy the image
    Dim newpath As String = Path.Combine(optArchiveCopyPath, Path.ChangeExtension(er.ImageFileName, cboSaveAs.Text))
    If FileExists(newpath) Then
      Select Case MsgBox("The image " + Path.GetFileName(newpath) + " already exists in " + optArchiveCopyPath + ControlChars.Cr +
                            "Click Yes to replace it, No to add it with a modified name or Cancel to stop copying",
                            MsgBoxStyle.YesNoCancel, appTitle)
        Case MsgBoxResult.Cancel
          Return False
        Case MsgBoxResult.No
          newpath = getUniqueName(newpath)
      End Select
    End If
    Call copyImage(er, newpath)

    Return True
  End Function

  ''' <summary>
  ''' Processes the image when any resolution or size option is positive or the file type changes,
  ''' and otherwise does a plain overwriting copy. Example: X=1920, Y=1080, size 0, jpg to jpg goes
  ''' to convertImageFile at 1920x1080. When the type changes, convertImageFile is used even if a
  ''' size limit is set.
  ''' </summary>
  Private Sub copyImage(er As clsEntry, newPath As String)
    '-----------------------------------------------------
    If ((optArchiveProjectorResolutionX + optArchiveProjectorResolutiony) + optArchiveMaxFileSize > 0) Or
        Not isSameFileType(er.ImageFileName, newPath) Then
      If (optArchiveMaxFileSize > 0) AndAlso isSameFileType(er.ImageFileName, newPath) Then
        resizeImageToLimit(er.imageFilePath, newPath, New SizeF(optArchiveProjectorResolutionX, optArchiveProjectorResolutiony), optArchiveMaxFileSize, 100%)
      Else
        convertImageFile(er.imageFilePath, newPath, New SizeF(optArchiveProjectorResolutionX, optArchiveProjectorResolutiony), 100%)
      End If
    Else
      CopyFile(er.imageFilePath, newPath, True) 'use the .net method if resizing and conversion isn't necessary
    End If
    'leave er.ImageFilename unchanged
  End Sub

  ''' <summary>
  ''' No return type is declared, so the result is an Object and callers wrap it in CStr. Delimited
  ''' mode joins up to four elements, prefixing elements two to four with their field delimiter; for
  ''' example, Name then Title with "_" and a title delimiter of " " gives "AB_Sunset.jpg". Keyword
  ''' mode gives "Title by Name", adding " of Club" for interclub and " in Medium-Class" when there
  ''' is more than one medium or class. Positional mode gives "Name Title".
  ''' </summary>
  Private Function makeNewFileName(er As clsEntry)
    '-----------------------------------------------
    'convert the entry's filename into the new SFN
    If btnInterpretDelimited.Checked Then
      ' A delimiter of " " means none, so it adds nothing to the set of characters cleanFileName
      ' replaces.
      delimiters = CStr(IIf(cboFieldDelimiter1.Text = " ", "", cboFieldDelimiter1.Text) &
              IIf(cboFieldDelimiter2.Text = " ", "", cboFieldDelimiter2.Text) &
              IIf(cboFieldDelimiter3.Text = " ", "", cboFieldDelimiter3.Text) &
              IIf(cboTitleDelimiter.Text = " ", "", cboTitleDelimiter.Text))
      Return CStr(getSFNelement(er, cboElement1) & getSFNelement(er, cboElement2, cboFieldDelimiter1) &
                  getSFNelement(er, cboElement3, cboFieldDelimiter2) & getSFNelement(er, cboElement4, cboFieldDelimiter3)) + "." +
                  cboSaveAs.Text
    ElseIf btnInterpretKeyWord.Checked Then
      delimiters = CStr(IIf(cboTitleDelimiter.Text = " ", "", cboTitleDelimiter.Text))
      Dim fname As String = getTitleDesc(er) + " by " + cleanFileName(CStr(er.entrant.ShortName), delimiters)
      If currComp.IsInterclub Then
        fname = CStr(fname & (" of " & IIf(er.entrant.ClubName = "", optHomeClubName, er.entrant.ClubName)))
      End If
      If (currComp.MediumList.Count > 1) OrElse (currComp.MediumList(0).ClassList.Count > 1) Then
        fname = fname + " in " + er.MediumName + "-" + er.ClassName
      End If
      Return fname + "." + cboSaveAs.Text
    Else
      Return er.entrant.ShortName & " " & getTitleDesc(er) & "." & cboSaveAs.Text
    End If
  End Function

  ''' <summary>
  ''' Returns "" for a blank or "None" element, without the delimiter prefix either. ID and SeqNo
  ''' are padded to two digits, so 7 becomes "07" and 123 stays "123". Score uses the entry's
  ''' default indexed value at -1, and Award takes only the first award's name, giving just the
  ''' prefix when there are none.
  ''' </summary>
  Private Function getSFNelement(er As clsEntry, cboElement As ComboBox, Optional cboFieldDelimiter As ComboBox = Nothing)
    '------------------------------------------------------------------------
    Dim element As String = ""
    If (cboElement.Text <> "") AndAlso (cboElement.Text <> "None") Then
      If Not cboFieldDelimiter Is Nothing Then element = cboFieldDelimiter.Text
      Select Case cboElement.Text
        Case "Name"
          element += cleanFileName(CStr(er.entrant.ShortName), delimiters)
        Case "Name+Honours"
          element += cleanFileName(CStr(er.entrant.FullName), delimiters)
        Case "Club"
          element += cleanFileName(er.entrant.ClubName, delimiters)
        Case "Class"
          element += cleanFileName(er.entryClass.Name, delimiters)
        Case "Title/Description"
          element += getTitleDesc(er)
        Case "ID"
          element += Format(er.ID, "00")
        Case "SeqNo"
          element += Format(er.SeqNo, "00")
        Case "Score" 'this only wworks when class is not subdivided into divisions
          element += CStr(er(-1))
        Case "Award"
          If er.AwardList.Count > 0 Then element += er.AwardList(0).Name
      End Select
    End If
    Return element

  End Function

  ''' <summary>
  ''' Wraps the text in the title delimiter only when it is a title; for example, "'" and "Dawn"
  ''' give "'Dawn'", while a description or a " " delimiter gives the cleaned text alone.
  ''' </summary>
  Private Function getTitleDesc(er As clsEntry) As String
    '---------------------------------------------------
    'if entrant name is in cboelement1 then the title on the image file needs to have delimiters around it but not the entrants name
    'allow for the case of no delimiter when the param is a space
    Dim element As String = ""
    If er.TextIsTitle And (cboTitleDelimiter.Text <> " ") Then element += cboTitleDelimiter.Text
    element += cleanFileName(er.Text, delimiters)
    If er.TextIsTitle And (cboTitleDelimiter.Text <> " ") Then element += cboTitleDelimiter.Text
    Return element
  End Function

  ''' <summary>
  ''' The delimiters parameter hides the form field. Each character that is an invalid file-name
  ''' character or one of the delimiters is replaced everywhere with "¬", so "A/B" becomes "A¬B".
  ''' Replacing one character with one character keeps the length unchanged, so the loop index stays
  ''' valid.
  ''' </summary>
  Private Function cleanFileName(name As String, Optional delimiters As String = "") As String
    '----------------------------------------------------------------------------------------
    For ic As Integer = 0 To name.Length - 1
      Dim isInvalid As Boolean = False
      For invalid As Integer = 0 To Path.GetInvalidFileNameChars.Length - 1
        If CStr(Path.GetInvalidFileNameChars(invalid)) = name.Substring(ic, 1) Then
          isInvalid = True
          Exit For
        End If
      Next
      If isInvalid Or ((delimiters <> "") AndAlso (delimiters.Contains(name.Substring(ic, 1)))) Then
        name = name.Replace(name.Substring(ic, 1), "¬") 'replace invalid characters and delimiters with a hook that is unlikely to be in a name
      End If
    Next
    Return name
  End Function

  ''' <summary>
  ''' Every change to any of the four element combos goes through sfnComboInteract.
  ''' </summary>
  Private Sub cboElement_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboElement1.SelectedIndexChanged, cboElement2.SelectedIndexChanged, cboElement3.SelectedIndexChanged, cboElement4.SelectedIndexChanged
    '---------------------------------------------------------------------------------------------------------------------------------------------------
    Call sfnComboInteract()
  End Sub

  ''' <summary>
  ''' Handles only the Rename and Both buttons; choosing copy-only still fires because one of them
  ''' unchecks. The copy panel is disabled for rename-only and the rename panel for copy-only.
  ''' </summary>
  Private Sub btnActionRename_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActionRename.CheckedChanged, btnActionBoth.CheckedChanged
    '--------------------------------------------------------------------------------------------------------------------------------------------------------
    pnlCopy.Enabled = Not btnActionRename.Checked
    pnlRename.Enabled = Not btnActionCopy.Checked
  End Sub

  Private Sub txtCopyTo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCopyTo.TextChanged
    '-------------------------------------------------------------------------------------------------------------------
    ToolTip.SetToolTip(txtCopyTo, txtCopyTo.Text)
  End Sub

  Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
    '---------------------------------------------------------------------------------------------------------
    txtCopyTo.Text = getFolder("Select a folder for copied images", True, "")
  End Sub

  ''' <summary>
  ''' The second assignment to pnlTitleDelimiter decides its state, so it is enabled for keyword or
  ''' delimited naming.
  ''' </summary>
  Private Sub btnInterpretDelimited_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInterpretKeyWord.CheckedChanged, btnInterpretDelimited.CheckedChanged
    '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    pnlDelimited.Enabled = btnInterpretDelimited.Checked
    pnlTitleDelimiter.Enabled = pnlDelimited.Enabled
    pnlTitleDelimiter.Enabled = btnInterpretDelimited.Checked Or btnInterpretKeyWord.Checked
  End Sub

  ''' <summary>
  ''' Row 0 holds the four element combos and row 1 the delimiters. There are only three field
  ''' delimiters, so (1, 3) stays Nothing.
  ''' </summary>
  Private Sub makeControlArrays()
    '-----------------------------
    ReDim sfnElementControls(1, 3)
    sfnElementControls(0, 0) = cboElement1
    sfnElementControls(0, 1) = cboElement2
    sfnElementControls(0, 2) = cboElement3
    sfnElementControls(0, 3) = cboElement4
    sfnElementControls(1, 0) = cboFieldDelimiter1
    sfnElementControls(1, 1) = cboFieldDelimiter2
    sfnElementControls(1, 2) = cboFieldDelimiter3
  End Sub

  Private Sub settooltips()
    '------------------
    With ToolTip
      .SetToolTip(lblProjectorRes, "The maximum size of the image in pixels")
      .SetToolTip(lblMaxFileSize, "The maximum size of the image in megabytes")
      .SetToolTip(lblSaveAs, "The copied images will be converted to this type")
      .SetToolTip(lblInterpret, "Specifies the way file names can be structured to contain the entrants name, title etc.")
    End With
  End Sub

  Private Sub lnkShowAbout_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkShowAbout.LinkClicked
    '-------------------------------------------------------------------------------------------------------------------------------------------------
    showAbout("")
  End Sub

  ''' <summary>
  ''' Setting e.Cancel keeps focus in the box until the value is a number from 0 to 5000.
  ''' </summary>
  Private Sub txtResX_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtResX.Validating
    '----------------------------------------------------------------------------------------------------------------------------------
    e.Cancel = isInvalid(txtResX.Text, "Horizontal resolution", True, False, False, 0, 5000, Nothing, Nothing, False, False, False, False, True, False)
  End Sub

  ''' <summary>
  ''' Same 0 to 5000 pixel range as the horizontal resolution.
  ''' </summary>
  Private Sub txtResY_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtResY.Validating
    '----------------------------------------------------------------------------------------------------------------------------------
    e.Cancel = isInvalid(txtResY.Text, "Vertical resolution", True, False, False, 0, 5000, Nothing, Nothing, False, False, False, False, True, False)
  End Sub

  ''' <summary>
  ''' Limits the maximum file size to 0 to 100; 0 leaves copies unlimited unless the pixel size or
  ''' type requires processing.
  ''' </summary>
  Private Sub txtMaxFileSize_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMaxFileSize.Validating
    '--------------------------------------------------------------------------------------------------------------------------------------
    e.Cancel = isInvalid(txtMaxFileSize.Text, "Maximum file size", True, False, False, 0, 100, Nothing, Nothing, False, False, False, False, True, False)
  End Sub
End Class

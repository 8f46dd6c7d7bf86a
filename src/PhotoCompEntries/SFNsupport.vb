Option Compare Text
''' <summary>
''' Helpers for bringing an entrant's image into the competition and for finding image files that no
''' entry uses.
''' </summary>
Module SFNsupport
    ''' <summary>
    ''' Rebuilt from scratch on every call to unassociatedText.
    ''' </summary>
    Friend unassociatedImageList As New List(Of String)

    ''' <summary>
    ''' The entrant that decodeFileName read from the last structured file name it decoded, with one
    ''' medium, class and entry (MediumList(0).ClassList(0).EntryList(0)).
    ''' </summary>
    Friend sfnEntrant As clsEntrant = Nothing

    ''' <summary>
    ''' Decodes a structured file name by currMedium.SFNspec into sfnEntrant. The spec is "P"
    ''' (positional: "First Last Title"), or Y or N, the title delimiter, then either nothing
    ''' (keywords: "Title by Name[ of Club][ in Medium-Class]") or element letters, each with the
    ''' delimiter that follows it (delimited: "N'N_C_T" reads "Ann Able_Open_'Misty Morning'.jpg").
    ''' Letters: N name, O club, C class, T title or description, I entry ID, S sequence number,
    ''' E score, A award. A text wrapped in the title delimiter is a title. A class that the medium
    ''' lacks is chosen in frmDecodeSFN. Shows why and returns False when the name does not fit.
    ''' </summary>
    Friend Function decodeFileName(fileName As String) As Boolean
        sfnEntrant = Nothing
        Dim spec As String = If(currMedium Is Nothing, "", currMedium.SFNspec)
        If spec = "" Then Return sfnFailed(fileName, "there is no file name specification for this medium")
        Dim rest As String = IO.Path.GetFileNameWithoutExtension(fileName)
        Dim values As New Dictionary(Of String, String)
        If spec.StartsWith("P") Then
            Dim words As String() = rest.Split({" "c}, 3, StringSplitOptions.RemoveEmptyEntries)
            If words.Length < 3 Then Return sfnFailed(fileName, "it needs a first name, a last name and a title, separated by spaces")
            values("N") = words(0) & " " & words(1)
            values("T") = words(2)
        ElseIf spec.Length > 2 Then
            For i As Integer = 2 To spec.Length - 1 Step 2
                Dim value As String = rest
                If i + 1 < spec.Length Then
                    Dim p As Integer = rest.IndexOf(spec(i + 1))
                    If p < 0 Then Return sfnFailed(fileName, "the delimiter " & spec(i + 1) & " is missing")
                    value = rest.Substring(0, p)
                    rest = rest.Substring(p + 1)
                Else
                    rest = ""
                End If
                values(spec(i).ToString.ToUpper) = value.Trim
            Next
        Else
            Dim p As Integer = rest.LastIndexOf(" by ")
            If p < 0 Then Return sfnFailed(fileName, "the keyword ""by"" is missing")
            values("T") = rest.Substring(0, p)
            rest = rest.Substring(p + 4)
            p = rest.IndexOf(" in ")
            If p >= 0 Then
                Dim mc As String = rest.Substring(p + 4)
                values("C") = If(mc.StartsWith(currMedium.Name & "-", StringComparison.OrdinalIgnoreCase), mc.Substring(currMedium.Name.Length + 1), mc)
                rest = rest.Substring(0, p)
            End If
            p = rest.IndexOf(" of ")
            If p >= 0 Then
                values("O") = rest.Substring(p + 4)
                rest = rest.Substring(0, p)
            End If
            values("N") = rest.Trim
        End If

        Dim ent As New clsEntrant(Nothing) With {.isNew = True}
        If values.ContainsKey("N") Then
            Dim n As String = values("N")
            Dim sp As Integer = n.LastIndexOf(" "c)
            ent.FirstName = formatName(If(sp < 0, "", n.Substring(0, sp)))
            ent.LastName = formatName(n.Substring(sp + 1))
        End If
        If values.ContainsKey("O") Then ent.ClubName = values("O")
        Dim er As New clsEntry(Nothing)
        er.ImageFileName = fileName
        If values.ContainsKey("T") Then
            Dim t As String = values("T").Trim
            Dim delim As Char = If(spec.Length > 1, spec(1), " "c)
            er.TextIsTitle = delim <> " "c AndAlso t.Length > 1 AndAlso t.StartsWith(delim) AndAlso t.EndsWith(delim)
            er.Text = If(er.TextIsTitle, t.Substring(1, t.Length - 2), t)
        End If
        If values.ContainsKey("I") Then er.ID = parseInt(values("I"))
        If values.ContainsKey("S") Then er.SeqNo = parseInt(values("S"))
        If values.ContainsKey("E") Then er.score = parseSng(values("E"))

        Dim className As String = If(values.ContainsKey("C"), values("C"), "")
        Dim compClass As clsClass = If(className <> "", currMedium.findClass(className), If(currMedium.ClassList.Count = 1, currMedium.ClassList(0), Nothing))
        If compClass IsNot Nothing Then
            addEntryToEntrant(ent, compClass, er)
        Else
            ' The name gives no class of the medium: the user picks one, or the file is left out.
            Dim med As New clsMedium(ent) With {.Name = currMedium.Name}
            ent.MediumList.Add(med)
            Dim cls As New clsClass(med) With {.Name = className}
            med.ClassList.Add(cls)
            cls.EntryList.Add(er)
            er.parent = cls
            If New frmDecodeSFN With {.er = er}.ShowDialog() <> DialogResult.OK Then Return False
        End If
        sfnEntrant = ent
        Return True
    End Function

    ''' <summary>
    ''' Adds entries from image files with structured names: the user picks the medium (when more
    ''' than one has a specification) and the files. For an entrant already in the competition the
    ''' user chooses once per import to merge, replace their entries in that class, rename or stop.
    ''' Names that cannot be decoded are listed at the end.
    ''' </summary>
    Friend Sub importSFNimages()
        Dim media As List(Of clsMedium) = currComp.MediumList.FindAll(Function(m) m.SFNspec <> "")
        If media.Count = 0 Then
            MsgBox("No medium has a structured file name specification", MsgBoxStyle.Exclamation, appTitle)
            Exit Sub
        End If
        currMedium = media(0)
        If media.Count > 1 Then
            Dim selectMedium As New frmSFNSelectMedium
            selectMedium.lstMedia.Items.AddRange(media.ToArray)
            If selectMedium.ShowDialog() <> DialogResult.OK Then Exit Sub
            currMedium = selectMedium.medium
        End If
        Dim dlg As New OpenFileDialog With {.Multiselect = True, .CheckFileExists = True,
            .Title = appTitle & " - select the image files", .Filter = "Images|*.jpg;*.jpeg;*.tif;*.tiff;*.png;*.bmp"}
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim undecoded As New List(Of String)
        Dim processed As Integer = 0
        Dim answered As New Dictionary(Of String, String)
        For Each fPath As String In dlg.FileNames
            If Not decodeFileName(IO.Path.GetFileName(fPath)) Then
                undecoded.Add(IO.Path.GetFileName(fPath))
                Continue For
            End If
            Dim decodedName As String = sfnEntrant.ShortName
            If Not answered.ContainsKey(decodedName) AndAlso currEntrantList.Exists(Function(en) en.ShortName = decodedName) Then
                Dim exists As New frmSFNEntrantExists With {.entrant = sfnEntrant}
                Select Case exists.ShowDialog()
                    Case DialogResult.Cancel
                        Exit For
                    Case DialogResult.Yes
                        ' Replace: the entrant's entries in this class go before the new ones come.
                        Dim cls As clsClass = sfnEntrant.MediumList(0).ClassList(0)
                        Dim old As clsEntrant = currEntrantList.Find(Function(en) en.ShortName = decodedName)
                        Dim med As clsMedium = old.findMedium(cls.medium.Name)
                        Dim oldCls As clsClass = If(med Is Nothing, Nothing, med.findClass(cls.Name))
                        If oldCls IsNot Nothing Then
                            For Each er In oldCls.EntryList.ToList
                                er.delete(False)
                            Next
                        End If
                End Select
                ' A rename to an entrant already there hands that entrant back.
                answered(decodedName) = exists.entrant.ShortName
            End If
            If answered.ContainsKey(decodedName) AndAlso answered(decodedName) <> decodedName Then
                Dim n As String = answered(decodedName)
                Dim sp As Integer = n.LastIndexOf(" "c)
                sfnEntrant.FirstName = If(sp < 0, "", n.Substring(0, sp))
                sfnEntrant.LastName = n.Substring(sp + 1)
            End If
            addSFNentrant(sfnEntrant, fPath)
            processed += 1
        Next
        ' As after a download, the classes' entry caches are cleared so that statistics and score
        ' sheets see the imported entries.
        For Each cls As clsClass In currMedium.ClassList
            cls.invalidateCompEntriesCache()
        Next
        saveEntrantData(Nothing, Nothing)
        If undecoded.Count > 0 Then
            Dim list As New frmUndecodedEntries
            list.lblProcessed.Text = processed & " of " & setPlural(dlg.FileNames.Length, "file was", "files were", True, False) & " imported"
            For Each f In undecoded
                list.addFile = f
            Next
            showForm(list, True)
        End If
    End Sub

    Private Function sfnFailed(fileName As String, why As String) As Boolean
        MsgBox("The file name " & fileName & " cannot be decoded: " & why, MsgBoxStyle.Exclamation, appTitle)
        Return False
    End Function

    ''' <summary>
    ''' Needs ent to hold at least one medium, class and entry, because item 0 of each is read. Sets
    ''' the globals currEntrant, currClass and currEntry. Returns True when the user declines an
    ''' entry over the class limit, with nothing added. Returns False only when copyImageFile
    ''' returns False.
    ''' </summary>
    Friend Function addSFNentrant(ByVal ent As clsEntrant, ByVal fPath As String) As Boolean
        currEntrant = currEntrantList.Find(Function(m) m.ShortName = ent.ShortName)
        If currEntrant Is Nothing Then
            Dim newEntrant = findMember(ent.FirstName, ent.LastName)
            If newEntrant IsNot Nothing Then
                ' The clone is flagged isNew so the block below gives it an ID and adds it to
                ' currEntrantList.
                currEntrant = newEntrant.clone(True)
                With currEntrant
                    .memberListEntry = newEntrant
                    .isNew = True
                End With
            End If
        End If

        Dim isNewEntry = False
        If currEntrant Is Nothing Then  'Data for a new entrant
            currEntrant = ent
            currClass = ent.MediumList(0).ClassList(0)
            currEntry = ent.MediumList(0).ClassList(0).EntryList(0)
        Else ' Entrant exists but maybe not in this Class
            currClass = currEntrant.getMedium(ent.MediumList(0).Name, Nothing).getClass(ent.MediumList(0).ClassList(0).Name)
            ' Asks only when the count equals MaxEntries. Answering No returns True without adding
            ' the entry.
            If currClass.EntryList.Count = currClass.compClass.MaxEntries Then
                If MsgBox("The " & currClass.Name & " class already contains " & setPlural(currClass.MaxEntries, "entry", "entries") &
                          " for " & currEntrant.ShortName &
                           " - include this entry?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then
                    Return True
                End If
            End If
            ' Cloned against currClass so the entry belongs to the existing entrant's class.
            currEntry = ent.MediumList(0).ClassList(0).EntryList(0).clone(currClass)
            currClass.EntryList.Add(currEntry)
        End If

        If currEntrant.ClubName = "" Or currEntrant.ClubName = "None" Then
            If currComp.IsInterclub Then
                showForm(New frmSelectClub, True)
            ElseIf currComp.IsMembersOnly Then
                currEntrant.ClubName = optHomeClubName
            End If
        End If

        ' The ID is given once and isNew is cleared, so the entrant is not added to the list
        ' twice.
        If currEntrant.isNew Then
            currEntrant.ID = currComp.NextEntrantID     'add to current competition and list of entrants
            currEntrantList.Add(currEntrant)
            currEntrant.isNew = False
        End If

        ' update entry record
        With currEntry
            .ID = currEntry.compClass.nextEntryID.ToString
            .EntrantID = currEntrant.ID
            .isNew = False
        End With

        ' The entrant and entry are already recorded here, and a False result does not remove
        ' them.
        Return copyImageFile(currEntry, fPath)
    End Function

    Friend Function copyImageFile(ByVal er As clsEntry, ByVal fPath As String) As Boolean
        ' set file names Entry
        Dim fName = IO.Path.GetFileName(fPath)
        er.ImageFileName = fName
        er.ImageHomePath = fPath
        ' Option Compare Text makes this match case-insensitive. A file already in the image
        ' folder gets no copy and no thumbnail.
        If IO.Path.GetDirectoryName(fPath) = currComp.ImageFolder Then
            Return True ' if "selected" entryimage is in the image folder then simply accept its path & name
        End If
        ' Yes keeps the name and overwrites the file. No gives the copy a unique name.
        If FileIO.FileSystem.FileExists(IO.Path.Combine(currComp.ImageFolder, fName)) Then
            Dim response = MsgBox(fName & " already exists in the image folder. Is this a replacement image?" & vbCr &
                                    "Click Yes to replace the exisiting file, click No to add your selected file (with a modified name), or Cancel",
                                    MsgBoxStyle.YesNoCancel, My.Application.Info.Title)
            If response = MsgBoxResult.Cancel Then Return False
            If response = MsgBoxResult.No Then
                er.ImageFileName = IO.Path.GetFileName(getUniqueName(IO.Path.Combine(currComp.ImageFolder, fName)))
            End If
        End If
        ' 260 characters is the classic Windows path limit. The check runs before any copy.
        If getImagePath(er).Length > 260 Then
            MsgBox("The file name is too long", , appTitle)
            Return False
        End If
        FileIO.FileSystem.CopyFile(fPath, getImagePath(er), True)
        Dim imgFile = New IO.FileInfo(getImagePath(er))
        ' Overwriting a read-only file fails, so clearing the flag keeps a later Yes replacement
        ' possible.
        If (imgFile.Attributes And IO.FileAttributes.ReadOnly) <> 0 Then ' make sure the file is not read-only
            imgFile.Attributes = imgFile.Attributes And Not IO.FileAttributes.ReadOnly
        End If
        ' An existing thumbnail belongs to the previous image, so it is removed and made again.
        If FileIO.FileSystem.FileExists(pathToThumbnail(er)) Then FileIO.FileSystem.DeleteFile(pathToThumbnail(er))
        makeThumbnail(er.imageFilePath, getThumbPath(), 100)  'make thumbnail in default thumbnail folder
        Return True
    End Function

    Friend Function getImagePath(ByVal er As clsEntry) As String
        If er Is Nothing Then Return ""
        Return IO.Path.Combine(currComp.ImageFolder, er.ImageFileName)
    End Function

    Friend Function unassociatedText() As String
        unassociatedImageList = New List(Of String)
        Dim filesUsed As New List(Of String)

        ' In all Entries
        For Each currEntrant As clsEntrant In currEntrantList
            For Each currMedium As clsMedium In currEntrant.MediumList
                If currMedium.compMedium.hasImages Then
                    For Each currClass As clsClass In currMedium.ClassList
                        For Each currEntry As clsEntry In currClass.EntryList
                            If currEntry.ImageFileName <> "" Then
                                ' Names are lower-cased so the Contains test below ignores case.
                                filesUsed.Add(currEntry.ImageFileName.ToLower)
                            End If
                        Next
                    Next
                End If
            Next
        Next

        'in Entrant's list
        If currEntrant IsNot Nothing Then
            For Each ent In currEntrant.entries
                If ent.ImageFileName <> "" AndAlso Not filesUsed.Contains(ent.ImageFileName.ToLower) Then
                    filesUsed.Add(ent.ImageFileName.ToLower)
                End If
            Next
        End If

        filesUsed.Sort()

        ' Only the top level of the image folder is scanned. The show logo is never listed.
        For Each file In New IO.DirectoryInfo(currComp.ImageFolder).GetFiles
            If isValidFileType(file.Name, ".jpg.tif.bmp.png") _
                    And file.Name <> currComp.ShowLogo _
                    AndAlso Not filesUsed.Contains(file.Name.ToLower) Then
                unassociatedImageList.Add(file.Name)
            End If
        Next

        Select Case unassociatedImageList.Count
            Case 0
                Return "There are no unassociated PDI images"
            Case 1
                Return "There is one unassociated PDI image"
            Case Else
                Return "There are " & unassociatedImageList.Count & " unassociated PDI images"
        End Select
    End Function

    ''' <summary>
    ''' validTypes must be a run of 4-character extensions, each with its dot. For example,
    ''' ".jpg.tif.bmp.png" is read at 0, 4, 8 and 12. isJpeg and isTiff map other spellings onto
    ''' .jpg and .tif.
    ''' </summary>
    Friend Function isValidFileType(ByVal fName As String, ByVal validTypes As String)    'validTypes = ".jpg.tif.png.bmp"...
        Dim ext = IO.Path.GetExtension(fName)
        If isJpeg(fName) Then ext = ".jpg"
        If isTiff(fName) Then ext = ".tif"
        For i = 0 To validTypes.Length - 1 Step 4
            If ext = validTypes.Substring(i, 4) Then Return True
        Next
        Return False
    End Function

End Module

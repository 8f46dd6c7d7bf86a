' Loads entrants, packages and single entries from a data folder into the current competition.
' Under Option Compare Text, every = and <> on strings here ignores case. processDataFolder first
' checks for two marker files, which stop all other work in the folder; otherwise each .pcse file
' fills the shared PackageList, EntrantList and PTXTSingleEntryList through importProperties. The
' records then go through processPackage or processEntrant, and then processSingleEntry. Those
' steps match existing entrants, give out IDs, copy images into the competition image folder and
' write the results into currEntrantList and currPackageList while holding interlock.
Option Compare Text

Friend Class clsProcessEntry

    ''' <summary>
    ''' Holds the package last processed or created. createPackageForEntrant also assigns it, and
    ''' the ByRef pkg parameter of processEntrant can replace it.
    ''' </summary>
    Private _thisPackage As clsPackage
    Private _thisEntrant As clsEntrant
    Friend ReadOnly Property thisPackage As clsPackage
        Get
            Return _thisPackage
        End Get
    End Property
    Friend ReadOnly Property thisEntrant As clsEntrant
        Get
            Return _thisEntrant
        End Get
    End Property

    ''' <summary>
    ''' When downloaded is True, errors are not shown to the user and incoming entrant IDs are
    ''' discarded. ack asks for acknowledgements to be queued.
    ''' </summary>
    Friend Sub processDataFolder(ByVal dataDir As IO.DirectoryInfo, ByVal downloaded As Boolean, ByVal ack As Boolean)
        ' The marker file's text is taken as an entrant ID. When the marker is present, no .pcse
        ' file in the folder is read.
        If FileIO.FileSystem.FileExists(IO.Path.Combine(dataDir.FullName, "RemoveFromPackage.txt")) Then
            _thisEntrant = findEntrantByID(FileIO.FileSystem.ReadAllText(IO.Path.Combine(dataDir.FullName, "RemoveFromPackage.txt")))
            If _thisEntrant IsNot Nothing Then
                removeEntrantFromPackage(_thisEntrant)
            End If
            Return
        End If

        ' Same pattern as the removal marker: the named entrant is deleted and processing of the
        ' folder ends.
        If FileIO.FileSystem.FileExists(IO.Path.Combine(dataDir.FullName, "DeletedEntrant.txt")) Then
            Dim entDeleted As clsEntrant = findEntrantByID(FileIO.FileSystem.ReadAllText(IO.Path.Combine(dataDir.FullName, "DeletedEntrant.txt")))
            If entDeleted IsNot Nothing Then
                entDeleted.delete(True, True, False)
            End If
            Return
        End If

        _thisEntrant = Nothing
        Dim pcseFiles() As IO.FileInfo
        Try
            ' If the folder can't be listed, the error shows in a message box only for folders
            ' that were not downloaded; downloaded folders fail silently.
            pcseFiles = dataDir.GetFiles("*.pcse")
        Catch ex As Exception
            If Not downloaded Then MsgBox(ex.Message, , appTitle)
            Return
        End Try

        For Each pcseFile In pcseFiles
            ' importProperties fills these shared lists, so they are emptied for each file. Each
            ' .pcse file is therefore processed on its own, with no records left over from the
            ' previous file.
            PackageList.Clear()
            EntrantList.Clear()
            PTXTSingleEntryList.Clear()
            _thisPackage = Nothing
            _thisEntrant = Nothing

            If importProperties(pcseFile.FullName, False) Then
                ' If a file holds packages, its entrants are handled inside processPackage.
                ' Otherwise each entrant is processed with no package, and processEntrant may
                ' create one and write it back into _thisPackage.
                If PackageList.Count > 0 Then
                    For Each pkg In PackageList
                        _thisPackage = pkg
                        processPackage(dataDir, _thisPackage, ack)
                    Next
                Else
                    For Each ent In EntrantList
                        _thisEntrant = ent
                        ' An entrant that already has an AcknowledgedOn date is not acknowledged
                        ' again; #1/1/1900# means never acknowledged.
                        processEntrant(dataDir, downloaded, _thisPackage, _thisEntrant, ack And ent.AcknowledgedOn = #1/1/1900#)
                    Next
                End If
                ' Single entries are handled last, after this file's entrants have been added to
                ' currEntrantList.
                For Each se In PTXTSingleEntryList
                    processSingleEntry(se, dataDir)
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' A package ID of 0 marks a new package: it is counted and gets the next competition ID. A
    ''' nonzero ID replaces any package already listed with that ID.
    ''' </summary>
    Private Sub processPackage(ByVal entrantDirectory As IO.DirectoryInfo, ByRef pkg As clsPackage, ByVal ack As Boolean)
        Dim existingPackage As clsPackage = Nothing
        If pkg.ID = 0 Then
            processedPackageCount += 1
            pkg.ID = currComp.NextPackageID
        Else
            existingPackage = findPackageByID(pkg.ID)
        End If
        SyncLock interlock
            If existingPackage IsNot Nothing Then currPackageList.Remove(existingPackage)
            currPackageList.Add(pkg)
        End SyncLock

        'add any entrants with entries to the package
        For Each ent In EntrantList
            ' Package entrants are always handled as not downloaded, and ack is passed on without
            ' the AcknowledgedOn check that the package-less path uses.
            processEntrant(entrantDirectory, False, pkg, ent, ack)
            ' The ID is read after processEntrant, because that call may have given the entrant a
            ' new ID. The check keeps an entrant from being added to the package twice.
            Dim entID As String = ent.ID
            If pkg.EntrantIDs.FindIndex(Function(id As Integer) id = entID) = -1 Then pkg.addEntrant(ent)
        Next
    End Sub
    Private Sub processEntrant(ByVal entrantDirectory As IO.DirectoryInfo, _
                               ByVal downloaded As Boolean, _
                               ByRef pkg As clsPackage, _
                               ByRef ent As clsEntrant, _
                               ByVal ack As Boolean)

        ' A downloaded entrant's own ID is discarded, so it is either matched by
        ' matchExistingEntrant or given a fresh ID below.
        If downloaded Then ent.ID = 0

        Dim existingEntrant As clsEntrant = matchExistingEntrant(ent, Nothing)
        If existingEntrant IsNot Nothing Then
            updateFromExisting(ent, existingEntrant, downloaded)
        ElseIf Not downloaded Then
            ' A new, non-downloaded entrant with an email gets a suffix from setSuffix when it has
            ' none. The suffix is cleared when parseInt returns -1 for it.
            If ent.Email <> "" Then
                If ent.Suffix = "" Then setSuffix(ent)
                If parseInt(ent.Suffix) = -1 Then ent.Suffix = ""
            End If
        End If
        ' An ID of zero or less means the entrant has none yet. That placeholder ID is removed
        ' from the package's EntrantIDs before the real ID is assigned.
        If ent.ID <= 0 Then
            If pkg IsNot Nothing Then pkg.EntrantIDs.Remove(ent.ID)
            ent.ID = currComp.NextEntrantID
            processedEntrantCount += 1
        End If

        For Each med In ent.MediumList
            med.IsPrint = med.compMedium.IsPrint
            med.IsBoth = med.compMedium.IsBoth
            For Each cls In med.ClassList
                For Each entry In cls.EntryList
                    entry.EntrantID = ent.ID
                    entry.parent = cls
                    If cls.compClass IsNot Nothing Then
                        If currComp.TidyTitleText And downloaded Then entry.formatTitleText()
                        ' Entries without an ID get one. Downloaded entries always use
                        ' nextEntryID(True). Other entries get an ID only outside exhibitions, for
                        ' PDI-only media, or when ProcessPrints is set, so exhibition print
                        ' entries can keep an ID of zero or less.
                        If entry.ID <= 0 Then
                            If downloaded Then
                                entry.ID = cls.compClass.nextEntryID(True)
                            ElseIf Not currComp.IsExhibition OrElse med.compMedium.isPDIOnly OrElse ent.ProcessPrints Then
                                'reset entryID so can test later on if new ID required
                                If med.compMedium.IsBoth AndAlso optBothSetRandomID Then
                                    entry.ID = cls.compClass.randomID()
                                Else
                                    entry.ID = cls.compClass.nextEntryID(False)
                                End If
                            End If
                        End If
                    End If
                    ' copyImageFile may rename the entry's ImageFileName to the unique name of its
                    ' copy.
                    If med.hasImages Then copyImageFile(entry, entrantDirectory)
                    ' recoverID runs after the ID assignment above, so whatever it recovers from
                    ' the existing entrant takes precedence over the new ID.
                    If downloaded And existingEntrant IsNot Nothing Then entry.recoverID(existingEntrant)
                Next
            Next
        Next
        ' Because pkg is ByRef, a package created here reaches the caller's variable.
        ' ProcessPrints is cleared so the same entrant doesn't get a second package.
        If pkg Is Nothing Then
            If ent IsNot Nothing AndAlso ent.PackageID = 0 AndAlso ent.ProcessPrints Then
                pkg = createPackageForEntrant(ent)
                ent.ProcessPrints = False
            End If
        Else
            For Each pkgEnt In pkg.EntrantList
                pkgEnt.PackageID = pkg.ID
            Next
        End If
        ' Setting AcknowledgedOn here means that processDataFolder's package-less path won't queue
        ' this entrant for acknowledgement again.
        If ack AndAlso ent.hasEntry Then
            toAck.Add(ent.emailID)
            ent.AcknowledgedOn = Now()
        End If

        'if an existing entrant in the list then will be replaced at this point
        SyncLock interlock
            ' The old entrant's deletion and the new one's addition happen under the same lock, so
            ' any other code that takes interlock sees the replacement as a single step.
            If existingEntrant IsNot Nothing Then existingEntrant.delete(False, False, False)
            currEntrantList.Add(ent)
            maintainMemberList(ent)
        End SyncLock
        ent.EntrantLastUpdated = Now()

    End Sub

    ''' <summary>
    ''' The incoming entrant always takes the existing ID. A change of short name deletes the
    ''' existing download folder. For downloads, the package ID is always kept, while payment fields
    ''' are copied only where the incoming value is empty or False.
    ''' </summary>
    Private Sub updateFromExisting(ByRef ent As clsEntrant, _
                                   ByVal existingEntrant As clsEntrant, _
                                   ByVal downloaded As Boolean)
        With existingEntrant
            If .ShortName <> ent.ShortName Then
                .deleteDownloadFolder()
            End If
            ent.ID = .ID
            If downloaded Then
                ent.PackageID = .PackageID
                If ent.FeePaid = Nothing Then ent.FeePaid = .FeePaid
                If ent.PPPayment = Nothing Then ent.PPPayment = .PPPayment
                If Not ent.PPAccepted Then ent.PPAccepted = .PPAccepted
                If Not ent.PPPending Then ent.PPPending = .PPPending
                If ent.PPReference = "" Then ent.PPReference = .PPReference

                ' Image received dates are carried over for media that are not PDI-only. Entries
                ' are matched by medium name and entry Text across all classes, and the last match
                ' found wins.
                For Each em In ent.MediumList
                    If Not em.isPDIOnly Then
                        For Each ec In em.ClassList
                            For Each en In ec.EntryList
                                For Each em2 In .MediumList
                                    If em2.Name = em.Name Then
                                        For Each ec2 In em2.ClassList
                                            For Each en2 In ec2.EntryList
                                                If en.Text = en2.Text Then en.ImageReceivedDate = en2.ImageReceivedDate
                                            Next
                                        Next
                                    End If
                                Next
                            Next
                        Next
                    End If
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Candidates are current entrants with the same email, plus members and then past entrants
    ''' whose short name isn't already listed. If a candidate has the same short name and a positive
    ''' suffix, that suffix is reused. Otherwise the result is the largest numeric suffix seen plus
    ''' one. Example: candidates ASmith "2" and BSmith "" for JSmith give "3". No candidates gives
    ''' "".
    ''' </summary>
    Private Sub setSuffix(ByVal ent As clsEntrant)
        'assign a numeric suffix to the shortname so that it is unique
        Dim emailTest = ent.Email
        Dim postAppendList As List(Of clsEntrant) = _
            currEntrantList.FindAll(Function(tEnt As clsEntrant) tEnt.Email = emailTest)
        If membersList IsNot Nothing Then addCandidates(membersList.FindAll(Function(tEnt As clsEntrant) tEnt.Email = emailTest), postAppendList)
        If pastEntrantList IsNot Nothing Then addCandidates(pastEntrantList.FindAll(Function(tEnt As clsEntrant) tEnt.Email = emailTest), postAppendList)
        ent.Suffix = ""
        If postAppendList.Count > 0 Then
            Dim maxSuffix = 0
            For Each tEnt In postAppendList
                If (ent.ShortName = tEnt.ShortName) And parseInt(tEnt.Suffix) > 0 Then
                    ent.Suffix = tEnt.Suffix
                    Return
                End If
                If IsNumeric(tEnt.Suffix) Then
                    If CInt(tEnt.Suffix) > maxSuffix Then maxSuffix = tEnt.Suffix
                End If
            Next
            ' The integer result is converted to a string for Suffix. A candidate that matches by
            ' short name later in the list is not reached once the loop has ended.
            ent.Suffix = maxSuffix + 1
        End If
    End Sub
    ''' <summary>
    ''' Skips any candidate whose short name is already in entList, so earlier sources win over
    ''' later ones for the same short name.
    ''' </summary>
    Private Sub addCandidates(ByVal baseList As List(Of clsEntrant), ByRef entList As List(Of clsEntrant))
        For Each tEnt In baseList
            With tEnt
                Dim entShortName As String = .ShortName
                Dim others = entList.Find(Function(ent As clsEntrant) ent.ShortName = entShortName)
                If others Is Nothing Then entList.Add(tEnt)
            End With
        Next
    End Sub

    Private Sub processSingleEntry(ByVal se As clsPTXTSingleEntry, ByVal entrantDirectory As IO.DirectoryInfo)
        ' se.entry is looked up through se.entrant, so it is read once, before the removal below.
        se.entrant = findEntrantByID(se.eEntrant)
        Dim med = se.entrant.findMedium(se.eMedium)
        Dim cls = med.findClass(se.eClass)
        Dim entry As clsEntry = se.entry
        ' When the class already holds an entry with ID se.eEntry, Remove is called before the
        ' Add, so the entry ends up at the end of the list.
        If cls.EntryList.Find(Function(e) e.ID = se.eEntry) IsNot Nothing Then
            cls.EntryList.Remove(entry)
        End If
        cls.EntryList.Add(entry)
        If med.hasImages Then copyImageFile(entry, entrantDirectory)
    End Sub

    ''' <summary>
    ''' Returns without copying when the name is empty, the path escapes its folder, or the source
    ''' file is missing. type names which copy failed in the error message.
    ''' </summary>
    Private Sub copyImageFile(ByVal er As clsEntry, ByVal entryFolder As IO.DirectoryInfo)
        Dim type = ""
        Try
            Dim oldImageFile = IO.Path.Combine(entryFolder.FullName, er.ImageFileName)
            If er.ImageFileName = "" Then Return
            ' Path.Combine returns a rooted ImageFileName unchanged, and ".." segments can climb
            ' out of the folder; isInFolder rejects both.
            If Not isInFolder(entryFolder.FullName, oldImageFile) Then Return
            If Not FileIO.FileSystem.FileExists(oldImageFile) Then Return

            'copy fullsize file
            Dim targetFile = IO.Path.Combine(currComp.ImageFolder, er.ImageFileName)
            If Not isInFolder(currComp.ImageFolder, targetFile) Then Return
            Dim newEntryFile = getUniqueName(targetFile)
            FileIO.FileSystem.CopyFile(oldImageFile, newEntryFile, True)
            ' The entry now refers to the copied file's unique name, and the thumbnail below is
            ' named after it.
            er.ImageFileName = FileIO.FileSystem.GetName(newEntryFile)

            'copy thumbnail file
            type = " thumbnail"
            Dim entryThumb = getThumbPath(entryFolder.FullName, IO.Path.GetFileNameWithoutExtension(oldImageFile) & ".jpg")
            Dim newThumb = IO.Path.GetFileNameWithoutExtension(newEntryFile) & ".jpg"
            newThumb = getThumbPath(currComp.ImageFolder, newThumb)
            If FileIO.FileSystem.FileExists(entryThumb) Then FileIO.FileSystem.CopyFile(entryThumb, newThumb, True)
        Catch ex As Exception
            ' The error goes to the admin rather than being thrown, so processing continues. If
            ' only the thumbnail failed, ImageFileName already holds the new name.
            sendAdminMessage("There was an error copying " & er.ImageFileName & type & " for " & er.entrant.ShortName & "(" & er.entrant.Email & ")<p />" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Example: base "C:\Images" becomes root "C:\Images\". "C:\Images\..\x.jpg" resolves to
    ''' "C:\x.jpg" and fails the check. The trailing separator also stops "C:\ImagesOld\a.jpg" from
    ''' matching. An empty base means the current directory.
    ''' </summary>
    Private Function isInFolder(ByVal baseFolder As String, ByVal filePath As String) As Boolean
        Dim root = IO.Path.GetFullPath(If(String.IsNullOrEmpty(baseFolder), ".", baseFolder))
        If Not root.EndsWith(IO.Path.DirectorySeparatorChar.ToString()) Then root &= IO.Path.DirectorySeparatorChar
        Return IO.Path.GetFullPath(filePath).StartsWith(root, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Builds a package from the entrant's contact details and makes the entrant its owner. A group
    ''' owner also brings in current entrants with the same email that are flagged as group members.
    ''' It also sets _thisPackage, and the result is assigned into processEntrant's ByRef pkg.
    ''' </summary>
    Friend Function createPackageForEntrant(ByVal ent As clsEntrant) As Object
        _thisPackage = New clsPackage(Nothing)
        With _thisPackage
            .ID = currComp.NextPackageID

            .FirstName = ent.FirstName
            .LastName = ent.LastName
            .Honours = ent.Honours
            .Post = ent.Post
            .Country = ent.Country
            .Email = ent.Email
            .Suffix = ent.Suffix
            .Phone = ent.Phone

            .addEntrant(ent)
            ent.IsPackageOwner = True
            ent.PackageID = .ID

            If ent.IsGroupOwner Then
                For Each pkgEnt In currEntrantList.FindAll(Function(e As clsEntrant) (e.Email = ent.Email) AndAlso e.IsGroupMember)
                    .addEntrant(pkgEnt)
                Next
            End If
            SyncLock interlock
                currPackageList.Add(_thisPackage)
                processedPackageCount += 1
            End SyncLock
        End With
        Return _thisPackage
    End Function

    ''' <summary>
    ''' After the entrant leaves its package, entries in print or both media get new IDs from
    ''' nextEntryID(True).
    ''' </summary>
    Friend Sub removeEntrantFromPackage(ByVal thisEntrant As clsEntrant)
        With thisEntrant
            Dim pkg = findPackageByID(.PackageID)
            If pkg IsNot Nothing Then pkg.removeEntrant(thisEntrant)
            For Each em In .MediumList
                If em.IsPrint Or em.IsBoth Then
                    For Each ec In em.ClassList
                        For Each en In ec.EntryList
                            en.ID = ec.nextEntryID(True)
                        Next
                    Next
                End If
            Next
        End With
    End Sub
End Class

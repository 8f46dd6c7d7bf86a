' Pulls new web entries from the entrant web service into the current competition, saving each
' entrant's data and images in a per-entrant backup folder before merging them with any existing
' entrant. downloadNow wraps downloadEntrants, which fetches the XML, passes each entrant to
' processEntrant, then confirms the download, applies server-side deletions and unsubscribes, and
' saves; sendPrintChangeMessage then reports the title changes collected meanwhile.
' checkUnprocessed reprocesses backup folders whose entrant never reached the entrant list,
' checkDuplicates flags entrants sharing an email ID or short name, and a background worker reads
' every PDI image from a snapshot taken under interlock. Option Compare Text makes the = and <>
' string comparisons here case-insensitive.
Option Compare Text
Imports PhotoCompEntries.WSEntrant
Imports System.ComponentModel
Imports System.IO

Module modDownload
    ''' <summary>
    ''' Entries whose recoverID returned True while processing; recreated at the start of every
    ''' downloadEntrants, so sendPrintChangeMessage needs at least one download to have run first.
    ''' </summary>
    Friend printTitleChanges As List(Of clsEntry)

    ''' <summary>
    ''' Obtained afresh for each download and disposed by its Using block; processEntrant uses it
    ''' for image downloads, so it is only usable while downloadEntrants is running.
    ''' </summary>
    Private svcEntrant As WSEntrant.WSEntrant
    ''' <summary>
    ''' Guards additions to currEntrantList against the background validator taking its snapshot.
    ''' </summary>
    Friend interlock As New Object
    ''' <summary>
    ''' Incremented once per downloaded entrant looped over, whether processed or not; nothing here
    ''' resets it.
    ''' </summary>
    Friend processedEntrantCount As Integer = 0
    Friend processedPackageCount As Integer = 0
    ''' <summary>
    ''' Counts entrants given a new ID; reset only by downloadNow.
    ''' </summary>
    Friend newEntrantCount As Integer = 0
    ''' <summary>
    ''' Email IDs queued for one batch acknowledgement; replaced at the start of each download and
    ''' each checkUnprocessed call.
    ''' </summary>
    Friend toAck As New List(Of String)
    ''' <summary>
    ''' The competition's past entrants (PastEntrants.xml), read when the competition is opened:
    ''' candidates for matching processed downloads; unsubscribers are removed from it.
    ''' </summary>
    Friend pastEntrantList As New List(Of clsEntrant)

    ''' <summary>
    ''' When False, confirmDownload is not called, so the server is never told the batch was taken;
    ''' only the debug prompt can clear it.
    ''' </summary>
    Private deleteAfterDownload As Boolean = True
    Private newEntrant As New clsEntrant(Nothing)
    ''' <summary>
    ''' Downloaded entrants flagged Unsubscribe; their matching past entrants are removed after a
    ''' run that was not aborted.
    ''' </summary>
    Private unsubscribeList As New List(Of clsEntrant)
    ''' <summary>
    ''' Image file names that could not be fetched or written, each followed by vbCrLf, reported
    ''' once the loop ends.
    ''' </summary>
    Private missingFiles As String = ""

    ''' <summary>
    ''' Interactive download: LastDownload is stamped and reported whenever the image folder exists,
    ''' even if downloadEntrants left early on a service error.
    ''' </summary>
    Friend Sub downloadNow(lblStatus As Label, lblDownload As Label, pgrBar As ProgressBar, reprocess As Boolean)
        If missingFolder() Then Exit Sub
        newEntrantCount = 0
        downloadEntrants(lblStatus, lblDownload, pgrBar, False)
        currComp.LastDownload = Now
        ' Time uses H:mm (24-hour, no leading zero) and the date d-MMM-yy.
        setStatus(lblDownload, "Download completed at " & Format(currComp.LastDownload, "H:mm") & " on " & Format(Now, "d-MMM-yy") _
                  & " - " & setPlural(newEntrantCount, "entrant", "", True, True) & " added", Cursors.Default)
        Call sendPrintChangeMessage()
    End Sub

    ''' <summary>
    ''' Returns True, after warning, when the image folder is absent; every caller stops then, since
    ''' downloaded images are copied into that folder.
    ''' </summary>
    Private Function missingFolder() As Boolean
        With currComp
            If Not FileIO.FileSystem.DirectoryExists(.ImageFolder) Then
                MsgBox("The images folder " & vbCr & .ImageFolder & vbCr & " does not exist", MsgBoxStyle.Exclamation, appTitle)
                Return True
            End If
        End With
        Return False
    End Function

    ''' <summary>
    ''' With auto True the run is unattended: connection failures go to the admin message and
    ''' missing images to an email instead of dialogs.
    ''' </summary>
    Friend Sub downloadEntrants(lblStatus As Label, lblDownload As Label, pgrBar As ProgressBar, Optional auto As Boolean = False)
        If missingFolder() Then Exit Sub
        printTitleChanges = New List(Of clsEntry)
        With currComp
            ' An empty entry directory defaults to the competition name and is stored back on
            ' currComp.
            If .PCSEntryDirectory = "" Then .PCSEntryDirectory = .Name
            missingFiles = ""
            deleteAfterDownload = True
            Dim msg As String = ""
            ' Failure is reported through msg rather than an exception; any non-empty msg ends the
            ' run before anything is changed.
            svcEntrant = getWSEntrantReference(msg)
            ' Every Exit Sub below still leaves through the Using block, so the service reference
            ' is disposed on all paths.
            Using svcEntrant
                If msg <> "" Then
                    If auto And Not optDebug Then
                        Call sendAdminMessage("No access to the FTP folder : " & .webOrganisationFolder)
                    Else
                        MsgBox(msg, MsgBoxStyle.Critical, appTitle)
                    End If
                    Exit Sub
                End If
                downloadBackupDirectory("", True)

                ' In debug mode answering Yes leaves deleteAfterDownload False, so the same
                ' entries come down again on the next run.
                If optDebug Then
                    deleteAfterDownload = _
                        (MsgBox("Leave entries as 'not downloaded'" & IIf(.ReviewDynamic, "", " and keep image files on the server") & "?", _
                                 MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No)
                End If
                ' Saved before the download so the stored data matches the state before any
                ' downloaded entrant is merged.
                saveEntrantData(lblStatus, pgrBar)

                setStatus(lblStatus, "-- Downloading --", Nothing)
                abortDownload = False
                Dim DownloadXML As String = ""
                Try
                    DownloadXML = svcEntrant.download(.PCSEntryFTPUserID, .PCSEntryDirectory, .PCSEntryFTPPassword)
                    ' The service returns either XML or a plain error text; anything not starting
                    ' with "<" is shown as the message and the run ends.
                    If Not DownloadXML.StartsWith("<") Then
                        MsgBox(DownloadXML, MsgBoxStyle.Exclamation, appTitle)
                        Exit Sub
                    End If
                Catch ex As Exception
                    MsgBox("Download error :" & ex.Message, MsgBoxStyle.Critical, appTitle)
                    Exit Sub
                End Try

                ' Stays True from here until the merged data has been saved below, covering the
                ' whole merge.
                mustComplete = True
                ' EntrantList is read as the parse result of importFromXMLstring, so it is cleared
                ' first to hold only this download's entrants.
                EntrantList.Clear()
                unsubscribeList.Clear()
                importFromXMLstring(DownloadXML, False)
                toAck = New List(Of String)
                ' The progress bar is only set up when more than two entrants arrived.
                If EntrantList.Count > 2 Then setProgress(pgrBar, EntrantList.Count)
                For Each newEntrant As clsEntrant In EntrantList
                    If newEntrant.Unsubscribe Then
                        unsubscribeList.Add(newEntrant)
                    End If
                    ' Entrants without entries are skipped unless OptProcessAllDownloads is set;
                    ' an unsubscribing entrant is still processed if it has entries.
                    If newEntrant.hasEntry OrElse OptProcessAllDownloads Then
                        Call processEntrant(newEntrant, auto, lblDownload)
                    End If
                    ' processEntrant sets abortDownload when an image retry is cancelled; the loop
                    ' stops and the confirmation and deletions below are skipped.
                    If abortDownload Then Exit For
                    processedEntrantCount += 1
                    progress(pgrBar)
                Next
                ' Run after every entrant has been added, so pairs created by this download can be
                ' merged.
                Call FIXnullPP()

                If Not abortDownload Then
                    ' The last argument is Not ReviewDynamic, matching the debug prompt that only
                    ' offers keeping server images when ReviewDynamic is off.
                    If deleteAfterDownload Then Call svcEntrant.confirmDownload(.PCSEntryFTPUserID, .PCSEntryDirectory, .PCSEntryFTPPassword, Not .ReviewDynamic)
                    ' The list is pipe-separated email IDs; "a|b|" splits into three items, and
                    ' the empty last one is skipped below.
                    Dim deletedEntrants() As String = svcEntrant.deletedEntrantsList(.PCSEntryFTPUserID, .PCSEntryDirectory, .PCSEntryFTPPassword).Split("|"c)
                    For Each deletedEnt As String In deletedEntrants
                        If deletedEnt <> "" Then
                            Dim newDeletedEnt As clsEntrant = findEntrantByEmailID(deletedEnt)
                            If Not newDeletedEnt Is Nothing Then
                                newDeletedEnt.delete(True, True, True)
                            End If
                        End If
                    Next deletedEnt
                    For Each newDeletedEnt In unsubscribeList
                        ' Email and Suffix must both match, case-insensitively under Option
                        ' Compare Text; only the first match is removed.
                        Dim matchEnt As clsEntrant = pastEntrantList.Find(Function(p) p.Email = newDeletedEnt.Email AndAlso p.Suffix = newDeletedEnt.Suffix)
                        If Not matchEnt Is Nothing Then
                            pastEntrantList.Remove(matchEnt)
                        End If
                    Next
                    ' The past-entrants file is rewritten whenever any unsubscribe arrived, even
                    ' if none matched.
                    If unsubscribeList.Count > 0 Then
                        Call exportProperties(pastEntrantList, currComp.pastEntrantsFilePath, False, False, False)
                    End If
                End If
                If missingFiles <> "" Then
                    If auto Then
                        Call sendEmail(.QueryEmail, "The following images could not be downloaded: <p />" & missingFiles, _
                                       .DisplayName & " - Images not downloaded", Nothing, "", False, False, True)
                    Else
                        Dim frmM As New frmMissingDownloads
                        With frmM
                            .lblTitle.Text = "The following images could not be downloaded at " _
                                                & Format(Now, "d-MMM-yy 'at' HH:mm")
                            .txtResult.Text = missingFiles
                        End With
                        Call showForm(frmM, True)
                    End If
                End If

                ' Entries in every competition class may have changed, so each class's cached
                ' entry list is invalidated.
                For Each med As clsMedium In .MediumList
                    For Each cls As clsClass In med.ClassList
                        Call cls.invalidateCompEntriesCache()
                    Next
                Next

                ' Second save, after the merge, without the progress bar.
                saveEntrantData(lblStatus, Nothing)
                mustComplete = False

                ' Acknowledgements are sent only after the merged data has been saved.
                If toAck.Count > 0 Then
                    sendBatchEmails("acknowledgement", toAck, "", "", Nothing, "", Nothing, Nothing)
                End If
                setProgress(pgrBar, 0)
                ' When the competition has a status page it is rebuilt and uploaded after each
                ' download.
                If .StatusPage Then
                    setStatus(lblStatus, "-- Creating the status page --", Nothing)
                    makeStatusPage(False, False)
                    uploadStatusPage()
                    setStatus(lblStatus, "", Nothing)
                End If

            End Using
        End With 'currComp
    End Sub 'downloadEntrants

    ''' <summary>
    ''' Sends only when reporting is on, a title changed and a query email exists; And evaluates
    ''' every operand, so printTitleChanges must exist even when reporting is off.
    ''' </summary>
    Friend Sub sendPrintChangeMessage()
        If OptReportPrintTitleChanges And printTitleChanges.Count > 0 And currComp.QueryEmail <> "" Then
            Dim msg As String = "<p />The titles of the following print entries have changed as at " & Format(Now, "d-MMM-yyyy H:mm") & "<p /><ul>"
            For Each ent As clsEntry In printTitleChanges
                ' One list item per changed entry, giving entrant, class, round, entry ID and its
                ' new title.
                msg &= "<li> Entrant " & ent.EntrantID & " class " & ent.ClassName & " round " & ent.Round & " ID " & ent.ID & ": New title - " & ent.Text & "</li>"
            Next ent
            msg &= "</ul><p> (Automatic message from PhotExManager)"
            Call sendEmail(currComp.QueryEmail, msg, currComp.Name & "  -  print " & setPlural(printTitleChanges.Count, "title", "", False, False) & " changed", Nothing, "", False, False, False)
        End If
    End Sub
    ''' <summary>
    ''' Validates one downloaded entrant, backs it up, merges it with any existing entrant, fetches
    ''' its new images and finally swaps it into currEntrantList.
    ''' </summary>
    Private Sub processEntrant(ByRef newEntrant As clsEntrant, auto As Boolean, lblDownload As Label)
        ' Every medium and class must exist in the competition; the thrown text, such as "class X
        ' in medium Y", becomes part of the message and the entrant is skipped whole.
        Try
            For Each med As clsMedium In newEntrant.MediumList
                If med.compMedium Is Nothing Then Throw New Exception("medium " & med.Name)
                For Each cls As clsClass In med.ClassList
                    If cls.compClass Is Nothing Then Throw New Exception("class " & cls.Name & " in medium " & med.Name)
                Next cls
            Next med
        Catch ex As Exception
            Dim msg As String = "Entrant " & newEntrant.ShortName & " refers to " & ex.Message & " but this is not in the current competition" _
                                & vbCrLf & "All their entries in this download have been ignored"
            MsgBox(setCompOrEx(msg), MsgBoxStyle.Critical, appTitle)
            Exit Sub
        End Try
        ' Each entrant has its own backup folder, keyed by email ID.
        Dim backupDir As DirectoryInfo = downloadBackupDirectory(newEntrant.emailID, True)

        ' A Deleted.txt marker means the entrant was deleted before: auto mode always skips them,
        ' and interactively only Yes reinstates (Cancel is the default button).
        If FileIO.FileSystem.FileExists(Path.Combine(backupDir.FullName, "Deleted.txt")) AndAlso
            (auto OrElse
            MsgBox("Entrant " & newEntrant.ShortName & "(" & newEntrant.Email & ") was deleted previously - reintate them?",
            vbQuestion + vbYesNoCancel + vbDefaultButton3, appTitle) <> MsgBoxResult.Yes) Then Exit Sub

        ' Raw data is saved before merging, so checkUnprocessed can find it later if this entrant
        ' never reaches the list.
        newEntrant.writeData(Path.Combine(backupDir.FullName, "Entrant.pcse"), False)
        ' The existing entrant keeps its IDs; payment fields take the download's values unless
        ' these are empty, e.g. a downloaded FeePaid of 0 with 25 stored keeps 25.
        Dim existingEnt As clsEntrant = matchExistingEntrant(newEntrant, Nothing)
        If Not existingEnt Is Nothing Then
            With existingEnt
                newEntrant.ID = .ID
                newEntrant.PackageID = .PackageID
                If newEntrant.FeePaid = 0 Then newEntrant.FeePaid = .FeePaid
                If newEntrant.PPPayment = 0 Then newEntrant.PPPayment = .PPPayment
                If Not newEntrant.PPAccepted Then newEntrant.PPAccepted = .PPAccepted
                If Not newEntrant.PPPending Then newEntrant.PPPending = .PPPending
                If newEntrant.PPReference = "" Then newEntrant.PPReference = .PPReference
            End With
        Else
            With newEntrant
                ' New entrants get the next competition entrant ID and count towards
                ' newEntrantCount.
                .ID = currComp.NextEntrantID
                .EntrantCreatedBy = "Web entry"
                .EntrantLastUpdated = Now
                newEntrantCount += 1
            End With
        End If

        For Each med As clsMedium In newEntrant.MediumList
            ' The print flag always comes from the competition's medium, not the download.
            med.IsPrint = med.compMedium.IsPrint
            For Each cls As clsClass In med.ClassList
                For Each ent As clsEntry In cls.EntryList
                    ent.EntrantID = newEntrant.ID
                    If Not cls.compClass Is Nothing Then
                        If currComp.TidyTitleText Then ent.formatTitleText()
                        If Not existingEnt Is Nothing Then
                            ' Entries for which recoverID returns True go to the print title
                            ' change report.
                            If ent.recoverID(existingEnt) Then
                                printTitleChanges.Add(ent)
                            End If
                        End If
                        ' An ID of 0 means none was recovered, so the class allocates the next
                        ' one.
                        If ent.ID = 0 Then
                            ent.ID = cls.compClass.NextEntryID(currComp.IsExhibition)
                        End If
                    End If
                    If ent.NewImage Then
                        If Not auto Then setStatus(lblDownload, "Downloading " & ent.ImageFileName, Nothing)
                        Dim imageBytes() As Byte = Nothing
                        ' A successful call leaves the loop even if it returned Nothing; on an
                        ' exception the user retries or cancels, and Cancel records the file,
                        ' aborts the whole download and leaves before the old entrant is deleted
                        ' or this one added.
                        Do
                            Try
                                imageBytes = svcEntrant.downloadImage(currComp.PCSEntryFTPUserID, currComp.PCSEntryDirectory, currComp.PCSEntryFTPPassword, ent.ImageFileName)
                                Exit Do
                            Catch ex As Exception
                                If MsgBox("The download of " & ent.ImageFileName & " has failed with the exception " & vbCr _
                                          & ex.Message, MsgBoxStyle.RetryCancel) = MsgBoxResult.Cancel Then
                                    missingFiles &= ent.ImageFileName & vbCrLf
                                    abortDownload = True
                                    Exit Sub
                                End If
                            End Try
                        Loop
                        ' A Nothing result is recorded as missing but the entrant is still
                        ' processed.
                        If imageBytes Is Nothing Then
                            missingFiles &= ent.ImageFileName & vbCrLf
                        Else
                            Dim backupFilePath As String = Path.Combine(backupDir.FullName, ent.ImageFileName)
                            ' A server-supplied file name must resolve inside the backup folder; a
                            ' name such as "..\x.jpg" resolves outside and is recorded as missing
                            ' instead of being written.
                            If Not isInsideFolder(backupDir, backupFilePath) Then
                                missingFiles &= ent.ImageFileName & vbCrLf
                            Else
                                ' The backup copy is written first and then copied over the
                                ' competition image; NewImage is cleared only after both succeed.
                                Dim newStream = New BinaryWriter(File.Open(backupFilePath, FileMode.Create, FileAccess.Write))
                                newStream.Write(imageBytes)
                                newStream.Close()
                                FileIO.FileSystem.CopyFile(backupFilePath, ent.imageFilePath, True)
                                ent.NewImage = False
                            End If
                        End If
                    End If
                Next
            Next
        Next
        If Not auto Then setStatus(lblDownload, "Downloading", Nothing)
        ' The old entrant is removed only after the replacement has been built.
        If Not existingEnt Is Nothing Then
            existingEnt.delete(False, False, False)
        End If
        With newEntrant
            ' Entrants without entries are kept only as group owners; Or evaluates both
            ' properties.
            If .hasEntry Or .IsGroupOwner Then
                ' Locked so the background validator never snapshots the list mid-add.
                SyncLock interlock
                    currEntrantList.Add(newEntrant)
                End SyncLock
                .EntrantDownloadedOn = Now
                Call maintainMemberList(newEntrant)
                processedCount += 1
                ' Acknowledgements are queued here and sent as one batch after the save.
                If optAcknowledge Then
                    toAck.Add(newEntrant.emailID)
                    newEntrant.AcknowledgedOn = Now
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Both paths are made absolute and the base gains a trailing separator, so "C:\b\e" cannot
    ''' match a file under "C:\b\entries2"; the prefix test ignores case.
    ''' </summary>
    Private Function isInsideFolder(folder As DirectoryInfo, filePath As String) As Boolean
        Dim basePath As String = Path.GetFullPath(folder.FullName)
        If Not basePath.EndsWith(Path.DirectorySeparatorChar.ToString()) Then basePath &= Path.DirectorySeparatorChar
        Return Path.GetFullPath(filePath).StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
    End Function
    ''' <summary>
    ''' For each entrant whose email ID occurs exactly twice in currEntrantList, one copy is
    ''' removed; if that copy has no media and exactly one PayPal request, its fee and a clone of
    ''' the request move to the kept copy unless it already has that TXID. Pairs are not merged when
    ''' three or more share an email ID.
    ''' </summary>
    Private Sub FIXnullPP()
        Dim i As Integer = 0
        While i < currEntrantList.Count
            Dim iIncrement As Integer = 1
            Dim dupEnts As List(Of clsEntrant) = currEntrantList.FindAll(Function(t) t.emailID = currEntrantList(i).emailID)
            If dupEnts.Count = 2 Then
                ' The first copy is dropped when its LastName is empty, otherwise the second, e.g.
                ' ("", "Smith") drops index 0.
                Dim iDelete As Integer = IIf(dupEnts(0).LastName = "", 0, 1)
                Dim newDelEnt As clsEntrant = dupEnts(iDelete)
                If newDelEnt.MediumList.Count = 0 AndAlso newDelEnt.PayPalRequestList.Count = 1 Then
                    Dim iKeep As Integer = IIf(iDelete = 1, 0, 1)
                    If dupEnts(iKeep).PayPalRequestList.Find(Function(t) t.TXID = newDelEnt.PayPalRequestList(0).TXID) Is Nothing Then
                        dupEnts(iKeep).FeePaid += newDelEnt.FeePaid
                        dupEnts(iKeep).PayPalRequestList.Add(newDelEnt.PayPalRequestList(0).clone(dupEnts(iKeep), True))
                    End If
                End If
                currEntrantList.Remove(newDelEnt)
                ' The index stays put after a removal, so the entrant shifted into position i is
                ' examined next.
                iIncrement = 0
            End If
            i += iIncrement
        End While
    End Sub

    ''' <summary>
    ''' Finds backup folders with a .pcse file, an "@" in the derived email ID, no current entrant
    ''' with that ID and at least one &lt;/Entry&gt;, and reprocesses them through clsProcessEntry.
    ''' Returns True only when some were found and the user declined to process them; processing
    ''' clears the list even if ask skipped some.
    ''' </summary>
    Friend Function checkUnprocessed(lblStatus As Label, Optional ack As Boolean = True, Optional silent As Boolean = False _
                                     , Optional ask As Boolean = False) As Boolean
        toAck = New List(Of String)
        Dim unProcList As New List(Of DirectoryInfo)

        Dim backupDir As DirectoryInfo = downloadBackupDirectory("", False)
        If Not backupDir.Exists Then
            MsgBox("Windows cannot locate the download/backup folder..." & vbCr & backupDir.FullName, MsgBoxStyle.Exclamation, appTitle)
        Else
            For Each dirEnts As DirectoryInfo In backupDir.GetDirectories()
                Dim entFiles() As FileInfo = dirEnts.GetFiles("*.pcse")
                If entFiles.Length > 0 Then
                    Dim emailID As String = Path.GetFileNameWithoutExtension(dirEnts.Name)
                    If emailID.Contains("@") Then
                        If findEntrantByEmailID(emailID) Is Nothing Then
                            Dim entContent As String = FileIO.FileSystem.ReadAllText(entFiles(0).FullName)
                            ' The search ignores case, so a file with no entry elements is not
                            ' offered.
                            If entContent.IndexOf("</Entry>", StringComparison.OrdinalIgnoreCase) > -1 Then
                                unProcList.Add(dirEnts)
                            End If
                        End If
                    End If
                End If
            Next
            If unProcList.Count = 0 Then
                If Not silent Then MsgBox("There are no unprocessed entrants", vbOKOnly, appTitle)
            Else
                ' silent skips both the prompt and the empty-list message.
                If silent OrElse MsgBox(setPlural(unProcList.Count, "unprocessed entrant", "", True, True) _
                  & " - process now?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                    Dim i As Integer = 1
                    Dim pe As New clsProcessEntry
                    For Each downDir In unProcList
                        ' With ask True each folder is confirmed separately; i counts only folders
                        ' actually processed.
                        If Not ask OrElse MsgBox("Process download for " & downDir.Name & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            lblStatus.Text = "Processing " & i & " of " & unProcList.Count
                            ' DoEvents lets the label repaint between folders.
                            Application.DoEvents()
                            pe.processDataFolder(downDir, True, ack)
                            i += 1
                        End If
                    Next
                    lblStatus.Text = ""
                    unProcList.Clear()
                End If
            End If
            ' toAck was reset at the start, so only addresses queued during this call are sent.
            If toAck.Count > 0 Then
                sendBatchEmails("acknowledgement", toAck, "", "", Nothing, "", Nothing, Nothing)
            End If
        End If
        Return unProcList.Count > 0
    End Function

    ''' <summary>
    ''' Returns True when entrants share an email ID or, failing that, a short name; email pairs
    ''' where one copy has no last name go to checkPayPalDup instead and are removed from entlist.
    ''' With report True the duplicates are shown sorted by name then ID.
    ''' </summary>
    Friend Function checkDuplicates(entlist As List(Of clsEntrant), lblStatus As Label, report As Boolean) As Boolean
        Call setStatus(lblStatus, "*** Checking for duplicated entries ***", Cursors.WaitCursor)

        Dim dups As New List(Of clsEntrant)
        Dim cppDups As New List(Of clsEntrant)
        For Each newEnt As clsEntrant In entlist
            ' Entrants without an email lose their suffix first, so email matching below ignores
            ' them.
            If newEnt.Email = "" Then newEnt.Suffix = ""
        Next
        For Each newEnt As clsEntrant In entlist
            If Not newEnt.Unsubscribe Then
                Dim thisEnt As clsEntrant = newEnt
                Dim matchEnt As New List(Of clsEntrant)
                If thisEnt.Email <> "" Then
                    matchEnt = entlist.FindAll(Function(e) e.emailID = thisEnt.emailID)
                End If
                Dim foundPP As Boolean = False
                If matchEnt.Count = 2 Then
                    foundPP = checkPayPalDup(matchEnt, cppDups)
                End If
                If Not foundPP Then
                    ' Fewer than two email matches, including an empty email, falls back to
                    ' matching by ShortName; three or more email matches keep that list.
                    If matchEnt.Count < 2 Then matchEnt = entlist.FindAll(Function(e) e.ShortName = thisEnt.ShortName)
                    If matchEnt.Count > 1 Then
                        For Each dupEnt In matchEnt
                            ' The test is on the current entrant's own ID, so each entrant is
                            ' added at most once, on its own iteration.
                            If dups.Find(Function(it) it.ID = thisEnt.ID) Is Nothing Then
                                dups.Add(newEnt)
                            End If
                        Next dupEnt
                    End If
                End If
            End If
        Next newEnt
        setStatus(lblStatus, "", Nothing)
        ' Removal waits until after the loop, because changing entlist during its For Each would
        ' throw.
        For Each newEnt In cppDups
            entlist.Remove(newEnt)
        Next newEnt

        If dups.Count = 0 Then
            Return False
        Else
            If report Then
                clsEntrant.setSortKey(cskName, cskID)
                dups.Sort()
                Dim fdup As New frmDuplicateEntrants
                fdup.dups = dups
                showForm(fdup, True)
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' Handles a same-email pair where exactly one copy has no last name: that copy's fee and first
    ''' PayPal request move to the named copy and it is marked for removal. Returns True even when
    ''' it had no requests, or was already marked, so the pair is not reported as a duplicate.
    ''' </summary>
    Private Function checkPayPalDup(ents As List(Of clsEntrant), ppDups As List(Of clsEntrant)) As Boolean
        ' Neither named: not a PayPal pair, so the caller checks it as an ordinary duplicate.
        If ents(0).LastName = "" And ents(1).LastName = "" Then
            Return False
        End If
        Dim payPalOnly As clsEntrant
        Dim namedEnt As clsEntrant
        If ents(0).LastName = "" Then
            payPalOnly = ents(0)
            namedEnt = ents(1)
        ElseIf ents(1).LastName = "" Then
            payPalOnly = ents(1)
            namedEnt = ents(0)
        Else
            Return False
        End If
        If Not ppDups.Contains(payPalOnly) Then
            If payPalOnly.PayPalRequestList.Count > 0 Then
                namedEnt.FeePaid = payPalOnly.FeePaid
                If namedEnt.PayPalRequestList.Count = 0 Then
                    namedEnt.PayPalRequestList.Add(payPalOnly.PayPalRequestList(0))
                Else
                    namedEnt.PayPalRequestList(0).TXID = payPalOnly.PayPalRequestList(0).TXID
                    namedEnt.PayPalRequestList(0).Accepted = payPalOnly.PayPalRequestList(0).Accepted
                End If
                ppDups.Add(payPalOnly)
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Reads the competition's past entrants into pastEntrantList (empty when there is no file).
    ''' </summary>
    Friend Sub importPastEntrants()
        ' EntrantList is read as importProperties' result, so it is cleared before and after and
        ' copied into a new list.
        EntrantList.Clear()
        If importProperties(currComp.pastEntrantsFilePath) Then
            pastEntrantList = New List(Of clsEntrant)(EntrantList)
        Else
            pastEntrantList = New List(Of clsEntrant)
        End If
        EntrantList.Clear()
    End Sub

    ''' <summary>
    ''' Exists only while a validation runs; Nothing otherwise.
    ''' </summary>
    Friend WithEvents bgwValidateImages As BackgroundWorker

    ''' <summary>
    ''' A call while a validation is already running does nothing.
    ''' </summary>
    Friend Sub validateImages()
        If bgwValidateImages Is Nothing Then
            bgwValidateImages = New BackgroundWorker
            With bgwValidateImages
                .WorkerSupportsCancellation = True
                .RunWorkerAsync()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Works on a snapshot taken under interlock so downloads adding entrants cannot disturb the
    ''' loop; cancellation is checked after each PDI entry, and any exception just ends the work so
    ''' completion still runs.
    ''' </summary>
    Private Sub bgwValidateImages_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwValidateImages.DoWork
        Dim reading As Boolean
        Try
            Dim entSnapshot() As clsEntrant
            SyncLock interlock
                entSnapshot = currEntrantList.ToArray()
            End SyncLock
            For Each ent As clsEntrant In entSnapshot
                For Each med As clsMedium In ent.MediumList
                    If med.isPDI Then
                        For Each cls As clsClass In med.ClassList
                            For Each epntry As clsEntry In cls.EntryList
                                reading = epntry.imageIsReadable
                                If bgwValidateImages.CancellationPending Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            Next
                        Next
                    End If
                Next
            Next
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Only requests cancellation; DoWork notices it after the current entry.
    ''' </summary>
    Friend Sub cancelImageValidation()
        If Not bgwValidateImages Is Nothing Then
            bgwValidateImages.CancelAsync()
        End If
    End Sub

    ''' <summary>
    ''' Disposing and clearing the worker lets validateImages start a new run.
    ''' </summary>
    Private Sub bgwValidateImages_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwValidateImages.RunWorkerCompleted
        bgwValidateImages.Dispose()
        bgwValidateImages = Nothing
    End Sub

End Module

Option Compare Text
Imports System.Collections.Generic
Imports System.IO
Imports System.Windows.Forms
Module modOpenCloseCompetition
    Private statusLabel As Label = Nothing
    Private parentToolTip As ToolTip = Nothing
    Private parentEnable As enableFormDelegate = Nothing
    Private WithEvents recentCompsCombo As ComboBox = Nothing
    Public Event competitionRead() 'raised after a competition is read
    Public bypassSaveCurrent As Boolean = False
    Friend imageFolderBypass As Boolean = False

    'set up close competition window
    Friend Sub setRecentCompetitonsCombo(cboComps As ComboBox,
                                         Optional lblStatus As Label = Nothing,
                                         Optional parentTT As ToolTip = Nothing,
                                         Optional autoOpen As Boolean = True,
                                         Optional enable As enableFormDelegate = Nothing)

        recentCompsCombo = cboComps
        If recentCompsCombo Is Nothing Then Exit Sub
        'set up parameters
        clsRecentComp.controlToFit = cboComps 'set the control to fit
        statusLabel = lblStatus
        If statusLabel IsNot Nothing Then statusLabel.Text = "" 'clear the label
        parentToolTip = parentTT
        parentEnable = enable
        If parentToolTip IsNot Nothing Then parentToolTip.SetToolTip(cboComps, "Select " & IIf(appIsExhibition, "an exhibition", "a competition"))
        'populate the recent competitions list
        If RecentCompList.Count = 0 Then 'use recent comps.xml
            importProperties(recentCompsFile)
            RecentCompList.Sort()
            RecentCompList.Reverse()
        End If
        With recentCompsCombo
            ' Handlers are detached while the list is rebuilt, so clearing, adding and selecting
            ' rows does not open a competition; autoOpen opens one explicitly once they are
            ' reattached.
            RemoveHandler .SelectedIndexChanged, AddressOf cboCompsSelectedIndexChanged
            RemoveHandler .Click, AddressOf cboCompsClick
            .Items.Clear()
            '[Browse for a competition file]
            .Items.Add(setCompOrEx("[Browse for a competition file]"))

            ' Row 0 of the combo is always the browse text, so recent competitions start at combo
            ' row 1. The index only advances when an entry is kept, because RemoveAt shifts the
            ' next entry into position i.
            Dim i As Integer = 0 'default to first entry (with the default competition name)
            While i < RecentCompList.Count
                If Not FileIO.FileSystem.FileExists(RecentCompList(i).Path) Then
                    RecentCompList.RemoveAt(i)
                Else
                    recentCompsCombo.Items.Add(RecentCompList(i))
                    i += 1
                End If
            End While

            ' Row 1 is the most recent competition when any exist; otherwise the browse row is
            ' selected.
            .SelectedIndex = IIf(.Items.Count > 1, 1, 0) 'select blank row unless  recent items
AddHandlers:
            AddHandler .SelectedIndexChanged, AddressOf cboCompsSelectedIndexChanged
            AddHandler .Click, AddressOf cboCompsClick
            ' update is False here, so opening at startup does not change the last-used date.
            If autoOpen Then Call openRecentComp(False)
        End With
    End Sub
    'create a new competition
    Friend Function newCompetition() As Boolean
        If parentEnable IsNot Nothing Then parentEnable(False)
        If Not GetCompetitionFolder(Nothing, "") Then Return False
        If parentToolTip IsNot Nothing Then parentToolTip.SetToolTip(recentCompsCombo, currComp.CompFilePath) 'set tool tip with the filepath
        currPackageList = Nothing
        currEntrantList = Nothing
        'add the file to the list of recent competitions
        If recentCompsCombo IsNot Nothing Then addToRecentCompList(currComp)
        If parentEnable IsNot Nothing Then parentEnable(currComp IsNot Nothing) 'enable when there is a current comptetition
        Return True
    End Function
    'if nothing is ever selected, the Index Changed event is not fired - so allow for this
    Friend Sub cboCompsClick(sender As Object, e As EventArgs)
        ' With only the browse row present, clicking it never changes the index, so
        ' SelectedIndexChanged would not fire and the file dialog is opened here instead.
        If recentCompsCombo.Items.Count = 1 Then Call importCompetition(getCompetitionfile(), Nothing, False)
    End Sub
    'select a competition from the recent competitions list
    Friend Sub cboCompsSelectedIndexChanged(sender As Object, e As EventArgs)
        openRecentComp(True)
    End Sub
    Private Sub openRecentComp(Optional update As Boolean = True)
        With recentCompsCombo
            ' The browse row is the only String item; every other row is a clsRecentComp.
            If TypeOf .SelectedItem Is String Then
                Dim compPath As String = getCompetitionfile()
                If compPath <> "" Then Call importCompetition(compPath, Nothing, False)
            ElseIf .SelectedIndex > -1 Then
                If TypeOf .SelectedItem Is clsRecentComp And update Then 'update last used field
                    .SelectedItem.LastUsedDate = Now
                End If
                Call importCompetition(.SelectedItem.Path, Nothing, False)
            End If

            If currComp Is Nothing Then
                If parentEnable IsNot Nothing Then parentEnable(False) 'no competition
                ' The combo is reset to the browse row with handlers detached, so the reset does
                ' not start another open.
                RemoveHandler recentCompsCombo.SelectedIndexChanged, AddressOf cboCompsSelectedIndexChanged
                RemoveHandler recentCompsCombo.Click, AddressOf cboCompsClick
                recentCompsCombo.SelectedIndex = 0 'clear
AddHandlers:
                AddHandler recentCompsCombo.SelectedIndexChanged, AddressOf cboCompsSelectedIndexChanged
                AddHandler recentCompsCombo.Click, AddressOf cboCompsClick
            End If
        End With
        If statusLabel IsNot Nothing Then statusLabel.Text = "" 'clear the label
        If parentToolTip Is Nothing Then Exit Sub
        If currComp Is Nothing Then
            parentToolTip.SetToolTip(recentCompsCombo, "Select " & IIf(appIsExhibition, "an exhibition", "a competition"))
        Else
            parentToolTip.SetToolTip(recentCompsCombo, currComp.CompFilePath)
        End If
    End Sub

    Friend Function getCompetitionfile() As String
        Dim dlg As New OpenFileDialog With {
            .AutoUpgradeEnabled = True,
            .CheckFileExists = True,
            .DereferenceLinks = True,
            .Filter = ".pcss|*.pcss",
            .Title = setCompOrEx(appTitle & " : Select a competition file")}
        If dlg.ShowDialog <> DialogResult.OK Then Return ""
        Return dlg.FileName
    End Function
    'read in a competition file
    Friend Function importCompetition(compPath As String, Optional status As Label = Nothing, Optional bypassEnable As Boolean = False) As Boolean
        ' An empty or missing path loads nothing and resets the combo to the browse row.
        If compPath = "" OrElse Not FileIO.FileSystem.FileExists(compPath) Then
            clearSelection(recentCompsCombo)
            Return False
        End If

        'remove any existing comp
        If currComp IsNot Nothing Then
            ' Reselecting the open file does not reload it or ask to save. It only re-selects its
            ' row and raises competitionRead again.
            If currComp.CompFilePath = compPath Then 'already loaded
                'move this file to the top of the list 
                If recentCompsCombo IsNot Nothing Then 'selectIndex will fire the SelectedIndexChanged event
                    RemoveHandler recentCompsCombo.SelectedIndexChanged, AddressOf cboCompsSelectedIndexChanged
                    ' The search starts at 1 because row 0 is the browse text and has no path.
                    For i As Integer = 1 To recentCompsCombo.Items.Count - 1
                        If recentCompsCombo.Items(i).path = compPath Then 'this will be the one to be selected
                            recentCompsCombo.SelectedIndex = i
                            Exit For
                        End If
                    Next i
                    ' If no row matched, the index is still below 1, so the competition is added
                    ' to the recent list.
                    If recentCompsCombo.SelectedIndex < 1 Then addToRecentCompList(currComp)
AddHandlers:
                    AddHandler recentCompsCombo.SelectedIndexChanged, AddressOf cboCompsSelectedIndexChanged
                End If
                RaiseEvent competitionRead()
                Return True
            End If
            'save final data and settings (if this is not the initialisation file)
            If Not bypassSaveCurrent AndAlso currComp.Name <> "" AndAlso Not currComp.isTemplate Then
                If MsgBox("Do you want to save changes to " & currComp.Name & "?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                    Call currComp.save()
                    saveEntrantData(Nothing, Nothing)
                Else
                    exportPCSoptions(Nothing)
                End If
            End If
            currComp = Nothing

        End If 'already a competition open

        If parentEnable IsNot Nothing AndAlso Not bypassEnable Then parentEnable(False) 'no competition
        setStatus(statusLabel, "Reading the competition specification", Nothing)
        setParentCursor(recentCompsCombo, True)

        'read in the comptition data and PCS options
        CompetitionList.Clear()
        ' currComp is used straight after a successful read, so importComp must leave it set to
        ' the loaded competition.
        If importComp(compPath) Then
            currComp.CompFilePath = compPath
            setStatus(statusLabel, "Reading the list of packages", Nothing)
            PackageList.Clear()

            importProperties(currComp.packagesFilePath)
            ' The working list is a new List built from PackageList, so a later PackageList.Clear
            ' does not empty it.
            currPackageList = New List(Of clsPackage)(PackageList)
            currPackageList.Sort()

            importPCSoptions(Nothing) 'set the options 

            'read in the list of entrants
            setStatus(statusLabel, "Reading the list of entrants", Nothing)
            EntrantList.Clear()
            importProperties(currComp.entrantsFilePath)
            currEntrantList = New List(Of clsEntrant)(EntrantList)
            If recentCompsCombo IsNot Nothing Then addToRecentCompList(currComp) 'add comp to recent comps list, but only in PCS

            'sort the entrants
            clsEntrant.setSortKey({cskID})
            currEntrantList.Sort()

            ' On an unknown medium or class the competition is dropped and False is returned,
            ' before the last IDs are set and before the form is enabled.
            If Not validateEntrantClasses() Then
                setParentCursor(recentCompsCombo, False)
                currComp = Nothing
                Return False
            End If

            'update last id numbers
            currComp.setLastIDs()


            setStatus(statusLabel, "", Nothing)
            'if no image folder is defined or this is  not found then locate by searching current comp folder
            If currComp.ImageFolder <> "" AndAlso Not FileIO.FileSystem.DirectoryExists(currComp.ImageFolder) Then
                'check whether the image folder exists using just the name
                Dim d As New DirectoryInfo(currComp.ImageFolder)
                currComp.ImageFolder = Path.Combine(currComp.directory, d.Name)
                If Not FileIO.FileSystem.DirectoryExists(currComp.ImageFolder) Then currComp.ImageFolder = ""
            End If

            If Not imageFolderBypass Then Call checkImageFolder()

            setParentCursor(recentCompsCombo, False)
            If parentEnable IsNot Nothing Then parentEnable(True) 'competition loaded
            RaiseEvent competitionRead()
            Return True

        Else
            ' A file that fails to read is removed from the recent list, and the list file is
            ' rewritten so the path is not offered again.
            Dim oldComp As clsRecentComp = RecentCompList.Find(Function(r) r.Path = compPath) 'find this comp
            If oldComp IsNot Nothing Then RecentCompList.Remove(oldComp) 'remove from list
            exportProperties(RecentCompList, recentCompsFile, False, False, False)
            currComp = Nothing
            clearSelection(recentCompsCombo)
            setStatus(statusLabel, "Data read error", Nothing)
            setParentCursor(recentCompsCombo, False)
            If parentEnable IsNot Nothing Then parentEnable(False) 'no competition

            Return False
        End If

    End Function
    'get path to last competition used
    Friend Function getLastCompPath() As String
        If RecentCompList.Count = 0 Then 'use recent comps.xml
            importProperties(recentCompsFile)
            ' The sort followed by the reverse leaves the most recent competition at index 0.
            RecentCompList.Sort() 'sort in latest to earliest order
            RecentCompList.Reverse()
        End If
        If RecentCompList.Count > 0 Then
            Return RecentCompList(0).Path
        Else
            Return ""
        End If
    End Function

    Private Function validateEntrantClasses() As Boolean
        'test that all classes exist in the competition
        Dim entrant As clsEntrant = Nothing
        ' Only the first missing medium or class is reported. The exception text supplies the
        ' "medium ..." or "class ... in medium ..." part of the message.
        Try
            For Each entrant In currEntrantList
                For Each med As clsMedium In entrant.MediumList
                    If med.compMedium Is Nothing Then Throw New Exception("medium " & med.Name)
                    For Each cls As clsClass In med.ClassList
                        If cls.compClass Is Nothing Then Throw New Exception("class " & cls.Name & " in medium " & med.Name)
                    Next
                Next
            Next
        Catch ex As Exception
            MsgBox(setCompOrEx("Entrant " & entrant.ShortName & " refers to " & ex.Message & " but this is not in the current competition" & vbCrLf _
                    & "Please check that the pcss file matches the entrants.xml file"), MsgBoxStyle.Critical, appTitle)
            Return False
        End Try
        Return True
    End Function
    Private Sub setParentCursor(cbo As ComboBox, Optional waitCursor As Boolean = False)
        ' A caller without a combo has no parent form to update, so nothing is done.
        If cbo Is Nothing Then Exit Sub
        currentForm.Cursor = IIf(waitCursor, Cursors.WaitCursor, Cursors.Default)
        currentForm.Refresh()
    End Sub
    Private Sub clearSelection(cbo As ComboBox)
        If cbo Is Nothing Then Exit Sub
        RemoveHandler cbo.SelectedIndexChanged, AddressOf cboCompsSelectedIndexChanged
        cbo.SelectedIndex = 0
        AddHandler cbo.SelectedIndexChanged, AddressOf cboCompsSelectedIndexChanged
    End Sub
    'save the list of entrants and packages
    Friend Sub saveEntrantData(Optional statusLabel As Label = Nothing, Optional pgrbar As ProgressBar = Nothing)
        Call setStatus(statusLabel, "Saving entrant data", Nothing)
        mustComplete = True
        ' Entrants are written only when both a competition and an entrant list exist. Packages
        ' are written only when the list has items, so an empty list never overwrites the packages
        ' file. Options are always written.
        If Not (currComp Is Nothing Or currEntrantList Is Nothing) Then
            ' Once scores logged for recovery are saved, the competition records when, so that a
            ' recovery replays only the changes made after this save.
            If currRecoveryScored Then currComp.LastPresenterSave = Now : currRecoveryScored = False : currComp.save()
            exportProperties(currEntrantList, currComp.entrantsFilePath, False, False, False)
            If currPackageList IsNot Nothing AndAlso currPackageList.Count > 0 Then exportProperties(currPackageList, currComp.packagesFilePath, False, False, False)
        End If
        exportPCSoptions(statusLabel)
        mustComplete = False
        Call setStatus(statusLabel, "", Nothing)
    End Sub

    'put a competetion in the list on recent competitions
    Friend Sub addToRecentCompList(comp As clsCompetition)
        'make sure this is a pcss and not a pcst file
        If Path.GetExtension(comp.CompFilePath) = ".pcst" Then Exit Sub
        With recentCompsCombo
            RemoveHandler .SelectedIndexChanged, AddressOf cboCompsSelectedIndexChanged
            Dim item As clsRecentComp = RecentCompList.Find(Function(r) r.Path = comp.CompFilePath)
            If item Is Nothing Then
                item = New clsRecentComp(Nothing)
                item.Path = comp.CompFilePath
            Else
                ' An existing entry is removed from both the combo and the list before it is
                ' re-inserted at the top.
                .Items.Remove(item) 'otherwise we insert a duplicate
                RecentCompList.Remove(item)
            End If
            item.Name = comp.Name
            item.CompDate = comp.CompDate
            ' Combo row 1 and list index 0 both hold the most recent competition, because the
            ' combo's row 0 is the browse text.
            .Items.Insert(1, item) 'first in the list
            .SelectedIndex = 1
            item.LastUsedDate = Now
            RecentCompList.Insert(0, item)
            AddHandler .SelectedIndexChanged, AddressOf cboCompsSelectedIndexChanged
        End With
    End Sub

    'look for annotated medium or classes which have no image
    Private Sub checkImageFolder()
        'look for any PDI or classes with images

        Dim medPDI As Boolean = False
        ' Only the first entry of each class in a PDI medium is checked. The search stops at the
        ' first image file that exists.
        Dim haveImageFiles = False
        For Each e As clsEntrant In currEntrantList
            For Each med As clsMedium In e.MediumList
                If med.isPDI Then
                    medPDI = True
                    For Each cls As clsClass In med.ClassList 'should only be one class
                        If cls.EntryList.Count > 0 Then
                            If FileIO.FileSystem.FileExists(cls.EntryList(0).imageFilePath) Then
                                haveImageFiles = True
                                Exit For
                            End If
                        End If
                    Next
                    If haveImageFiles Then Exit For
                End If
            Next
            If haveImageFiles Then Exit For
        Next

        ' The user is asked for a folder only when there are PDI media, no image file was found,
        ' and the competition has entries. The dialog starts in the current image folder if it
        ' exists, otherwise at the competition file path.
        If medPDI And Not haveImageFiles AndAlso currComp.hasEntry Then 'locate a folder
            Dim imageFolder As String = getFolder("Locate the folder containing the image files", False, _
                    IIf(FileIO.FileSystem.DirectoryExists(currComp.ImageFolder), currComp.ImageFolder, currComp.CompFilePath))
            If imageFolder <> "" Then
                currComp.ImageFolder = imageFolder
                ' A folder that is chosen is saved at once, so the prompt is not repeated on the
                ' next open.
                currComp.save()
            End If
        End If
    End Sub

    Private Sub checkCloudDrive()   'check that key folder is is not a cloud drive
        If currComp Is Nothing Then Exit Sub
        Dim compDrive As String = checkDrive(currComp.directory)
        Dim imageDrive As String = checkDrive(currComp.ImageFolder)
        Dim settingsDrive As String = checkDrive(currComp.Settings)
        If compDrive <> "" Or imageDrive <> "" Or settingsDrive <> "" Then
            Dim msg As String = ""
            If compDrive <> "" Then msg = vbCr & setCompOrEx("The Competition folder is on ") & compDrive
            If imageDrive <> "" Then msg = msg & vbCr & setCompOrEx("The Image folder is on ") & imageDrive
            If settingsDrive <> "" Then msg = msg & vbCr & "The Settings folder is on " & settingsDrive
            MsgBox("WARNING" & vbCr & msg & vbCr & "This can result in data loss", vbOKCancel, appTitle)
        End If
    End Sub
    Private Function checkDrive(dirName As String) As String
        ' This is a case-insensitive substring match on the whole path. For example,
        ' C:\Users\a\OneDrive\Comps gives "OneDrive", and a path containing "skydrive" also gives
        ' "OneDrive".
        Dim lowerName As String = dirName.ToLower
        If lowerName.Contains("onedrive") Or lowerName.Contains("skydrive") Then
            Return "OneDrive"
        ElseIf lowerName.Contains("dropbox") Then
            Return "Dropbox"
        Else
            Return ""
        End If
    End Function

    'need real delegates
    Friend Delegate Sub enableFormDelegate(tf As Boolean)
End Module

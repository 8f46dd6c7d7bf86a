' Lets the user pick, create, edit or delete the cell layout, output and selection specifications
' attached to currSpec, choose the competition that supplies the data, and then publish. Each
' combobox puts "[New]" at index 0, so combobox index k matches list index k - 1, and every add or
' remove touches the combobox and its list together to keep that match. The chosen items live in
' shared globals (currCellSpec, currOutputSpec, currUPEselType, currComp), which the child editor
' forms are opened to work on. enableform is called after each change and unlocks the buttons in
' order: a layout first, then output and selection, and publishing only once an output spec and a
' competition are both loaded. Option Compare Text makes every string comparison here
' case-insensitive, including the duplicate-name checks and the "[New]" tests.
Option Compare Text
Imports System.IO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports PelleZa.modCellSpec
Imports PelleZa.modCommon
Imports PelleZa.modFieldDictionary
Imports PelleZa.modFormControl
Imports PelleZa.modGlobals
Imports PelleZa.modHelp
Imports PelleZa.modOpenCloseCompetition
Imports PelleZa.modOutputSpec
Imports PelleZa.modPCS_Common
Imports PelleZa.modPCS_Literals
Imports PelleZa.modReadWriteProperties
Imports PelleZa.modSupportedFields
Imports PelleZa.modUniversalPrinting

Public Class frmUpdateSpec
    ''' <summary>
    ''' Set when a child editor returns OK or a competition load is attempted; the Finish button
    ''' asks about saving only when it is set.
    ''' </summary>
    Private wasUpdated As Boolean = False

    Private Sub frmUpdateSpec_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With cboCellSpec
            'populate cells combobox
            .Items.Add("[New]")
            ' The combobox entry that matches the spec's stored name is selected, and the global
            ' is set from the same position minus one to skip "[New]".
            For Each ucs As clsUPCellSpec In UPCellSpecList
                .Items.Add(ucs.Name)
                If ucs.Name = currSpec.CellSpecName Then
                    .SelectedIndex = .Items.Count - 1
                    currCellSpec = UPCellSpecList(cboCellSpec.SelectedIndex - 1)
                End If
            Next
        End With
        With Me.cboOutputSpec
            'populate output spec combobox
            .Items.Add("[New]")
            For Each uos As clsUPOutputSpec In UPOutputSpecList
                .Items.Add(uos.Name)
                If uos.Name = currSpec.OutputSpecName Then
                    .SelectedIndex = .Items.Count - 1
                    currOutputSpec = UPOutputSpecList(cboOutputSpec.SelectedIndex - 1)
                End If
            Next
        End With
        With Me.cboSelectionSpec
            'populate selection chooser combobox
            .Items.Add("[New]")
            ' Selection types belong to currSpec itself, unlike the cell and output lists, which
            ' are shared.
            For Each ues As clsUPESelType In currSpec.UPESelTypeList
                .Items.Add(ues.Name)
                If ues.Name = currSpec.SelectionTypeName Then
                    .SelectedIndex = .Items.Count - 1
                    currUPEselType = currSpec.UPESelTypeList(cboSelectionSpec.SelectedIndex - 1)
                End If
            Next
        End With
        ' The recent-competitions list is read from file only once; Sort then Reverse leaves it in
        ' descending order by its elements' own comparison.
        If RecentCompList.Count = 0 Then
            importProperties(recentCompsFile)
            RecentCompList.Sort()
            RecentCompList.Reverse()
        End If
        With Me.cboDataSource
            'populate data source combobox
            RemoveHandler .SelectedIndexChanged, AddressOf cboDataSource_SelectedIndexChanged
            .Items.Clear()
            .Items.Add("[Browse]")
            If currSpec.CompetitionPath <> "" Then 'first add the comp in the spec to the combobox
                If Not FileExists(currSpec.CompetitionPath) Then currSpec.CompetitionPath = ""
                If Not .Items.Contains(currSpec.CompetitionPath) Then .Items.Add(currSpec.CompetitionPath)
            End If
            'then add any competitions from recent competitions list
            Dim i As Integer = 0
            ' i goes up only when an entry is kept, because RemoveAt shifts later entries down.
            ' Example: [A missing, B] removes A at i = 0, and then B, now at 0, is checked.
            Do While i < RecentCompList.Count
                If Not FileExists(RecentCompList(i).Path) Then
                    RecentCompList.RemoveAt(i)
                Else
                    ' The spec's own competition was added above, so it is skipped here to avoid a
                    ' duplicate entry.
                    If RecentCompList(i).Path <> currSpec.CompetitionPath Then .Items.Add(RecentCompList(i).Path)
                    i += 1
                End If
            Loop
            ' This selects the first real competition when there is one. When the list holds
            ' nothing but "[Browse]", nothing is selected, so that choosing "[Browse]" opens the
            ' picker (the handler is still off here).
            .SelectedIndex = IIf(.Items.Count > 1, 1, -1)
            AddHandler .SelectedIndexChanged, AddressOf cboDataSource_SelectedIndexChanged
            ' Loads the spec's competition directly, since the SelectedIndex set above ran with
            ' the handler detached.
            If currSpec.CompetitionPath <> "" Then getCurrComp()
        End With
        enableform()
        bypassSaveCurrent = True
    End Sub

    Private Sub cmdPublish_Click(sender As Object, e As EventArgs) Handles cmdPublish.Click
        ' An empty selection type is supplied when none is chosen, so publishing needs only a
        ' layout, an output spec and a loaded competition.
        If currUPEselType Is Nothing Then currUPEselType = New clsUPESelType(Nothing)
        currComp.recalcTotals()
        showForm(New frmPublish, True)
        ' Setting DialogResult closes this modal form as OK once publishing returns.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdcmdFinish_Click(sender As Object, e As System.EventArgs) Handles cmdFinish.Click
        ' The question is asked only when something changed. Answering No, or having made no
        ' change, returns Cancel.
        DialogResult = IIf(wasUpdated AndAlso MsgBox("Save changes?", vbYesNo, appTitle) = MsgBoxResult.Yes, DialogResult.OK, DialogResult.Cancel)
        Me.Close()
    End Sub

    Private Sub cboCellSpec_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboCellSpec.SelectedIndexChanged
        ' -1 occurs after a layout is deleted; the current layout is then left as it is.
        If cboCellSpec.SelectedIndex > -1 Then
            If cboCellSpec.SelectedIndex = 0 Then
                makeNewCellSpec()
            Else
                currCellSpec = UPCellSpecList(cboCellSpec.SelectedIndex - 1)
            End If
        End If
        enableform()
    End Sub

    Private Sub cmdUpdateLayout_Click(sender As Object, e As System.EventArgs) Handles cmdUpdateLayout.Click
        If showForm(New frmCellSpec, True) = DialogResult.OK Then wasUpdated = True
        enableform()
    End Sub

    Private Sub cmdCreateLayout_Click(sender As System.Object, e As System.EventArgs) Handles cmdCreateLayout.Click
        makeNewCellSpec()
        enableform()
    End Sub

    Private Sub cmdDeleteLayout_Click(sender As System.Object, e As System.EventArgs) Handles cmdDeleteLayout.Click
        ' The handler stays attached here, and its -1 guard makes it do nothing except refresh the
        ' buttons.
        cboCellSpec.Items.Remove(currCellSpec.Name)
        cboCellSpec.SelectedIndex = -1
        UPCellSpecList.Remove(currCellSpec)
        currCellSpec = Nothing
        enableform()
    End Sub

    Private Sub makeNewCellSpec()
        ' Runs for both the "[New]" entry and the Create button. A blank or cancelled InputBox
        ' returns at once and changes nothing.
        Dim fileOK As Boolean = False
        Dim newName As String = ""
        Dim msg = "Enter a name for the new cell specification"
        Do Until fileOK
            newName = InputBox(msg, appTitle)
            If newName.Trim = "" Then Return
            fileOK = True
            ' The trimmed name is checked against every combobox entry, "[New]" included. Because
            ' comparison is case-insensitive, "layout a" is rejected when "Layout A" exists.
            For Each entry As String In cboCellSpec.Items
                If entry = newName.Trim Then fileOK = False
            Next
            msg = "A specification with this name already exists ... choose a new name or Cancel"
        Loop

        ' A new layout starts as a clone of the current one when there is one, otherwise as an
        ' empty spec.
        If currCellSpec Is Nothing Then
            currCellSpec = New clsUPCellSpec(Nothing)
        Else
            currCellSpec = currCellSpec.clone(True, True)
        End If
        currCellSpec.Name = newName
        UPCellSpecList.Add(currCellSpec)
        ' The new item is appended to both the list and the combobox, which keeps the index offset
        ' intact. The handler is detached so that selecting the item does not run the "[New]"
        ' logic again.
        RemoveHandler cboCellSpec.SelectedIndexChanged, AddressOf cboCellSpec_SelectedIndexChanged
        cboCellSpec.Items.Add(newName)
        cboCellSpec.SelectedIndex = cboCellSpec.Items.Count - 1
        AddHandler cboCellSpec.SelectedIndexChanged, AddressOf cboCellSpec_SelectedIndexChanged

        ' The new layout goes straight into the editor; wasUpdated is set only if the editor
        ' returns OK.
        If showForm(New frmCellSpec, True) = DialogResult.OK Then wasUpdated = True
    End Sub

    Private Sub cboOutputSpec_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboOutputSpec.SelectedIndexChanged
        ' "[New]" clears the current output spec first, so makeNewOutputSpec builds an empty spec
        ' rather than a clone. If the name prompt is cancelled, the spec stays Nothing and Update
        ' and Publish are disabled.
        If cboOutputSpec.SelectedItem = "[New]" Then
            currOutputSpec = Nothing
            makeNewOutputSpec()
        Else
            currOutputSpec = UPOutputSpecList(cboOutputSpec.SelectedIndex - 1)
        End If
        enableform()
    End Sub

    Private Sub cmdUpdateOutput_Click(sender As System.Object, e As System.EventArgs) Handles cmdUpdateOutput.Click
        If showForm(New frmOutputSpec, True) = DialogResult.OK Then wasUpdated = True
        enableform()
    End Sub

    Private Sub cmdCreateOutput_Click(sender As System.Object, e As System.EventArgs) Handles cmdCreateOutput.Click
        ' Unlike "[New]" in the combobox, the Create button keeps the current output spec, so the
        ' new one starts as its clone.
        makeNewOutputSpec()
        enableform()
    End Sub

    Private Sub cmdDeleteOutput_Click(sender As System.Object, e As System.EventArgs) Handles cmdDeleteOutput.Click
        ' This handler has no guard for -1. With SelectedIndex - 1 = -2 it would index the list
        ' out of range, so it is detached while the selection is cleared.
        RemoveHandler cboOutputSpec.SelectedIndexChanged, AddressOf cboOutputSpec_SelectedIndexChanged
        cboOutputSpec.Items.Remove(currOutputSpec.Name)
        cboOutputSpec.SelectedIndex = -1
        AddHandler cboOutputSpec.SelectedIndexChanged, AddressOf cboOutputSpec_SelectedIndexChanged
        UPOutputSpecList.Remove(currOutputSpec)
        currOutputSpec = Nothing
        enableform()
    End Sub

    Private Sub makeNewOutputSpec()
        Dim fileOK As Boolean = False
        Dim newName As String = ""
        Dim msg = "Enter a name for the new output specification"
        Do Until fileOK
            newName = InputBox(msg, appTitle)
            If newName.Trim = "" Then Return
            fileOK = True
            For Each entry As String In cboOutputSpec.Items
                If entry = newName.Trim Then fileOK = False
            Next
            msg = "A specification with this name already exists ... choose a new name or Cancel"
        Loop
        If currOutputSpec Is Nothing Then
            currOutputSpec = New clsUPOutputSpec(Nothing)
        Else
            currOutputSpec = currOutputSpec.clone(True, True)
        End If
        currOutputSpec.Name = newName
        UPOutputSpecList.Add(currOutputSpec)
        RemoveHandler cboOutputSpec.SelectedIndexChanged, AddressOf cboOutputSpec_SelectedIndexChanged
        cboOutputSpec.Items.Add(newName)
        cboOutputSpec.SelectedIndex = cboOutputSpec.Items.Count - 1
        AddHandler cboOutputSpec.SelectedIndexChanged, AddressOf cboOutputSpec_SelectedIndexChanged

        If showForm(New frmOutputSpec, True) = DialogResult.OK Then wasUpdated = True
    End Sub

    Private Sub cboSelection_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboSelectionSpec.SelectedIndexChanged
        ' As with output specs, "[New]" clears the current selection type so that the new one
        ' starts empty.
        If cboSelectionSpec.SelectedItem = "[New]" Then
            currUPEselType = Nothing
            makeNewSelectionSpec()
        Else
            currUPEselType = currSpec.UPESelTypeList(cboSelectionSpec.SelectedIndex - 1)
        End If
        ' The selection spec's dictionary follows currSpec.DataType and has to be reset whenever
        ' the spec changes; a cancelled "[New]" leaves no spec to set.
        If Not currUPEselType Is Nothing Then setDictionary()
        enableform()
    End Sub

    Private Sub cmdUpdateSelection_Click(sender As System.Object, e As System.EventArgs) Handles cmdUpdateSelection.Click
        showupdateform()
    End Sub

    Private Sub showupdateform()
        ' Picks the selection editor by the spec's data type. Types other than S, P, G, E and Y
        ' open no editor but still refresh the buttons.
        With currSpec
            Select Case .DataType
                Case "S", "P", "G"
                    Dim f As New frmSelection
                    If showForm(f, True) = DialogResult.OK Then wasUpdated = True
                Case "E" ' Select single entrant for individual (Medal)
                    Dim f As New frmSelectEntrants
                    If showForm(f, True) = DialogResult.OK Then wasUpdated = True
                Case "Y" 'Select single entry for Entries data (Winners)
                    Dim f As New frmSelectEntries
                    If showForm(f, True) = DialogResult.OK Then wasUpdated = True
            End Select
        End With
        enableform()
    End Sub

    Private Sub cmdCreateSelection_Click(sender As System.Object, e As System.EventArgs) Handles cmdCreateSelection.Click
        makeNewSelectionSpec()
        enableform()
    End Sub

    Private Sub cmdDeleteSelection_Click(sender As System.Object, e As System.EventArgs) Handles cmdDeleteSelection.Click
        ' Detached for the same reason as in the output delete: the handler would index the list
        ' at -2.
        RemoveHandler cboSelectionSpec.SelectedIndexChanged, AddressOf cboSelection_SelectedIndexChanged
        cboSelectionSpec.Items.Remove(currUPEselType.Name)
        cboSelectionSpec.SelectedIndex = -1
        AddHandler cboSelectionSpec.SelectedIndexChanged, AddressOf cboSelection_SelectedIndexChanged
        currSpec.UPESelTypeList.Remove(currUPEselType)
        currUPEselType = Nothing
        enableform()
    End Sub

    Private Sub makeNewSelectionSpec()
        Dim fileOK As Boolean = False
        Dim newName As String = ""
        Dim msg = "Enter a name for the new selection specification"
        Do Until fileOK
            newName = InputBox(msg, appTitle)
            If newName.Trim = "" Then Return
            fileOK = True
            For Each entry As String In cboSelectionSpec.Items
                If entry = newName.Trim Then fileOK = False
            Next
            msg = "A specification with this name already exists ... choose a new name or Cancel"
        Loop
        If currUPEselType Is Nothing Then
            currUPEselType = New clsUPESelType(Nothing)
        Else
            currUPEselType = currUPEselType.clone(True, True)
        End If
        currUPEselType.Name = newName
        currSpec.UPESelTypeList.Add(currUPEselType)
        RemoveHandler cboSelectionSpec.SelectedIndexChanged, AddressOf cboSelection_SelectedIndexChanged
        cboSelectionSpec.Items.Add(newName)
        cboSelectionSpec.SelectedIndex = cboSelectionSpec.Items.Count - 1
        AddHandler cboSelectionSpec.SelectedIndexChanged, AddressOf cboSelection_SelectedIndexChanged
        setDictionary()
        showupdateform()
    End Sub

    ''' <summary>
    ''' Maps the data-type code to a field dictionary by name, for example "P" gives the "Package"
    ''' dictionary. An unlisted code leaves .dict unchanged.
    ''' </summary>
    Private Sub setDictionary()
        With currUPEselType
            Select Case currSpec.DataType
                Case "S"
                    .dict = getElemDictionary("Club/School")
                Case "P"
                    .dict = getElemDictionary("Package")
                Case "G"
                    .dict = getElemDictionary("Group")
                Case "M"
                    .dict = getElemDictionary("Medium")
                Case "C"
                    .dict = getElemDictionary("Class")
                Case "E"    'Select single entrant for individual (Medal)
                    .dict = getElemDictionary("Entrant")
                Case "Y"    'Select single entrant for entry (Winner)
                    .dict = getElemDictionary("Entry")
            End Select
        End With
    End Sub

    Private Sub cboDataSource_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboDataSource.SelectedIndexChanged
        ' Index 0 is "[Browse]". The competition picked is added by its full path, as the others
        ' are, so that choosing it later loads it; the tooltip shows the path too. A cancelled
        ' browse adds nothing.
        If cboDataSource.SelectedIndex = 0 Then
            currSpec.CompetitionPath = getCompetitionfile()
            If currSpec.CompetitionPath <> "" Then cboDataSource.Items.Add(currSpec.CompetitionPath)
            ToolTip.SetToolTip(cboDataSource, currSpec.CompetitionPath)
        Else
            ' Every non-Browse entry holds a full file path, so the combobox text is used as the
            ' path.
            currSpec.CompetitionPath = cboDataSource.Text
        End If
        getCurrComp()
    End Sub

    ''' <summary>
    ''' Sets currComp to Nothing first, so a failed or empty load always disables Publish through
    ''' enableform.
    ''' </summary>
    Private Sub getCurrComp()
        currComp = Nothing
        If currSpec.CompetitionPath <> "" Then
            ' The competition import writes into the shared CompetitionList, which is emptied
            ' first so that no earlier competition stays in it.
            CompetitionList.Clear()
            If importProperties(currSpec.CompetitionPath) Then
                currComp.CompFilePath = currSpec.CompetitionPath
                ' Packages and entrants are imported into the shared global lists, copied into the
                ' current-competition lists, and the globals are emptied again, so the globals
                ' hold data only during each import.
                PackageList.Clear()
                importProperties(currComp.packagesFilePath)
                currPackageList = New List(Of clsPackage)(PackageList)
                PackageList.Clear()
                currPackageList.Sort()
                EntrantList.Clear()
                importProperties(currComp.entrantsFilePath)
                currEntrantList = New List(Of clsEntrant)(EntrantList)
                EntrantList.Clear()
                ' Entrants are sorted by ID. The key is set on the class before Sort, because the
                ' comparison reads it.
                clsEntrant.setSortKey({cskID})
                currEntrantList.Sort()
                ToolTip.SetToolTip(cboSelectionSpec, currComp.CompFilePath)
            Else
                ' A failed import clears the path, so the spec does not keep a competition that
                ' could not be read.
                currSpec.CompetitionPath = ""
            End If
            ' Set whenever a load is attempted, whether it worked or not, so that Finish offers to
            ' save the path change.
            wasUpdated = True
        End If
        enableform()
    End Sub

    Private Sub enableform()
        ' The Create Layout button also needs a current layout, because it clones one; with no
        ' layout only the combobox "[New]" entry can make one. Example: with no layout, every
        ' create and update button is disabled and every delete button is hidden.
        cmdCreateLayout.Enabled = Not currCellSpec Is Nothing
        cmdUpdateLayout.Enabled = Not currCellSpec Is Nothing
        ' Delete buttons are shown or hidden, not enabled or disabled, and follow their Update
        ' buttons.
        cmdDeleteLayout.Visible = cmdUpdateLayout.Enabled
        cmdCreateOutput.Enabled = cmdUpdateLayout.Enabled
        cmdUpdateOutput.Enabled = cmdCreateOutput.Enabled And Not currOutputSpec Is Nothing
        cmdDeleteOutput.Visible = cmdUpdateOutput.Enabled
        cmdCreateSelection.Enabled = cmdUpdateLayout.Enabled
        cmdUpdateSelection.Enabled = cmdUpdateLayout.Enabled And Not currUPEselType Is Nothing
        cmdDeleteSelection.Visible = cmdUpdateSelection.Enabled

        ' Publishing needs a layout, an output spec and a loaded competition, but not a selection
        ' type.
        cmdPublish.Enabled = cmdUpdateOutput.Enabled AndAlso Not currComp Is Nothing
    End Sub

    Private Sub lnkAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAbout.LinkClicked
        showAbout("PCS_Certificates")
    End Sub
End Class

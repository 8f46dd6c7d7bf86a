' Lets the user choose, create or delete a saved layout spec and then go on to the cell layout
' form. The combo lists "[New]" at index 0 and then each entry of UPSpecList, so a combo index is
' always one more than its list index. Selecting an entry sets the shared currSpec. cmdNext
' resolves currSpec's stored names into the current cell, output and selection objects, shows
' frmUpdateSpec, and on OK writes those choices back and exports the lists. Text compare makes
' every string equality here case-insensitive, including duplicate-name checks and the Find
' lookups.
Option Compare Text
Public Class frmAction

    Private Sub frmAction_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        lblVersion.Text = getApplicationVersion()

        ' we are in IXRORIO_UP status screen.
        ' if this is the first time the form is displayed then import available specs
        ' option form can be displayed by user (before or after selecting a spec from this form)
        importProperties(SpecPath)

        SetFieldDictionary(True)    ' standardize field names

        setSpecCombo()
    End Sub
    
    Private Sub cmdCreate_Click(sender As Object, e As System.EventArgs)
        If cboSpec.SelectedIndex > 0 Then
            ' Offset by one to skip the "[New]" entry; with no saved layout selected, the new
            ' layout starts from an empty spec.
            getSpecName(UPSpecList(cboSpec.SelectedIndex - 1).clone(True, True))
        Else
            getSpecName(New clsUPspec(Nothing))
        End If
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As System.EventArgs) Handles cmdDelete.Click
        ' Delete is only visible when enableForm saw SelectedIndex > 0, so the offset index stays
        ' within the list.
        UPSpecList.RemoveAt(cboSpec.SelectedIndex - 1)
        ' Rebuilding the combo sets currSpec to Nothing unless a remaining spec is flagged
        ' current.
        setSpecCombo()
        enableForm(False)
    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As System.EventArgs) Handles cmdCancel.Click
        CloseMainForm(True)
    End Sub

    Private Sub cmdOptions_Click(sender As Object, e As System.EventArgs) Handles cmdOptions.Click
        showForm(New frmUpdateOptions, False)
    End Sub

    Private Sub cmdNext_Click(sender As System.Object, e As System.EventArgs) Handles cmdNext.Click
        ' save the current profile selections
        If currSpec.CellSpecName <> "" Then
            ' Find returns Nothing when no spec has that name. An empty stored name leaves the
            ' previous current object unchanged.
            currCellSpec = UPCellSpecList.Find(Function(s) s.Name = currSpec.CellSpecName)
        End If
        If currSpec.OutputSpecName <> "" Then
            currOutputSpec = UPOutputSpecList.Find(Function(s) s.Name = currSpec.OutputSpecName)
        End If
        If currSpec.SelectionTypeName <> "" Then
            currUPEselType = currSpec.UPESelTypeList.Find(Function(s) s.Name = currSpec.SelectionTypeName)
        End If

        ' now go set up the cell layout
        Dim frmData As New frmUpdateSpec
        showForm(frmData, True)
        ' Nothing is exported unless the layout form returns OK, but the main form closes either
        ' way.
        If frmData.DialogResult = Windows.Forms.DialogResult.OK Then
            saveData()
        End If
        CloseMainForm(True)
    End Sub

    Private Sub saveData()
        ' current selections have already been made as user progressed thru the form
        ' so make the selected spec the current one and save the lists.

        For Each sel As clsUPspec In UPSpecList
            sel.IsCurrent = False
        Next
        If currCellSpec Is Nothing Then
            currSpec.CellSpecName = ""
        Else
            currSpec.CellSpecName = currCellSpec.Name
        End If
        If currOutputSpec Is Nothing Then
            currSpec.OutputSpecName = ""
        Else
            currSpec.OutputSpecName = currOutputSpec.Name
        End If
        If currUPEselType Is Nothing Then
            currSpec.SelectionTypeName = ""
        Else
            currSpec.SelectionTypeName = currUPEselType.Name
        End If
        If currComp Is Nothing Then
            currSpec.CompetitionPath = ""
        Else
            currSpec.CompetitionPath = currComp.CompFilePath
        End If
        currSpec.IsCurrent = True
        ' Each list is exported separately. The recent competitions go to their own file.
        exportProperties(UPSpecList, SpecPath, False, False, False)
        exportProperties(UPCellSpecList, SpecPath, False, True, False)
        exportProperties(UPOutputSpecList, SpecPath, False, True, False)
        exportProperties(RecentCompList, recentCompsFile, False, False, False)

    End Sub

    Private Sub cboCellSpec_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        ' Index 0 is "[New]" and asks for a name. If that is cancelled the combo stays at 0, so
        ' enableForm keeps Next disabled.
        If cboSpec.SelectedIndex > -1 Then      ' -1 when items are added or cleared from combo
            If cboSpec.SelectedIndex = 0 Then
                getSpecName(New clsUPspec(Nothing))
            Else
                currSpec = UPSpecList(cboSpec.SelectedIndex - 1)
            End If


            enableForm(True)
        End If

    End Sub
    Private Sub setSpecCombo()
        ' Detaching the handler stops the Clear, Add and SelectedIndex calls below from prompting
        ' for a name or reassigning currSpec.
        RemoveHandler cboSpec.SelectedIndexChanged, AddressOf cboCellSpec_SelectedIndexChanged
        currSpec = Nothing
        With cboSpec
            .Items.Clear()
            .Items.Add("[New]")
            For Each s As clsUPspec In UPSpecList
                cboSpec.Items.Add(s.Name)
                ' If several specs are flagged, the last one wins. For example, with [A,
                ' B(current)] the items are "[New]", "A", "B", so index 2 is selected and currSpec
                ' is B.
                If s.IsCurrent Then
                    currSpec = s
                    cboSpec.SelectedIndex = cboSpec.Items.Count - 1
                End If
            Next
        End With
        AddHandler cboSpec.SelectedIndexChanged, AddressOf cboCellSpec_SelectedIndexChanged
        enableForm(currSpec IsNot Nothing)
    End Sub

    'add a name to the list by popping up an input box
    Private Function getSpecName(spec As clsUPspec) As Boolean

        Dim ok As Boolean = False
        Dim specname As String = ""
        Dim msg As String = "Enter a name for the new layout"
        Do While ok = False
            specname = InputBox(msg, appTitle)
            ' A cancelled InputBox also returns an empty string, so blank or cancel ends with
            ' False.
            If specname.Trim = "" Then Return False
            ok = True
            ' Items include "[New]", so that name is also refused.
            For Each n As String In cboSpec.Items
                If n = specname.Trim Then ok = False  ' don't allow duplicate names
            Next
            msg = "A layout with this name already exists ... choose a new name or Cancel"
        Loop

        spec.Name = specname
        ' The spec is added and made current before frmDataType opens, and on cancel the addition
        ' is undone and the previous spec restored.
        UPSpecList.Add(spec)
        Dim prevSpec As clsUPspec = currSpec
        currSpec = spec
        Dim frm As New frmDataType
        If showForm(frm, True) <> Windows.Forms.DialogResult.Cancel Then
            ' The handler is detached so that selecting the new item doesn't start another name
            ' prompt.
            RemoveHandler cboSpec.SelectedIndexChanged, AddressOf cboCellSpec_SelectedIndexChanged
            cboSpec.Items.Add(specname)
            cboSpec.SelectedIndex = cboSpec.Items.Count - 1
            AddHandler cboSpec.SelectedIndexChanged, AddressOf cboCellSpec_SelectedIndexChanged
            enableForm(True)
            Return True
        Else
            UPSpecList.Remove(spec)
            currSpec = prevSpec
        End If

    End Function

    Private Sub lnkAbout_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAbout.LinkClicked
        showAbout("")
    End Sub


    Private Sub enableForm(tf As Boolean)
        ' The hint label shows only when the combo holds nothing but "[New]".
        lblNew.Visible = (cboSpec.Items.Count = 1)
        cmdNext.Enabled = tf And cboSpec.SelectedIndex > 0
        cmdDelete.Visible = cmdNext.Enabled
        cmdOptions.Enabled = cmdNext.Enabled

    End Sub

End Class

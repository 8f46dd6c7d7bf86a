' Lets the user choose an export specification from a combo, where index 0 is "[New]" and each
' later index maps to UEspecList at that index minus one, and then edit, save, clone or delete it
' before finishing. Once the competitionRead event fires, its handler loads properties, rebuilds
' the combo and hooks up the selection handler. cmdNext runs one pass through frmSelectType and
' acts on its dialog result, then turns itself into a Finish button; the next click runs endup,
' which writes the recent-competitions list and closes the main form. Option Compare Text makes
' string comparisons here, including duplicate spec names, case-insensitive.
Option Compare Text
Option Strict On
Option Explicit On

Public Class frmAction

    Private Sub frmAction_load(sender As Object, e As EventArgs) Handles MyBase.Load
		lblVersion.Text = getApplicationVersion
        ' Spec loading is deferred to this handler, so the combo is only filled after a
        ' competition has been read.
        AddHandler competitionRead, AddressOf competitionReadHandler
        setRecentCompetitonsCombo(cboComps, Nothing, ToolTip, True, Nothing)

        bypassSaveCurrent = True

        SetFieldDictionary(False)
        setToolTips()

    End Sub

    Private Sub competitionReadHandler()
        importProperties(specPath)

        buildSpeclist()

        currComp.recalcTotals()

        ' The selection handler is attached only here, so combo changes before a competition is
        ' read do not update the buttons.
        AddHandler cboSelect.SelectedIndexChanged, AddressOf cboSelect_SelectedIndexChanged

        enableForm(True)
    End Sub

    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        Dim overWrite As MsgBoxResult
        Dim tmp As clsUEspec

        ' After an export pass, the button reads "Finish", and the second click ends the session
        ' instead of starting another pass.
        If cmdNext.Text = "Finish" Then
            endup()
            Exit Sub
        End If

        currUEelemType = Nothing
        currUPEselType = Nothing
        Dim i As Integer = cboSelect.SelectedIndex

        If i = -1 Then
            Exit Sub
        End If

        ' Detached so that buildSpeclist and the SelectedIndex resets below do not fire the
        ' button-state handler mid-pass; it is reattached on the abandon exit and at the end.
        RemoveHandler cboSelect.SelectedIndexChanged, AddressOf cboSelect_SelectedIndexChanged

        ' Index 0 is "[New]"; for example, index 3 selects UEspecList(2).
        If i = 0 Then
            currSpec = New clsUEspec(Nothing)
            currSpec.isNew = True
        Else
            currSpec = UEspecList(i - 1)
        End If

        ' OK offers to save, Abort deletes an existing spec, and any other result just clears the
        ' selection.
        Select Case showForm(New frmSelectType, True)
            Case DialogResult.OK
                Select Case MsgBox("Save changes to your specification", MsgBoxStyle.YesNo, appTitle)
                    Case MsgBoxResult.Yes
                        If currSpec.isNew Then
                            ' Repeats until the name is non-empty and either unique or accepted as
                            ' a replacement; an empty name offers to abandon the spec. Because of
                            ' Option Compare Text, "Club" and "club" count as the same name.
                            Do While currSpec.Name = ""
                                currSpec.Name = InputBox("Enter an name for your specification", appTitle, currSpec.Name).Trim
                                If currSpec.Name = "" Then
                                    If MsgBox("Abandon this specification?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                                        currSpec = Nothing
                                        AddHandler cboSelect.SelectedIndexChanged, AddressOf cboSelect_SelectedIndexChanged
                                        Exit Sub
                                    End If
                                Else
                                    tmp = UEspecList.Find(Function(u) u.Name = currSpec.Name)
                                    If tmp Is Nothing Then
                                        Exit Do
                                    Else
                                        overWrite = MsgBox("There is already a spec with this name - replace it?", MsgBoxStyle.YesNo)
                                        If overWrite = MsgBoxResult.Yes Then
                                            UEspecList.Remove(tmp)
                                            Exit Do
                                        Else
                                            currSpec.Name = ""
                                        End If
                                    End If
                                End If
                            Loop
                            ' A new spec joins the list only after it has been named, and the
                            ' combo is rebuilt to show it.
                            currSpec.isNew = False
                            UEspecList.Add(currSpec)
                            buildSpeclist()
                        End If
                        saveChanges()
                    Case Else
                End Select
            Case DialogResult.Abort
                ' An unsaved new spec was never added to the list, so only an existing one is
                ' removed and the change saved.
                If currSpec.isNew = False Then
                    UEspecList.Remove(currSpec)
                    currSpec = Nothing
                    buildSpeclist()
                    saveChanges()
                End If
                cmdSaveAs.Enabled = False

                currSpec = Nothing
                cboSelect.SelectedIndex = -1

            Case Else
                cmdSaveAs.Enabled = False

                currSpec = Nothing
                cboSelect.SelectedIndex = -1
		End Select
		'
		cmdNext.Text = "Finish"
		' Whatever the outcome, the form drops to a finish state with only cmdNext active, until a
		' later selection change restores "Export".
		cmdSaveAs.Visible = False
		cmdOptions.Enabled = False
		cmdCancel.Enabled = False

        AddHandler cboSelect.SelectedIndexChanged, AddressOf cboSelect_SelectedIndexChanged


    End Sub

    Private Sub cmdSaveAs_Click(sender As Object, e As EventArgs) Handles cmdSaveAs.Click
        Dim tmp As clsUEspec


        ' Only reachable with a real spec selected, because the button is shown and enabled only
        ' when the index is above 0.
        currSpec = UEspecList(cboSelect.SelectedIndex - 1)

        ' The clone is added and made current only if getSpecName accepts a name; otherwise it is
        ' discarded.
        tmp = currSpec.clone(Nothing, True)

        If getSpecName(tmp, "") Then
            UEspecList.Add(tmp)
            currSpec = tmp
            saveChanges()
            buildSpeclist()
        End If
    End Sub

    Private Sub cmdAdvanced_Click(sender As Object, e As EventArgs) Handles cmdOptions.Click
        ' The options act on the selected specification; [New] gives a new one, as Next does.
        currSpec = If(cboSelect.SelectedIndex > 0, UEspecList(cboSelect.SelectedIndex - 1), New clsUEspec(Nothing))
        showForm(New frmOptions, True)
        ' Rebuilt so that changes made in frmOptions show in the combo.
        buildSpeclist()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        endup()
    End Sub

    Private Sub endup()
        exportProperties(RecentCompList, recentCompsFile, False, False, False)

        CloseMainForm(True)
    End Sub

    ''' <summary>
    ''' Each call puts "[New]" first and then the names in list order, selecting the last spec whose
    ''' IsCurrent flag is set.
    ''' </summary>
    Private Sub buildSpeclist()
        With cboSelect.Items
            .Clear()
            .Add("[New]")
            For Each sp As clsUEspec In UEspecList
                .Add(sp.Name)
                If sp.IsCurrent Then
                    cboSelect.SelectedIndex = .Count - 1
                End If
            Next
        End With
    End Sub

    Private Sub setToolTips()
        With ToolTip
        End With
    End Sub

    Private Sub cboSelect_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' "[New]" cannot be cloned, but it can open options and an export pass.
        cmdSaveAs.Enabled = cboSelect.SelectedIndex > 0
        cmdOptions.Enabled = cboSelect.SelectedIndex > -1
        cmdNext.Text = CStr(IIf(cboSelect.SelectedIndex > -1, "Export", "Finish"))
        cmdCancel.Enabled = cboSelect.SelectedIndex > -1
        enableForm(True)
    End Sub

    Private Sub enableForm(tf As Boolean)
        pnlSelect.Enabled = tf
        cmdNext.Enabled = cboSelect.SelectedIndex > -1
        cmdSaveAs.Visible = cboSelect.SelectedIndex > 0
        cmdOptions.Enabled = cboSelect.SelectedIndex > -1
    End Sub
End Class

Option Compare Text

''' <summary>
''' Chooses the result sets to show on the projected screen (menu: Results on screen): a medium
''' and class ("All" for every one), what is ranked (images, photographers or clubs) and down to
''' which rank. Show projects them in frmResults, stepped through from frmResultsControl.
''' </summary>
Public Class frmShowOnScreenResults

    Private ReadOnly specs As New List(Of resultsSpec)

    Private Sub frmShowOnScreenResults_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currComp.MediumList.Count > 1 Then cboMedium.Items.Add("All")
        For Each m In currComp.MediumList
            cboMedium.Items.Add(m.Name)
        Next
        If cboMedium.Items.Count > 0 Then cboMedium.SelectedIndex = 0
    End Sub

    Private Sub cboMedium_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMedium.SelectedIndexChanged
        cboClass.Items.Clear()
        cboClass.Items.Add("All")
        If cboMedium.Text <> "All" Then
            For Each c In currComp.findMedium(cboMedium.Text).ClassList
                cboClass.Items.Add(c.Name)
            Next
        End If
        ' A single class is preselected, since image results need one.
        cboClass.SelectedIndex = IIf(cboClass.Items.Count > 1, 1, 0)
    End Sub

    ''' <summary>
    ''' The set chosen on the form, or Nothing (with a message) when images are asked for across
    ''' classes: an image ranking belongs to one class.
    ''' </summary>
    Friend Function currentSpec() As resultsSpec
        Dim spec As New resultsSpec With {.resScope = CInt(nudTop.Value)}
        spec.resType = IIf(btnClubs.Checked, resultsType.club, IIf(btnEntrants.Checked, resultsType.entrant, resultsType.image))
        If cboClass.Text = "All" Then
            If spec.resType = resultsType.image Then
                MsgBox("Image results are shown for one class at a time", MsgBoxStyle.OkOnly, appTitle)
                Return Nothing
            End If
            ' A stand-in class and medium named "All" stand for every class and medium.
            Dim med As clsMedium = currComp.findMedium(cboMedium.Text)
            If med Is Nothing Then med = New clsMedium(currComp) With {.Name = "All"}
            spec.resClass = New clsClass(med) With {.Name = "All"}
            ' It holds the entries of the classes that it stands for, so that their scores and
            ' awards show.
            For Each m In currComp.MediumList
                If med.Name = "All" Or m.Name = med.Name Then m.ClassList.ForEach(Sub(c) spec.resClass.compEntries.AddRange(c.compEntries))
            Next
        Else
            spec.resClass = currComp.findMedium(cboMedium.Text).findClass(cboClass.Text)
        End If
        Return spec
    End Function

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Dim spec = currentSpec()
        If spec Is Nothing Then Exit Sub
        specs.Add(spec)
        lstSets.Items.Add(IIf(spec.resClass.Name = "All", "All classes", spec.resClass.Name) & " " &
                          IIf(spec.resClass.medium.Name = "All", "", spec.resClass.medium.Name & " ") &
                          "- " & {"clubs", "photographers", "images"}(spec.resType) & " to rank " & spec.resScope)
    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        If lstSets.SelectedIndex < 0 Then Exit Sub
        specs.RemoveAt(lstSets.SelectedIndex)
        lstSets.Items.RemoveAt(lstSets.SelectedIndex)
    End Sub

    ''' <summary>
    ''' With no set added, the one chosen on the form is shown. The control panel is not modal, so
    ''' the projected results take their keys and clicks (a click on a line previews its images).
    ''' </summary>
    Private Sub cmdShow_Click(sender As Object, e As EventArgs) Handles cmdShow.Click
        If specs.Count = 0 Then cmdAdd_Click(sender, e)
        If specs.Count = 0 Then Exit Sub
        Dim results = resultsForm()
        Dim control As New frmResultsControl With {.resultsform = results, .TopMost = True}
        AddHandler control.FormClosed, Sub() Me.Close()
        Me.Hide()
        control.Show()
    End Sub

    ''' <summary>The projected results form, holding the chosen sets in order.</summary>
    Friend Function resultsForm() As frmResults
        Dim results As New frmResults With {.screenIndex = imageScreenIndex}
        For Each spec In specs
            results.element = spec
        Next
        Return results
    End Function

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class

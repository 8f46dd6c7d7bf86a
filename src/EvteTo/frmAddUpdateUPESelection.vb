' Edits one UPE selection condition made of a field, a comparison and a value. When shown with a
' named selection, it fills the field button, rebuilds the comparison list through setCombos and
' turns the stored IsEQ, IsLT, IsGT and Negate flags back into a list index. Choosing a field
' through frmAddSelSpec rebuilds the list. Apply runs gatherData, which resets the flags and sets
' them from the chosen index, and closes with OK only when that succeeds. The type code that
' steers both directions comes from the currUPEselType.dict entry for the field, invoked with "F".
Option Compare Text

Public Class frmAddUpdateUPESelection

    ''' <summary>
    ''' Shown prefills controls only when this selection's Name is not empty.
    ''' </summary>
    Private _selection As New clsUPESelection(Nothing)
    ''' <summary>
    ''' Type code of the current field ("DA", "IN", "SI", "BO" or others), set when the list is
    ''' built and read by gatherData.
    ''' </summary>
    Private currtype As String = ""

    ''
    '' Properties
    ''

    Public Property selection() As clsUPESelection
        Get
            Return _selection
        End Get
        Set(ByVal value As clsUPESelection)
            _selection = value
        End Set
    End Property

    ''
    '' Event handlers
    ''

    Private Sub frmAddUpdateUESelection_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If _selection.Name <> "" Then
            With _selection
                ' The And/Or panel is shown only for a selection that is not the first in the
                ' list, compared by reference.
                If currUPEselType.UPESelectionList.Count > 0 AndAlso _
                    _selection IsNot currUPEselType.UPESelectionList.Item(0) Then
                    pnlAndOr.Visible = True
                    btnOr.Checked = .IsOr
                End If

                cmdField.Text = .Name
                setCombos()

                currtype = currUPEselType.dict.Item(cmdField.Text).Invoke("F", Nothing)

                Dim si As Integer = 0
                Select Case cmdField.Text
                    Case "Country", "MediumName", "ClassName"
                        setCboFromValue(cboComparison, .Value)
                        ' Class entries read "medium : class", and only the class part is stored.
                        If cmdField.Text = "ClassName" Then
                            For i As Integer = 0 To cboComparison.Items.Count - 1
                                If cboComparison.Items(i).ToString.EndsWith(" : " & .Value) Then
                                    cboComparison.SelectedIndex = i
                                    Exit For
                                End If
                            Next
                        End If
                        ' For list fields the combo index is already set, so si copies it and is
                        ' reapplied at the end.
                        si = cboComparison.SelectedIndex
                    Case Else
                        Select Case currtype
                            Case "DA", "IN", "SI"
                                ' Inverse of setComp: LT alone gives 2-1=1, LT with EQ gives
                                ' 2+1-1=2, GT gives 4-1=3, GT with EQ gives 5-1=4, and EQ gives 0.
                                ' Negate adds 5, so negated GT with EQ gives 9, "is not greater
                                ' than or equal to".
                                If .IsLT Then si = 2
                                If .IsGT Then si += 4
                                If .IsEQ Then si += 1
                                If .Negate Then si += 5
                                si -= 1
                                txtValue.Text = .Value
                            Case "BO"
                                ' IsEQ maps to index 0 ("is true"), anything else to 1 ("is
                                ' false").
                                If Not .IsEQ Then si = 1
                            Case Else
                                ' EQ, LT and GT map to "is", "starts with" and "contains". Negate
                                ' adds 3, so negated GT gives 5, "does not contain".
                                If .IsEQ Then si = 0
                                If .IsLT Then si = 1
                                If .IsGT Then si = 2
                                If .Negate Then si += 3
                                txtValue.Text = .Value
                        End Select
                End Select
                ' Skips an index past the list. A date or number with no flags leaves si at -1,
                ' which clears the selection.
                If si < cboComparison.Items.Count Then cboComparison.SelectedIndex = si
            End With
        End If
    End Sub

    Private Sub cmdField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdField.Click
        ' The Using block disposes the picker dialog. Any result other than Cancel takes its
        ' fName.
        Using sf As New frmAddSelSpec
            Dim drr As DialogResult = sf.ShowDialog()
            If drr <> Windows.Forms.DialogResult.Cancel Then
                cmdField.Text = sf.fName
                setCombos()
            End If
        End Using
    End Sub

    Private Sub setCombos()
        ' The list is cleared first so entries don't pile up when the field changes.
        cboComparison.Items.Clear()
        txtValue.Visible = False

        currtype = currUPEselType.dict.Item(cmdField.Text).Invoke("F", Nothing)

        With cboComparison.Items
            Select Case cmdField.Text
                ' "UK" and "Europe" lead the list, followed by the merged country lists sorted
                ' with clsCountry's own ordering.
                Case "Country"
                    .Add("UK")
                    .Add("Europe")
                    Dim cll As New List(Of clsCountry)(GBList)
                    cll.AddRange(EuroList)
                    cll.AddRange(otherCountryList)
                    cll.Sort()
                    For Each c As clsCountry In cll
                        .Add(c.name)
                    Next
                Case "MediumName"
                    For Each medium As clsMedium In currComp.MediumList
                        .Add(medium.Name)
                    Next
                Case "ClassName"
                    For Each medium As clsMedium In currComp.MediumList
                        For Each clas As clsClass In medium.ClassList
                            ' Entries read "medium : class"; gatherData keeps only the part after
                            ' the colon.
                            .Add(medium.Name & " : " & clas.Name)
                        Next
                    Next
                Case Else
                    txtValue.Visible = True
                    Select Case currtype
                        ' The first five entries are the base comparisons and the next five their
                        ' negations. This order must match setComp and the mapping in Shown.
                        Case "DA"
                            .Add("is")
                            .Add("is before")
                            .Add("is on or before")
                            .Add("is after")
                            .Add("is on or after")
                            .Add("is not")
                            .Add("is not before")
                            .Add("is not on or before")
                            .Add("is not after")
                            .Add("is not on or after")
                            txtValue.Visible = True
                        Case "IN", "SI"
                            .Add("equals")
                            .Add("is less than")
                            .Add("is less than or equal to")
                            .Add("is greater than")
                            .Add("is greater than or equal to")
                            .Add("does not equal")
                            .Add("is not less than")
                            .Add("is not less than or equal to")
                            .Add("is not greater than")
                            .Add("is not greater than or equal to")
                            txtValue.Visible = True
                        Case "BO"
                            .Add("is true")
                            .Add("is false")
                            txtValue.Visible = False
                        ' Three base comparisons, then their three negations at an offset of 3,
                        ' which the "ST" branch of gatherData relies on.
                        Case Else
                            .Add("is")
                            .Add("starts with")
                            .Add("contains")
                            .Add("is not")
                            .Add("does not start with")
                            .Add("does not contain")
                            txtValue.Visible = True
                    End Select
            End Select
        End With
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        ' When gatherData fails the form stays open so the input can be corrected.
        If gatherData() Then
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Function gatherData() As Boolean
        ' -1 means no comparison is chosen.
        Dim si As Integer = cboComparison.SelectedIndex
        If si = -1 Then
            MsgBox("First select a comparison", , appTitle)
            Return False
        Else
            With _selection
                ' All flags are reset so that only those for the new choice remain.
                .IsEQ = False
                .IsLT = False
                .IsGT = False
                .Negate = False

                Select Case cmdField.Text
                    Case "Country", "MediumName", "ClassName"
                        .IsEQ = True
                        ' For "Paper : Novice" the colon is at index 6, so the value becomes
                        ' "Novice". A text with no colon is stored whole.
                        Dim coln As Integer = cboComparison.Text.IndexOf(":")
                        If coln >= 1 Then
                            .Value = cboComparison.Text.Substring(coln + 1).Trim()
                        Else
                            .Value = cboComparison.Text
                        End If
                    Case Else
                        Select Case currtype
                            Case "DA"
                                ' The dialog stays open when isInvalid reports the date text.
                                If isInvalid(txtValue.Text, "The date value", True) Then Return False
                                setComp(si)
                            Case "IN", "SI"
                                setComp(si)
                            Case "BO"
                                .IsEQ = (si = 0)
                            ' "MC" stores the chosen text as the value and sets no flags.
                            Case "MC"
                                .Value = cboComparison.Text
                            Case "ST"
                                ' For "does not contain" (index 5), Negate is set and si becomes
                                ' 2, so IsGT is set.
                                If si > 2 Then
                                    .Negate = True
                                    si -= 3
                                End If
                                .IsEQ = (si = 0)
                                .IsLT = (si = 1)
                                .IsGT = (si = 2)
                                ' A lone space is kept as the value, while other text is trimmed.
                                .Value = IIf(txtValue.Text = " ", " ", txtValue.Text.Trim)
                            Case Else
                                ' Any other type code is refused with this message.
                                MsgBox("First select a field by clicking ""Select""", , appTitle)
                                Return False
                        End Select
                End Select

                ' IsOr is written only while the panel is visible; otherwise it keeps its value.
                If pnlAndOr.Visible Then .IsOr = btnOr.Checked
                ' The selection takes the chosen field as its name.
                .Name = cmdField.Text
            End With

            Return True
        End If
    End Function

    Private Sub setComp(ByVal si As Integer)
        With _selection
            ' For "is not less than or equal to" (index 7), Negate is set and si becomes 2, which
            ' sets IsLT and IsEQ.
            If si >= 5 Then
                .Negate = True
                si -= 5
            End If
            Select Case si
                Case 0 : .IsEQ = True
                Case 1 : .IsLT = True
                Case 2 : .IsLT = True : .IsEQ = True
                Case 3 : .IsGT = True
                Case 4 : .IsGT = True : .IsEQ = True
            End Select
            ' Date and number values are stored as typed, without trimming.
            .Value = txtValue.Text
        End With
    End Sub

End Class

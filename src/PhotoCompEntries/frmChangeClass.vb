Option Compare Text
''' <summary>
''' Dialog that returns a new class and a 1-based round or sequence number for an existing entry.
''' The caller reads newClass and round only after an OK result.
''' </summary>
Public Class frmChangeClass
  Private _er As clsEntry
  Private _newClass As clsClass
  Private _round As Integer

  ''' <summary>
  ''' Must be set before the form is shown, because Load and both combo handlers dereference _er.
  ''' </summary>
  WriteOnly Property entry As clsEntry
    Set(value As clsEntry)
      _er = value
    End Set
  End Property

  ReadOnly Property newClass As Object
    Get
      Return _newClass
    End Get
  End Property

  ReadOnly Property round As Object
    Get
      Return _round
    End Get
  End Property

  Private Sub frmChangeClass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' Load the media, selecting the one for the existing entry
    Dim i As Integer
    For i = 0 To currComp.MediumList.Count - 1
      ' And binds tighter than OrElse, so only media of the same kind (PDI with PDI, print with
      ' print) are offered.
      If currComp.MediumList(i).isPDI And _er.entryClass.medium.isPDI OrElse
          currComp.MediumList(i).IsPrint And _er.entryClass.medium.IsPrint Then
        cboMedium.Items.Add(currComp.MediumList.Item(i))
        If currComp.MediumList.Item(i).Name = _er.entryClass.medium.Name Then
          currMedium = currComp.MediumList.Item(i)
          ' Setting SelectedIndex raises cboMedium_SelectedIndexChanged, which loads the classes
          ' and in turn selects the entry's class.
          cboMedium.SelectedIndex = cboMedium.Items.Count - 1
        End If
      End If
    Next i
  End Sub

  Private Sub cboMedium_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMedium.SelectedIndexChanged
    ' Changed the medium, so reload the classes
    currMedium = CType(cboMedium.SelectedItem, clsMedium)
    cboClass.Items.Clear()
    For i As Integer = 0 To currMedium.ClassList.Count - 1
      cboClass.Items.Add(currMedium.ClassList.Item(i))
      ' Option Compare Text makes these name comparisons case-insensitive.
      If currMedium.ClassList.Item(i).Name = _er.entryClass.Name Then
        cboClass.SelectedIndex = i
      End If
    Next i
  End Sub

  Private Sub cboClass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboClass.SelectedIndexChanged
    ' Get the new class
    _newClass = currEntrant.getEntryClass(CType(cboClass.SelectedItem, clsClass))
    lblRoundSeq.Text = IIf(currComp.IsExhibition, "Round", "Sequence")
    cboRoundSeq.Visible = True
    cmdChange.Enabled = True
    If _newClass IsNot Nothing Then
      If _er.entryClass.medium.Name <> currMedium.Name OrElse _
          _er.entryClass.Name <> _newClass.Name Then
        ' moving the entry to a different class, check for maximum entries
        Dim num As Integer = 0
        ' Only non-empty slots count toward MaxEntries.
        For i As Integer = 0 To _newClass.EntryList.Count - 1
          If Not (_newClass.EntryList(i).isEmpty) Then
            num = num + 1
          End If
        Next i
        If num >= _newClass.compClass.MaxEntries Then
          ' Entrant already has max number of entries for this class, display warning
          lblRoundSeq.Text = "The entrant already has the maxmimum entries for this class (" & _newClass.compClass.MaxEntries & ")"
          cboRoundSeq.Visible = False
          cmdChange.Enabled = False
        End If
      End If
    End If

    ' Find where the current entry sits when it is moved within the same class, to avoid
    ' offering it as a place to move to.
    Dim curRound As Integer = 0
    Dim sameClass As Boolean = _newClass IsNot Nothing AndAlso _er.entryClass.medium.Name = currMedium.Name AndAlso _
            _er.entryClass.Name = _newClass.Name
    If sameClass Then
      For i As Integer = 0 To _newClass.EntryList.Count - 1
        ' Reference comparison, so this finds the entry object itself and not an equal one.
        If _newClass.EntryList(i) Is _er Then
          curRound = i
          Exit For
        End If
      Next i
    End If

    ' Reload the available spaces left
    Dim entrant_round As Integer = -1
    cboRoundSeq.Items.Clear()
    ' Slot numbers are shown 1-based, and in the same class the entry's own slot is left out. With
    ' 4 slots and the entry at index 1, the list holds 1, 3 and 4.
    For j As Integer = 0 To _er.entryClass.compClass.MaxEntries - 1
      If Not sameClass OrElse curRound <> j Then
        cboRoundSeq.Items.Add(j + 1)
      End If
      If entrant_round = -1 Then
        If j < _er.entryClass.EntryList.Count Then
          If _er.entryClass.EntryList(j).isEmpty Then
            entrant_round = j
          End If
        End If
      End If
    Next
    If entrant_round = -1 AndAlso sameClass Then entrant_round = 0
    If cboRoundSeq.Items.Count > 0 Then
      ' select the first empty entry so the user can move the entry to the first empty
      ' round/sequence without selecting that number.
      If sameClass AndAlso entrant_round > curRound Then entrant_round = entrant_round - 1
      cboRoundSeq.SelectedIndex = entrant_round
    End If
  End Sub

  Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub cmdChange_Click(sender As Object, e As EventArgs) Handles cmdChange.Click
    ' If nothing is selected, the conversion gives 0.
    _round = cboRoundSeq.SelectedItem

    Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub
End Class

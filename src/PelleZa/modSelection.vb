' Keeps a medium dropdown and a class dropdown in step with the current competition and remembers
' the last choices between uses. setCombos fills the medium list and selects an item, which fires
' mediumChanged. That sets currMedium and refills the class list, whose selection then fires
' classChanged to set currClass. The selection callback runs before each change and the medium or
' class callback after it, so callers can save state first and refresh afterwards.
Option Compare Text
Module modSelection
  Private _cboMedium As ComboBox
  Private _cboClass As ComboBox
  Friend selectionText As String = ""
  Private _LastMedium As String = "All"
  Private _LastClass As String = "All"
  Private _LastRound As String = "All"
  Private _AllowAllMed As Boolean = False
  Private _AllowAllCls As Boolean = False

  ''' <summary>
  ''' Setting this before setCombos chooses which medium is reselected; LastClass does the same for
  ''' the class list.
  ''' </summary>
  Public WriteOnly Property LastMedium As String
    Set(value As String)
      _LastMedium = value
    End Set
  End Property

  Public WriteOnly Property LastClass As String
    Set(value As String)
      _LastClass = value
    End Set
  End Property

  Public WriteOnly Property LastRound As String
    Set(value As String)
      _LastRound = value
    End Set
  End Property

  ''' <summary>
  ''' frm is late-bound and must expose cboClass, cboMedium and cboRound. Class "Open", medium
  ''' "Print" and round "2" give "Open Prints round 2", and all media with all rounds give "Open
  ''' entries all rounds".
  ''' </summary>
  Public ReadOnly Property entrySetString(frm) As String
    Get
      Return frm.cboClass.Text & " " & IIf(frm.cboMedium.Text = "All", "entries ", frm.cboMedium.Text & "s ") & IIf(frm.cboRound.Text = "All", "all rounds", "round " & frm.cboRound.Text)
    End Get
  End Property
  Friend Delegate Sub medChangeCallBackDelegate()
  Private medCallBack As medChangeCallBackDelegate
  Friend Delegate Sub clsChangeCallBackDelegate()
  Private clsCallBack As clsChangeCallBackDelegate
  Friend Delegate Sub selChangeCallBackDelegate()
  Private selCallBack As selChangeCallBackDelegate

  Public WriteOnly Property mediumChangeCallBack As medChangeCallBackDelegate
    Set(value As medChangeCallBackDelegate)
      medCallBack = value
    End Set
  End Property

  Public WriteOnly Property classChangeCallBack As clsChangeCallBackDelegate
    Set(value As clsChangeCallBackDelegate)
      clsCallBack = value
    End Set
  End Property

  Friend Sub setCombos(cboMed As ComboBox, cboCls As ComboBox, Optional allowAllMed As Boolean = False, Optional allowAllCls As Boolean = False, Optional medChangeCallBack As medChangeCallBackDelegate = Nothing, Optional clsChangeCallBack As clsChangeCallBackDelegate = Nothing, Optional selectionChangingCallBack As selChangeCallBackDelegate = Nothing, Optional pdiOnly As Boolean = False, Optional printOnly As Boolean = False)
    Dim medList As New List(Of clsMedium)
    Dim selIndex As Integer = 0

    _cboMedium = cboMed
    _cboClass = cboCls
    _AllowAllMed = allowAllMed
    _AllowAllCls = allowAllCls
    medCallBack = medChangeCallBack
    clsCallBack = clsChangeCallBack
    selCallBack = selectionChangingCallBack

    '=====> Medium
    '---> extract suitable mediums
    For Each med As clsMedium In currComp.MediumList
      ' A medium qualifies as PDI unless printOnly is set, or as print unless pdiOnly is set, so
      ' with printOnly a PDI medium stays only if it is also print.
      If (med.asPDI And Not printOnly) Or (med.IsPrint And Not pdiOnly) Then medList.Add(med)
    Next med
    '---> Load mediumList values into medium dropdown
    With _cboMedium
      ' Detaching during Clear stops the handler running on the emptied list. Reattaching
      ' afterwards avoids a second subscription when setCombos is called again.
      RemoveHandler .SelectedIndexChanged, AddressOf mediumChanged
      .Items.Clear()
      ' "All" is offered only when there are at least two mediums to choose between.
      If allowAllMed And medList.Count > 1 Then .Items.Add("All")
      For Each med As clsMedium In medList
        .Items.Add(med.Name)
        ' If the remembered medium is missing, selIndex stays 0, which is "All" when present or
        ' else the first medium. A remembered "All" is reselected the same way.
        If med.Name = _LastMedium Then selIndex = .Items.Count - 1
      Next med
      AddHandler .SelectedIndexChanged, AddressOf mediumChanged
      ' Clear left no selection, so this assignment raises SelectedIndexChanged and runs
      ' mediumChanged.
      If .Items.Count > 0 Then .SelectedIndex = selIndex
    End With

  End Sub
  Private Sub mediumChanged(sender As Object, e As EventArgs)
    selCallBack?.Invoke()
    _LastMedium = CType(sender, ComboBox).SelectedItem
    currMedium = If(_LastMedium = "All", Nothing, currComp.findMedium(_LastMedium))
    With _cboClass
      RemoveHandler .SelectedIndexChanged, AddressOf classChanged
      .Items.Clear()
      Dim selIndex As Integer = 0
      ' With all media there are no classes to list. If "All" classes is not allowed, the class
      ' box stays empty and classChanged does not run.
      If currMedium Is Nothing Then
        If _AllowAllCls Then .Items.Add("All")
      Else
        If _AllowAllCls And currMedium.ClassList.Count > 1 Then .Items.Add("All")
        For Each cls As clsClass In currMedium.ClassList
          .Items.Add(cls.Name)
          If cls.Name = _LastClass Then selIndex = .Items.Count - 1
        Next cls
      End If
      AddHandler .SelectedIndexChanged, AddressOf classChanged
      ' As with the medium box, this selection fires classChanged before the medium callback below
      ' runs.
      If .Items.Count > 0 Then .SelectedIndex = selIndex
    End With

    medCallBack?.Invoke()
  End Sub

  Private Sub classChanged(sender As Object, e As EventArgs)
    selCallBack?.Invoke()
    _LastClass = CType(sender, ComboBox).SelectedItem
    currClass = If(_LastClass = "All", Nothing, currMedium.findClass(_LastClass))
    clsCallBack?.Invoke()
  End Sub

End Module

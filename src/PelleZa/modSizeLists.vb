' Loads page-size choices from a text file into a combo box and a parallel list of parsed specs,
' keeping combo item i matched to list entry i. Each clsSizeSpec parses one pipe-delimited line
' and adds its own display text to the combo. setSizeList checks whether that item was added to
' decide whether to keep the spec. A fixed "Other" entry is appended last.
Option Compare Text
Imports System.IO
Module modSizeLists
  Friend Class clsSizeSpec
    Public ReadOnly Property Name As String
    Public ReadOnly Property shortName As String
    Public Property PageWidth As Single
    Public Property PageHeight As Single
    Public ReadOnly Property PageUnits As String
    Public ReadOnly Property CellsAcross As String
    Public ReadOnly Property CellsDown As String
    Public ReadOnly Property PageMargins As String

    Public Sub New(cbo As ComboBox, spec As String)
      Dim args() As String = spec.Split("|"c)
      'args(0) - Name
      'args(1) - short name, semicolon or comma delimited if > 1 instance
      'args(2) - paper width
      'args(3) - paper height
      'args(4) - units (inches or mm)
      'args(5) - optional - different margins (top, left, bottom, right, header, footer)
      'args(6) - optional - cells across
      'args(7) - optional - cells down
      Try
        _Name = args(0)
        _shortName = args(1)
        _PageWidth = CSng(args(2))
        _PageHeight = CSng(args(3))
        _PageUnits = args(4)
        If args.Length > 5 Then
          _PageMargins = args(5)
        Else
          _PageMargins = "10;10;10;10;0;0"
        End If
        If args.Length > 6 Then
          ' Cells across and down come as a pair, so a line with exactly seven fields fails on
          ' args(7) and goes to the error prompt.
          _cellsAcross = args(6)
          _cellsDown = args(7)
        Else
          _cellsAcross = 1
          _cellsDown = 1
        End If
        ' The "Other" spec has width 0, so it shows as plain "Other", while "A4|A4|210|297|mm"
        ' shows as "A4 (210 x 297 mm)".
        cbo.Items.Add(args(0) & IIf(_PageWidth > 0, " (" & args(2) & " x " & args(3) & " " & args(4) & ")", ""))
      Catch ex As Exception
        ' Cancel ends the program. OK leaves the combo without a new item, which setSizeList
        ' detects.
        If MsgBox("Error parsing spec for " & spec, MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then End
      End Try
    End Sub
  End Class

  Friend Function setSizeList(cbo As ComboBox, name As String, list As List(Of clsSizeSpec), selectType As String) As Boolean
    Dim sizeFile As String

    ' With name "sizes" and paper "Letter", the file read is "sizes-Letter.txt" in the startup
    ' folder.
    If currSpec.Paper <> "A series" Then name &= "-" & currSpec.Paper
    sizeFile = Path.Combine(Application.StartupPath, name & ".txt")
    If Not FileIO.FileSystem.FileExists(sizeFile) Then
      MsgBox("The " & name & " text file is missing from the application startup folder", MsgBoxStyle.Exclamation, appTitle)
      Return False
    End If

    ' Carriage returns are stripped so both CRLF and LF files split into lines, and blank lines
    ' are dropped.
    Dim args() As String = FileIO.FileSystem.ReadAllText(sizeFile).Replace(vbCr, "").Split(New Char() {CChar(vbLf)}, StringSplitOptions.RemoveEmptyEntries)
    cbo.Items.Clear()
    list.Clear()
    For Each spec As String In args
      Dim sizeSpec As New clsSizeSpec(cbo, spec)
      ' Skips specs whose constructor failed, so list indexes keep matching combo indexes.
      If cbo.Items.Count = list.Count Then Continue For
      list.Add(sizeSpec)
      If sizeSpec.shortName = selectType Then cbo.SelectedIndex = list.Count - 1
    Next spec
    Dim otherSpec As New clsSizeSpec(cbo, "Other|Other|0|0|mm")
    list.Add(otherSpec)
    If selectType = "Other" Then
      cbo.SelectedIndex = list.Count - 1
    End If
    ' An empty selectType picks the first entry. A non-empty one that matches no short name leaves
    ' the combo unselected.
    If selectType = "" Then
      cbo.SelectedIndex = 0
    End If

    Return True
  End Function
End Module

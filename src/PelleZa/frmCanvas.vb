' Hosts the canvas on which the current cell spec's elements are shown, nudged with arrow keys,
' typed into, aligned and distributed. Load resets the marquee pens, restores or centres the saved
' location, shows the elements, and only then attaches the Move handler. Clicking the canvas opens
' the menu form. During alignment that click handler is detached until EndAlignElements reattaches
' it. Option Compare Text makes string tests such as the "T" type and placeholder checks
' case-insensitive.
Option Compare Text

Public Class frmCanvas
    Private lastScreen As Screen
    Private isBackspace As Boolean = False
    Private Sub frmCanvas_Load(sender As Object, e As EventArgs) Handles Me.Load
        currentDictionary = getElemDictionary(currSpec.DataType)
        'reset in case settings are changed
        marqueeBorderWidth = 3
        ' Twice the border width in each direction, so a width of 3 gives Size(6, 6).
        marqueeBorderIncr = New Size(marqueeBorderWidth * 2, marqueeBorderWidth * 2)
        marqueeLinePen = New Pen(colourFromName(currCellSpec.MarqueeColour), marqueeBorderWidth)
        marqueeLinePen.DashStyle = Drawing2D.DashStyle.Dash
        marqueeNullPen = New Pen(Color.Transparent, marqueeBorderWidth)
        ' The saved location is kept only if it lies inside a screen's working area; otherwise
        ' the form is centred and that position stored.
        If Not Screen.FromPoint(currCellSpec.LastCanvasPageLocation).WorkingArea.Contains(currCellSpec.LastCanvasPageLocation) Then
            Me.CenterToScreen()
            currCellSpec.LastCanvasPageLocation = Me.Location
        End If
        showElements()
        ' The Move handler is attached only after this, so restoring the location does not clear
        ' and rebuild the controls.
        Me.Location = currCellSpec.LastCanvasPageLocation
        Me.lastScreen = thisScreen()
        AddHandler Me.Move, AddressOf frmCanvas_Move
    End Sub
    Private Sub showElements()
        For Each elem As clsUPElementSpec In currCellSpec.UPElementSpecList
            elem.show(False)
        Next
    End Sub
    ''' <summary>
    ''' Detaching the click handler lets the next click pick the reference element instead of
    ''' opening the menu.
    ''' </summary>
    Friend Sub AlignElements()
        RemoveHandler Me.Click, AddressOf frmCanvas_Click
        For Each elem As clsUPElementSpec In currCellSpec.UPElementSpecList
            With elem
                .inAlignment = True
            End With
        Next
        Me.Focus()
        MsgBox("Click on the element to which the " & setPlural(currCellSpec.UPElementSpecList.Count, "other is", "others are", False, False) & " to be aligned", MsgBoxStyle.OkOnly, appTitle)
    End Sub

    ''' <summary>
    ''' Must follow AlignElements; otherwise the handler is attached twice and each click runs it
    ''' twice.
    ''' </summary>
    Friend Sub EndAlignElements()
        AddHandler Me.Click, AddressOf frmCanvas_Click
        menuForm.resetAlign()
    End Sub
    ''' <summary>
    ''' Spaces the vertical centres of the selected elements evenly between the topmost and
    ''' bottommost, which stay put. Needs at least two selected. Example: first centre 10, last 70,
    ''' four elements gives an interval of 20, so the middle centres move to 30 and 50.
    ''' </summary>
    Friend Sub DistributeElements()
        Dim elemList As New List(Of clsUPElementSpec)
        For Each UPElem As clsUPElementSpec In currCellSpec.UPElementSpecList
            With UPElem
                If .isSelected Then elemList.Add(UPElem)
            End With
        Next
        elemList.Sort(Function(e1, e2) e1.formElem.Top.CompareTo(e2.formElem.Top))
        Dim vInterval As Double = (elemList(elemList.Count - 1).formElem.Top + elemList(elemList.Count - 1).formElem.Height / 2 - (elemList(0).formElem.Top + elemList(0).formElem.Height / 2)) / (elemList.Count - 1)
        Dim nextTop As Integer = CInt(elemList(0).formElem.Top + elemList(0).formElem.Height / 2 + vInterval)
        For nElem As Integer = 1 To elemList.Count - 2
            Dim UPElem As clsUPElementSpec = elemList(nElem)
            With UPElem
                ' Converts the target centre back to a top by subtracting half the height.
                ' Explicit placement clears vertical centring.
                .setPos(.formElem.Location.X, CInt(nextTop - .formElem.Height / 2))
                .CentreV = False
                nextTop = CInt(nextTop + vInterval)
            End With
        Next
    End Sub
    ''' <summary>
    ''' KeyPress follows KeyDown, so recording Backspace here lets KeyPress tell it apart from typed
    ''' characters. Each arrow press moves every selected element by one pixel and clears the
    ''' matching centring flag.
    ''' </summary>
    Private Sub frmCanvas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        isBackspace = e.KeyCode = Keys.Back
        For Each selElem As clsUPElementSpec In certSelectedElements
            Select Case e.KeyCode
                Case Keys.Up
                    selElem.setPos(selElem.formElem.Location.X, selElem.formElem.Location.Y - 1)
                    selElem.CentreV = False
                Case Keys.Down
                    selElem.setPos(selElem.formElem.Location.X, selElem.formElem.Location.Y + 1)
                    selElem.CentreV = False
                Case Keys.Left
                    selElem.setPos(selElem.formElem.Location.X - 1, selElem.formElem.Location.Y)
                    selElem.CentreH = False
                Case Keys.Right
                    selElem.setPos(selElem.formElem.Location.X + 1, selElem.formElem.Location.Y)
                    selElem.CentreH = False
            End Select
            If Not propertiesForm Is Nothing Then propertiesForm.reshow(lastCertElementClicked)
        Next
    End Sub

    Private Sub frmCanvas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If Not lastCertElementClicked Is Nothing Then
            With lastCertElementClicked
                ' Only text elements take typing. The placeholder is dropped on the first
                ' keystroke, and the length is taken before editing for setTextAlignment.
                If .Type = "T" Then
                    Dim length As Integer = .Text.Length
                    If .Text = "~New text~" Then .Text = ""
                    If isBackspace Then
                        If .Text.Length > 0 Then .Text = .Text.Substring(0, .Text.Length - 1)
                    Else
                        .Text &= e.KeyChar
                    End If
                    lastCertElementClicked.setTextAlignment(length)
                    e.Handled = True
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Saves the location for the next load and clears the shared reference to this form.
    ''' </summary>
    Private Sub frmCanvas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not menuForm Is Nothing Then menuForm.Close()
        If Not propertiesForm Is Nothing Then propertiesForm.Close()
        currCellSpec.LastCanvasPageLocation = Me.Location
        canvasForm = Nothing
    End Sub
    Private Sub frmCanvas_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        showMenuForm(Me.PointToClient(Cursor.Position))
    End Sub

    Private Sub frmCanvas_Move(sender As Object, e As EventArgs)
        ' When the form crosses onto another screen, all controls are discarded and the elements
        ' are shown again.
        If Not thisScreen() Is lastScreen Then
            Me.Controls.Clear()
            showElements()
            lastScreen = thisScreen()
        End If
    End Sub

    ''' <summary>
    ''' Returns the first screen whose working area contains the form's top-left corner, or the
    ''' primary screen if none does.
    ''' </summary>
    Private Function thisScreen() As Screen
        For Each scr As Screen In Screen.AllScreens
            If scr.WorkingArea.Contains(Me.Location) Then Return scr
        Next
        Return Screen.PrimaryScreen
    End Function

End Class

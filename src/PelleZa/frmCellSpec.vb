' A dialog for editing the current cell specification (currCellSpec). When shown, it records the
' screen DPI, fills the canvas type list and loads the spec into the controls. Canvas sizes are
' stored in millimetres and converted into the chosen units for editing; gatherData checks the
' controls and writes them back in millimetres. The Design button saves the data and sizes the
' shared canvasForm to the canvas in pixels. It hides mainForm while the canvas is shown modally,
' then disposes the canvas and closes this dialog with OK. Under Option Compare Text, the "Bkg"
' and "Other" checks ignore case.
Option Compare Text

Public Class frmCellSpec
  ''' <summary>
  ''' The units the width and height boxes currently show, passed to unitsChanged as the units to
  ''' convert from; setCanvasSize resets it after each load.
  ''' </summary>
  Dim lastCanvasUnits As String = ""

  Private Sub frmCellSpec_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
    ' Only the DPI is needed from this Graphics, so it is disposed at once, before setSpec
    ' converts any sizes.
    With CreateGraphics()
      pxToInX = .DpiX
      pxToInY = .DpiY
      .Dispose()
    End With
    ' If the canvas list cannot be filled, the dialog closes without loading the spec.
    If Not setSizeList(cboCanvasType, "CanvasSizes", canvasList, currCellSpec.Canvas) Then
      Me.Close()
      Exit Sub
    End If
    setSpec()
  End Sub

  Private Sub cmdCancel_Click(sender As Object, e As System.EventArgs) Handles cmdCancel.Click
    Me.DialogResult = DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub setSpec()
    With currCellSpec
      lblBackgroundImage.Text = .BackgroundImagePath
      setCanvasSize()
      ' baseFont is filled from the stored string here; gatherData serialises it back into
      ' DefaultFont.
      deSerialiseFont(.DefaultFont, baseFont)
      lblSelectedFont.Font = baseFont
      cpDefaultFontColour.Color = colourFromName(.DefaultFontColour)
      cpDefaultBackColour.Color = colourFromName(.DefaultBackColour)
      cpMarqueeColour.Color = colourFromName(.MarqueeColour)
    End With
  End Sub

  Private Sub cmdDesign_Click(sender As Object, e As EventArgs) Handles cmdDesign.Click
    If Not gatherData() Then Exit Sub
    createCanvas()
    mainForm.Hide()
    certSelectedElements.Clear()

    With canvasForm
      .Controls.Clear()
      ' The borders and title bar are added back so that the client area, not the outer window,
      ' matches the canvas. For example, a canvas of 756 px with 16 px of border gives a window
      ' 772 px wide.
      Dim xExtra As Integer = .Width - .ClientRectangle.Width
      Dim yExtra As Integer = .Height - .ClientRectangle.Height
      .Size = New Point(convertUnit(currCellSpec.CanvasWidth, "mm", "px", "X") + xExtra, convertUnit(currCellSpec.CanvasHeight, "mm", "px", "Y") + yExtra)
      If lblBackgroundImage.Text = "" Then
        .BackColor = cpDefaultBackColour.Color
      Else
        If FileIO.FileSystem.FileExists(lblBackgroundImage.Text.Trim) Then
          ' An image already loaded by getBackgroundImage is reused; the file is read only when
          ' none is held.
          If backgroundImg Is Nothing Then backgroundImg = Image.FromFile(lblBackgroundImage.Text.Trim, True)
          .BackgroundImage = resizeBmap(backgroundImg, New SizeF(.Width, .Height))
        Else
          ' At this point gatherData has already written the spec. OK carries on without a
          ' background image or a back colour. Cancel brings back the main form and leaves this
          ' dialog open.
          If MsgBox("The background image " & vbCrLf & lblBackgroundImage.Text.Trim & vbCrLf & "does not exist", vbOKCancel, appTitle) = MsgBoxResult.Cancel Then
            mainForm.Show()
            Exit Sub
          End If
        End If
      End If
      ' ShowDialog blocks until the canvas closes; only then is the resized background bitmap
      ' disposed.
      .ShowDialog()
      If .BackgroundImage IsNot Nothing Then .BackgroundImage.Dispose()
      ' The element panels are taken off first: the next canvas shows the same panels again.
      .Controls.Clear()
      .Dispose()
    End With
    canvasForm = Nothing
    mainForm.Show()
    Me.DialogResult = DialogResult.OK
    Me.Close()
  End Sub

  Private Sub setCanvasSize()
    ' Unit changes made from code below must not trigger a unit conversion, so the handler is
    ' detached first. It is attached again once the units are set.
    RemoveHandler cboCanvasUnits.TextChanged, AddressOf cboCanvasUnits_TextChanged

    ' A "Bkg" canvas takes its size from the background image rather than from the stored width
    ' and height.
    If cboCanvasType.Text = "Bkg" Then
      getBackgroundImage()
    Else
      With currCellSpec
        ' The spec holds millimetres, so they are converted into the spec's saved units for
        ' display.
        txtCanvasWidth.Text = convertUnit(.CanvasWidth, "mm", .CanvasUnits, "X")
        txtCanvasHeight.Text = convertUnit(.CanvasHeight, "mm", .CanvasUnits, "Y")
        cboCanvasUnits.Text = .CanvasUnits
      End With
    End If
    lastCanvasUnits = cboCanvasUnits.Text
    AddHandler cboCanvasUnits.TextChanged, AddressOf cboCanvasUnits_TextChanged
  End Sub

  Private Sub getBackgroundImage()
    ' An empty path does nothing, so the current sizes stay as they are.
    If lblBackgroundImage.Text.Trim = "" Then
    Else
      cboCanvasUnits.Text = "mm"
      If Not FileIO.FileSystem.FileExists(lblBackgroundImage.Text.Trim) Then
        MsgBox("File " & lblBackgroundImage.Text & " not found", MsgBoxStyle.Exclamation, appTitle)
        ' A missing file zeroes the selected entry's page size, so gatherData would then store a
        ' zero-sized canvas for it.
        canvasList(cboCanvasType.SelectedIndex).PageWidth = 0
        canvasList(cboCanvasType.SelectedIndex).PageHeight = 0
        Exit Sub
      Else
        If backgroundImg IsNot Nothing Then backgroundImg.Dispose()
        backgroundImg = Image.FromFile(lblBackgroundImage.Text.Trim, True)
        If canvasList(cboCanvasType.SelectedIndex).shortName = "Bkg" Then
          ' Image Width and Height are in pixels; gatherData converts them to millimetres using
          ' the entry's PageUnits.
          canvasList(cboCanvasType.SelectedIndex).PageWidth = backgroundImg.Width
          canvasList(cboCanvasType.SelectedIndex).PageHeight = backgroundImg.Height
        End If
      End If
    End If
  End Sub

  Private Sub cmdSelectBackground_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectBackground.Click
    Dim op As New OpenFileDialog
    op.Filter = "image file|*.jpg;*.jpeg;*.bmp;*.gif;*.png"
    op.Title = appTitle & " : Select the background file"
    ' Cancelling the file dialog clears the background path.
    lblBackgroundImage.Text = IIf(op.ShowDialog() = Windows.Forms.DialogResult.OK, op.FileName.Trim, "")
    ToolTip.SetToolTip(lblBackgroundImage, lblBackgroundImage.Text)
    ' For "Bkg" the whole size is reloaded from the new image; for other canvas types the image is
    ' only loaded and checked.
    If canvasList(cboCanvasType.SelectedIndex).shortName = "Bkg" Then
      setCanvasSize()
    Else
      getBackgroundImage()
    End If
    op = Nothing
  End Sub

  Private Sub cmdSetFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetFont.Click
    If selectFont(baseFont) Then
      lblSelectedFont.Font = baseFont
    End If
  End Sub

  Private Function gatherData() As Boolean
    With currCellSpec
      Dim canvasSize As clsSizeSpec
      hasError = False
      ' The checks report through the shared hasError flag, which is cleared first. All four
      ' checks run before the single test.
      isInvalid(lblBackgroundImage.Text, "Background image path", True, False, False, , , , , , , , True, True)
      isInvalid(txtCanvasWidth.Text, "PageWidth", True, True)
      isInvalid(txtCanvasHeight.Text, "PageHeight", True, True)
      isInvalid(cboCanvasType.Text, "Canvas type", True)
      If hasError Then Return False
      canvasSize = canvasList(cboCanvasType.SelectedIndex)
      .Canvas = canvasSize.shortName
      ' "Other" uses the typed size in the chosen units; any other canvas uses its list entry's
      ' size in that entry's own units.
      If .Canvas = "Other" Then
        canvasUnits = cboCanvasUnits.Text
        .CanvasWidth = convertUnit(CSng(txtCanvasWidth.Text), canvasUnits, "mm", "X")
        .CanvasHeight = convertUnit(CSng(txtCanvasHeight.Text), canvasUnits, "mm", "Y")
      Else
        canvasUnits = canvasSize.PageUnits
        .CanvasWidth = convertUnit(canvasSize.PageWidth, canvasUnits, "mm", "X")
        .CanvasHeight = convertUnit(canvasSize.PageHeight, canvasUnits, "mm", "Y")
      End If
      .CanvasUnits = canvasUnits
      .BackgroundImagePath = lblBackgroundImage.Text
      .DefaultFont = serialiseFont(baseFont)
      ' Colours are stored by name and restored with colourFromName in setSpec.
      .DefaultFontColour = cpDefaultFontColour.Color.Name
      .DefaultBackColour = cpDefaultBackColour.Color.Name
      .MarqueeColour = cpMarqueeColour.Color.Name
      .IsNew = False
      Return True
    End With
  End Function

#Region "Utilities, events etc"
  Private Sub setToolTips()
    ToolTip.SetToolTip(lblMarqueeColour, "The colour of the border when element is selected")
  End Sub

  Private Sub lnkAbout_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAbout.LinkClicked
    showAbout("")
  End Sub

  Private Sub cpDefaultBackColour_ColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpDefaultBackColour.ColorChanged
    ' The marquee colour follows a black or white background so that the selection border stays
    ' visible; other colours leave it unchanged.
    If cpDefaultBackColour.Color = Color.Black Then cpMarqueeColour.Color = Color.Yellow
    If cpDefaultBackColour.Color = Color.White Then cpMarqueeColour.Color = Color.Orange
  End Sub


#End Region

  ''' <summary>
  ''' A key press in either size box switches the type to "Other", so gatherData uses the typed
  ''' values.
  ''' </summary>
  Private Sub txtCanvasWidth_TextChanged(sender As Object, e As EventArgs) Handles txtCanvasWidth.KeyUp, txtCanvasHeight.KeyUp
    cboCanvasType.Text = "Other"
  End Sub

  Private Sub cboCanvasType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboCanvasType.SelectedIndexChanged
    pnlBackground.Enabled = True
    pnlDefaultFont.Enabled = True
    cmdDesign.Enabled = True
    ' The size boxes can only be edited for "Other".
    pnlUserSize.Enabled = cboCanvasType.Text = "Other"
  End Sub

  ''' <summary>
  ''' This handler is attached by setCanvasSize rather than by Handles, so unit changes made from
  ''' code there skip the conversion.
  ''' </summary>
  Private Sub cboCanvasUnits_TextChanged(sender As System.Object, e As System.EventArgs)
    unitsChanged(txtCanvasWidth, txtCanvasHeight, lastCanvasUnits, sender)
  End Sub
End Class

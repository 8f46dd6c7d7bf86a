' Shows the editable properties of the shared current element (currElem) and writes each edit
' straight back to it and to its control on the canvas. showProperties rebuilds the form from the
' element: it hides every panel, then stacks only the panels that fit the element's type and
' content, and resizes the group and the form to fit. Text boxes commit their values on MouseLeave
' after validation, while combo boxes, check boxes and colour pickers commit on change. Handlers
' that call showProperties themselves, or that would copy display values back into the element,
' are detached while the form is filled. Option Compare Text makes every string test here
' case-insensitive, including the type codes and the "Your text" and "Your Image" checks.
Option Compare Text
Public Class frmElementProperties
    ''' <summary>
    ''' Height of the form outside the property group and the command panel, measured once on first
    ''' show so each rebuild can size the form as group plus commands plus this.
    ''' </summary>
    Dim baseHeight As Integer
    ''' <summary>
    ''' Noun used in the size, fill and border tooltips and in the size validation prompts;
    ''' showProperties sets it per type, and text elements keep whatever value it last had.
    ''' </summary>
    Dim boxLit As String = "Box"
    ''' <summary>
    ''' Running top offset used to stack visible panels; reset by showProperties, and its final
    ''' value becomes the group height.
    ''' </summary>
    Dim pos As Integer = 0

    ''' <summary>
    ''' baseHeight must be taken before showProperties changes the group height, or the margin would
    ''' be measured wrongly.
    ''' </summary>
    Private Sub frmProperties_shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        baseHeight = Me.Height - (Me.grpProperties.Height + Me.pnlCommands.Height)
        Me.Location = currCellSpec.LastPropertiesPageLocation
        showProperties()
    End Sub

    ''' <summary>
    ''' Switches this open form to another element by replacing the shared currElem and rebuilding,
    ''' without reopening the form.
    ''' </summary>
    Friend Sub reshow(ByVal elem As clsUPElementSpec)
        currElem = elem
        showProperties()
    End Sub
    ''' <summary>
    ''' The element is taken off the canvas first, then dropped from the cell's list and from the
    ''' selection; currElem is cleared before closing so nothing afterwards edits the deleted
    ''' element.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        currElem.remove()
        currCellSpec.UPElementSpecList.Remove(currElem)
        certSelectedElements.Remove(currElem)
        currElem = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saving the location lets the next Shown event reopen the form at the same spot; the shared
    ''' form reference is cleared on every close, including after a delete.
    ''' </summary>
    Private Sub frmProperties_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        currCellSpec.LastPropertiesPageLocation = Me.Location
        propertiesForm = Nothing
    End Sub
    ''' <summary>
    ''' Rebuilds every visible panel from currElem. Setting Checked or SelectedIndex here would
    ''' otherwise fire handlers that write back into the element and call showProperties again, so
    ''' those handlers are detached until the end.
    ''' </summary>
    Private Sub showProperties()
        pos = 0
        RemoveHandler Me.cboContent.SelectedIndexChanged, AddressOf Me.cboContent_SelectedIndexChanged
        RemoveHandler Me.chkFontDefault.CheckedChanged, AddressOf Me.chkFontDefault_CheckedChanged
        RemoveHandler Me.chkFontColourDefault.CheckedChanged, AddressOf Me.chkFontColourDefault_CheckedChanged
        RemoveHandler Me.chkCentreH.CheckedChanged, AddressOf Me.chkCentreH_CheckedChanged
        RemoveHandler Me.chkCentreV.CheckedChanged, AddressOf Me.chkCentreV_CheckedChanged
        ' Every panel starts hidden so that only those passed to showProperty below appear, in the
        ' order of the calls.
        For Each ctl As Control In grpProperties.Controls
            If TypeOf ctl Is Panel Then ctl.Visible = False
        Next
        ' A line hides one of the size boxes; every other element shows both.
        txtBoxW.Visible = True
        txtBoxH.Visible = True
        ' Layout is suspended while panels move and change visibility, and resumed once the final
        ' height is set.
        grpProperties.SuspendLayout()
        grpProperties.Text = "Measurements in " & canvasUnits
        With currElem
            showProperty(Me.pnlID)
            txtID.Text = .ID

            showProperty(Me.pnlPos)
            ' Positions are stored in millimetres and shown in the canvas's current units.
            txtPosX.Text = convertUnit(.PosMM.X, "mm", canvasUnits, "X"c)
            txtPosY.Text = convertUnit(.PosMM.Y, "mm", canvasUnits, "X"c)
            txtPosZ.Text = .ZOrder

            If .Type = "T" Then
                setElementNameCbo(cboContent, .Content)
                showProperty(pnlContent)

                showProperty(pnlFont)
                ' The font label is disabled while the default font is in use; clicking it opens
                ' the font picker.
                lblFont.Enabled = Not .UseDefaultFont
                If .UseDefaultFont Then
                    lblFont.Text = baseFont.Size & "," & baseFont.Name
                    lblFont.Font = baseFont
                Else
                    lblFont.Text = .font.Size & "," & .font.Name
                    ' The label shows the real size in its text, but renders the font at size 10
                    ' so that very large or small fonts still fit the label.
                    lblFont.Font = New Font(.font.FontFamily, 10, .font.Style)
                End If
                Me.chkFontDefault.Checked = .UseDefaultFont

                showProperty(Me.pnlTextColour)
                Me.chkFontColourDefault.Checked = .UseDefaultFontColour
                cpTextColour.Visible = Not .UseDefaultFontColour
                ' The picker's handler stores the colour name into FontColour. If it stayed
                ' attached, an empty FontColour shown as the cell default would be saved as an
                ' explicit colour.
                RemoveHandler cpTextColour.ColorChanged, AddressOf cpTextColour_ColorChanged
                cpTextColour.Color = colourFromName(IIf(.FontColour = "", currCellSpec.DefaultFontColour, .FontColour))
                AddHandler cpTextColour.ColorChanged, AddressOf cpTextColour_ColorChanged

                ' The free-text panel appears only when "Your text" is the chosen content. An
                ' empty text shows that placeholder.
                If cboContent.SelectedItem = "Your text" Then
                    showProperty(Me.pnlText)
                    txtText.Text = IIf(.Text = "", "Your text", .Text)
                End If

                showProperty(pnlTextAlign)
                cboTextAlign.Text = .TextAlign
            End If

            If .Type = "P" Then
                setImageNameCbo(cboContent, .Content)
                boxLit = "Picture"
                showProperty(pnlContent)

                showProperty(pnlPicture)
                ToolTip.SetToolTip(lblPictureLit, currElem.Picture)

                txtBoxW.Text = .sizeCU.Width
                txtBoxH.Text = .sizeCU.Height
                ' The size panel for a picture appears only for the "Your Image" content; other
                ' picture content shows no size boxes.
                If cboContent.SelectedItem = "Your Image" Then
                    showProperty(pnlBoxSize)
                    txtText.Text = IIf(.Text = "", "Your text", .Text)
                End If
            End If

            If .Type = "B" Or .Type = "R" Then
                boxLit = "Box"

                showProperty(pnlBoxSize)

                showProperty(Me.pnlFillColour)
                txtBoxW.Text = .sizeCU.Width
                txtBoxH.Text = .sizeCU.Height
            End If
            ' Pictures and boxes share the border toggle and the aspect-ratio lock.
            If .Type = "P" Or .Type = "B" Or .Type = "R" Then
                showProperty(Me.pnlBorder)
                lblBorder.Text = IIf(currElem.Border = True, "Yes", "No")
                lblAR.Text = IIf(currElem.LockAR = True, "Locked", "Free")
            End If

            If .Type = "H" Or .Type = "V" Then
                boxLit = "Line"
                showProperty(Me.pnlBoxSize)
                showProperty(Me.pnlLineStyle)
                showProperty(Me.pnlLineWidth)
                showProperty(Me.pnlLineColour)
                ' The style list is rebuilt on every call, so the items never pile up across
                ' rebuilds.
                cboLineStyle.Items.Clear()
                cboLineStyle.Items.Add("Solid")
                cboLineStyle.Items.Add("Dashed")
                cboLineStyle.Text = .LineStyle

                cboLineWidth.Items.Clear()
                cpLineColour.Color = colourFromName(.LineColour)
                ' Widths 1 to 5 sit at indexes 0 to 4, so LineWidth 3 selects index 2. A LineWidth
                ' outside that range leaves no width selected.
                For w As Integer = 1 To 5
                    cboLineWidth.Items.Add(w)
                    If .LineWidth = w Then cboLineWidth.SelectedIndex = w - 1
                Next
                ' An "H" element edits only its width and a "V" element only its height.
                If .Type = "H" Then
                    txtBoxW.Text = .sizeCU.Width
                    txtBoxH.Visible = False
                Else
                    txtBoxW.Visible = False
                    txtBoxH.Text = .sizeCU.Height
                End If
            End If

            showProperty(Me.pnlCentre)
            chkCentreH.Checked = .CentreH
            chkCentreV.Checked = .CentreV
        End With
        ' After the last showProperty call, pos equals the sum of the visible panel heights. For
        ' example, panels of 30, 30 and 40 give a group height of 100.
        Me.grpProperties.Height = pos
        Me.Height = grpProperties.Height + pnlCommands.Height + baseHeight
        grpProperties.ResumeLayout()
        ' The handlers are reattached only after all values are set, so later user changes are the
        ' only ones that reach the element.
        AddHandler Me.cboContent.SelectedIndexChanged, AddressOf Me.cboContent_SelectedIndexChanged
        AddHandler Me.chkFontDefault.CheckedChanged, AddressOf Me.chkFontDefault_CheckedChanged
        AddHandler Me.chkFontColourDefault.CheckedChanged, AddressOf Me.chkFontColourDefault_CheckedChanged
        AddHandler Me.chkCentreH.CheckedChanged, AddressOf Me.chkCentreH_CheckedChanged
        AddHandler Me.chkCentreV.CheckedChanged, AddressOf Me.chkCentreV_CheckedChanged
        setToolTips()
    End Sub

    ''' <summary>
    ''' Places the panel directly under the one shown before it and advances pos by its height, so
    ''' call order decides display order.
    ''' </summary>
    Private Sub showProperty(ByVal pnl As Panel)
        pnl.Visible = True
        pnl.Top = pos
        pos += pnl.Height
    End Sub

    ''' <summary>
    ''' Runs after the panels are filled so that boxLit already matches the element's type.
    ''' </summary>
    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(Me.pnlID, "Your name for this element")
            .SetToolTip(Me.pnlPos, "Position on the canvas")
            .SetToolTip(Me.pnlContent, "Select text to be shown")
            .SetToolTip(Me.pnlFont, "Select the font for this element")
            .SetToolTip(Me.pnlTextColour, "Select the colour of the text")
            .SetToolTip(Me.pnlText, "Your text")
            .SetToolTip(Me.pnlPicture, "Browse for a picture file (jpeg, gif or png)")
            .SetToolTip(Me.lblPictureLit, currElem.Picture)
            .SetToolTip(Me.pnlBoxSize, "Size of the " & boxLit)
            .SetToolTip(Me.pnlFillColour, "Colour of the " & boxLit)
            .SetToolTip(Me.pnlBorder, "Show a black line around the " & boxLit)
            .SetToolTip(Me.pnlLineStyle, "The style of the line")
            .SetToolTip(Me.pnlLineWidth, "The width of the line")
            .SetToolTip(Me.pnlLineColour, "The colour of the line")
            .SetToolTip(Me.pnlCentre, "Tick to centre the element on the page Horizontally and/or Vertically")
        End With
    End Sub

    ''' <summary>
    ''' The name is committed only when the mouse leaves the box. An unchanged name is skipped so
    ''' the element is not flagged as a duplicate of itself. A name already in use is refused with a
    ''' message, and the box keeps the typed text.
    ''' </summary>
    Private Sub txtID_MouseLeave(sender As Object, e As EventArgs) Handles txtID.MouseLeave
        With currElem
            Dim inv As Boolean = isInvalid(txtID.Text, "Name", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False)
            If inv = False Then
                If txtID.Text <> .ID Then
                    If findElemByID(txtID.Text) Is Nothing Then
                        .ID = txtID.Text
                    Else
                        MsgBox("The name " & txtID.Text & " is already in use", MsgBoxStyle.OkOnly, appTitle)
                    End If
                End If
            End If
        End With
    End Sub
    Private Sub txtPosX_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPosX.MouseLeave
        ' The X value must lie between 0 and the canvas width in display units. It is converted to
        ' pixels, and the control's current Y is kept so that only X moves.
        Dim inv As Boolean = isInvalid(txtPosX.Text, "X position", True, False, False, 0, convertUnit(canvasForm.Width, "mm", canvasUnits, "X"c), Nothing, Nothing, False, False, False, False, False, False)
        If Not inv Then
            With currElem
                .setPos(New Point(convertUnit(parseInt(txtPosX.Text), canvasUnits, "px", "X"c), currElem.formElem.Location.Y))
            End With
        End If
    End Sub
    Private Sub txtPosY_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPosY.MouseLeave
        Dim inv As Boolean = isInvalid(txtPosY.Text, "Y position", True, False, False, 0, convertUnit(canvasForm.Height, "mm", canvasUnits, "X"c), Nothing, Nothing, False, False, False, False, False, False)
        If Not inv Then
            With currElem
                .setPos(New Point(currElem.formElem.Location.X, convertUnit(parseInt(txtPosY.Text), canvasUnits, "px", "X"c)))
            End With
        End If
    End Sub
    ''' <summary>
    ''' The requested Z value goes to setZorder, which renumbers the other elements around it.
    ''' </summary>
    Private Sub txtPosZ_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPosZ.MouseLeave
        Dim inv As Boolean = isInvalid(txtPosZ.Text, "Z position", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False)
        If Not inv Then
            setZorder(parseInt(txtPosZ.Text))
        End If
    End Sub
    ''' <summary>
    ''' Changing the content reloads the element's text or picture to match, then rebuilds, because
    ''' the text and size panels depend on the content.
    ''' </summary>
    Private Sub cboContent_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboContent.SelectedIndexChanged
        currElem.Content = cboContent.SelectedItem
        If currElem.Type = "T" Then
            currElem.Text = getEntryValue(currElem, Nothing)
        Else
            currElem.newPicture(True)
        End If
        showProperties()
    End Sub
    ''' <summary>
    ''' A cancelled dialog leaves the picture unchanged. On OK the path tooltip is refreshed and
    ''' imageLoaded is cleared.
    ''' </summary>
    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Dim dia As New OpenFileDialog
        dia.Title = "Select an image file"
        dia.Filter = "Image files|*.jpg;*.gif;*.png"
        If dia.ShowDialog() = DialogResult.OK Then
            currElem.setPicture(dia.FileName)
            ToolTip.SetToolTip(lblPictureLit, currElem.Picture)
            currElem.imageLoaded = False
        End If
        dia = Nothing
    End Sub
    Private Sub txtText_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtText.MouseLeave
        Dim inv As Boolean = isInvalid(txtText.Text, "Your text", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False)
        If Not inv Then
            ' The old text length is captured before the text is replaced and passed to
            ' setTextAlignment.
            Dim len As Integer = currElem.Text.Length
            currElem.Text = txtText.Text
            currElem.setTextAlignment(len)
        End If
    End Sub
    Private Sub chkFontDefault_CheckedChanged(sender As Object, e As EventArgs) Handles chkFontDefault.CheckedChanged
        currElem.UseDefaultFont = Me.chkFontDefault.Checked
        ' IIf evaluates both arguments, so the cell's default font is deserialised even when the
        ' element's own font is chosen.
        currElem.setDisplayFont(IIf(currElem.UseDefaultFont, deSerialisedFont(currCellSpec.DefaultFont), currElem.font))
        showProperties()
    End Sub
    Private Sub lblFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFont.Click
        With currElem
            ' The form is rebuilt only when selectFont reports that a font was chosen, so the
            ' label shows the new name and size.
            If selectFont(.font) Then showProperties()
        End With
    End Sub
    Private Sub chkFontColourDefault_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFontColourDefault.CheckedChanged
        currElem.UseDefaultFontColour = Me.chkFontColourDefault.Checked
        currElem.setDisplayFontColour()
        showProperties()
    End Sub
    Private Sub cpTextColour_ColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpTextColour.ColorChanged
        ' Colours are stored by name. This runs only while the handler is attached, not while
        ' showProperties sets the picker.
        currElem.FontColour = cpTextColour.Color.Name
    End Sub
    Private Sub txtBoxW_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBoxW.MouseLeave
        ' The width is limited to the canvas width minus the marquee border. The ratio is taken
        ' before resizing, and it stays 1 when the height is 0. For example, a locked 40 by 20 mm
        ' element has a ratio of 2, so a new width of 60 gives a height of 30. Text elements never
        ' adjust the other side.
        Dim inv As Boolean = isInvalid(txtBoxW.Text, boxLit & " width", True, False, False, 0, convertUnit(canvasForm.Width, "mm", canvasUnits, "X"c) - marqueeBorderWidth, Nothing, Nothing, False, False, False, False, False, False)
        If Not inv Then
            With currElem
                Dim ratio As Single = 1
                If .SizeMM.Height > 0 Then ratio = .SizeMM.Width / .SizeMM.Height
                .setElemSizeW(convertUnit(parseInt(txtBoxW.Text), canvasUnits, "mm", "X"c))

                If .Type <> "T" And .LockAR Then
                    .setElemSizeH(.SizeMM.Width / ratio)
                    txtBoxH.Text = .sizeCU.Height
                End If
                ' Put placeholder data onto the canvas
                If .Type = "P" Then .showPicture()
            End With
        End If
    End Sub
    Private Sub txtBoxH_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBoxH.MouseLeave
        ' Mirrors the width handler. With a locked ratio of 2, a new height of 30 mm gives a width
        ' of 60, and the width box is refreshed.
        Dim inv As Boolean = isInvalid(txtBoxH.Text, boxLit & " height", True, False, False, 0, convertUnit(canvasForm.Height, "mm", canvasUnits, "X"c) - marqueeBorderWidth, Nothing, Nothing, False, False, False, False, False, False)
        If Not inv Then
            With currElem
                Dim ratio As Single = 1
                If .SizeMM.Height > 0 Then ratio = .SizeMM.Width / .SizeMM.Height
                .setElemSizeH(convertUnit(parseInt(txtBoxH.Text), canvasUnits, "mm", "X"c))

                If .Type <> "T" And .LockAR Then
                    .setElemSizeW(.SizeMM.Height * ratio)
                    txtBoxW.Text = .sizeCU.Width
                End If
                ' Put placeholder data onto the canvas
                If .Type = "P" Then .showPicture()
            End With
        End If
    End Sub
    Private Sub cpFillColour_ColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpFillColour.ColorChanged
        currElem.FillColour = cpFillColour.Color.Name
        currElem.redraw()
    End Sub
    Private Sub cboLineStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLineStyle.SelectedIndexChanged
        currElem.LineStyle = cboLineStyle.SelectedItem
        currElem.redraw()
    End Sub
    Private Sub cboLineWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLineWidth.SelectedIndexChanged
        ' The new width is stored, then applied to the canvas control before redrawing.
        currElem.LineWidth = cboLineWidth.SelectedItem
        currElem.setLineWidth(currElem.LineWidth)
        currElem.redraw()
    End Sub
    Private Sub cpLineColour_ColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpLineColour.ColorChanged
        currElem.LineColour = cpLineColour.Color.Name
        currElem.redraw()
    End Sub
    Private Sub lblBorder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBorder.Click
        ' The border is toggled in the model and on the canvas control together, so both always
        ' agree.
        currElem.Border = Not currElem.Border
        lblBorder.Text = IIf(currElem.Border = True, "Yes", "No")
        currElem.formElem.BorderStyle = IIf(currElem.Border = True, BorderStyle.FixedSingle, BorderStyle.None)
        currElem.redraw()
    End Sub
    Private Sub lblAR_Click(sender As Object, e As EventArgs) Handles lblAR.Click
        ' Changing the lock affects only later size edits; the current size stays as it is.
        currElem.LockAR = Not currElem.LockAR
        lblAR.Text = IIf(currElem.LockAR = True, "Locked", "Free")
    End Sub
    Private Sub cboTextAlign_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTextAlign.SelectedIndexChanged
        currElem.TextAlign = cboTextAlign.Text
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it fires only after showProperties attaches it. Ticking centres
    ''' the element on half the canvas client width, with 0 for the other axis; unticking only
    ''' clears the flag.
    ''' </summary>
    Private Sub chkCentreH_CheckedChanged(sender As Object, e As EventArgs)
        currElem.CentreH = chkCentreH.Checked
        If currElem.CentreH Then currElem.centreOn(canvasForm.ClientRectangle.Width / 2, 0)
    End Sub
    ''' <summary>
    ''' Same as the horizontal handler, but centres on half the canvas client height.
    ''' </summary>
    Private Sub chkCentreV_CheckedChanged(sender As Object, e As EventArgs)
        currElem.CentreV = chkCentreV.Checked
        If currElem.CentreV Then currElem.centreOn(0, canvasForm.ClientRectangle.Height / 2)
    End Sub
    ''' <summary>
    ''' The parameter hides the pos field. Each other element whose ZOrder is at or above the
    ''' requested value moves up by one to free that slot. For example, with Z values 1, 2 and 3 and
    ''' the current element set to 2, the elements that held 2 and 3 become 3 and 4.
    ''' </summary>
    Private Sub setZorder(ByVal pos As Integer)
        currCellSpec.UPElementSpecList.Sort(Function(e1, e2) e2.CompareTo(e1))
        ' Make sure all elems above ppos form anew Zorder
        For Each elem As clsUPElementSpec In currCellSpec.UPElementSpecList
            If elem Is currElem Then
                elem.ZOrder = pos
            Else
                If elem.ZOrder >= pos Then elem.ZOrder += 1
            End If
        Next
        ' After re-sorting, each control is sent to the back in list order, so the last one sent
        ' ends up at the very back and the first in the list ends up in front.
        currCellSpec.UPElementSpecList.Sort(Function(e1, e2) e2.CompareTo(e1))
        For Each elem As clsUPElementSpec In currCellSpec.UPElementSpecList
            elem.formElem.SendToBack()
        Next
    End Sub
    ''' <summary>
    ''' The current element gets ZOrder 1 and its control comes to the front. The others are
    ''' renumbered from 2 in list order, which closes any gaps; with four elements they get 2, 3 and
    ''' 4.
    ''' </summary>
    Private Sub cmdBringToFront_Click(sender As Object, e As EventArgs) Handles cmdBringToFront.Click
        currCellSpec.UPElementSpecList.Sort(Function(e1, e2) e2.CompareTo(e1))
        Dim i As Integer = 2
        For Each elem As clsUPElementSpec In currCellSpec.UPElementSpecList
            If elem Is currElem Then
                elem.ZOrder = 1
                elem.formElem.BringToFront()
            Else
                elem.ZOrder = i
                i += 1
            End If
        Next
        ' Finally sort by Zorder
        currCellSpec.UPElementSpecList.Sort(Function(e1, e2) e2.CompareTo(e1))
    End Sub
    ''' <summary>
    ''' The current element gets the list count as its ZOrder, so it is last and its control goes to
    ''' the back. The others are renumbered from 1 upward; with four elements they get 1, 2 and 3
    ''' and it gets 4.
    ''' </summary>
    Private Sub cmdSendToBack_Click(sender As Object, e As EventArgs) Handles cmdSendToBack.Click
        currCellSpec.UPElementSpecList.Sort(Function(e1, e2) e2.CompareTo(e1))
        Dim i As Integer = 1
        For Each elem As clsUPElementSpec In currCellSpec.UPElementSpecList
            If elem Is currElem Then
                elem.ZOrder = currCellSpec.UPElementSpecList.Count
                elem.formElem.SendToBack()
            Else
                elem.ZOrder = i
                i += 1
            End If
        Next
        ' Finally sort by Zorder
        currCellSpec.UPElementSpecList.Sort(Function(e1, e2) e2.CompareTo(e1))
    End Sub

End Class

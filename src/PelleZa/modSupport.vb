' Holds the shared state for editing elements: one menu form and one properties form, each created
' on first use and reused, plus the selected-element list. Opening either form closes the other,
' so at most one of the two is shown at a time. Also paints the current cell's background.
Option Compare Text
Module modSupport
    Friend menuForm As frmElementMenu
    Friend propertiesForm As frmElementProperties
    Friend canvasUnits As String = "mm"
    Friend certSelectedElements As New List(Of clsUPElementSpec)
    Friend lastCertElementClicked As clsUPElementSpec

    Friend Sub showMenuForm(ByVal clickPos As Point)
        If Not propertiesForm Is Nothing Then
            propertiesForm.Close()
        End If
        If menuForm Is Nothing Then
            menuForm = New frmElementMenu
        End If
        ' The click position is stored before Show so the menu can use it when it appears.
        menuForm.clickLocation = clickPos
        menuForm.Show()
    End Sub
    Friend Sub showPropertyForm(ByVal elem As clsUPElementSpec)
        If Not menuForm Is Nothing Then
            menuForm.Close()
        End If
        If propertiesForm Is Nothing Then
            ' currElem is set before the form is built, so it is ready when the new form starts
            ' up; a form that already exists gets the element through reshow instead.
            currElem = elem
            propertiesForm = New frmElementProperties
            propertiesForm.Show()
        Else
            propertiesForm.reshow(elem)
        End If
    End Sub
    Friend Sub deselectAll()
        ' This loop ends only if showUnselected removes the element from certSelectedElements.
        Do While certSelectedElements.Count > 0
            certSelectedElements(0).showUnselected()
        Loop
    End Sub
    Friend Sub drawBackground(ByVal gfx As Graphics, ByVal cell As Rectangle, ByVal scale As Single)
        ' With no image path, the cell is filled with the default colour.
        If currCellSpec.BackgroundImagePath = "" Then
            Using bkBrush As New SolidBrush(colourFromName(currCellSpec.DefaultBackColour))
                gfx.FillRectangle(bkBrush, cell)
            End Using
        Else
            If FileIO.FileSystem.FileExists(currCellSpec.BackgroundImagePath) Then
                ' Using disposes the image right after drawing, which frees the file that FromFile
                ' keeps open.
                Using bkImg As Image = Image.FromFile(currCellSpec.BackgroundImagePath, True)
                    gfx.DrawImage(bkImg, cell)
                End Using
            Else
                ' When the image file is missing, only a message is shown and the cell is left
                ' unpainted.
                MsgBox("The background image " & vbCrLf &
                       currCellSpec.BackgroundImagePath & vbCrLf &
                       "does not exist", vbOKCancel, appTitle)
            End If
        End If
    End Sub
End Module

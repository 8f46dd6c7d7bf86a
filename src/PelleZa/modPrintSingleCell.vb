' Draws one label cell at a given rectangle on the page held in ppea, laid out from currCellSpec
' and its list of element specs. printSingleCell paints the background image, then the pictures,
' boxes and rectangles, horizontal and vertical lines, and finally text, so each layer is drawn
' over the one before. Element positions come from getDestLoc, which offsets millimetre positions
' by cellTopLeft and cellScale. Text drawing passes state through module fields: printText sets
' spec, xpos and yPos; getFontSize leaves elemMaxWidth; setText, getElemFont and getElemBrush then
' read these. Option Compare Text makes the type codes and style names case-insensitive, so "p"
' matches "P".
Option Compare Text
Option Explicit On
Option Infer Off

Imports System.Drawing

Friend Module modPrintSingleCell
    ''' <summary>
    ''' Top-left corner of the cell being drawn. printSingleCell sets it, and each element's
    ''' position is offset by it.
    ''' </summary>
    Private cellTopLeft As Point
    Private elemMaxWidth As Integer = 0
    ''' <summary>
    ''' Element being drawn as text. The For Each loops below declare their own spec, so only
    ''' printText sets this field.
    ''' </summary>
    Private spec As clsUPElementSpec = Nothing
    Friend Sub printSingleCell(ByVal cellRect As Rectangle, ByVal source As Object)
        cellTopLeft = New Point(cellRect.Left, cellRect.Top)
        With currCellSpec
            If .BackgroundImagePath <> "" Then
                If FileIO.FileSystem.FileExists(.BackgroundImagePath) Then
                    Using oImage As Image = Image.FromFile(.BackgroundImagePath)
                        ppea.Graphics.DrawImage(oImage, cellRect)
                    End Using
                End If
            End If
            For Each spec As clsUPElementSpec In .UPElementSpecList
                If spec.Type = "P" Then Call printPicture(spec)
            Next
            For Each spec As clsUPElementSpec In .UPElementSpecList
                If spec.Type = "B" Or spec.Type = "R" Then Call printBox(spec)
            Next
            For Each spec As clsUPElementSpec In .UPElementSpecList
                If spec.Type = "H" Or spec.Type = "V" Then Call printHVLine(spec)
            Next
            For Each spec As clsUPElementSpec In .UPElementSpecList
                If spec.Type = "T" Then Call printText(spec, source)
            Next

        End With
    End Sub
    ''' <summary>
    ''' The file is read into a Bitmap copy, so the stream and the decoded image can be closed
    ''' before drawing. If the file cannot be read or decoded, nothing is drawn. The result is
    ''' centred in the element box: in a 200-wide box, a 150-wide bitmap gets X moved right by 25.
    ''' </summary>
    Private Sub printPicture(ByVal spec As clsUPElementSpec)
        Dim destRect As Rectangle = getDestLoc(spec)
        Dim imagePath As String = getEntryValue(spec, Nothing)
        If FileIO.FileSystem.FileExists(imagePath) Then
            Dim stream As System.IO.FileStream = Nothing
            Dim bmap As Bitmap
            Dim resizedBmap As Bitmap
            Dim img As System.Drawing.Image = Nothing
            Try
                stream = New System.IO.FileStream(imagePath, IO.FileMode.Open, IO.FileAccess.Read)
                img = Image.FromStream(stream, True, True)
                bmap = New Bitmap(img)
            Catch ex As Exception
                Exit Sub
            Finally
                If stream IsNot Nothing Then stream.Close()
                If img IsNot Nothing Then img.Dispose()
            End Try
            resizedBmap = resizeBmap(bmap, destRect.Size)
            destRect.X = CInt(destRect.X + (destRect.Width - resizedBmap.Width) / 2)
            destRect.Y = CInt(destRect.Y + (destRect.Height - resizedBmap.Height) / 2)
            ppea.Graphics.DrawImage(resizedBmap, destRect.X, destRect.Y, resizedBmap.Width, resizedBmap.Height)
            bmap.Dispose()
            resizedBmap.Dispose()
        End If
    End Sub
    Private Sub printBox(ByVal spec As clsUPElementSpec)
        Dim pn As New Pen(colourFromName(spec.LineColour), CType(spec.LineWidth, Single))
        If spec.LineStyle = "Dashed" Then pn.DashStyle = Drawing2D.DashStyle.Dash
        pn.DashCap = Drawing2D.DashCap.Round
        ppea.Graphics.DrawRectangle(pn, getDestLoc(spec))
        pn.Dispose()
    End Sub
    ''' <summary>
    ''' Converts millimetres to printer units and makes the position relative to the cell. When
    ''' centred, the offset is (cell size - element size) / 2, taken before scaling. For example, a
    ''' cell 260 wide and an element 100 wide give xpos 80. With scale 1 and the cell's left edge at
    ''' 270, X becomes 350.
    ''' </summary>
    Private Function getDestLoc(ByVal spec As clsUPElementSpec) As Rectangle
        Dim xpos As Integer = mmToPU(spec.PosMM.X)
        If spec.CentreH Then
            xpos = CType(((cellSizePU.Width - mmToPU(spec.SizeMM.Width)) / 2), Integer)
        End If
        Dim ypos As Integer = mmToPU(spec.PosMM.Y)
        If spec.CentreV Then
            ypos = CType(((cellSizePU.Height - mmToPU(spec.SizeMM.Height)) / 2), Integer)
        End If
        Dim destRect As Rectangle = New Rectangle(CType((xpos * cellScale.Width) + cellTopLeft.X, Integer),
                                                  CType((ypos * cellScale.Height) + cellTopLeft.Y, Integer),
                                                  CType(mmToPU(spec.SizeMM.Width) * cellScale.Width, Integer),
                                                  CType(mmToPU(spec.SizeMM.Height) * cellScale.Height, Integer))
        Return destRect
    End Function
    Private Sub printHVLine(ByVal spec As clsUPElementSpec)
        Dim destRect As Rectangle = getDestLoc(spec)
        Dim pt1 As Point = destRect.Location
        Dim pt2 As Point
        ' Only the width is used for "H" and only the height for "V". The line starts at the box's
        ' top-left corner.
        If spec.Type = "H" Then
            pt2 = New Point(pt1.X + destRect.Size.Width, pt1.Y)
        Else
            pt2 = New Point(pt1.X, pt1.Y + destRect.Size.Height)
        End If

        Dim pn As New Pen(colourFromName(spec.LineColour), spec.LineWidth)
        If spec.LineStyle = "Dashed" Then pn.DashStyle = Drawing2D.DashStyle.Dash
        ppea.Graphics.DrawLine(pn, pt1, pt2)
        pn.Dispose()
    End Sub
    ''' <summary>
    ''' Text containing CRLF is split on CR, and setText's Trim removes the LF left at the start of
    ''' each line. Otherwise "|" separates lines.
    ''' </summary>
    Private Sub printText(ByVal tSpec As clsUPElementSpec, ByVal source As Object)
        spec = tSpec
        Dim entryText As String = getEntryValue(spec, source)
        Dim ar() As String = Nothing
        If entryText.Contains(vbCrLf) Then
            ar = entryText.Split(CType(vbCr, Char))
        ElseIf entryText.Contains("|") Then
            ar = entryText.Split("|"c)
        End If
        xpos = CType(mmToPU(spec.PosMM.X) * cellScale.Width, Integer)
        yPos = mmToPU(spec.PosMM.Y) * cellScale.Height
        Dim tFont As Font = getElemFont()
        Dim specFont As Font = tFont
        If ar IsNot Nothing Then
            Dim maxFontSize As Single = 0.0F
            Dim maxWidth As Single = 0.0F
            ' Each line is fitted on its own, and the largest fitted size and the widest clamped
            ' width are used for all lines.
            For Each st As String In ar
                If getFontSize(st) > maxFontSize Then maxFontSize = getFontSize(st)
                If elemMaxWidth > maxWidth Then maxWidth = elemMaxWidth
            Next
            elemMaxWidth = CType(maxWidth, Integer)
            tFont = New Font(tFont.FontFamily, maxFontSize, tFont.Style)
            If spec.CentreV Then
                ' Centres the block of lines, each 1.2 times the font height. With a 300-unit
                ' canvas and a 20-unit font height, three lines give (300 - 72) / 2 = 114.
                yPos = CType(((mmToPU(currCellSpec.CanvasHeight) - (tFont.GetHeight(ppea.Graphics) * 1.2) * ar.Length) / 2), Single)
            End If
            For Each st As String In ar
                setText(st, tFont)
                yPos += (tFont.GetHeight(ppea.Graphics) * 1.2)
            Next
        Else
            tFont = New Font(tFont.FontFamily, getFontSize(entryText), tFont.Style)
            If spec.CentreV Then yPos = CType((mmToPU(currCellSpec.CanvasHeight) - (tFont.GetHeight(ppea.Graphics) * 1.2)) / 2, Single)
            setText(entryText, tFont)
        End If
        tFont.Dispose()
        specFont.Dispose()
    End Sub
    ''' <summary>
    ''' Starts from the element font scaled by cellScale.Height. It then drops one point at a time
    ''' until the text fits elemMaxWidth, or until the size falls below 6. So a 12-point font that
    ''' first fits at 9 returns 9. elemMaxWidth is left set as the width of the text box: the room
    ''' from xpos to the cell's right edge, or the whole cell width when centred.
    ''' </summary>
    Private Function getFontSize(ByVal text As String) As Single
        Dim tFont As Font = getElemFont()
        Dim oldFont As Font = tFont
        tFont = New Font(tFont.FontFamily, tFont.Size * cellScale.Height, tFont.Style)
        oldFont.Dispose()
        elemMaxWidth = CType(ppea.Graphics.MeasureString(text, tFont).Width, Integer)
        If elemMaxWidth > cellSizePU.Width - xpos Then elemMaxWidth = CType(cellSizePU.Width - xpos, Integer)
        If spec.CentreH Then
            elemMaxWidth = CType(cellSizePU.Width, Integer)
        End If
        While (ppea.Graphics.MeasureString(text, tFont).Width > elemMaxWidth) And (tFont.Size >= 6)
            oldFont = tFont
            tFont = New Font(tFont.FontFamily, tFont.Size - 1, tFont.Style)
            oldFont.Dispose()
        End While
        Dim fontSize As Single = tFont.Size
        tFont.Dispose()
        Return fontSize
    End Function
    Private Sub setText(ByVal text As String, ByVal font As Font)
        text = text.Trim
        Dim strFmt As New StringFormat()
        ' When centred across the cell, the box starts at the cell's left edge and spans the full
        ' cell width. "Centre" places the box so it is centred on xpos. "Right" aligns the text to
        ' the far edge of a box that starts at xpos.
        Dim leftX As Integer = xpos
        If spec.CentreH Then
            strFmt.Alignment = StringAlignment.Center
            leftX = 0
        ElseIf spec.TextAlign = "Right" Then
            strFmt.Alignment = StringAlignment.Far
        ElseIf spec.TextAlign = "Centre" Then
            strFmt.Alignment = StringAlignment.Center
            leftX = CInt(xpos - elemMaxWidth / 2)
        End If
        Dim prtRect As New Rectangle(leftX + cellTopLeft.X, CType(yPos + cellTopLeft.Y, Integer), elemMaxWidth, CType(font.GetHeight(ppea.Graphics) * 1.2, Integer))
        Dim elemBrush As Brush = getElemBrush()
        ppea.Graphics.DrawString(text, font, elemBrush, prtRect, strFmt)
        elemBrush.Dispose()
        strFmt.Dispose()
    End Sub
    Private Function getElemFont() As Font
        Dim tFont As Font = Nothing
        ' Chooses between the cell's default font and the element's own font. Both are stored in
        ' serialised form.
        If spec.UseDefaultFont Then
            deSerialiseFont(currCellSpec.DefaultFont, tFont)
        Else
            deSerialiseFont(spec.FontSpec, tFont)
        End If
        Return tFont
    End Function
    Private Function getElemBrush() As Brush
        Dim elemBrush As Brush
        If spec.UseDefaultFontColour Then
            elemBrush = New SolidBrush(colourFromName(currCellSpec.DefaultFontColour))
        Else
            elemBrush = New SolidBrush(colourFromName(spec.FontColour))
        End If
        Return elemBrush
    End Function
End Module

' Shared state and helpers for laying out and printing user-designed elements. It holds the
' current specification objects and the canvas form, turns fonts into text and back, converts
' lengths between mm, cm, inches and screen pixels, works out what each text or picture element
' shows, fills the element-name combo boxes and prepares the print and preview dialogs. Pixel
' conversions use pxToInX and pxToInY, which createCanvas reads from the canvas form's graphics.
' Option Compare Text makes every string = and Select Case here ignore case, so unit names,
' contents and combo items match whatever their capitals.
Option Compare Text

Imports System.Drawing.Printing

Module modUniversalPrinting

    ''' <summary>
    ''' Single-letter codes for an element's Type; getEntryValue treats cElemTypePicture as an image
    ''' and every other code as text.
    ''' </summary>
    Friend Const cElemTypeText As String = "T"
    Friend Const cElemTypeBox As String = "B"
    Friend Const cElemTypePicture As String = "P"
    Friend Const cElemTypeVLine As String = "V"
    Friend Const cElemTypeHLine As String = "H"
    Friend Const cElemTypeRectangle As String = "R"

    ''' <summary>
    ''' These labels are combo box items and also element Content values; getTextValue and
    ''' getImagePath compare Content against them to choose where the value comes from.
    ''' </summary>
    Friend Const cUserText As String = "Your text"
    Friend Const cLogo As String = "The Logo"
    Friend Const cImage As String = "Entry image"
    Friend Const cUserImage As String = "Your Image"

    Friend Const cLitCentre As String = "Centre"            'DO NOT CHANGE (saved to XML)

    ''' <summary>
    ''' Current selections shared across forms; createCanvas and findElemByID read currCellSpec, and
    ''' setDefaultUnit and setElementNameCbo read currSpec, so these must be set before those calls.
    ''' </summary>
    Friend currSpec As clsUPspec = Nothing
    Friend currCellSpec As clsUPCellSpec = Nothing
    Friend currOutputSpec As clsUPOutputSpec = Nothing
    Friend currUPEselType As clsUPESelType = Nothing
    Friend currPacketNo As Integer = 0

    Friend uesClubSchool As clsUPESelType
    Friend uesPackage As clsUPESelType
    Friend uesGroup As clsUPESelType
    Friend uesCompMedium As clsUPESelType
    Friend uesCompClass As clsUPESelType
    Friend uesEntrant As clsUPESelType
    Friend uesMedium As clsUPESelType
    Friend uesClass As clsUPESelType
    Friend uesEntry As clsUPESelType

    Friend currElem As clsUPElementSpec

    Friend canvasList As New List(Of clsSizeSpec)
    Friend paperSizeList As New List(Of clsSizeSpec)

    Friend canvasForm As frmCanvas

    Friend Const cmToIn As Single = 0.39370078
    Friend backgroundImg As Image = Nothing
    Friend pxToInX As Single = 0                        'no of pixels per inch on screen (varies)
    Friend pxToInY As Single = 0

    ''' <summary>
    ''' Builds a fresh canvas form, places it at the saved location (held in mm), records the screen
    ''' DPI for pixel conversions and clears the last clicked element.
    ''' </summary>
    Friend Sub createCanvas()
        canvasForm = New frmCanvas
        canvasForm.Location = convertUnit(currCellSpec.LastCanvasPageLocation, "mm", "px")
        Dim g As Graphics = canvasForm.CreateGraphics
        pxToInX = g.DpiX
        pxToInY = g.DpiY
        g.Dispose()
        lastCertElementClicked = Nothing
    End Sub

    Friend Function SpecPath() As String
        Return appFamilyFolder("UP_Specifications.xml")
    End Function

#Region "Font (De)serialisation"
    ''' <summary>
    ''' Writes the font as name|size|flags, where flags is two Y/N letters for bold then italic, so
    ''' Arial 12 bold gives Arial|12|YN. Underline and strikeout are not kept, and a Nothing font
    ''' gives an empty string.
    ''' </summary>
    Friend Function serialiseFont(font As Font) As String
        If font Is Nothing Then Return ""
        Return font.Name & "|" & font.Size & "|" & _
            IIf((font.Style And FontStyle.Bold) <> 0, "Y", "N") & _
            IIf((font.Style And FontStyle.Italic) <> 0, "Y", "N")
    End Function

    ''' <summary>
    ''' An empty spec leaves the caller's font as it was; otherwise the font is replaced by the
    ''' parsed one.
    ''' </summary>
    Friend Sub deSerialiseFont(spec As String, ByRef font As Font)
        If spec = "" Then Exit Sub
        font = deSerialisedFont(spec)
    End Sub

    ''' <summary>
    ''' Reverses serialiseFont; the spec needs at least three |-separated parts and a flags part of
    ''' two characters, or the indexing throws. Bold and italic are OR-ed into a zero (Regular)
    ''' style from the first and second flag letters.
    ''' </summary>
    Friend Function deSerialisedFont(spec As String) As Font
        Dim p() As String = spec.Split("|"c)
        Dim fs As New FontStyle
        If p(2).Substring(0, 1) = "Y" Then fs = fs Or FontStyle.Bold
        If p(2).Substring(1, 1) = "Y" Then fs = fs Or FontStyle.Italic
        Return New Font(p(0), parseSng(p(1)), fs)
    End Function

#End Region

#Region "Unit conversion"
    'Convert values between 'user unit' (cm, inches or mm) and (internal) printer units (mm)
    'N.B. Background image is always stored in UserUnit

    Friend marqueeBorderWidth As Integer
    Friend marqueeBorderIncr As Size
    Friend marqueeLinePen As Pen
    Friend marqueeNullPen As Pen

    ''' <summary>
    ''' Converts each coordinate on its own, X with the horizontal DPI and Y with the vertical DPI,
    ''' and casts the rounded-up results back to Integer.
    ''' </summary>
    Friend Function convertUnit(v As Point, fromU As String, toU As String) As Point
        Return New Point(CInt(convertUnit(v.X, fromU, toU, "X"c)), _
                         CInt(convertUnit(v.Y, fromU, toU, "Y"c)))
    End Function

    Friend Function convertUnit(v As Size, fromU As String, toU As String) As Size
        Return New Size(CInt(convertUnit(v.Width, fromU, toU, "X"c)), _
                        CInt(convertUnit(v.Height, fromU, toU, "Y"c)))
    End Function

    ''' <summary>
    ''' Uses a direct formula for each unit pair and accepts both in/inches and px/pixels; for
    ''' pixels, d picks pxToInX or pxToInY. Example: 10 mm to px at 96 DPI is 10 / 10 * 0.3937 * 96
    ''' = 37.8, rounded up to 38. A pair that is not listed leaves res as v, so only the rounding
    ''' applies.
    ''' </summary>
    Friend Function convertUnit(v As Single, fromU As String, toU As String, Optional d As Char = "X"c) As Single
        If toU = fromU Then Return v
        If v = 0 Then Return 0
        Dim res As Single = v

        Select Case fromU
            Case "mm"
                Select Case toU
                    Case "cm"
                        res = v * 0.1
                    Case "in", "inches"
                        res = v * cmToIn / 10
                    Case "px", "pixels"                           'assume pixels amd mms on screen are in same direction
                        res = v / 10 * cmToIn * IIf(d = "X", pxToInX, pxToInY)
                End Select
            Case "cm"
                Select Case toU
                    Case "mm"
                        res = v * 10
                    Case "in", "inches"
                        res = v * cmToIn
                    Case "px", "pixels"
                        res = v * cmToIn * IIf(d = "X", pxToInX, pxToInY)
                End Select
            Case "in", "inches"
                Select Case toU
                    Case "mm"
                        res = v * 1 / cmToIn * 10
                    Case "cm"
                        res = v * 1 / cmToIn
                    Case "px", "pixels"
                        res = v * IIf(d = "X", pxToInX, pxToInY)
                End Select
            Case "px", "pixels"
                Select Case toU
                    Case "mm"
                        res = v / IIf(d = "X", pxToInX, pxToInY) / cmToIn * 10
                    Case "cm"
                        res = v / IIf(d = "X", pxToInX, pxToInY) / cmToIn
                    Case "in", "inches"
                        res = v / IIf(d = "X", pxToInX, pxToInY)
                End Select
        End Select
        ' Any positive result below 1 becomes 1, and every result is rounded up to a whole number,
        ' so 25 mm gives 3 cm rather than 2.5 and 0.2 in gives 1 mm.
        If res > 0 AndAlso res < 1 Then res = 1
        Return CSng(Math.Ceiling(res))
    End Function

    ''' <summary>
    ''' Rewrites the width and height boxes when the units combo changes, converting from lastUnits
    ''' to the new choice. Unlike convertUnit it rounds to each unit's display format: whole numbers
    ''' for mm and pixels, one decimal for cm and two for inches, so 25 mm becomes 2.5 cm. Only the
    ''' long names inches and pixels are recognised here; an unmatched pair leaves the text as it
    ''' is.
    ''' </summary>
    Friend Sub unitsChanged(tbW As TextBox, tbH As TextBox, ByRef lastUnits As String,
                        cboUnits As ComboBox)
        ' Choosing the same unit again does nothing, so the values are not converted twice.
        If cboUnits.Text = lastUnits Then Exit Sub
        Dim oldU As String = lastUnits
        Select Case oldU
            Case "mm"
                Select Case cboUnits.Text
                    Case "cm"
                        convU(tbW, tbH, 0.1, "0.0")
                    Case "inches"
                        convU(tbW, tbH, 0.03937008, "0.00")
                    Case "pixels"
                        tbW.Text = Format(parseSng(tbW.Text) / 10 * cmToIn * pxToInX, "0")
                        tbH.Text = Format(parseSng(tbH.Text) / 10 * cmToIn * pxToInY, "0")
                End Select
            Case "cm"
                Select Case cboUnits.Text
                    Case "mm"
                        convU(tbW, tbH, 10, "0")
                    Case "inches"
                        convU(tbW, tbH, cmToIn, "0.00")
                    Case "pixels"
                        tbW.Text = Format(parseSng(tbW.Text) * cmToIn * pxToInX, "0")
                        tbH.Text = Format(parseSng(tbH.Text) * cmToIn * pxToInY, "0")
                End Select
            Case "inches"
                Select Case cboUnits.Text
                    Case "mm"
                        convU(tbW, tbH, 25.4, "0")
                    Case "cm"
                        convU(tbW, tbH, 2.54, "0.0")
                    Case "pixels"
                        tbW.Text = Format(parseSng(tbW.Text) * pxToInX, "0")
                        tbH.Text = Format(parseSng(tbH.Text) * pxToInY, "0")
                End Select
            Case "pixels"
                Select Case cboUnits.Text
                    Case "mm"
                        tbW.Text = Format(parseSng(tbW.Text) / pxToInX / cmToIn * 10, "0")
                        tbH.Text = Format(parseSng(tbH.Text) / pxToInY / cmToIn * 10, "0")
                    Case "cm"
                        tbW.Text = Format(parseSng(tbW.Text) / pxToInX / cmToIn, "0.0")
                        tbH.Text = Format(parseSng(tbH.Text) / pxToInY / cmToIn, "0.0")
                    Case "inches"
                        tbW.Text = Format(parseSng(tbW.Text) / pxToInX, "0.00")
                        tbH.Text = Format(parseSng(tbH.Text) / pxToInY, "0.00")
                End Select

        End Select
        ' lastUnits is ByRef, so the caller's record moves to the new unit and the next change
        ' converts from there; this happens even when no case matched.
        lastUnits = cboUnits.Text
    End Sub

    Private Sub convU(tbW As TextBox, tbH As TextBox, factor As Single, fmt As String)
        tbW.Text = Format(parseSng(tbW.Text) * factor, fmt)
        tbH.Text = Format(parseSng(tbH.Text) * factor, fmt)
    End Sub

#End Region

    ''' <summary>
    ''' Returns the first element in the current cell spec with a matching ID, or Nothing; with no
    ''' As clause the result is untyped Object.
    ''' </summary>
    Friend Function findElemByID(id As String)
        Return currCellSpec.UPElementSpecList.Find(Function(e) e.ID = id)
    End Function

    ''' <summary>
    ''' Marks a tab by adding one asterisk, never a second; unmarking removes every asterisk from
    ''' the caption.
    ''' </summary>
    Friend Sub setTPfont(tp As TabPage, bold As Boolean)
        If bold Then
            If tp.Text.Contains("*") Then Exit Sub
            tp.Text &= "*"
        Else
            tp.Text = tp.Text.Replace("*", "")
        End If
    End Sub

    ''' <summary>
    ''' Selects the first item equal to the spec's Units; if none matches, the previous selection
    ''' stays.
    ''' </summary>
    Friend Sub setDefaultUnit(cbo As ComboBox)
        For c = 0 To cbo.Items.Count - 1
            If cbo.Items(c) = currSpec.Units Then cbo.SelectedIndex = c : Exit For
        Next
    End Sub

    ''' <summary>
    ''' Swaps values in place pair by pair, 0 with 1, 2 with 3 and 4 with 5, so {1,2,3,4,5,6}
    ''' becomes {2,1,4,3,6,5}; the array needs at least six items.
    ''' </summary>
    Friend Sub swapMargins(margins() As Single)
        ' The copy keeps the original values, since each pair's first slot is overwritten before
        ' its partner reads it.
        Dim m = New List(Of Single)(margins)
        margins(0) = m(1)
        margins(1) = m(0)
        margins(2) = m(3)
        margins(3) = m(2)
        margins(4) = m(5)
        margins(5) = m(4)
    End Sub

    ''' <summary>
    ''' Picture elements resolve to an image path; every other type resolves to text, with source
    ''' passed on to the field lookup.
    ''' </summary>
    Friend Function getEntryValue(elem As clsUPElementSpec, Optional source As Object = Nothing) As String
        If elem.Type = cElemTypePicture Then
            Return getImagePath(elem)
        Else
            Return getTextValue(elem, source)
        End If
    End Function

    Private Function getTextValue(elem As clsUPElementSpec, source As Object) As String
        Dim o As String = "V"
        ' The mode letter handed to the field delegate is V when a source object is given and P
        ' when it is not.
        If source Is Nothing Then o = "P"
        ' User text and empty content return the element's own text with no field lookup.
        If elem.Content = cUserText OrElse elem.Content = "" Then Return elem.Text
        ' Competition fields are checked before the data dictionary, so a name found in both uses
        ' the competition field.
        If fieldExists(elem.Content, competitionFields) Then
            Return CStr(competitionFields(elem.Content).Invoke(CChar(o), source))
        ElseIf fieldExists(elem.Content, currentDictionary) Then
            Return CStr(currentDictionary(elem.Content).Invoke(CChar(o), source))
        Else
            Return "Not found"
        End If
    End Function

    ''' <summary>
    ''' With no current entry or competition, a label is returned in place of a path.
    ''' </summary>
    Private Function getImagePath(elem As clsUPElementSpec) As String
        Select Case elem.Content
            Case cImage
                If currEntry Is Nothing Then Return "Entry Image"
                Return currEntry.imageFilePath
            Case cLogo
                If currComp Is Nothing Then Return "Logo"
                Return currComp.showLogoPath(True)
            Case Else
                ' Any other content is the user's own picture, with image returned when none is
                ' set.
                Return IIf(elem.Picture = "", "image", elem.Picture)    'User image
        End Select
    End Function

    ''' <summary>
    ''' Fills the combo with the user text option, then the names of competition fields and of the
    ''' dictionary for the spec's data type that pass toShow with A; each name comes from invoking
    ''' the field with N.
    ''' </summary>
    Friend Sub setElementNameCbo(cbo As ComboBox, Optional init As String = "")
        With cbo.Items
            .Clear()
            .Add(cUserText)
            For Each lf As locateField In competitionFields.Values
                If toShow(lf, "A") Then .Add(lf.Invoke("N"c, Nothing))
            Next
            For Each lf As locateField In getElemDictionary(currSpec.DataType).Values
                If toShow(lf, "A") Then .Add(lf.Invoke("N"c, Nothing))
            Next
        End With
        ' The loop does not stop at a match, so the last item equal to init is selected; with no
        ' match the first item, user text, is chosen.
        For c = 0 To cbo.Items.Count - 1
            If cbo.Items(c) = init Then cbo.SelectedIndex = c
        Next
        If cbo.SelectedIndex = -1 Then cbo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Same selection rule as setElementNameCbo over a fixed list of three image sources,
    ''' defaulting to the user image.
    ''' </summary>
    Friend Sub setImageNameCbo(cbo As ComboBox, Optional init As String = "")
        With cbo.Items
            .Clear()
            .Add(cUserImage)
            .Add(cImage)
            .Add(cLogo)
        End With
        For c = 0 To cbo.Items.Count - 1
            If cbo.Items(c) = init Then cbo.SelectedIndex = c
        Next
        If cbo.SelectedIndex = -1 Then cbo.SelectedIndex = 0
    End Sub


#Region "PRINTING"
    Friend printerName As String = ""
    Friend dlgPrint As New PrintDialog
    Friend dlgPreview As New PrintPreviewDialog
    Friend yPos As Single = 0
    Friend xpos As Integer = 0
    Friend baseFont As New Font("Arial", 12)
    Friend pagesPrinted As Integer = 0
    Friend printEndPage As Integer = 9999

    ''' <summary>
    ''' Makes a new PrintDocument, then disposes and recreates both dialogs so they point at it; the
    ''' preview shares the print dialog's document, so settings chosen there carry over to the
    ''' preview. A remembered printerName is applied to the new settings.
    ''' </summary>
    Friend Function initialisePrinter() As PrintDocument
        Dim prtDoc As New PrintDocument
        If dlgPrint IsNot Nothing Then dlgPrint.Dispose()
        dlgPrint = New PrintDialog
        dlgPrint.UseEXDialog = True
        dlgPrint.Document = prtDoc
        If printerName <> "" Then dlgPrint.PrinterSettings.PrinterName = printerName
        If dlgPreview IsNot Nothing Then dlgPreview.Dispose()
        dlgPreview = New PrintPreviewDialog
        dlgPreview.Document = dlgPrint.Document
        dlgPreview.WindowState = FormWindowState.Maximized
        Return prtDoc
    End Function

    ''' <summary>
    ''' Printer units are hundredths of an inch: mm / 2.54 * 10 equals mm / 25.4 * 100, so 25.4 mm
    ''' gives 100; the Integer return rounds the result.
    ''' </summary>
    Friend Function mmToPU(mm As Single) As Integer             'Convert mm to printer unit (0.01inch)
        Return mm * 1 / 2.54 * 10
    End Function

    ''' <summary>
    ''' Uses a fixed 96 pixels per inch (96 / 25.4 per mm), unlike convertUnit, which uses the
    ''' measured DPI; 10 mm gives 37.8, returned as 38.
    ''' </summary>
    Friend Function mmToPX(mm As Single) As Integer             'Convert mm to pixel (screen)
        Return mm * 3.7795275591
    End Function

#End Region

End Module

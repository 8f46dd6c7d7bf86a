Option Compare Text

Imports BelneNia.modPCS_Common
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports BelneNia.modReadWriteProperties
Imports BelneNia.modPrintLabels
Imports BelneNia.modPrintingSupport
Imports BelneNia.modHelp

Public Class frmLabelPrinterSpec

    Private scoreBoxCtl As PictureBox
    Private logoCtl As PictureBox
    Private barcodeCtl As PictureBox
    Private currUnits As Char
    Private baseWidth As Integer = 0
    Private msgFilter As New AppFilter
    Private labelSpec As clsLabelSpec
    Private labelElement As clsLabelElement
    Private elemTop As Integer
    Private elemIndex As Integer 'each label element has a unique tab index for locating the next element
    Private testName As String = ""
    Private testOrg As String = ""
    Private testRet As String = ""

    Private WithEvents timMove As New Timer
    Private elemPos As Point
    Private mouseX, mouseY As Integer
    Private lastElemClicked, lastElemParent As Object 'either a form or a picturebox


    Private Sub frmLabelPrinterSpec_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        timMove.Interval = 30
        LabelIsTest = True  'start by printing a test label - can be changed later
        ' The margin around the panel stays fixed, so later the form width tracks pnlLabel's width
        ' (see resizeLabelPanel).
        baseWidth = Me.Width - pnlLabel.Width 'used to adjust the width of the form to allow for the width of pnlLabel

        ' Cleared first so reopening the form does not append a second copy. Index 0 must exist
        ' afterwards because every method uses LabelPrinterSpecList(0).
        LabelPrinterSpecList.Clear()
        importProperties(appFamilyFolder("Labels_Specification.xml"), False) 'get the data

        If LabelPrinterSpecList.Count = 0 Then
            LabelPrinterSpecList.Add(New clsLabelPrinterSpec(Nothing)) 'create one
        End If

        msgFilter.parent = Me 'key press messages come here for logo resizing
        Application.AddMessageFilter(msgFilter)

        setToolTips()

    End Sub

    Private Sub frmLabelPrinterSpec_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' This must run before the type list is filled below. Setting cboType's index builds the
        ' preview, which needs the logo path and sizes already in place.
        setPrinterSpec()

        With LabelPrinterSpecList(0)
            If LabelPrinterSpecList(0).LabelSpecList.Find(Function(l) l.Name = "Test") Is Nothing Then
                makeDefaultSpec()
            End If

            Me.ToolTip.SetToolTip(Me.txtLogo, .Logo)

            baseFont = New Font(.FontFamily, .FontSize)
            lblSelectedFont.Font = baseFont

            With cboType.Items
                .Add("Print")
                .Add("Package")
                .Add("Return")
                .Add("Test")
            End With
            ' This fires cboType_SelectedIndexChanged, which draws the first preview.
            cboType.SelectedIndex = 0

        End With

        setSize()

    End Sub

    Private Sub cboPrinters_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPrinters.SelectedIndexChanged

        cboPaperTypes.Items.Clear()
        'get a list of paper sizes (include label papers)
        Using doc As New System.Drawing.Printing.PrintDocument
            doc.PrinterSettings.PrinterName = cboPrinters.Text
            For Each paper As PaperSize In doc.PrinterSettings.PaperSizes
                cboPaperTypes.Items.Add(paper.Kind)
            Next
        End Using

    End Sub

    Private Sub cboPaperTypes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPaperTypes.SelectedIndexChanged

        If cboPaperTypes.SelectedIndex > -1 Then
            Using doc As New System.Drawing.Printing.PrintDocument
                doc.PrinterSettings.PrinterName = cboPrinters.Text
                ' The index is only meaningful against the list built in
                ' cboPrinters_SelectedIndexChanged, which walks the same PaperSizes collection in
                ' the same order.
                With doc.PrinterSettings.PaperSizes(cboPaperTypes.SelectedIndex)
                    ' PaperSize is in hundredths of an inch, so 850 * 25.4 / 100 = 215.9, which
                    ' rounds to 216 mm.
                    txtWidth.Text = CInt(.Width * 25.4 / 100) 'convert to mm
                    txtHeight.Text = CInt(.Height * 25.4 / 100)
                    currUnits = "m"
                    cboUnits.SelectedIndex = 0
                    setSize()
                End With
            End Using
        End If

    End Sub

    Private Sub resizeLabelPanel()

        Dim g As Graphics = Me.CreateGraphics

        Dim factor As Single = 1 'div factor for dpi - dpi is per inch
        ' Millimetres are turned into inches before scaling by dpi. 50 mm at 96 dpi gives 50 /
        ' 25.4 * 96 ≈ 189 px.
        If cboUnits.Text.StartsWith("m") Then factor = 25.4

        ' The division converts the text to a number implicitly, so non-numeric text throws.
        ' setSize validates both fields before calling here.
        pnlLabel.Width = g.DpiX * (txtWidth.Text / factor)
        pnlLabel.Height = g.DpiY * (txtHeight.Text / factor)
        lblInstructions.Top = pnlLabel.Top + pnlLabel.Height + 5 'reposition instructions to allow for width of pnlLabel

        ' The form only ever grows here, by the amount of overlap; it never shrinks.
        If lblInstructions.Top + lblInstructions.Height + 2 > cmdAddText.Top Then
            Me.Height += lblInstructions.Top + lblInstructions.Height + 2 - cmdAddText.Top
        End If

        g.Dispose()

        Me.Width = baseWidth + pnlLabel.Width

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click

        If gatherPrinterSpec() Then
            exportProperties(LabelPrinterSpecList, appFamilyFolder("Labels_Specification.xml"), False, False, False)
            Me.Close()
        End If

    End Sub

    Private Sub frmLabelPrinterSpec_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Application.RemoveMessageFilter(msgFilter)

    End Sub

    Private Sub cmdSetFont_Click(sender As Object, e As EventArgs) Handles cmdSetFont.Click

        If selectFont(baseFont) Then
            lblSelectedFont.Font = baseFont

            For Each ctl In pnlLabel.Controls
                ' And evaluates both sides, so every control on pnlLabel needs a tag with
                ' fontfamily. addElement gives every element a clsLabelElement tag.
                If TypeOf ctl Is Label And ctl.tag.fontfamily = "" Then 'there can be more labels on the label (ctl),
                    ctl.font = baseFont                                 'but don't change the font of those
                End If                                                  'that have a specific font override
            Next

            For Each ctl In grpElements.Controls
                If TypeOf ctl Is Label Then
                    ctl.font = baseFont
                End If
            Next

            ' This restacks the palette from the top with no gap, because label heights change
            ' with the font.
            elemTop = 20
            'adjust elemTop to allow for the new font height

            For Each ctl As Control In grpElements.Controls
                ctl.Top = elemTop
                elemTop += ctl.Height 'use the next item down
            Next

        End If

    End Sub

    Private Sub cmdBrowse_Click(sender As Object, e As EventArgs) Handles cmdBrowse.Click
        'select a logo file and display it in the relevant pictureBox

        With New OpenFileDialog
            .CheckFileExists = True
            .DereferenceLinks = True
            .Filter = "image file|*.jpg;*.jpeg;*.bmp;*.gif;*.png"
            .Title = appTitle & " : Select the logo file"

            Me.txtLogo.Text = IIf(.ShowDialog = DialogResult.OK, .FileName.Trim, "") 'will be empty if dialog cancelled

            Me.ToolTip.SetToolTip(Me.txtLogo, Me.txtLogo.Text)

            If txtLogo.Text <> "" Then setElements()

        End With

    End Sub

    Private Sub cmdReset_Click(sender As Object, e As EventArgs) Handles cmdReset.Click
        resetElements()
    End Sub

    Private Sub cboType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType.SelectedIndexChanged
        setElements()
    End Sub

    Private Sub cmdAddText_Click(sender As Object, e As EventArgs) Handles cmdAddText.Click
        ' The number is used up even if the user leaves the prompt empty, so User names stay
        ' unique but may skip numbers.
        labelSpec.UserIndex += 1
        addElement("User" & labelSpec.UserIndex)
    End Sub

    Private Sub cmdTestPrint_Click(sender As Object, e As EventArgs) Handles cmdTestPrint.Click

        If cboPrinters.SelectedIndex = -1 OrElse cboPrinters.Text.Trim = "" Then
            MsgBox("First select the printer", vbOKOnly, appTitle)
            Exit Sub
        End If

        If gatherPrinterSpec() Then 'NB any holes etc are returned to the current density settings
            LabelPrinterSpec = LabelPrinterSpecList(0)
            resetLabelPrinter = True
            testLabel(cboType.Text)
        End If

    End Sub

    Private Sub setPrinterSpec()

        With LabelPrinterSpecList(0)

            'check that the user has not changed the printer name
            'if they have, then remove it from the list
            'if, however, it matches one in the list, then display that one
            'but don't apply it until the user clicks the Apply button
            For Each printerName As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                Dim index As Integer = cboPrinters.Items.Add(printerName) 'add to the list. Add returns the index of the added item
                If printerName = .PrinterName Then cboPrinters.SelectedIndex = index 'this will synchronise with the previous use
            Next

            txtLogo.Text = .Logo
            Me.ToolTip.SetToolTip(Me.txtLogo, Me.txtLogo.Text)

            currUnits = .Units
            ' 3.937… is 100 / 25.4, so hundredths of an inch divided by it give millimetres.
            ' 196.85 becomes 50 mm, while inches divide by 100, so 200 becomes "2.0".
            Dim aspect As Single = IIf(currUnits = "m", 3.937007874015748, 100)
            txtWidth.Text = Format(.Width / aspect, IIf(currUnits = "m", "0", "0.0"))
            txtHeight.Text = Format(.Height / aspect, IIf(currUnits = "m", "0", "0.0"))

            ' This runs before the handler is attached below, so choosing the saved unit does not
            ' convert the sizes just loaded.
            For i = 0 To cboUnits.Items.Count - 1
                If cboUnits.Items(i).ToString.StartsWith(.Units) Then cboUnits.SelectedIndex = i
            Next

            chkPortrait.Checked = .Portrait

            AddHandler cboUnits.SelectedIndexChanged, AddressOf cboUnits_SelectedIndexChanged 'avoid a race condition

            ' A saved index of -1 keeps the typed size. Any other index fires
            ' cboPaperTypes_SelectedIndexChanged, which replaces width and height with that
            ' paper's size in millimetres.
            If .PaperIndex < cboPaperTypes.Items.Count Then cboPaperTypes.SelectedIndex = .PaperIndex

        End With
    End Sub

    Private Sub setElements()

        'set the label elements from the Label.xml file
        If labelSpec IsNot Nothing Then gatherElements() Else hasError = False

        If Not hasError Then resetElements()

    End Sub

    Private Sub resetElements()
        'reset the label (in case elements have not been deleted correctly) then preset the differnt types of label 
        Dim i As Integer = 0
        ' This removes at index 0 until cmdAddText reaches the front, then at index 1, so the loop
        ' ends with only that button left.
        Do While grpElements.Controls.Count > 1 'leave box and add button 
            If grpElements.Controls(i).Name = "cmdAddText" Then
                i = 1
            Else
                disposeElement(grpElements.Controls(i))
            End If
        Loop

        Do While pnlLabel.Controls.Count > 0
            disposeElement(pnlLabel.Controls(0))
        Loop

        ' Option Compare Text makes this name match case-insensitive.
        labelSpec = LabelPrinterSpecList(0).LabelSpecList.Find(Function(ls) ls.Name = cboType.Text)

        If labelSpec Is Nothing Then
            labelSpec = New clsLabelSpec(Nothing)
            labelSpec.Name = cboType.Text
            LabelPrinterSpecList(0).LabelSpecList.Add(labelSpec)
        End If

        elemTop = 20
        ' Starting at 100, each element gets its own TabIndex and a unique suffix for Line and
        ' User control names.
        elemIndex = 100

        If currComp Is Nothing Then
            testName = "The exhibition name"
            testOrg = "Your organisation's name"
            testRet = "Your organisation's address"
        Else
            testName = currComp.Name
            testOrg = currComp.Organiser
            ' Addresses are stored with "|" between lines and are shown here as one line.
            testRet = currComp.Address.Replace("|", ", ").Trim
        End If

        ' The cases follow the order in which the items were added to cboType in the Shown
        ' handler.
        Select Case cboType.SelectedIndex 'set up the label elements depending on type of label
            Case 0
                setPrint()
            Case 1
                setPackage()
            Case 2
                setReturn()
            Case 3
                setTest()
        End Select

        ' User elements come last. addElement finds their saved entry by name and puts them
        ' straight on pnlLabel.
        For Each elem In labelSpec.LabelElementList
            If elem.Name.StartsWith("User") Then
                addElement(elem.Name, elem.UserText)
            End If
        Next

    End Sub

    Private Sub disposeElement(ctl As Control)
        If TypeOf ctl Is PictureBox AndAlso DirectCast(ctl, PictureBox).Image IsNot Nothing Then
            DirectCast(ctl, PictureBox).Image.Dispose()
        End If
        ctl.Dispose()
    End Sub

    Private Sub setPrint()
        addElement("Exhibition", testName)
        addElement("Organisation", testOrg)
        addElement("Year", Now.Year)
        addElement("Logo")
        addElement("Class", "Class name")
        addElement("PrintNumber", 1111, 4)
        addElement("Round", 2)
        addElement("Disposal", "D")
        addElement("Title", "Image title - can be quite long")
        addElement("EntrantName", "The entrant's full name with honours")
        addElement("Entrant", "The entrant's name (no honours)")
        addElement("EntrantID", 3333, 4)
        addElement("Club", "The entrant's club")
        addElement("Package", 4444, 4)
        addElement("Line")
        addElement("ScoreBox")
        addElement("BarCode")
    End Sub

    Private Sub setPackage()
        addElement("Exhibition", testName)
        addElement("Organisation", testOrg)
        addElement("Year", Now.Year)
        addElement("Logo")
        addElement("PackageNumber", 111, 3)
        addElement("Owner", "The package owner's full name with honours")
        addElement("Club", "The owner's club")
        addElement("PacketLiteral", "Packet ")
        addElement("Packet", "4/5")
        addElement("Line")
        addElement("Entries", "O943-946 N598-602")
        addElement("EntryCount", "22P-3F-1H-1D")
        addElement("Entrants", "IDs:20-21,35,80-83")
        If currComp IsNot Nothing AndAlso currComp.FeeGroupList.Count > 0 Then 'payment methods have been set
            addElement("Payment", "Paid by cash")
        End If
    End Sub

    Private Sub setReturn()
        addElement("Address", "The package owner's full name with honours" & vbCrLf &
                               "Address line 1" & vbCrLf &
                               "Address line 2" & vbCrLf &
                               "Address line 3" & vbCrLf &
                               "Address line 4" & vbCrLf &
                               "Address line 5")
        addElement("Line")
        addElement("ReturnAddress", testRet)
        addElement("PackageID", "9999:4/5", 8)
    End Sub

    Private Sub setTest()
        addElement("Logo")
        addElement("Test", "This is test label")
    End Sub

    ''' <summary>
    ''' If the spec already holds an element of this name, the control goes on pnlLabel at its saved
    ''' position. Otherwise it goes in the palette at elemTop. Nothing is added when the logo file
    ''' is missing or user text is left blank.
    ''' </summary>
    Private Sub addElement(elemName As String, Optional elemText As String = "", Optional alignMax As Integer = 0)
        'create and add a control with the name supplied
        'name is element.name in the LabelElementList (defined in modPrintLabels) and element.text will be either set or modified
        'if elem.text = "" then the user will be prompted to eneter its contents
        'the format "tag.text" denotes that the Text property (whether text, image, line etc) is changed accordingly

        labelElement = labelSpec.LabelElementList.Find(Function(l) l.Name = elemName) 'there won't be one if setting up the document

        Dim ctl As Control
        Dim setFont As Boolean = False

        If elemName = "Logo" Then
            'logo - value is one of Labels.Logo in the form of /path/filename
            If txtLogo.Text <> "" Then
                If FileIO.FileSystem.FileExists(txtLogo.Text) Then
                    ctl = New PictureBox
                    ' logoCtl is set first so that resizeLogo below acts on this new box.
                    logoCtl = ctl
                    With DirectCast(ctl, PictureBox)
                        .Name = "picLogo"
                        .SizeMode = PictureBoxSizeMode.StretchImage
                        If labelElement Is Nothing Then
                            .Size = New Size(100, 100)
                        Else
                            .Size = New Size(toPX(labelElement.Width), toPY(labelElement.Height))
                        End If
                        ' A zero step reloads the image and sets the height from its aspect ratio,
                        ' keeping the width.
                        If txtLogo.Text.Trim <> "" Then resizeLogo(0)
                    End With
                Else
                    MsgBox("Logo file " & txtLogo.Text & " not found", MsgBoxStyle.Exclamation, appTitle)
                    Exit Sub
                End If
            Else 'no logo, so no control
                Exit Sub
            End If

        ElseIf elemName = "ScoreBox" Then
            ctl = New PictureBox
            scoreBoxCtl = ctl
            With DirectCast(ctl, PictureBox)
                .Name = "picScoreBox"
                If labelElement Is Nothing Then
                    ' 75 hundredths is three quarters of an inch, or 72 px at 96 dpi.
                    .Size = New Size(toPX(75), toPY(75))
                Else
                    .Size = New Size(toPX(labelElement.Width), toPY(labelElement.Height))
                End If
                ' A zero step draws the box at its current size, clamped between 10 px and the
                ' panel size.
                resizeScoreBox(0)
            End With

        ElseIf elemName = "BarCode" Then
            ctl = New PictureBox
            barcodeCtl = ctl
            With DirectCast(ctl, PictureBox)
                .Name = "picBarCode"
                .Size = New Size(119, 10)
                .Image = makeBarcode(getBarcodeString(Nothing))
            End With

        ElseIf elemName = "Line" Then
            ctl = New PictureBox
            Dim ctel As PictureBox = ctl
            With ctel
                .Name = "picLine" & elemIndex
                If labelElement Is Nothing Then
                    .Size = New Size(grpElements.Width - 20, 5)
                Else
                    .Size = New Size(toPX(labelElement.Width), 5)
                End If
                ' The bitmap is wider than the control. The picture box shows only its own width
                ' of it, so lines of any width get a full stroke at y = 3.
                Dim bmap As Bitmap = New Bitmap(600, .Size.Height) 'resize
                Dim g As Graphics = Graphics.FromImage(bmap)
                Dim aPen As Pen = New Pen(Color.Black, 1)
                g.DrawLine(aPen, 0, 3, bmap.Width, 3)
                aPen.Dispose()
                g.Dispose()
                .Image = bmap
            End With

        ElseIf elemName.StartsWith("User") Then 'user-generated
            ctl = New Label
            Dim ctel As Label = ctl
            With ctel
                .Name = "lblUser" & elemIndex

                .AutoSize = True
                setFont = True
                If labelElement Is Nothing Then
                    ' InputBox returns an empty string when cancelled, which ends the add.
                    .Text = InputBox("Enter text for your element", appTitle)
                    If .Text.Trim = "" Then
                        Exit Sub
                    Else
                        labelElement = New clsLabelElement(Nothing)
                        With labelElement
                            .Name = elemName
                            .Text = ctel.Text
                            .UserText = ctel.Text
                            .Left = fromPX((pnlLabel.Width - .Width) / 2)
                            .Top = fromPY(pnlLabel.Height - .Height - 20)
                        End With
                    End If
                Else
                    .Text = labelElement.UserText
                    labelElement.Text = labelElement.UserText
                End If
                .BringToFront()
                Me.Refresh()
            End With

        Else
            ctl = New Label
            Dim ctel As Label = ctl

            With ctel
                .AutoSize = True 'true width of the text
                .Name = "lbl" & elemName
                .Text = elemText
                setFont = True
            End With

        End If

        With ctl
            .TabIndex = elemIndex
            elemIndex += 1
            .CausesValidation = True

            If labelElement Is Nothing Then
                .Tag = New clsLabelElement(Nothing)
                .Tag.name = elemName
                .Parent = grpElements
                .Location = New Point(10, elemTop)

            Else
                .Tag = labelElement
                .Parent = pnlLabel
                .Location = New Point(toPX(labelElement.Left), toPY(labelElement.Top))
                pnlLabel.Controls.Add(ctl)

            End If

            If elemName = "BarCode" Then
                DirectCast(.Tag, clsLabelElement).Text = getBarcodeString(Nothing)
            End If

            If setFont Then 'an text
                .Font = .Tag.Font 'set the control's font
                With DirectCast(.Tag, clsLabelElement)
                    .Text = elemText 'save any given text
                    .AlignMax = alignMax
                End With
                setLabelSize(ctl, .Tag.IsCentered)
            Else
                If .Tag.IsCentered Then 'only lines will be centered
                    .Left = (pnlLabel.Width - .Width) / 2
                End If
            End If

            If .Parent.Name = "grpElements" Then
                ' Only palette placements move elemTop on. Elements placed on pnlLabel keep their
                ' saved position.
                elemTop += ctl.Height + 5 'ready for the next element if there is one
            End If

            Me.ToolTip.SetToolTip(ctl, elemName)

            ' Every element can be dragged or right-clicked through these handlers.
            AddHandler .MouseDown, AddressOf elemMouseDown
            AddHandler .MouseUp, AddressOf elemMouseUp

        End With

    End Sub

    Private Sub makeDefaultSpec()

        Dim spec = New clsLabelSpec(Nothing)
        spec.Name = "Test"
        LabelPrinterSpecList(0).LabelSpecList.Add(spec)

        Dim le As New clsLabelElement(Nothing)
        spec.LabelElementList.Add(le)

        With le
            .Name = "Test"
            .Left = 0
            .Top = 0
            .Text = "This a test label"

            If currComp IsNot Nothing Then
                .Text &= " for " & currComp.Name
            End If

        End With

    End Sub

    ''' <summary>
    ''' Counts how many lines the text takes at the panel's full client width. Only multi-line text
    ''' gets a fixed width and height; single-line labels keep AutoSize.
    ''' </summary>
    Private Sub setLabelSize(lbl As Label, Optional center As Boolean = False)

        Dim g As Graphics = lbl.CreateGraphics
        Dim fitSize As SizeF
        Dim txtFormat As New System.Drawing.StringFormat
        txtFormat.FormatFlags = StringFormatFlags.NoWrap
        Dim newText As String
        Dim nChars As Integer
        Dim nLines As Integer
        Dim linesFilled As Integer

        'label width is the full line
        fitSize.Width = pnlLabel.ClientSize.Width
        ' The height is unlimited: GDI+ reads 0 so, but libgdiplus (Mono) then fits no character.
        fitSize.Height = Single.MaxValue

        newText = lbl.Text
        linesFilled = 0
        nLines = 0

        ' MeasureString's fifth argument returns characters fitted and its sixth returns lines
        ' filled. Here linesFilled gets the character count and nChars the line count. Each pass
        ' drops the characters that fit on one line and measures the rest, and nLines counts the
        ' passes. Empty text gives one pass and one line.
        Do
            newText = newText.Substring(linesFilled)
            g.MeasureString(newText, lbl.Font, fitSize, txtFormat, linesFilled, nChars) 'returns max no of chars fitting into the bounding box
            nLines += 1
        Loop While linesFilled < newText.Length

        With lbl
            .TextAlign = IIf(center, ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft)
            .ForeColor = IIf(center, Color.Blue, SystemColors.ControlText)

            If nLines > 1 Then
                .AutoSize = False
                .Width = pnlLabel.Width 'use the full width
                ' With a 15 px line height and 3 lines, the height is 15 * 3 + 10 = 55 px.
                .Height = (lbl.Font.GetHeight(g) * nLines) + 10 'the height of one line of text * no of lines + some more for margin
            End If
        End With

        g.Dispose()

    End Sub

    ''' <summary>
    ''' Called by the key filter, with Right = +1 and Left = -1. The width stays between 10 px and
    ''' the panel width, and the height follows the image. A 400 x 200 image at width 120 gets a
    ''' height of 60.
    ''' </summary>
    Friend Sub resizeLogo(inc As Integer)

        'increase or decrease the size of the logo image (pictureBox)
        If logoCtl IsNot Nothing AndAlso txtLogo.Text.Trim <> "" Then

            With logoCtl
                .Width += inc
                If .Width < 10 Then .Width = 10
                If .Width > pnlLabel.Width Then .Width = pnlLabel.Width
                txtLogo.Text.Trim()
                Dim bmap = New Bitmap(txtLogo.Text)
                .Height = .Width / aspectRatio(bmap)

                .Image = resizeBmap(bmap, New SizeF(.Width, .Height))
                bmap.Dispose()
            End With

        End If

    End Sub

    ''' <summary>
    ''' The source bitmap stays the caller's to dispose. The returned bitmap is new.
    ''' </summary>
    Friend Function resizeBmap(oldBmap As Bitmap, targetSize As SizeF) As Bitmap

        'create the new version of the image being clcod an the bitmap will be disposed

        Dim sizeImage As SizeF = setImageSize(oldBmap, targetSize)

        'set the resolution of the new image to be the same as the old

        Dim newBmap As New Bitmap(CInt(sizeImage.Width), CInt(sizeImage.Height))
        If oldBmap.HorizontalResolution > 0 Then newBmap.SetResolution(oldBmap.HorizontalResolution, oldBmap.VerticalResolution)
        'draw the image into the new bitmap

        Dim g As Graphics = Graphics.FromImage(newBmap)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.DrawImage(oldBmap, 0, 0, CInt(sizeImage.Width), CInt(sizeImage.Height))
        g.Dispose()

        Return newBmap

    End Function

    ''' <summary>
    ''' Fits the bitmap inside imgSize keeping its own proportions. A 400 x 200 bitmap fitted into
    ''' 100 x 100 gives 100 x 50, and a 200 x 400 bitmap gives 50 x 100.
    ''' </summary>
    Friend Function setImageSize(bmp As Bitmap, imgSize As SizeF) As SizeF

        'Takes an image size and an existing size. Returns a size of the same width-to-height ratio as imgSize
        'but always fitting into existingSize 

        If aspectRatio(bmp) > imgSize.Width / imgSize.Height Then 'the bitmap is wider than it is high, so...
            setImageSize.Width = imgSize.Width 'use the set panel width, 
            setImageSize.Height = CInt(setImageSize.Width / aspectRatio(bmp)) 'set the height to suit
        Else
            setImageSize.Height = imgSize.Height 'otherwise use the set height
            setImageSize.Width = CInt(setImageSize.Height * aspectRatio(bmp)) 'set the width
        End If
    End Function

    Friend Function aspectRatio(bmp As Bitmap) As Single

        aspectRatio = bmp.Width / bmp.Height

    End Function


    ''' <summary>
    ''' Up and Down change both sides by the same step. Each side stays between 10 px and the
    ''' panel's size on that side.
    ''' </summary>
    Friend Sub resizeScoreBox(inc As Integer)

        If scoreBoxCtl IsNot Nothing Then

            With scoreBoxCtl
                .Width += inc
                If .Width < 10 Then .Width = 10
                If .Width > pnlLabel.Width Then .Width = pnlLabel.Width
                .Height += inc
                If .Height < 10 Then .Height = 10
                If .Height > pnlLabel.Height Then .Height = pnlLabel.Height

                'draw the scorebox
                Dim bmap = New Bitmap(.Width, .Height)
                Dim g As Graphics = Graphics.FromImage(bmap)
                Dim aBrush As New SolidBrush(Color.White)
                Dim aPen As New Pen(Color.Black)

                g.FillRectangle(aBrush, 0, 0, .Size.Width - 1, .Size.Height - 1) 'NB bitmap size is 1 less than the control
                g.DrawRectangle(aPen, 0, 0, .Size.Width - 1, .Size.Height - 1)
                aPen.Dispose()
                aBrush.Dispose()
                g.Dispose()
                Dim oldImage As Image = .Image
                .Image = bmap
                If oldImage IsNot Nothing Then oldImage.Dispose()

            End With

        End If

    End Sub

    ''' <summary>
    ''' Returns False and leaves the stored spec untouched if any check sets hasError. Otherwise it
    ''' copies every field into LabelPrinterSpecList(0).
    ''' </summary>
    Private Function gatherPrinterSpec() As Boolean

        If LabelPrinterSpecList.Count = 0 Then
            LabelPrinterSpecList.Add(New clsLabelPrinterSpec(Nothing)) 'zero based. This is the first if >1 machine can print labels
        End If

        With LabelPrinterSpecList(0)

            hasError = False

            isInvalid(txtWidth.Text, "Width", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False)
            isInvalid(txtHeight.Text, "Height", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False)
            If labelSpec IsNot Nothing Then gatherElements()

            If hasError Then
                Return False
            Else
                .PrinterName = cboPrinters.Text 'note unusual scenario - if the printer is changed, then are the previous cmy values applicable?
                .FontFamily = baseFont.FontFamily.Name
                .FontSize = baseFont.SizeInPoints
                .Logo = txtLogo.Text
                ' Stores "m" or "i", the first letter of the unit name.
                .Units = cboUnits.Text.Substring(0, 1)
                ' Stored in hundredths of an inch. 50 mm gives 50 * 100 / 25.4 ≈ 196.85, and 2
                ' inches gives 200.
                .Width = txtWidth.Text * 100 / IIf(.Units = "m", 25.4, 1) 'converts to points of 1/100 inch
                .Height = txtHeight.Text * 100 / IIf(.Units = "m", 25.4, 1)
                .Portrait = chkPortrait.Checked
                .PaperIndex = cboPaperTypes.SelectedIndex
                Return True
            End If

        End With

    End Function

    ''' <summary>
    ''' Rebuilds the list from the controls on pnlLabel only. Anything left in the palette, or
    ''' dragged back to it, is dropped from the spec. Tags are reused as the saved elements, with
    ''' pixel positions converted to hundredths of an inch.
    ''' </summary>
    Private Sub gatherElements()

        hasError = False
        labelSpec.LabelElementList.Clear()

        For Each ctl In pnlLabel.Controls 'all elements added to the label are on pnlLabel

            If Not hasError Then
                labelSpec.LabelElementList.Add(ctl.Tag) 'tag is a clsLabelElement
                With CType(ctl.Tag, clsLabelElement)
                    .Left = fromPX(ctl.left)
                    .Top = fromPY(ctl.top)
                    .IsText = False

                    If .Name = "Logo" Or .Name = "ScoreBox" Then 'don't get the image (just the size in the Label.Xml file)
                        .Width = fromPX(ctl.width)
                        .Height = fromPY(ctl.height)
                    ElseIf .Name = "Line" Then
                        .Width = fromPX(ctl.width) 'only the width is used in setting up the line
                    ElseIf .Name = "BarCode" Then
                        .Width = fromPX(ctl.width)
                        .Height = fromPY(ctl.height)
                    Else
                        ' Any name not matched above must belong to a Label, or the casts below
                        ' throw.
                        .IsText = True
                        .FontFamily = DirectCast(ctl, Label).Font.FontFamily.Name
                        .FontSize = DirectCast(ctl, Label).Font.Size
                        .FontStyle = DirectCast(ctl, Label).Font.Style
                    End If

                End With
            End If
        Next

    End Sub

    ''' <summary>
    ''' Stored sizes and positions are in hundredths of an inch. At 96 dpi, 75 becomes 75 * 96 / 100
    ''' = 72 px, and fromPX turns 72 px back into 75.
    ''' </summary>
    Private Function toPX(v As Single) As Single
        Using g As Graphics = Me.CreateGraphics
            Return v * g.DpiX / 100 'dpi is per inch
        End Using
    End Function

    Private Function toPY(v As Single) As Single
        Using g As Graphics = Me.CreateGraphics
            Return v * g.DpiY / 100
        End Using
    End Function

    Private Function fromPX(v As Single) As Single
        Using g As Graphics = Me.CreateGraphics
            Return v / g.DpiX * 100
        End Using
    End Function

    Private Function fromPY(v As Single) As Single
        Using g As Graphics = Me.CreateGraphics
            Return v / g.DpiY * 100
        End Using
    End Function

    ''' <summary>
    ''' A right-click on a placed element does one of four things: Control aligns bottoms, Shift
    ''' centres it vertically, Alt centres a label horizontally, and no modifier opens the font
    ''' dialog. Any other click starts a drag.
    ''' </summary>
    Private Sub elemMouseDown(sender As Object, e As MouseEventArgs)

        If e.Button = Windows.Forms.MouseButtons.Right AndAlso sender.parent.name = "pnlLabel" Then

            'clicked on an element which has already been added to the pnlLabel
            If ModifierKeys = Keys.Control Or ModifierKeys = Keys.Shift Then
                'align this element with the bottom of the one above it (or at the top of the pane if the only one)
                'if other elements are in the pane, then get the one on the same level or above
                Dim rct As Rectangle = New Rectangle(0, sender.top, sender.left, sender.height) 'start at the top of the pane and make it to the top of the sender
                Dim topCtl As Control = Nothing

                For Each ctl As Control In pnlLabel.Controls 'get the control closes to the left
                    If rct.IntersectsWith(ctl.Bounds) Then 'it will always intersect with the panel
                        If topCtl Is Nothing OrElse ctl.Right > topCtl.Right Then
                            topCtl = ctl
                        End If
                    End If
                Next

                If topCtl IsNot Nothing Then
                    If ModifierKeys = Keys.Control Then 'move to the bottom
                        ' If the neighbour has top 40 and height 30 and the sender has height 20,
                        ' Control gives top 50 and Shift gives 45.
                        sender.top = topCtl.Top + topCtl.Height - sender.height
                    Else
                        sender.top = topCtl.Top + (topCtl.Height - sender.height) / 2
                    End If
                End If

            ElseIf ModifierKeys = Keys.Alt Then  'if a label, then centre it
                If TypeOf sender Is Label Then
                    sender.tag.isCentered = True
                    setLabelSize(sender, sender.tag.isCentered) 'set the width of the label
                    sender.left = (pnlLabel.ClientSize.Width - sender.width) / 2 'center the label
                End If
            Else
                'if the shift key is not down, then the element is a label and we are changing its font
                With sender
                    If selectFont(.font) Then
                        setLabelSize(sender, sender.tag.isCentered)
                    End If
                End With
            End If

            ' Cleared so the matching MouseUp does not treat this as a drop.
            lastElemClicked = Nothing

        Else

            mouseX = e.X
            mouseY = e.Y
            lastElemClicked = sender

            ' The element moves onto the form so it can travel between containers. mouseX and
            ' mouseY keep the grab point under the cursor.
            With lastElemClicked 'remove and suspend sizing. 
                lastElemParent = .parent
                elemPos = .location
                lastElemParent.Controls.Remove(lastElemClicked)
                Me.Controls.Add(lastElemClicked)
                .BringToFront()
                ' Dragging clears centring and the blue colour that setLabelSize gives centred
                ' labels.
                .tag.isCentered = False
                .forecolor = Color.Black 'origin
            End With

            timMove.Start()

        End If

    End Sub

    Private Sub elemMouseUp(sender As Object, e As MouseEventArgs)

        timMove.Stop()

        If lastElemClicked IsNot Nothing Then
            ' Mouse capture keeps MouseUp on the control that got MouseDown, so sender is the
            ' dragged element.
            Me.Controls.Remove(sender)

            With lastElemClicked
                'if still over the pnlLabel pane, move the last element clicked there, else back to its parent
                If pnlLabel.ClientRectangle.Contains(pnlLabel.PointToClient(Cursor.Position)) Then

                    Dim pt As Point = pnlLabel.PointToClient(Cursor.Position)
                    pnlLabel.Controls.Add(lastElemClicked)
                    .top = pt.Y - mouseY
                    ' Lines always snap to the panel width, less a 10 px margin each side.
                    If lastElemClicked.tag.name = "Line" Then
                        .left = 10
                        .width = pnlLabel.Width - 20
                    Else
                        .Left = pt.X - mouseX
                    End If

                    'if was on the pnlElements pane, then get the next free position
                    If lastElemParent.name = "grpElements" Then
                        elemTop = 20
                        For Each elem As Control In grpElements.Controls
                            elem.Top = elemTop
                            elemTop += elem.Height
                        Next
                    End If

                ElseIf grpElements.ClientRectangle.Contains(grpElements.PointToClient(Cursor.Position)) Then 'on the elements pane
                    'if was on pnlLabel, put back on grpElements
                    If lastElemParent.name = "pnlLabel" Then
                        ' A User element dropped here is not re-added to any container. It leaves
                        ' the form and gatherElements does not save it.
                        If Not .tag.name.startswith("User") Then
                            grpElements.Controls.Add(lastElemClicked)
                            .Location = New Point(10, elemTop)
                            .font = baseFont
                            elemTop += .Height + 5
                            If lastElemClicked.Tag.name = "Line" Then .width = grpElements.Width - 20
                        End If
                    Else
                        lastElemParent.controls.add(lastElemClicked) 'same parent, different panel
                        lastElemClicked.location = elemPos
                    End If
                Else 'else back to original position on the grpElements panel
                    lastElemParent.controls.add(lastElemClicked)
                    lastElemClicked.location = elemPos
                End If

                .bringToFront()
            End With

        End If

    End Sub

    Private Sub timMove_Tick(sender As Object, e As EventArgs) Handles timMove.Tick

        ' While dragging, the element is a child of the form, so form client coordinates apply.
        Dim pt As Point = Me.PointToClient(Cursor.Position)
        lastElemClicked.Left = pt.X - mouseX
        lastElemClicked.Top = pt.Y - mouseY

    End Sub

    ''' <summary>
    ''' Converts the typed size when the unit changes; the factor stays 1 if it does not. 50 mm
    ''' becomes 50 * 0.03937 ≈ "2.0" inches, and 2 inches becomes 50.8, shown as "51" mm.
    ''' </summary>
    Private Sub cboUnits_SelectedIndexChanged(sender As Object, e As EventArgs)

        isInvalid(txtWidth.Text, "Width", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, True)
        isInvalid(txtHeight.Text, "Height", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, True)

        If Not hasError Then
            Dim factor As Single = 1
            If Not cboUnits.Text.StartsWith(currUnits) Then
                currUnits = cboUnits.Text.Substring(0, 1)
                If currUnits = "m" Then
                    factor = 25.4
                Else
                    factor = 0.03937008
                End If
            End If

            txtWidth.Text = Format(parseSng(txtWidth.Text) * factor, IIf(currUnits = "m", "0", "0.0"))
            txtHeight.Text = Format(parseSng(txtHeight.Text) * factor, IIf(currUnits = "m", "0", "0.0"))
        End If

    End Sub

    Private Sub cmdSetSize_Click(sender As Object, e As EventArgs) Handles cmdSetSize.Click

        setSize()
        ' A typed size is not tied to any paper. Index -1 makes the paper handler do nothing.
        cboPaperTypes.SelectedIndex = -1 'must be deliberate

    End Sub

    Private Sub setSize()

        'check that the label size is in a reasonable range in relation to the printer size
        'get the paper sizes supported by the printer and set any equal or just higher

        Dim factor As Single = 1
        If cboUnits.Text.StartsWith("m") Then factor = 25.4
        Dim w As Single = 0
        Dim h As Single = 0

        isInvalid(txtWidth.Text, "Width", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, True)
        If Not hasError Then
            w = parseSng(txtWidth.Text) / factor
            ' In inches, width must be 1 to 5 and height 0.5 to 3. In millimetres that is 25.4 to
            ' 127 wide and 12.7 to 76.2 high.
            If w < 1 Or w > 5 Then
                MsgBox("Your label is too " & IIf(w < 1, "narrow", "wide"), vbExclamation, appTitle)
                hasError = True
            End If
        End If

        isInvalid(txtHeight.Text, "Height", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False)
        If Not hasError Then
            h = parseSng(txtHeight.Text) / factor
            If h < 0.5 Or h > 3 Then
                MsgBox("Your label is too " & IIf(h < 0.5, "short", "high"), vbExclamation, appTitle)
                hasError = True
            End If
        End If

        If Not hasError Then
            resizeLabelPanel()
        End If

    End Sub

    Private Sub setToolTips()

        With Me.ToolTip
            .SetToolTip(Me.lblPrinter, "Select the label printer (you can select an ordinary printer to test with if you wish)")
            .SetToolTip(Me.lblSelectedFont, "To change the font, click Select font.")
            .SetToolTip(Me.lblLogo, "Use the Browse button to select a small logo (black on white) if you wish.")
            .SetToolTip(Me.lblWidth, "Set the size of the label in inches or millimetres")
            .SetToolTip(Me.lblHeight, "Set the size of the label in inches or millimetres")
            .SetToolTip(Me.cboUnits, "Select your unit of measurement for width and height")
            .SetToolTip(Me.chkPortrait, "Tick if the printer is in Portait format")
            .SetToolTip(Me.cboPaperTypes, "Set the paper size to one of the paper types supported by the printer")
            .SetToolTip(Me.cboType, "Select a type of label")
            .SetToolTip(Me.grpElements, "Drag elements from here onto the label")
        End With

    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked

        modHelp.showAbout("")

    End Sub
    ''' <summary>
    ''' Application-wide key filter. While it is installed, Up, Down, Left and Right never reach any
    ''' control in the application, including the caret in text boxes. It is added in Load and
    ''' removed in FormClosing.
    ''' </summary>
    Private Class AppFilter
        Implements IMessageFilter

        ''' <summary>
        ''' The value must be a frmLabelPrinterSpec. It is stored in a field of that type, so any
        ''' other form fails on assignment.
        ''' </summary>
        Public WriteOnly Property parent As Form
            Set(value As Form)
                _parent = value
            End Set
        End Property

        Private _parent As frmLabelPrinterSpec

        Private Const WM_KEYDOWN = &H100

        Public Function PreFilterMessage(ByRef m As Message) As Boolean _
Implements IMessageFilter.PreFilterMessage

            Select Case m.Msg
                Case WM_KEYDOWN
                    ' For WM_KEYDOWN, WParam holds the virtual-key code, and the Keys arrow values
                    ' equal those codes.
                    Select Case m.WParam.ToInt32()
                        Case Keys.Up
                            _parent.resizeScoreBox(1)
                            Return True 'Halts further processing of keypress
                        Case Keys.Down
                            _parent.resizeScoreBox(-1)
                            Return True 'Halts processing
                        Case Keys.Right
                            _parent.resizeLogo(1)
                            Return True 'Halts processing
                        Case Keys.Left
                            _parent.resizeLogo(-1)
                            Return True 'Halts processing
                    End Select
            End Select

            Return False 'Allows normal processing of messages
        End Function
    End Class
End Class

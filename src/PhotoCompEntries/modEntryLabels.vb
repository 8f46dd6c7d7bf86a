Option Compare Text
''' <summary>
''' Prints a label for the current entry (currEntry) with the label printer and label layouts that
''' the organiser set up (Labels_Specification.xml in the family folder), drawn from the layout's
''' elements: data fields by name, the logo, a rule, a score box and the entry's bar code.
''' </summary>
Module modEntryLabels
    ''' <summary>The label layouts, in the order of their labelType numbers.</summary>
    Private ReadOnly labelTypes As String() = {"Print", "Package", "Return", "Test"}
    Private labelEntry As clsEntry
    Private labelLayout As clsLabelSpec

    ''' <summary>
    ''' labelType 0 is the print label. Returns without printing, after saying why, when no label
    ''' printer or layout has been set up.
    ''' </summary>
    Friend Sub printLabels(labelType As Integer)
        If currEntry Is Nothing Then Exit Sub
        If LabelPrinterSpec Is Nothing OrElse resetLabelPrinter Then
            LabelPrinterSpecList.Clear()
            importProperties(appFamilyFolder("Labels_Specification.xml"))
            If LabelPrinterSpecList.Count = 0 Then
                MsgBox("The label printer has not been set up", MsgBoxStyle.Exclamation, appTitle)
                Exit Sub
            End If
            LabelPrinterSpec = LabelPrinterSpecList(0)
        End If
        labelLayout = LabelPrinterSpec.LabelSpecList.Find(Function(l) l.Name = labelTypes(labelType))
        If labelLayout Is Nothing Then
            MsgBox("There is no " & labelTypes(labelType) & " label layout", MsgBoxStyle.Exclamation, appTitle)
            Exit Sub
        End If
        labelEntry = currEntry
        printerName = LabelPrinterSpec.PrinterName
        initialisePrinter(AddressOf printEntryLabel, 0, 0, 0, 0, measurementUnits.mm, Not LabelPrinterSpec.Portrait, "Label " & labelEntry.ID)
        resetLabelPrinter = False
        printDocument(optDebug)
    End Sub

    ''' <summary>
    ''' Positions and sizes are in hundredths of an inch, the printer page's unit.
    ''' </summary>
    Private Function printEntryLabel(gfx As Graphics) As Boolean
        For Each elem As clsLabelElement In labelLayout.LabelElementList
            Dim box As New Rectangle(elem.Left, elem.Top, Math.Max(elem.Width, 10), Math.Max(elem.Height, 10))
            Select Case elem.Name
                Case "BarCode"
                    printImage(makeBarcode(getBarcodeString(labelEntry)), New Rectangle(elem.Left, elem.Top, Math.Max(elem.Width, 119), Math.Max(elem.Height, 10)))
                Case "Logo"
                    If FileIO.FileSystem.FileExists(LabelPrinterSpec.Logo) Then printImageCentered(LabelPrinterSpec.Logo, box)
                Case "ScoreBox"
                    gfx.DrawRectangle(Pens.Black, box)
                Case "Line"
                    gfx.DrawLine(Pens.Black, elem.Left, elem.Top, printAreaWidth - elem.Left, elem.Top)
                Case Else
                    If elem.IsText Then
                        Dim y As Single = elem.Top
                        elem.Text = labelText(elem)
                        elem.printText(y, LabelPrinterSpec)
                    End If
            End Select
        Next
        Return endPage(False)
    End Function

    Private Function labelText(elem As clsLabelElement) As String
        With labelEntry
            Select Case elem.Name
                Case "Exhibition" : Return currComp.DisplayName
                Case "Organisation" : Return currComp.Organiser
                Case "Year" : Return currComp.CompDate.Year.ToString
                Case "Class" : Return .compClass.nameLit(False)
                Case "PrintNumber" : Return .ID.ToString
                Case "Round" : Return .Round.ToString
                Case "Disposal" : Return .entrant.PrintDisposal
                Case "Title" : Return .Text
                Case "EntrantName" : Return .entrant.FullName
                Case "Entrant" : Return .entrant.ShortName
                Case "EntrantID" : Return .EntrantID.ToString
                Case "Club" : Return .entrant.ClubName
                Case "Package" : Return .entrant.PackageID.ToString
                Case Else : Return elem.UserText
            End Select
        End With
    End Function
End Module

Option Compare Text

''' <summary>
''' Holds one medium/class picker pair at a time; each call to setSelectionCombos rebinds the shared
''' fields below.
''' </summary>
Module modPCR
    Friend Delegate Sub newMedium()
    Friend Delegate Sub newClass()

    Dim _cboMedium, _cboClass As ComboBox
    Dim _mediumChange As newMedium
    Dim _classChange As newClass
    Dim _all As Boolean
    ''' <summary>
    ''' Fills the medium picker from currComp.MediumList. With PDIOnly False, every medium is
    ''' listed. "None" is the only item when no medium passes the filter. "All" goes first only when
    ''' more than one passes and all is True.
    ''' </summary>
    Friend Sub setSelectionCombos(ByVal cboMedium As ComboBox, ByVal cboClass As ComboBox, Optional ByVal mediumChange As newMedium = Nothing, Optional ByVal classChange As newClass = Nothing, Optional ByVal PDIOnly As Boolean = False, Optional all As Boolean = True, Optional ByVal isBoth As Boolean = True)
        _cboMedium = cboMedium
        _cboClass = cboClass
        _mediumChange = mediumChange
        _classChange = classChange
        _all = all

        ' Detaching first keeps Clear from firing cboMediumChanged on a half-built list. It also
        ' stops repeated calls from stacking a second handler.
        RemoveHandler _cboMedium.SelectedIndexChanged, AddressOf cboMediumChanged
        _cboMedium.Items.Clear()
        For Each med As clsMedium In currComp.MediumList
            If Not PDIOnly Or med.asPDI Or (isBoth AndAlso med.IsBoth) Then
                _cboMedium.Items.Add(med)
            End If
        Next
        If _cboMedium.Items.Count = 0 Then
            _cboMedium.Items.Add("None")
        ElseIf _cboMedium.Items.Count > 1 And _all Then
            _cboMedium.Items.Insert(0, "All")
        Else
            currMedium = currComp.MediumList.Item(0)
        End If
        AddHandler cboMedium.SelectedIndexChanged, AddressOf cboMediumChanged
        ' Clear left no selection, so this raises SelectedIndexChanged and fills the class picker.
        _cboMedium.SelectedIndex = 0
        If _mediumChange IsNot Nothing Then _mediumChange()

    End Sub
    Friend Sub cboMediumChanged(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler _cboClass.SelectedIndexChanged, AddressOf cboClassChanged
        _cboClass.Items.Clear()
        ' Under Option Compare Text this match ignores case, so an item whose text reads "all" or
        ' "none" is also taken as the placeholder.
        If _cboMedium.Text = "All" Or _cboMedium.Text = "None" Then
            currMedium = Nothing
            _cboClass.Items.Add(_cboMedium.Text)
            _cboClass.Enabled = False
        Else
            currMedium = _cboMedium.SelectedItem
            For Each c As clsClass In currMedium.ClassList
                ' A portfolio medium lists only its portfolio classes. Classes without entries are
                ' never listed.
                If (Not currMedium.IsPortfolio Or c.isPortfolio) AndAlso c.hasEntry Then _cboClass.Items.Add(c)
            Next
            If _cboClass.Items.Count > 1 And _all Then _cboClass.Items.Insert(0, "All")
            _cboClass.Enabled = True
        End If
        AddHandler _cboClass.SelectedIndexChanged, AddressOf cboClassChanged
        ' A portfolio medium can leave the list empty, and setting index 0 on an empty ComboBox
        ' throws.
        If _cboClass.Items.Count > 0 Then _cboClass.SelectedIndex = 0
    End Sub

    Friend Sub cboClassChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Not TypeOf _cboClass.SelectedItem Is clsClass Then
            currClass = Nothing
        Else
            currClass = _cboClass.SelectedItem
        End If
        If _classChange IsNot Nothing Then _classChange()
    End Sub

    Friend HTMLImageFolder As String
    Friend HTMLImageIndex As Integer
    Friend HTMLThumbIndex As Integer
    Friend createHTMLPages As Boolean
    ''' <summary>
    ''' Only PDI media are cleared; entries in other media keep their image names.
    ''' </summary>
    Friend Sub resetHTMLImages()
        For Each medium As clsMedium In currComp.MediumList
            If medium.isPDI Then
                For Each cls As clsClass In medium.ClassList
                    For Each ent As clsEntry In cls.EntryList
                        ent.largeHTMLImage = ""
                        ent.smallHTMLImage = ""
                    Next
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns False on Cancel or a failed delete. Yes deletes the folder itself with its contents,
    ''' and it is recreated below. No keeps the contents and uses the folder as it is.
    ''' </summary>
    Friend Function setHTMLImageFolder(ByVal imageFolder As String) As Boolean
        If IO.Directory.Exists(imageFolder) AndAlso (getDirectoryInfo(imageFolder).GetFiles.Length > 0 Or getDirectoryInfo(imageFolder).GetDirectories.Length > 0) Then
            Dim answer As MsgBoxResult = MsgBox("The folder already contains files or folders - delete them?", MsgBoxStyle.YesNoCancel, My.Application.Info.Title)
            If answer = MsgBoxResult.Yes Then
                Try
                    FileIO.FileSystem.DeleteDirectory(imageFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, appTitle)
                    Return False
                End Try
            End If
            If answer = MsgBoxResult.Cancel Then Return False
        End If
        If IO.Directory.Exists(imageFolder) = False Then IO.Directory.CreateDirectory(imageFolder)
        HTMLImageFolder = imageFolder
        Return True
    End Function

    Friend Sub setTempImageFolder()
        HTMLImageFolder = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "PCVR")
        If IO.Directory.Exists(HTMLImageFolder) Then
            ' The folder is left absent; nothing here recreates it.
            FileIO.FileSystem.DeleteDirectory(HTMLImageFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
    End Sub

    ''' <summary>
    ''' Items are appended, so calling this twice on one ComboBox lists every font twice.
    ''' </summary>
    Friend Sub setHTMLFont(ByVal cbo As ComboBox)
        With cbo.Items
            .Add("Arial")
            .Add("Arial Black")
            .Add("Comic Sans")
            .Add("Courier")
            .Add("Geneva")
            .Add("Georgia")
            .Add("Helvetica")
            .Add("Impact")
            .Add("Lucida Console")
            .Add("Lucida Sans Unicode")
            .Add("Palatino Linotype")
            .Add("Book Antiqua")
            .Add("Tahoma")
            .Add("Times New Roman")
            .Add("Trebuchet")
            .Add("Verdana")
            .Add("Sans Serif")
            .Add("Serif")
        End With
    End Sub

#Region "Entry selection"
    ''' <summary>
    ''' The minimum picked beside the selection buttons: the lowest rank (By rank), the lowest score
    ''' (Score) or the number of entries (Top n). It follows the picker, and is 0 for All.
    ''' </summary>
    Friend minValue As Single = 0
    ''' <summary>
    ''' The entries that the results report or export shows, and in totals mode the entrants.
    ''' </summary>
    Friend compToPrint As New List(Of clsEntry)
    Friend entrantsToOutput As List(Of clsEntrant)
    ''' <summary>
    ''' Set by publishMaxMin for the chosen medium and class: the number of entries (the lowest
    ''' rank, or the most for Top n) and the highest score.
    ''' </summary>
    Private maxCount As Integer = 1
    Private maxScore As Integer = 1

    ''' <summary>
    ''' Takes the number of entries and the highest score from the classes of currMedium and
    ''' currClass, Nothing meaning every medium or class.
    ''' </summary>
    Friend Sub publishMaxMin()
        maxCount = 0
        maxScore = 0
        For Each med As clsMedium In currComp.MediumList
            If currMedium Is Nothing OrElse med.Name = currMedium.Name Then
                For Each cls As clsClass In med.ClassList
                    If currClass Is Nothing OrElse cls.Name = currClass.Name Then
                        maxCount += cls.compEntries.Count
                        For Each er As clsEntry In cls.compEntries
                            If er.score > maxScore Then maxScore = CInt(Math.Ceiling(er.score))
                        Next
                    End If
                Next
            End If
        Next
        maxCount = Math.Max(maxCount, 1)
        maxScore = Math.Max(maxScore, 1)
    End Sub

    ''' <summary>
    ''' Refills the minimum picker of the checked button after publishMaxMin; All has none.
    ''' </summary>
    Friend Sub selResetMin(byRank As Boolean, byScore As Boolean, top As Boolean, cbo As ComboBox)
        If byScore Then
            fillMinimum(cbo, maxScore)
        ElseIf byRank Or top Then
            fillMinimum(cbo, maxCount)
        End If
    End Sub

    Friend Sub selBtnAll(lbl As Label, cbo As ComboBox, tt As ToolTip)
        lbl.Visible = False
        cbo.Visible = False
        minValue = 0
    End Sub
    Friend Sub selBtnRank(lbl As Label, cbo As ComboBox, tt As ToolTip)
        showMinimum(lbl, cbo, tt, "down to", maxCount, "Entries ranked from 1 down to this rank are included")
    End Sub
    Friend Sub selBtnScore(lbl As Label, cbo As ComboBox, tt As ToolTip)
        showMinimum(lbl, cbo, tt, "down to", maxScore, "Entries with an award, or scoring at least this, are included")
    End Sub
    Friend Sub selBtnTop(lbl As Label, cbo As ComboBox, tt As ToolTip)
        showMinimum(lbl, cbo, tt, "number", maxCount, "This number of the highest ranked entries is included")
    End Sub

    Private Sub showMinimum(lbl As Label, cbo As ComboBox, tt As ToolTip, caption As String, max As Integer, tip As String)
        lbl.Text = caption
        lbl.Visible = True
        cbo.Visible = True
        If tt IsNot Nothing Then tt.SetToolTip(cbo, tip)
        fillMinimum(cbo, max)
    End Sub

    ''' <summary>
    ''' Lists 1 to max, so item n - 1 holds n, keeping the choice where it is still listed. The
    ''' handler keeps minValue in step with the choice.
    ''' </summary>
    Private Sub fillMinimum(cbo As ComboBox, max As Integer)
        Dim keep As Integer = Math.Min(Math.Max(cbo.SelectedIndex, 0), max - 1)
        RemoveHandler cbo.SelectedIndexChanged, AddressOf minimumChanged
        AddHandler cbo.SelectedIndexChanged, AddressOf minimumChanged
        cbo.Items.Clear()
        For i As Integer = 1 To max
            cbo.Items.Add(CStr(i))
        Next
        cbo.SelectedIndex = keep
    End Sub

    Private Sub minimumChanged(sender As Object, e As EventArgs)
        minValue = parseSng(CType(sender, ComboBox).Text)
    End Sub

    ''' <summary>
    ''' Selects from entries, which may hold an entry more than once: by rank keeps ranks 1 to min,
    ''' by score keeps awarded entries and those scoring min or more, top keeps the min best ranked.
    ''' The result runs class by class, in descending or ascending rank, or else as shown.
    ''' </summary>
    Friend Function selectEntries(byRank As Boolean, byScore As Boolean, top As Boolean, min As Single, desc As Boolean, asc As Boolean, entries As List(Of clsEntry)) As List(Of clsEntry)
        Dim selected As New List(Of clsEntry)
        For Each er As clsEntry In entries
            If selected.Contains(er) Then Continue For
            If byRank AndAlso Not (er.rank > 0 AndAlso er.rank <= min) Then Continue For
            If byScore AndAlso Not (er.sortScore > 0 AndAlso er.sortScore >= min) Then Continue For
            If top AndAlso er.rank = Integer.MaxValue Then Continue For
            selected.Add(er)
        Next
        If top Then
            clsEntry.setSortKey(cskRank)
            selected.Sort()
            If selected.Count > min Then selected.RemoveRange(CInt(min), selected.Count - CInt(min))
        End If
        ' Descending runs down the ranking from the winner (rank 1 first); ascending climbs to it.
        If desc Then
            clsEntry.setSortKey(cskRank)
        ElseIf asc Then
            clsEntry.setSortKey(cskLowRank)
        Else
            clsEntry.setSortKey(cskSeqNo)
        End If
        ' Class by class, in the competition's order.
        Dim result As New List(Of clsEntry)
        For Each med As clsMedium In currComp.MediumList
            For Each cls As clsClass In med.ClassList
                Dim block As List(Of clsEntry) = selected.FindAll(Function(er) er.compClass Is cls)
                block.Sort()
                result.AddRange(block)
            Next
        Next
        Return result
    End Function
#End Region

#Region "Results report and export"
    Private printIndex As Integer = 0
    Private printedClass As clsClass = Nothing

    ''' <summary>
    ''' Lays out one page of the results chosen in frmPublishResults: the entrants' totals when
    ''' entrantsToOutput is set, otherwise the entries of compToPrint under a heading per class.
    ''' </summary>
    Friend Function resultsPrintPage(ByVal gfx As Graphics) As Boolean
        If firstPage Then
            printIndex = 0
            printedClass = Nothing
            printLine(currComp.DisplayName & " - Results", -1, headerFont, 0, StringAlignment.Center)
            If optPrintHostClub AndAlso optHomeClubName <> "" Then printLine(optHomeClubName, -1, Nothing, 0, StringAlignment.Center)
            If optPrintDate Then printLine(Format(Today, "long date"), -1, Nothing, 0, StringAlignment.Center)
            printLine()
            If optPrintClubs AndAlso currComp.IsInterclub Then
                printLine("Club totals", -1, boldFont)
                For Each club As clsClub In clubTotals()
                    printLine(club.rank & "   " & club.Name & "   " & club.score)
                Next
                printLine()
            End If
        End If
        Dim lastLine As Single = footerY() - lineHeight * 2
        If entrantsToOutput IsNot Nothing Then
            While printIndex < entrantsToOutput.Count
                printLine(String.Join("   ", entrantElements(entrantsToOutput(printIndex)).FindAll(Function(s) s <> "")))
                printIndex += 1
                If yPos > lastLine Then Exit While
            End While
            printFooterDateLine()
            Return endPage(printIndex < entrantsToOutput.Count)
        End If
        While printIndex < compToPrint.Count
            Dim er As clsEntry = compToPrint(printIndex)
            If printedClass IsNot er.compClass Then
                printedClass = er.compClass
                printLine()
                printLine(er.MediumName & " - " & er.ClassName, -1, boldFont)
                If optPrintJudge Then printLine(judgeNames(printedClass), -1, italicfont)
            End If
            printLine(String.Join("   ", entryElements(er).FindAll(Function(s) s <> "")))
            printIndex += 1
            If yPos > lastLine Then Exit While
        End While
        printFooterDateLine()
        Return endPage(printIndex < compToPrint.Count)
    End Function

    ''' <summary>
    ''' The clubs' totals in the chosen class, or in every class of the chosen medium (or media).
    ''' </summary>
    Private Function clubTotals() As List(Of clsClub)
        If currClass IsNot Nothing Then Return clubResults(currEntrantList, currClass)
        For Each ent As clsEntrant In currEntrantList
            getClub(ent)
        Next
        For Each club As clsClub In clubList
            club.setTotalScore(currEntrantList, If(currMedium Is Nothing, "All", currMedium.Name), "All")
        Next
        Return setAggregatedClubRank(clubList)
    End Function

    Private Function judgeNames(cls As clsClass) As String
        Dim names As String = ""
        For Each jdg As clsJudge In currComp.JudgeList
            If cls.Judges.Contains("|" & jdg.ID & "|") Then names &= IIf(names = "", "Judged by ", ", ") & jdg.name
        Next
        Return names
    End Function

    ''' <summary>
    ''' The elements ticked in frmPublishResults for one entry, and its award, in report order.
    ''' </summary>
    Private Function entryElements(er As clsEntry) As List(Of String)
        Dim elems As New List(Of String)
        If optPrintRank Then elems.Add(er.formattedRank)
        If optPrintEntryNumber Then elems.Add(CStr(er.SeqNo))
        If optPrintID Then elems.Add(CStr(er.ID))
        If optPrintImageTitle Then elems.Add(er.Text)
        If optPrintEntrant Then elems.Add(er.entrant.FullName)
        If optPrintClub Then elems.Add(er.entrant.ClubName)
        If optPrintScore Then elems.Add(er.formattedScore(True))
        elems.Add(er.awardName)
        Return elems
    End Function

    Private Function entrantElements(ent As clsEntrant) As List(Of String)
        Dim elems As New List(Of String)
        If optPrintRank Then elems.Add(CStr(ent.rank))
        elems.Add(ent.FullName)
        If optPrintClub Then elems.Add(ent.ClubName)
        elems.Add(CStr(ent.TotalScore))
        Return elems
    End Function

    Private exportHeadings As New List(Of String)
    ''' <summary>
    ''' Sets the column headings of the export from the elements ticked in frmPublishResults.
    ''' </summary>
    Friend Sub initExport()
        exportHeadings.Clear()
        If optPrintRank Then exportHeadings.Add("Rank")
        If entrantsToOutput IsNot Nothing Then
            exportHeadings.Add("Entrant")
            If optPrintClub Then exportHeadings.Add("Club")
            exportHeadings.Add("Total")
        Else
            exportHeadings.InsertRange(0, {"Medium", "Class"})
            If optPrintEntryNumber Then exportHeadings.Add("Number")
            If optPrintID Then exportHeadings.Add("ID")
            If optPrintImageTitle Then exportHeadings.Add("Title")
            If optPrintEntrant Then exportHeadings.Add("Entrant")
            If optPrintClub Then exportHeadings.Add("Club")
            If optPrintScore Then exportHeadings.Add("Score")
            exportHeadings.Add("Award")
        End If
    End Sub

    ''' <summary>
    ''' Writes the chosen results to the workbook (or .csv file): a title row, the headings set by
    ''' initExport and a row for each entrant or entry.
    ''' </summary>
    Friend Sub exportResults(excel As clsExcelExport)
        excel.setCellRC(1, "A", currComp.DisplayName & " - Results", Format(currComp.CompDate, "long date"))
        excel.setCellRC(3, "A", exportHeadings.ToArray)
        If entrantsToOutput IsNot Nothing Then
            For Each ent As clsEntrant In entrantsToOutput
                excel.setCellRC(0, "A", entrantElements(ent).ToArray)
            Next
        Else
            For Each er As clsEntry In compToPrint
                Dim row As New List(Of String)({er.MediumName, er.ClassName})
                row.AddRange(entryElements(er))
                excel.setCellRC(0, "A", row.ToArray)
            Next
        End If
    End Sub
#End Region

End Module

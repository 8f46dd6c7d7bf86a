' Displays competition results as a sequence of pages, with a second form on the image screen that
' shows the photographs behind a selected line. Callers queue result specifications through the
' element property before the form loads. Load positions both forms and renders the first spec,
' and each move by button or arrow key re-renders the list for the new index through showElement.
' Selecting a row reads the row's Tag, an entrant or an entry, and fills the display form with a
' title label and a composite of images. Export writes the current page, as displayed, to a CSV
' file, and Option Compare Text makes every name comparison here case-insensitive.
Option Compare Text

Imports PhotoCompCommon

Imports System.Math
Imports System.IO

Public Class frmResults

    ''' <summary>
    ''' Pages to show, in the order they were added through element; specIndex points at the one
    ''' currently rendered.
    ''' </summary>
    Private specList As New List(Of resultsSpec)
    Private specIndex As Integer = 0

    ''' <summary>
    ''' Companion form on the image screen; the selection handler recreates it if the user has
    ''' closed it.
    ''' </summary>
    Private displayForm As New frmResultImage
    ''' <summary>
    ''' Screen for this form itself; the default can be changed through screenIndex before Load
    ''' runs.
    ''' </summary>
    Private _screenIndex As Integer = controlScreenIndex

    Public WriteOnly Property screenIndex() As Integer
        Set(ByVal value As Integer)
            _screenIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Each assignment appends one spec rather than replacing, so setting it several times builds
    ''' the page sequence.
    ''' </summary>
    Public WriteOnly Property element() As Object
        Set(ByVal value As Object)
            specList.Add(value)
        End Set
    End Property

    ''' <summary>
    ''' True while a later page exists; with an empty list, Count - 1 is -1, so this is False.
    ''' </summary>
    Public ReadOnly Property hasNext() As Boolean
        Get
            hasNext = specIndex < specList.Count - 1
        End Get
    End Property

    Public ReadOnly Property hasPrev() As Boolean
        Get
            hasPrev = specIndex > 0
        End Get
    End Property

    ''' <summary>
    ''' Text for the following page, or an empty string on the last page. The medium name is
    ''' appended only when the competition has more than one medium.
    ''' </summary>
    Public ReadOnly Property nextName As String
        Get
            If specIndex >= specList.Count - 1 Then Return ""
            With specList(specIndex + 1)
                Return "Next: " & .resClass.Name & IIf(.resClass.medium.competition.MediumList.Count > 1, " " & .resClass.medium.Name, "")
            End With
        End Get
    End Property

    Private Sub frmResults_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The layout below runs when there is only one screen or this form sits on the image
        ' screen. It enlarges the fonts, greys the list and hides the button panel, so paging is
        ' then done only by keys.
        setScreenPosition(Me, _screenIndex)

        If Screen.AllScreens.Length = 1 Or _screenIndex = imageScreenIndex Then
            With lblClass
                .Font = New Drawing.Font("Arial", optDisplayTitleFontSize, FontStyle.Bold)
            End With
            With lsvResults
                .Font = New Drawing.Font("Arial", optDisplayTitleFontSize)
                .ForeColor = Color.White
                .BackColor = Color.Gray
                .Top = lblClass.Top + lblClass.Height + 10
            End With
            pnlControls.Visible = False
        End If

        setScreenPosition(displayForm, imageScreenIndex)

        ' Renders specList(specIndex), so at least one spec must have been added before the form
        ' loads.
        showElement()

    End Sub

    Private Sub frmResults_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        If displayForm IsNot Nothing Then
            displayForm.Close()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list for the current spec. It filters the entrants, sorts them, then adds rows
    ''' for club, photographer or image results, keeping only ranks within the spec's resScope.
    ''' </summary>
    Private Sub showElement()

        lsvResults.Items.Clear()
        cmdNext.Visible = hasNext
        cmdPrevious.Visible = hasPrev

        With specList(specIndex)

            ' Because of Option Compare Text, a class named "all" in any case is treated as the
            ' all-classes page.
            If .resClass.Name = "All" Then
                lblClass.Text = "All classes"
                If .resClass.medium.Name <> "All" AndAlso .resClass.medium.competition.MediumList.Count > 0 Then
                    lblClass.Text &= " in " & .resClass.medium.Name
                End If
            Else
                lblClass.Text = .resClass.Name & IIf(.resClass.medium.competition.MediumList.Count > 0, " " & .resClass.medium.Name, "")
            End If

            ' Centred once here and again after the results-type suffix lengthens the title.
            lblClass.Left = (Me.Width - lblClass.Width) / 2

            Dim entList As New List(Of clsEntrant)
            For Each ent In currEntrantList
                ' setTotalScore is called for its result on this class, and entrants scoring zero
                ' are left out of every results type.
                If ent.setTotalScore(.resClass) > 0 Then entList.Add(ent)
            Next

            ' The sort key is set through a shared member, so it must be set before each Sort that
            ' depends on it.
            clsEntrant.setSortKey(cskScore)
            entList.Sort()

            lsvResults.SuspendLayout()

            Select Case .resType
                Case resultsType.club
                    With lblClass
                        .Text &= " - Total Score for Each Club"
                    End With
                    For Each resultItem As clsClub In clubResults(entList, .resClass)
                        ' Club results carry a club code, which is turned into the display name.
                        ' An unknown code is shown as it stands.
                        If resultItem.rank <= .resScope Then Call addResultLine(resultItem.rank, decodedClubName(resultItem.Name), resultItem.score)
                    Next

                Case resultsType.entrant
                    With lblClass
                        .Text &= " - Total Score for Each Photographer"
                    End With
                    Dim aggEntrantList As List(Of clsEntrant) = setAggregatedEntrantRank(entList)
                    For Each resultItem As clsEntrant In aggEntrantList
                        If resultItem.rank <= .resScope Then
                            ' For classes with neither scores nor awards, the score column shows a
                            ' formatted zero instead of the total.
                            If .resClass.hasScores Or .resClass.hasAwards Then
                                Call addResultLine(resultItem.rank, resultItem.FullName & IIf(currComp.IsInterclub, " (" & resultItem.ClubName & ")", ""),
                                    resultItem.TotalScore, , resultItem)
                            Else
                                Call addResultLine(resultItem.rank, resultItem.FullName & IIf(currComp.IsInterclub, " (" & resultItem.ClubName & ")", ""),
                                    0, , resultItem)
                            End If
                        End If
                    Next

                Case resultsType.image
                    ' Ranks the class's own entries and sorts that shared compEntries list in
                    ' place, so the class keeps this rank order afterwards.
                    .resClass.rankEntries(False)
                    clsEntry.setSortKey(cskRank)
                    .resClass.compEntries.Sort()
                    For Each resultItem In .resClass.compEntries
                        If resultItem.PreSelected AndAlso resultItem.rank(-1) <= .resScope Then
                            ' Award winners show the award name in the rank column in place of the
                            ' formatted rank, and export copies it unchanged.
                            If resultItem.hasAward(False) Then
                                Call addResultLine(resultItem.awardName,
                                    resultItem.identifier & " by " & resultItem.entrant.FullName, resultItem.score(-1),
                                    resultItem.hasStar(-1), resultItem)
                            Else
                                Call addResultLine(resultItem.formattedRank,
                                    resultItem.identifier & " by " & resultItem.entrant.FullName, resultItem.score(-1),
                                    resultItem.hasStar(-1), resultItem)
                            End If
                        End If
                    Next

            End Select

        End With

        lblClass.Left = (Me.Width - lblClass.Width) / 2
        ' colItem is widened first, then rank is sized to its contents and score to its header.
        ' colItem then takes the remaining width. For example, a client width of 800 with rank 60
        ' and score 80 leaves 660.
        colItem.Width = lsvResults.ClientRectangle.Width

        colRank.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
        colScore.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)

        colItem.Width = lsvResults.ClientRectangle.Width - colRank.Width - colScore.Width

        lsvResults.ResumeLayout()

    End Sub


    ''' <summary>
    ''' Adds a row of rank, entry text and score, with "*" added for starred entries. Tag keeps the
    ''' entrant or entry so a later selection can show its images; club rows leave it Nothing.
    ''' </summary>
    Private Sub addResultLine(ByVal rank As String, ByVal entry As String, ByVal score As Single, Optional ByVal hasstar As Boolean = False, Optional ByVal obj As Object = Nothing)
        With lsvResults.Items.Add(rank)
            .SubItems.Add(entry)
            .SubItems.Add(formatScore(score, True) & IIf(hasstar, "*", ""))
            .Tag = obj
        End With

    End Sub

    ''' <summary>
    ''' Maps a club code to its name through clubList, falling back to the code when there is no
    ''' match.
    ''' </summary>
    Private Function decodedClubName(ByVal cID As String) As String
        Dim c As clsClub = clubList.Find(Function(c2) c2.Code = cID)
        If c Is Nothing Then Return cID
        Return c.Name
    End Function

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        ' Clears the title label and images of the old page. getLabel creates a new label when one
        ' is next needed.
        displayForm.Controls.Clear()
        moveElement(-1)
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        displayForm.Controls.Clear()
        moveElement(1)
    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Call export()
    End Sub

    ''' <summary>
    ''' Handled on the form and on its child controls, so the keys work wherever focus is. Escape
    ''' closes the form, and the arrows page back and forward.
    ''' </summary>
    Private Sub frmResults_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp, lsvResults.KeyUp, pnlControls.KeyUp, lblClass.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Close()

            Case Keys.Left
                moveElement(-1)

            Case Keys.Right
                moveElement(1)
        End Select
    End Sub

    ''' <summary>
    ''' Moves by incr only when the target index stays inside the list; for example, -1 from index 0
    ''' is ignored and leaves the page unchanged.
    ''' </summary>
    Public Sub moveElement(ByVal incr As Integer)

        If specIndex + incr >= 0 And specIndex + incr < specList.Count Then
            specIndex += incr
            showElement()
        End If

    End Sub

    Private Sub lsvResults_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvResults.SelectedIndexChanged

        ' sender is used late-bound as the ListView.
        If sender.SelectedItems.count > 0 Then     ' idiot-proofing rogue empty fires (prob due to selection animation)
            Me.Cursor = Cursors.WaitCursor
            If displayForm Is Nothing OrElse displayForm.IsDisposed Then
                displayForm = New frmResultImage
            End If

            If TypeOf sender.SelectedItems(0).Tag Is clsEntrant Then
                Dim obj As clsEntrant = sender.SelectedItems(0).Tag
                If obj IsNot Nothing And displayForm IsNot Nothing Then
                    Call setTitleLine(obj)
                    ' An entrant row gathers every entry of that entrant in media marked asPDI.
                    ' The entries must match the current page's medium and class, where "All" on
                    ' either one matches everything.
                    Dim c As New clsComposite(displayForm, 20, 20, 70, 20, 20)

                    With specList(specIndex)
                        For Each m As clsMedium In obj.MediumList
                            If (.resClass.medium.Name = "All" Or m.Name = .resClass.medium.Name) AndAlso
                                m.compMedium.asPDI Then
                                For Each rg As clsClass In m.ClassList
                                    If .resClass.Name = "All" Or rg.Name = .resClass.Name Then c.Components.AddRange(rg.EntryList)
                                Next
                            End If
                        Next
                    End With

                    c.show()
                End If
            ElseIf TypeOf sender.SelectedItems(0).Tag Is clsEntry Then
                Dim obj As clsEntry = sender.SelectedItems(0).Tag
                setTitleLine(obj)
                Dim c2 As New clsComposite(displayForm, 20, 20, 70, 20, 20)
                c2.Components.Add(obj)
                c2.show()
            End If
            displayForm.Show()

            Me.Cursor = Cursors.Default
        End If

    End Sub


    Private Sub setTitleLine(ByVal ent As clsEntrant)
        ' Ordinal rank and score appear only when the total is above zero; otherwise just the name
        ' is shown.
        getLabel().Text = IIf(ent.TotalScore > 0, getOrdinal(ent.rank), "") & ent.FullName & IIf(ent.TotalScore > 0, " scored " & ent.formattedScore(reportHalfMarks), "")
    End Sub

    Private Sub setTitleLine(er As clsEntry)

        Dim rankstring As String = ""
        ' A zero score leaves the rank text empty.
        If er.score(-1) > 0 Then rankstring = getOrdinal(er.rank)

        Dim aw As String = ""
        If er.hasAward Then aw = er.awardName & " - "

        ' In classes that give awards, the title shows only the award prefix and the entrant name,
        ' without rank or score.
        If er.compClass.hasAward Then
            getLabel.Text = aw & er.entrant.FullName
        Else
            getLabel.Text = rankstring & er.entrant.FullName & IIf(er.score(-1) > 0, " scored " & er.formattedScore(True), "") & aw
        End If

    End Sub

    ''' <summary>
    ''' Finds the title label on the display form, searching child controls too, or creates it at
    ''' full client width when it is missing, as after Controls.Clear.
    ''' </summary>
    Private Function getLabel() As Label
        Dim st = displayForm.Controls.Find("lblTitle", True)
        Dim lbl As Label
        If st.Count = 0 Then
            lbl = New Label
            displayForm.Controls.Add(lbl)
            With lbl
                .Name = "lblTitle"
                .Width = displayForm.ClientRectangle.Width
                .TextAlign = ContentAlignment.MiddleCenter
                .Height = 50
                .Font = New Drawing.Font("Arial", 20, FontStyle.Bold)
                .ForeColor = Color.Yellow
            End With
        Else
            lbl = st(0)
        End If
        Return lbl
    End Function

    ''' <summary>
    ''' Builds the ordinal prefix for a rank. 0 gives an empty string, 1 to 10 use words, 11 to 19
    ''' and any value whose last two digits are 11 to 19 take "th" (112 gives "112th : "), and
    ''' others use the last digit, so 23 becomes 23 - 20 = 3 and gives "23rd : ".
    ''' </summary>
    Private Function getOrdinal(ByVal v As Integer) As String
        Dim word() As String = {"First", "Second", "Third", "Fourth", "Fifth", "Sixth", "Seventh", "Eighth", "Ninth", "Tenth"}
        If v = 0 Then Return ""
        If v < 11 Then Return word(v - 1) & " : "
        If (v Mod 100) \ 10 = 1 Then Return v & "th : "
        Select Case CInt(v - Truncate(v / 10) * 10)
            Case 1
                Return v & "st : "
            Case 2
                Return v & "nd : "
            Case 3
                Return v & "rd : "
            Case Else
                Return v & "th : "
        End Select
    End Function

    Private Sub export()
        ' Passed as the append argument. It stays True for a new file, and is True for an existing
        ' file only when the user answers No, so Yes overwrites and No appends.
        Dim writeAllowed As Boolean = True             ' add / overwrite flag
        Dim sd As New SaveFileDialog
        With sd
            .Title = "Select a location for the results file"
            .AddExtension = True
            .DefaultExt = ".csv"
            .Filter = ".csv|*.csv"
            ' The built-in overwrite prompt is turned off, because the message box below offers
            ' the overwrite or append choice instead.
            .OverwritePrompt = False
        End With

        If sd.ShowDialog <> DialogResult.Cancel Then
            If FileIO.FileSystem.FileExists(sd.FileName) Then
                writeAllowed = MsgBox("The file already contains data - do you want to overwrite it?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No
            End If
            Dim tw As TextWriter = FileIO.FileSystem.OpenTextFileWriter(sd.FileName, writeAllowed)
            With specList(specIndex)
                ' The first CSV line holds the class name, plus the medium name as a second field.
                ' Case-insensitive comparison lets "ALL" match an "All" class.
                If .resClass.Name = "ALL" Then
                    tw.Write("All classes")
                    If .resClass.medium.Name <> "All" AndAlso .resClass.medium.competition.MediumList.Count > 0 Then
                        tw.Write("," & .resClass.medium.Name)
                    End If
                Else
                    tw.Write(.resClass.Name & IIf(.resClass.medium.competition.MediumList.Count > 0, "," & .resClass.medium.Name, ""))
                End If
            End With

            tw.WriteLine()

            ' The header leaves the middle column unnamed. Each following row holds one list
            ' item's subitems in display order.
            tw.WriteLine("Rank,,Score")

            For Each lvi As ListViewItem In lsvResults.Items
                Dim tline As String = ""
                For Each lvsi In lvi.SubItems
                    ' The rank, item and score text is written as displayed, so award names
                    ' appear in the rank column. A text with a comma, a quote or a line break is
                    ' quoted, with inner quotes doubled.
                    Dim v As String = lvsi.text
                    If v.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then v = """" & v.Replace("""", """""") & """"
                    tline &= IIf(tline = "", "", ",") & v
                Next
                tw.WriteLine(tline)
            Next

            ' Closing flushes the buffered text to the file.
            tw.Close()

            tw.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Sets the hover text for the export, previous and next buttons.
    ''' </summary>
    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(cmdExport, "Produces a .csv (comma separated) file of the results shown on the screen")
            .SetToolTip(cmdPrevious, "Shows results for the previous medium/class")
            .SetToolTip(cmdNext, "Shows results for the next medium/class")
        End With
    End Sub

End Class

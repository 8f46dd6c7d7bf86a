' Lets the user pick a medium and class that have entries, tick which competition judges review
' that class, set a per-judge maximum score, and then apply this to the class and optionally
' upload the review setup. Load fills the medium list, which cascades into the class list, and
' each class change rebuilds the judge grid from that class's Judges string. Any grid edit sets
' judgesChanged, which triggers a save prompt through applyClass before the class is switched or
' the form finishes. Option Compare Text makes string = and <> comparisons in this file
' case-insensitive.
Option Compare Text

Public Class frmCreateReviewEX
    ''' <summary>
    ''' Form height captured when the form is shown; resizeToList gets it each time the grid
    ''' contents change.
    ''' </summary>
    Private baseHeight As Integer = 0
    ''' <summary>
    ''' Set by judgesListChanged and cleared on a class switch or a successful applyClass, so
    ''' cmdFinish can tell whether applyClass stopped early.
    ''' </summary>
    Private judgesChanged As Boolean = False
    ''' <summary>
    ''' Grid row picked for update or remove; -1 means no row is picked.
    ''' </summary>
    Private selectedRow As Integer = -1
    Private Sub frmCreateReviewEX_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With currComp
            For Each medium As clsMedium In .MediumList
                If medium.hasEntry AndAlso medium.asPDI Then
                    cboMedium.Items.Add(medium)
                End If
            Next

            ' Setting SelectedIndex fires cboMedium_SelectedIndexChanged, which fills the class
            ' list.
            If cboMedium.Items.Count > 0 Then cboMedium.SelectedIndex = 0
            ' PSA competitions always start unticked; otherwise the stored ReviewTitles value is
            ' shown.
            chkReviewTitles.Checked = IIf(.IsPSA, False, .ReviewTitles)
        End With
        lblStatus.Text = ""
    End Sub

    Private Sub frmCreateReviewEX_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        baseHeight = Me.Height
        ' Without finalised entries the judge grid is never filled, but the form stays open.
        If Not currComp.EntriesFinalised Then
            MsgBox("You must first finalise entries with PhotExManager", MsgBoxStyle.OkOnly, appTitle)
            Exit Sub
        End If
        ' Shown runs after Load, so cboClass is already filled through the medium selection.
        currClass = CType(cboClass.SelectedItem, clsClass)
        setClassJudges()
        resizeToList(Me, baseHeight)
    End Sub

    Private Sub cboMedium_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMedium.SelectedIndexChanged
        currMedium = CType(cboMedium.SelectedItem, clsMedium)
        cboClass.Items.Clear()
        For Each aClass As clsClass In currMedium.ClassList
            If aClass.hasEntry Then cboClass.Items.Add(aClass)
        Next
        ' Precondition: the chosen medium has at least one class with an entry, because Items(0)
        ' is read here.
        currClass = cboClass.Items(0)
        ' This fires cboClass_SelectedIndexChanged, which builds the judge grid and the max score.
        cboClass.SelectedIndex = 0
    End Sub

    Private Sub cboClass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboClass.SelectedIndexChanged
        cmdFinish.Text = "Apply"
        ' Any pending grid changes are offered for saving through applyClass before currClass is
        ' replaced.
        If judgesChanged AndAlso MsgBox("Do you want to save your changes to " & currClass.className, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then applyClass()
        currClass = cboClass.SelectedItem
        setClassJudges()
        judgesChanged = False
        ' The stored review max score is shown, or the optJudgeMaxScore default when the stored
        ' value is 0.
        txtMaxScore.Text = IIf(currClass.ReviewMaxScore = 0, optJudgeMaxScore, currClass.ReviewMaxScore)
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid with one row per competition judge. A row is ticked when its ID appears in
    ''' currClass.Judges. The class-combo handler is detached during the rebuild and reattached at
    ''' the end.
    ''' </summary>
    Private Sub setClassJudges()
        RemoveHandler cboClass.SelectedIndexChanged, AddressOf cboClass_SelectedIndexChanged
        lblJudgeCount.Text = ""
        Dim judgeCount As Integer = 0
        ' For example, "|1|3|" splits to {"1","3"}, so the judges with IDs 1 and 3 are ticked and
        ' the count reads two.
        Dim classJudges() As String = currClass.Judges.Split(New String() {"|"}, StringSplitOptions.RemoveEmptyEntries)
        dgvJudges.Rows.Clear()
        For n As Integer = 0 To currComp.JudgeList.Count - 1
            Dim judge As clsJudge = currComp.JudgeList(n)
            Dim row As Integer = dgvJudges.Rows.Add(New Object() {judge.FirstName, judge.LastName, judge.Email, classJudges.Contains(judge.ID)})
            If classJudges.Contains(judge.ID) Then judgeCount += 1
            ' Later methods read the judge object back from the row Tag, not from the cell text.
            dgvJudges.Rows(row).Tag = judge
            lblJudgeCount.Text = setPlural(judgeCount, "judge")
        Next
        AddHandler cboClass.SelectedIndexChanged, AddressOf cboClass_SelectedIndexChanged
    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        If judgesChanged AndAlso MsgBox("Do you want to save your changes to " & currClass.className, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            applyClass()
            ' applyClass leaves judgesChanged True when the max score fails validation or no judge
            ' is ticked, so the form stays open for correction.
            If judgesChanged Then Exit Sub
        End If
        ' The text from missingClassJudges is appended, warning about every class across all media
        ' that has no judges.
        If MsgBox("Do you want to upload data to the web now?" & vbCr & "(This will overwrite the entrant data on the web with the data from this machine)" & missingClassJudges(), MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
            applyComp()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the ticked judges, max score, review intent and display order into currClass and
    ''' saves the competition. Finally re-enables cmdFinish on every exit path.
    ''' </summary>
    Private Sub applyClass()
        Try
            cmdFinish.Enabled = False
            ' The max score must be a number from 1 to 99; the method stops when hasError is set.
            isInvalid(txtMaxScore.Text, "The maximum score", True, False, False, 1, 99)
            If hasError Then Exit Sub
            lblJudgeCount.Visible = False
            Dim oldJudges As String = currClass.Judges
            ' The judge list is copied first because getClassjudges clears classJudges; the copy
            ' lets the old set be restored.
            Dim oldClassJudges As List(Of clsJudge) = currClass.classJudges.Cast(Of clsJudge)().ToList()
            getClassjudges()
            With currClass
                If .classJudges.Count = 0 Then
                    .Judges = oldJudges
                    For Each oldJudge As clsJudge In oldClassJudges
                        .classJudges.Add(oldJudge)
                    Next
                    MsgBox("You must have at least one judge", MsgBoxStyle.OkOnly, appTitle)
                    Exit Sub
                End If
                ' Class total is the per-judge max times the judge count, e.g. 20 × 3 judges = 60.
                .MaxScore = CDbl(txtMaxScore.Text) * .classJudges.Count
                ' Intent is "I" only when scores are finalised and ReviewBand is positive;
                ' otherwise it is "S".
                If .ScoresFinalised AndAlso .ReviewBand > 0 Then
                    .ReviewIntent = "I"
                Else
                    .ReviewIntent = "S"
                End If
                .ReviewMaxScore = CInt(txtMaxScore.Text)
                ' Display order is chosen only once per class, then saved with the entrant data.
                If Not .DisplaySequenceSet Then
                    If MsgBox("Do you want to randomise the images for this class (""Yes"") or sequence by round (""No"")?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                        randomiseEntries(.compEntries)
                    Else
                        setRoundSeq()
                    End If
                    .DisplaySequenceSet = True
                    saveEntrantData()
                End If
            End With
            judgesChanged = False
            currComp.save()
        Finally
            cmdFinish.Enabled = True
        End Try
    End Sub

    Private Sub applyComp()
        With currComp
            ' Line breaks become "<p />" markers for the web page.
            .ReviewInstructions = txtInstructions.Text.Replace(vbNewLine, "<p />")
            .ReviewTitles = chkReviewTitles.Checked
            .ReviewOwnImage = chkOwnImage.Checked
            ' The reviewer list is rebuilt from every grid row, ticked or not, copying only name
            ' and email.
            currComp.ReviewerList.Clear()
            For Each row As DataGridViewRow In dgvJudges.Rows
                Dim judge As clsJudge = CType(row.Tag, clsJudge)
                Dim reviewer As New clsReviewer(Nothing)
                reviewer.FirstName = judge.FirstName
                reviewer.LastName = judge.LastName
                reviewer.Email = judge.Email
                currComp.ReviewerList.Add(reviewer)

            Next
            ' ReviewUploaded is set and saved only when upload reports success.
            If upload(lblStatus, pgrBar) Then
                .ReviewUploaded = True
                .save()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds currClass.Judges and classJudges from the ticked rows, assigning IDs to new judges.
    ''' It returns no value.
    ''' </summary>
    Private Function getClassjudges() As String
        ' Starting with "|" wraps each ID, giving e.g. "|2|5|", the form that setClassJudges
        ' splits.
        currClass.Judges = "|"
        currClass.classJudges.Clear()
        ' Judges without an ID get the next number after the row count or the highest existing ID,
        ' whichever is larger. With 4 rows and no higher ID, the first new ID is 5.
        Dim newJudgeId As Integer = dgvJudges.Rows.Count + 1
        For Each listJudge As clsJudge In currComp.JudgeList
            ' Judges with non-numeric IDs are ignored when finding the next free number.
            If IsNumeric(listJudge.ID) AndAlso CInt(listJudge.ID) >= newJudgeId Then newJudgeId = CInt(listJudge.ID) + 1
        Next
        For Each row As DataGridViewRow In dgvJudges.Rows
            Dim judge As clsJudge = CType(row.Tag, clsJudge)
            If row.Cells("colInclude").Value = True Then
                With judge
                    If .ID = "" Then
                        .ID = newJudgeId
                        newJudgeId += 1
                    End If
                    ' Each included judge has its login and score reset.
                    .loggedIn = ""
                    .score = 0
                    currClass.classJudges.Add(judge)
                    currClass.Judges &= .ID & "|"
                End With
            End If
        Next
    End Function

    Private Function missingClassJudges() As String
        missingClassJudges = ""
        For Each aMedium As clsMedium In currComp.MediumList
            For Each aClass As clsClass In aMedium.ClassList
                ' A class whose Judges string is empty or holds only separators counts as having
                ' no judges.
                If aClass.Judges.Split(New String() {"|"}, StringSplitOptions.RemoveEmptyEntries).Count = 0 Then
                    missingClassJudges &= vbLf & aClass.className
                End If
            Next
        Next
        ' The header is added only when at least one class is listed, so an empty string means
        ' every class has judges.
        If missingClassJudges <> "" Then missingClassJudges = vbLf & "You have no judges for" & missingClassJudges
    End Function

    ''' <summary>
    ''' A judge added here joins the competition list and appears ticked in the grid; cancelling the
    ''' dialog adds nothing.
    ''' </summary>
    Private Sub cmdAddJudge_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Dim updateJudge As New frmUpdateJudge
        With updateJudge
            .judge = New clsJudge(currComp)
            If showForm(updateJudge, True) = DialogResult.Cancel Then Exit Sub
            currComp.JudgeList.Add(.judge)
            Dim row As Integer = dgvJudges.Rows.Add(New Object() {.judge.FirstName, .judge.LastName, .judge.Email, True})
            dgvJudges.Rows(row).Tag = .judge
        End With
        judgesListChanged()
    End Sub

    Private Sub cmdUpdateJudge_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        If selectedRow > -1 Then
            Dim updateJudge As New frmUpdateJudge
            With updateJudge
                ' selectedRow indexes the grid rows, whose Tag holds the judge.
                .judge = CType(dgvJudges.Rows(selectedRow).Tag, clsJudge)
                If showForm(updateJudge, True) = DialogResult.Cancel Then Exit Sub
                dgvJudges.Rows(selectedRow).Cells(0).Value = .judge.FirstName
                dgvJudges.Rows(selectedRow).Cells(1).Value = .judge.LastName
                dgvJudges.Rows(selectedRow).Cells(2).Value = .judge.Email
            End With
        End If
        ' Also reached when no row is selected, which still marks the judges as changed.
        judgesListChanged()
    End Sub

    Private Sub cmdDeleteJudge_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        ' Only the grid row is removed; the judge stays in currComp.JudgeList, so the next
        ' setClassJudges shows it again.
        If selectedRow > -1 Then dgvJudges.Rows.RemoveAt(selectedRow)
        judgesListChanged()
    End Sub

    ''' <summary>
    ''' Clears the selection, recounts the ticked rows, resizes the form and flags the class as
    ''' changed.
    ''' </summary>
    Private Sub judgesListChanged()
        selectedRow = -1
        enableButtons(False)
        Dim judgeCount As Integer = 0
        For n As Integer = 0 To dgvJudges.Rows.Count - 1
            If dgvJudges.Rows(n).Cells("colInclude").Value = True Then judgeCount += 1
        Next
        lblJudgeCount.Text = setPlural(judgeCount, "judge")
        resizeToList(Me, baseHeight)
        judgesChanged = True
    End Sub

    Private Sub dgvJudges_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvJudges.CellContentClick
        selectedRow = e.RowIndex
        enableButtons(True)
    End Sub

    Private Sub dgvJudges_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvJudges.CellContentDoubleClick
        If e.RowIndex > -1 Then
            selectedRow = e.RowIndex
            cmdUpdateJudge_Click(sender, e)
        End If
    End Sub

    Private Sub dgvJudges_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvJudges.CellEndEdit
        If e.ColumnIndex = dgvJudges.Columns("colInclude").Index Then
            judgesListChanged()
        End If
    End Sub

    Private Sub dgvJudges_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvJudges.CellMouseUp
        ' Committing the edit on mouse-up fires CellEndEdit straight away, so the judge count
        ' updates as soon as a box is clicked.
        If e.ColumnIndex = dgvJudges.Columns("colInclude").Index Then dgvJudges.EndEdit()
    End Sub

    Private Sub enableButtons(ByVal tf As Boolean)
        cmdUpdate.Enabled = tf
        cmdRemove.Enabled = tf
        ' Grid highlighting is cleared only when no row is selected.
        If selectedRow = -1 Then dgvJudges.ClearSelection()
    End Sub

    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(chkOwnImage, "If not ticked, judges will not be shown images that were entered with their email address as entered below")
            .SetToolTip(lblReviewersLit, "Tick the judges that will be judging this class")
            .SetToolTip(lblInstructions, "You can enter text to be shown on the introduction page of the review web site, giving a description of the exhibitions and additional instructions" & vbCrLf &
                        "You can include HTML markup (for example, <br> for a new line) in the text")
            .SetToolTip(lblMaxScore, "The maximum score that each reviewer can assign")
            .SetToolTip(lblMakeLink, "Puts a link to the review website on the clipboard so you can paste it into an email etc.")
        End With
    End Sub

    Private Sub cmdMakeLink_Click(sender As Object, e As EventArgs) Handles cmdMakeLink.Click
        With currComp
            ' Only spaces in the competition name are encoded, as %20.
            Dim link As String = optPCSServer & "/Review.aspx?org=" & optOrgID & "&comp=" & .Name.Replace(" ", "%20")
            If Not link.StartsWith("http://", StringComparison.InvariantCultureIgnoreCase) AndAlso Not link.StartsWith("https://", StringComparison.InvariantCultureIgnoreCase) Then link = "http://" & link
            Dim visPart As String = InputBox("Enter the text for the visible part of the link", appTitle, "here")
            ' An empty reply, which InputBox also returns on Cancel, copies the bare URL instead
            ' of an HTML anchor.
            If visPart = "" Then
                Clipboard.SetText(link)
            Else
                Clipboard.SetText("<a href='" & link & "'>" & visPart & "</a>")
            End If
        End With
    End Sub
End Class

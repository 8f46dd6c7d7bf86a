' Adds up entry scores per club for the chosen medium and class, then either exports them to
' spreadsheet sheets or emails each club's representative its results. On load, the club list is
' read from a Clubs.xml beside the competition file, or built from entrants' club names and saved
' there. The action property must be set before the form is shown, because the Shown handler sets
' up the buttons and export panel from it. Every action first runs aggregateClubScores, which
' clears and refills each club's entry list and score and then replaces clubList with the result
' of setAggregatedClubRank. Export and email both read those refreshed club totals, and the
' test-send button shares testAddress and queryEmail with the email loop.
Option Compare Text
Option Explicit On
Option Infer Off

Imports System.IO
Imports System.Text

Public Class frmInterClub

    ''' <summary>
    ''' Full path of Clubs.xml, set in Load; the club list is both read from and saved to this path.
    ''' </summary>
    Private localClubsPath As String = ""

    Friend Enum actions
        [export]
        email
    End Enum
    ''' <summary>
    ''' Chosen through the write-only action property before the form is shown, and read by the
    ''' Shown handler and the action button.
    ''' </summary>
    Private _action As actions

    Private selectedEntries As List(Of clsEntry)
    ''' <summary>
    ''' Once the user accepts the aggregation warning, a class of "All" no longer warns for the life
    ''' of the form, but a medium of "All" still warns every time.
    ''' </summary>
    Private allWarning As Boolean = True

    ''' <summary>
    ''' Reply address for emails; once it is non-empty, later sends skip the prompt for it.
    ''' </summary>
    Private queryEmail As String = ""
    Private resTitle As String
    ''' <summary>
    ''' clubCount is set while sending and quoted in each email body; testAddress is non-empty only
    ''' during a test send.
    ''' </summary>
    Private clubCount As Integer = 0, testAddress As String = ""

    Friend WriteOnly Property action As actions
        Set(value As actions)
            _action = value
        End Set
    End Property

    Private Sub frmInterClub_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        localClubsPath = Path.Combine(Path.GetDirectoryName(currComp.CompFilePath), "Clubs.xml")
        getClubList()
        setSelectionCombos(cboMedium, cboClass, Nothing, Nothing, False, True, True)

    End Sub

    Private Sub frmInterClub_shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Select Case _action
            Case actions.email
                cmdTestEmail.Visible = True
                lblAction.Text &= "Email results"
                cmdAction.Text = "Send"
                pnlExport.Visible = False
                ' The hidden export panel's height is taken off the form before resizeToForm lays
                ' the controls out for the smaller size.
                Me.Height -= pnlExport.Height
                resizeToForm(Me.Width, Me.Height, False)

            Case actions.export
                lblAction.Text &= ("Export")
                cmdAction.Text = "Export"
                cmdTestEmail.Visible = False

        End Select
    End Sub

    Private Sub getClubList()

        ' Builds the same path as localClubsPath, so an existing file is reloaded into a cleared
        ' CommunityList instead of being rebuilt.
        If FileIO.FileSystem.FileExists(Path.Combine(Path.GetDirectoryName(currComp.CompFilePath), "Clubs.xml")) Then
            CommunityList.Clear()
            importProperties(localClubsPath, False)
        Else
            buildClubList()
        End If
        ' CommunityList must hold at least one community here, or indexing element 0 fails.
        clubList = CommunityList(0).ClubList

    End Sub

    Private Sub buildClubList()

        CommunityList.Clear()
        Dim aComm As New clsCommunity(Nothing) With {.Name = "Intercomp"}
        CommunityList.Add(aComm)

        For Each e As clsEntrant In EntrantList
            ' With Option Compare Text this name match ignores case, so "Camera Club" and "camera
            ' club" become one club.
            Dim clb As clsClub = CommunityList(0).ClubList.Find(Function(c) c.Name = e.ClubName)

            If clb Is Nothing Then
                clb = New clsClub(aComm) With {.Name = e.ClubName}
                aComm.ClubList.Add(clb)
            End If

        Next
        ' Saving the built list means the next load reads the file instead of rebuilding it.
        exportProperties(CommunityList, localClubsPath, False, False, False)
    End Sub

    Private Sub cmdUpdateClubList_Click(sender As Object, e As EventArgs) Handles cmdUpdateClubList.Click
        ' The shared CommunityList is written back only when the update dialog returns OK.
        If showForm(New frmUpdateClubs, True) = DialogResult.OK Then
            exportProperties(CommunityList, localClubsPath, False, False, False)
        End If
    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        Me.Close()
    End Sub

    Private Sub cmdAction_Click(sender As Object, e As EventArgs) Handles cmdAction.Click

        ' Uses Or rather than OrElse, so both sides are evaluated, which is harmless here.
        If cboMedium.Text = "All" Or (cboClass.Text = "All" AndAlso allWarning) Then
            Dim reply As MsgBoxResult = MsgBox("This will aggregate the scores from all the classes " & IIf(cboMedium.Text = "All", "", "in " & cboMedium.Text) & vbCr &
                   "If you want seprate results, click ""Cancel"" and select each medium/class in turn.",
                   MsgBoxStyle.OkCancel, appTitle)
            If reply = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            allWarning = False
        End If

        ' With only one medium and one class to choose from, resTitle comes out as spaces only,
        ' which the later Trim calls remove.
        Dim medTitle As String = IIf(cboMedium.Items.Count = 1, " ", cboMedium.Text & IIf(cboMedium.Text = "All", " media", " medium"))
        Dim clsTitle As String = IIf(cboClass.Items.Count = 1, "", cboClass.Text & IIf(cboClass.Text = "All", " classes", " class"))
        resTitle = " " & medTitle & clsTitle

        ' Totals are rebuilt on every click so that they match the current combo selection.
        aggregateClubScores()

        Select Case _action
            Case actions.export
                export()

            Case actions.email
                sendEmailToClubs()

        End Select

    End Sub
    Private Sub export()

        ' At least one sheet type must be ticked, or nothing would be written.
        If Not (chkSummary.Checked Or chkAll.Checked Or chkDetail.Checked) Then
            MsgBox("Select a summary, and/or all entries and/or details", MsgBoxStyle.OkOnly, appTitle)
            Exit Sub
        End If

        Dim newExcel As New clsExcelExport("", (resTitle & " Results").Trim, False, ControlChars.Tab, False)
        ' The Finally block closes the workbook, ends Excel and restores the cursor even if
        ' writing fails.
        Try
            Cursor = Cursors.WaitCursor

            If chkSummary.Checked Then

                newExcel.selectWorksheet("Clubs", True)

                newExcel.setCellRC(1, "B", (currComp.DisplayName & resTitle).Trim & " : " & Format(currComp.CompDate, "long date"))

                ' The header goes on row 3, and each data row passes row 0.
                newExcel.setCellRC(3, "A", "Rank", "Club", "Email", "Score", "Award")

                For Each club As clsClub In clubList
                    ' Clubs with no entries in the current selection get no summary row.
                    If club.elist.Count > 0 Then
                        newExcel.setCellRC(0, "A", club.rank, club.Name, club.RepEmail, club.score, club.ClubAward)
                    End If
                    club = Nothing
                Next

                newExcel.autoFit(False)
            End If

            If chkAll.Checked Then
                Dim elist As New List(Of clsEntry)
                For Each club As clsClub In clubList
                    elist.AddRange(club.elist)
                Next

                ' List sorting follows the key last set with clsEntry.setSortKey, so the key is
                ' set just before each sort.
                clsEntry.setSortKey(cskRank, cskEntrantClub)
                elist.Sort()

                newExcel.selectWorksheet("All entries", True)

                newExcel.setCellRC(1, "B", currComp.DisplayName & " : " & Format(currComp.CompDate, "long date"))

                newExcel.setCellRC(3, "A", "Rank", "Name", "Title", "Club", "Score", "Award")

                For Each e As clsEntry In elist
                    newExcel.setCellRC(0, "A", getRank(e), e.entrant.FullName, e.Text, e.entrant.ClubName, e.formattedScore(True), e.award)

                Next

                newExcel.autoFit(False)
            End If

            If chkDetail.Checked Then
                clsEntry.setSortKey(cskRank)
                ' The bar advances once per club, including clubs skipped for having no entries,
                ' and is reset to zero afterwards.
                setProgress(pgrBar, clubList.Count)
                For Each club As clsClub In clubList
                    If club.elist.Count > 0 Then
                        club.elist.Sort()
                        newExcel.selectWorksheet(club.Name, True)

                        newExcel.setCellRC(1, "B", currComp.DisplayName & " : " & Format(currComp.CompDate, "long date") & " : " & club.Name)

                        newExcel.setCellRC(3, "A", "Rank", "Name", "Title", "Score", "Award")

                        For Each er As clsEntry In club.elist
                            newExcel.setCellRC(0, "A", getRank(er), er.entrant.FullName, er.Text, er.formattedScore(True), er.award)
                        Next
                    End If

                    ' autoFit runs for every club, even one that selected no new sheet.
                    newExcel.autoFit(False)
                    progress(pgrBar)

                Next
                setProgress(pgrBar, 0)

            End If

        Finally
            newExcel.close("", False, False, False)
            newExcel.terminateExcel(True)
            Cursor = Cursors.Default

        End Try

    End Sub

    Private Function getRank(er As clsEntry) As String
        ' A rank of Integer.MaxValue marks an unranked entry, which shows as a blank cell.
        If er.rank(-1) = Integer.MaxValue Then
            Return ""
        Else
            Return er.rank(-1)
        End If
    End Function

    Private Sub sendEmailToClubs()

        clubCount = 0
        Dim blankClubs As Integer = 0

        ' Counts the clubs with entries, which are quoted in the email text, and the clubs lacking
        ' an address.
        For Each club As clsClub In clubList

            If club.elist.Count > 0 Then
                clubCount += 1
            End If
            If club.RepEmail = "" Then
                blankClubs += 1
            End If
        Next

        ' An empty clubList also gives 0 = 0 and so stops here with the same message.
        If blankClubs = clubList.Count Then
            MsgBox("No clubs have email addresses - add them with the ""Update representives..."" button above", MsgBoxStyle.OkOnly, appTitle)
            Exit Sub
        End If

        If blankClubs > 0 Then

            If MsgBox(setPlural(blankClubs, "club has", "clubs have", True, False) & "no email address - sending emails to those who have them.",
                      MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If

        ' Asked for only on a real send with no reply address yet; InputBox returns an empty
        ' string on Cancel, so the prompt repeats until a valid address is entered.
        While testAddress = "" AndAlso queryEmail = ""

            queryEmail = InputBox("Sending " & clubCount & " emails" & vbCr &
                                  "Enter an email address for replies", appTitle, currComp.QueryEmail)

            If isInvalid(queryEmail, "this", True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, False, False) Then queryEmail = ""
        End While

        ' Sets the order that makeEmail's sort uses, so each club's table lists entries by entrant
        ' name.
        clsEntry.setSortKey(cskEntrantName)

        For Each club As clsClub In clubList
            With club

                ' Only clubs with both an address and entries are mailed, and a test send replaces
                ' the recipient with testAddress.
                If .RepEmail <> "" And .elist.Count > 0 Then
                    sendEmail(If(testAddress = "", .RepEmail, testAddress),
                              makeEmail(club), currComp.DisplayName & " " & Format(currComp.CompDate, "long date") & " results",
                              Nothing, "", True, False, True)
                    ' A test send stops after the first club that is mailed, so at most one test message
                    ' goes out.
                    If testAddress <> "" Then Exit Sub
                End If


            End With
        Next

    End Sub

    ''' <summary>
    ''' A test send checks the address, rebuilds the totals and mails just the first eligible club;
    ''' testAddress is then cleared so the next Send goes to the real representatives.
    ''' </summary>
    Private Sub cmdTestEmail_Click(sender As Object, e As EventArgs) Handles cmdTestEmail.Click
        testAddress = InputBox("Email recipient for test email", appTitle, currComp.QueryEmail)
        If testAddress.Trim <> "" Then
            If isInvalid(testAddress, "Email address", True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, False, False) Then
                testAddress = ""
                Exit Sub
            End If
            aggregateClubScores()
            sendEmailToClubs()
        End If
        testAddress = ""
    End Sub

    ''' <summary>
    ''' Builds an HTML body. Entrant names and titles are HTML-encoded, while numbers and award text
    ''' are inserted as they are.
    ''' </summary>
    Private Function makeEmail(club As clsClub) As String
        Dim sql As New StringBuilder
        With club
            .elist.Sort()
            sql.AppendLine("Dear " & .repFullName & ",<p />")

            ' With three clubs having entries, txtNum gives "Three clubs took part."
            sql.AppendLine(.Name & " was placed " & ordRank(club) & " in the " & (currComp.DisplayName & " " & resTitle).Trim &
                           " on " & Format(currComp.CompDate, "long date") & ". " & txtNum(clubCount) & " clubs took part.<p />")

            If .ClubAward <> "" Then sql.AppendLine("The club was awarded " & .ClubAward & "<p />")

            sql.AppendLine("Your total score was " & .score & ", and the scores for the  indvidual enties were...<p />")

            sql.AppendLine("<table width='100%'>")

            For Each entry As clsEntry In .elist
                sql.AppendLine("<tr><td>" & System.Net.WebUtility.HtmlEncode(entry.entrant.FullName) & "</td><td>" & System.Net.WebUtility.HtmlEncode(entry.Text) & "</td><td>" & entry.score(-1) & "</td></tr>")
                entry = Nothing
            Next
            sql.AppendLine("</table><p />")

            sql.AppendLine("With best regards<p />" & currComp.Organiser)
            ' The address given for replies when sending closes the message.
            If queryEmail <> "" Then sql.AppendLine("<br /><a href='mailto:" & queryEmail & "'>" & queryEmail & "</a>")
        End With
        Return sql.ToString
    End Function
    ''' <summary>
    ''' Rebuilds every club's entry list and total from the current entrants, keeping only media and
    ''' classes that match the combos.
    ''' </summary>
    Private Sub aggregateClubScores()

        ' The reset keeps totals from an earlier selection from carrying over.
        For Each club As clsClub In clubList
            With club
                .elist.Clear()
                .score = 0
            End With
        Next

        For Each e As clsEntrant In currEntrantList

            For Each med As clsMedium In e.MediumList
                If cboMedium.Text = "All" OrElse cboMedium.Text = med.Name Then

                    For Each cls As clsClass In med.ClassList
                        If cboClass.Text = "All" OrElse cboClass.Text = cls.Name Then
                            ' Each matching class's entries and scores go to the entrant's club;
                            ' entries scoring 18 and 20 add 38 to its total.
                            Dim c As clsClub = getClub(e)
                            c.elist.AddRange(cls.EntryList)

                            For Each entry As clsEntry In cls.EntryList
                                With c
                                    .score += entry.score(-1)
                                End With
                            Next

                        End If
                    Next

                End If
            Next
        Next

        ' clubList is replaced by the returned list, which export and email then read.
        clubList = setAggregatedClubRank(clubList)

    End Sub

    ''' <summary>
    ''' Copies the list and sorts the copy by descending score. It gives tied scores the same rank,
    ''' so scores 20, 18, 18, 15 get ranks 1, 2, 2, 4. It then re-sorts the caller's list by rank,
    ''' score and ID, and returns the copy.
    ''' </summary>
    Private Function rankEntries(elist As List(Of clsEntry)) As List(Of clsEntry)
        Dim relist As New List(Of clsEntry)(elist)

        clsEntry.setSortKey(cskScore)
        relist.Sort()
        relist.Reverse()

        If relist.Count > 0 Then
            Dim lastScore As Single = relist(0).score(-1), lastRank As Integer = 1
            For i As Integer = 0 To relist.Count - 1
                ' The rank moves to the position number only when the score drops, which is why
                ' ties share a rank.
                If relist(i).score(-1) < lastScore Then lastRank = i + 1
                relist(i).scoreRank(-1) = lastRank
                lastScore = relist(i).score(-1)
            Next
        End If

        clsEntry.setSortKey(cskRank, cskScore, cskID)
        elist.Sort()
        Return relist
    End Function

    Private Function ordRank(club As clsClub)
        Return ordinal(club.rank)
    End Function
    ''' <summary>
    ''' Only 1 to 11 are spelt out; any other count, including 0, comes back as digits through
    ''' implicit conversion.
    ''' </summary>
    Private Function txtNum(num As Integer) As String
        Select Case num
            Case 1 : Return "One"
            Case 2 : Return "Two"
            Case 3 : Return "Three"
            Case 4 : Return "Four"
            Case 5 : Return "Five"
            Case 6 : Return "Six"
            Case 7 : Return "Seven"
            Case 8 : Return "Eight"
            Case 9 : Return "Nine"
            Case 10 : Return "Ten"
            Case 11 : Return "Eleven"
            Case Else : Return num
        End Select
    End Function

End Class

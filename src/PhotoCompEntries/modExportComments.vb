' Builds a Word document of reviewer comments for the current competition, with one Heading 2
' section per class in the competition's medium and class order, skipping classes where no entry
' has a comment. exportComments gathers each class's commented entries from every web entrant by
' matching medium and class names, then hands the list to writeComments, which prints entrant
' headers, entry titles and each reviewer's markers and comment lines. The module-level writer,
' previous entrant and score choice are set by exportComments, so writeComments relies on being
' called from it. Option Compare Text makes the name matches and intent codes case-insensitive.
Option Compare Text

Friend Module modExportComments

    Dim we As clsWordExport
    ''' <summary>
    ''' Last entrant given a header line; it is reset to Nothing before each class so every class
    ''' section starts with a header.
    ''' </summary>
    Dim prevEnt As clsEntrant = Nothing
    Dim showScores As Boolean = False

    Friend Sub exportComments(ByVal lblStatus As Label)

        ' The answer is asked once and applies to every score marker in the document.
        showScores = (MsgBox("Show scores?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes)
        we = New clsWordExport("", currComp.Name & " review comments.docx", True)

        For Each m As clsMedium In currComp.MediumList

            For Each c As clsClass In m.ClassList

                Dim commentedEntries As New List(Of clsEntry)
                For Each ent As clsEntrant In webEntrantList
                    ' Entries are gathered entrant by entrant, so one entrant's entries sit
                    ' together and prevEnt prints their header once; entrants without this medium
                    ' or class add nothing.
                    Dim em As clsMedium = ent.MediumList.Find(Function(med) med.Name = m.Name)
                    If em IsNot Nothing Then
                        Dim ec As clsClass = em.ClassList.Find(Function(ce) ce.Name = c.Name)
                        If ec IsNot Nothing Then
                            For Each e As clsEntry In ec.EntryList
                                If e.hasComment Then commentedEntries.Add(e)
                            Next
                        End If
                    End If
                Next
                If commentedEntries.Count > 0 Then
                    we.writeLine(currComp.DisplayName & " (" & Format(currComp.CompDate, "d-MMM-yyyy") & ") - " & c.Name, "Heading 2")
                    prevEnt = Nothing
                    writeComments(commentedEntries)
                End If

            Next

        Next

        lblStatus.Text = "Closing Word"
        we.close("", False, False)
        lblStatus.Text = ""

        If MsgBox("Do you want to create a spreadsheet containing the individual judges' scores?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
            Dim frm As New frmJudgeScores
            frm.ShowDialog()
        End If

    End Sub

    Private Sub writeComments(ByVal commentedEntries As List(Of clsEntry))

        For Each e As clsEntry In commentedEntries

            If e.hasComment Then

                we.writeLine("", "") '!don't risk <10 lines per page

                If e.entrant IsNot prevEnt Then
                    we.writeLine("Entrant " & e.entrant.FullName & " ID=" & e.entrant.ID, "")
                End If
                prevEnt = e.entrant
                ' An entry ID of 0 gets no prefix, while ID 12 with title Dawn gives "12: Dawn".
                we.writeLine(IIf(e.ID = 0, "", e.ID & ": ") & e.Text, "Heading 3")

                For Each r As clsReviewer In currComp.ReviewerList

                    Dim rv As clsReview = e.findReview(r)
                    If rv IsNot Nothing AndAlso rv.Comment <> "" Then

                        If currComp.ReviewerList.Count > 1 Then we.write(vbTab & r.fullName, "")

                        Select Case e.compClass.ReviewIntent
                            Case "H", "R" 'AFIAP picture, pictorial
                                If rv.isHeld Then we.write(" [Held] ", "")
                            Case "I"
                                we.write(IIf(rv.isHeld, " [In] ", " [Out] "), "")
                            Case "P", "S" 'print, slide
                                ' Scores appear only if the user answered Yes at the start and the
                                ' rating is positive.
                                If rv.Rating > 0 AndAlso showScores Then we.write(" [Score: " & formatScore(rv.Rating, True) & "] ", "")
                            Case "A"
                                ' Award names come from the entry, not the review, so they repeat
                                ' under each reviewer who left a comment.
                                For si As Integer = 0 To e.AwardList.Count - 1
                                    we.write(IIf(si = 0, "", ", ") & e.AwardList(si).Name, "")
                                Next
                        End Select

                        ' Each "|"-separated part becomes its own " : " line, so "Nice|Crop
                        ' tighter" gives two lines.
                        For Each p As String In rv.Comment.Split("|"c)
                            we.writeLine(" : " & p, "")
                        Next
                    End If
                Next

            End If

        Next

    End Sub

    ''' <summary>
    ''' Zero gives "" unless suppressZero is False. With half marks, the integer part is followed by
    ''' "½" when any fraction remains or by a space otherwise, so 7.5 gives "7½" and 7 gives "7 ";
    ''' without them CInt rounds half to even, so 7.5 gives "8" and 6.5 gives "6".
    ''' </summary>
    Friend Function formatScore(ByVal score As Single, Optional ByVal suppressZero As Boolean = True) As String
        If score = 0 Then
            formatScore = IIf(suppressZero, "", "0")
        Else
            If (currClass IsNot Nothing AndAlso currClass.UseHalfMarks) Or reportHalfMarks Then
                Dim intScore As Integer = Int(score)
                formatScore = intScore & IIf((score - intScore) > 0, "½", " ")
            Else
                formatScore = CInt(score)
            End If
        End If
    End Function
End Module

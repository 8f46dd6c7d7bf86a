Option Compare Text

Imports PhotoCompEntries.modPCS_Literals
Module modResequence
    ''' <summary>
    ''' Six-digit spec read by the private sequencing routines below; setClassSequence sets it
    ''' before any of them run.
    ''' </summary>
    Private seqSpec As String = ""
    ''' <summary>
    ''' Seeded from the millisecond part of the clock, so only 1000 different seeds are possible.
    ''' </summary>
    Private rnd As New Random(DateTime.Now.Millisecond)

    ''' <summary>
    ''' Set the sequence controls based on current state of variables
    ''' </summary>
    ''' <param name="ctls"></param>
    ''' <remarks></remarks>
    Friend Sub setSequenceControls(
          ByVal ctls As Control.ControlCollection,
          ByVal ttip As ToolTip)
        ' One digit per combo: club option, club pattern, entrant option, entrant pattern, entry
        ' option, then a break flag. Each digit becomes a SelectedIndex, so it must be below that
        ' combo's item count.
        Dim seq As String

        ' A class's own sequence overrides the club default, and an empty one falls back to it.
        If currClass IsNot Nothing AndAlso currClass.DefaultSequence <> "" _
         Then seq = currClass.DefaultSequence _
         Else seq = optClubDefaultSequence
        With ttip
            .SetToolTip(ctls("lblClubOption"), "Select the order in which clubs will be shown if there are several clubs")
            .SetToolTip(ctls("lblClubPattern"), "Choose the order in which entries will be shown")
            .SetToolTip(ctls("lblEntrantOption"), "Select the order in which entrants will be shown")
            If ctls("lblEntrantPattern") IsNot Nothing _
             Then .SetToolTip(ctls("lblentrantPattern"), "Choose the order in which entries will be shown")
            .SetToolTip(ctls("lblEntryOption"), "Select the order in which entries will be shown")
            .SetToolTip(ctls("lblSampleLit"), "C=club, P=entrant, E=entry; r=random, u=user defined, p=portfolio")
        End With
        With CType(ctls("cboClubOption"), ComboBox)
            .Items.Add("Ignore")
            .Items.Add("ID")
            .Items.Add("Alphabetic")
            .Items.Add("User defined")
            ' Members-only competitions force club ordering to Ignore and lock it.
            If currComp IsNot Nothing AndAlso currComp.IsMembersOnly Then
                .SelectedIndex = 0
                .Enabled = False
            Else
                .SelectedIndex = parseInt(seq.Substring(0, 1))
            End If
        End With
        With CType(ctls("cboClubPattern"), ComboBox)
            .Items.Add("C1E1,C2E1..C1E2..")
            .Items.Add("C1E1,C1E2..C2E1..")
            .SelectedIndex = parseInt(seq.Substring(1, 1))
        End With
        With CType(ctls("cboEntrantOption"), ComboBox)
            .Items.Add("Ignore")
            .Items.Add("Random")
            .Items.Add("ID")
            .Items.Add("Alphabetic")
            .Items.Add("User defined")
            .SelectedIndex = parseInt(seq.Substring(2, 1))
        End With
        If ctls("cboEntrantPattern") IsNot Nothing Then
            With CType(ctls("cboEntrantPattern"), ComboBox)
                .Items.Add("E1X1,E2X1..E1X2..")
                .Items.Add("E1X1,E1X2..E2X1..")
                .SelectedIndex = parseInt(seq.Substring(3, 1))
            End With
        End If
        With CType(ctls("cboEntryOption"), ComboBox)
            .Items.Add("Random")
            .Items.Add("ID")
            .Items.Add("User defined")
            .SelectedIndex = parseInt(seq.Substring(4, 1))
        End With
        ' The sample is rebuilt only after every combo is set, since it reads all of them.
        setSequenceSample(ctls)
        CType(ctls("chkShowHalves"), CheckBox).Checked = sequenceHasBreak(seq)
    End Sub

    ''' <summary>
    ''' Set the contents of the sequence sample controls based on current state
    ''' </summary>
    ''' <param name="ctls"></param>
    ''' <remarks></remarks>
    Friend Sub setSequenceSample(ByVal ctls As Control.ControlCollection)
        Dim eSeqVal(3) As String
        Dim eSeq(3) As String
        Dim cSeq(3) As String
        Dim erSeq(3) As String
        Dim cErSeq(3) As String
        Dim cbo As ComboBox

        ' Each part is built for three positions so the preview shows numbering, e.g. E1, E2, E3.
        For i = 0 To 2
            cbo = ctls("cboEntryOption")
            Select Case cbo.SelectedIndex
                Case 0 : eSeqVal(i) = "Xr"
                Case 1 : eSeqVal(i) = "X" & (i + 1)
                Case 2 : eSeqVal(i) = "Xu"
            End Select
            cbo = ctls("cboEntrantOption")
            Select Case cbo.SelectedIndex
                Case 0 : eSeq(i) = ""
                Case 1 : eSeq(i) = "Er"
                ' ID and alphabetic order look the same in the preview.
                Case 2, 3 : eSeq(i) = "E" & (i + 1)
                Case 4 : eSeq(i) = "Eu"
            End Select
            cbo = ctls("cboClubOption")
            Select Case cbo.SelectedIndex
                Case 0 : cSeq(i) = ""
                Case 1, 2 : cSeq(i) = "C" & (i + 1)
                Case 3 : cSeq(i) = "Cu"
            End Select
        Next
        cbo = ctls("cboEntrantPattern")
        ' Pattern 0 interleaves entry 1 of every entrant, then entry 2, e.g. E1X1E2X1E3X1. A
        ' missing pattern combo falls through to the grouped form, E1X1E1X2E1X3.
        If cbo IsNot Nothing AndAlso cbo.SelectedIndex = 0 Then
            erSeq(0) = eSeq(0) & eSeqVal(0) & eSeq(1) & eSeqVal(0) & eSeq(2) & eSeqVal(0)
            erSeq(1) = eSeq(0) & eSeqVal(1) & eSeq(1) & eSeqVal(1) & eSeq(2) & eSeqVal(1)
            erSeq(2) = eSeq(0) & eSeqVal(2) & eSeq(1) & eSeqVal(2) & eSeq(2) & eSeqVal(2)
        Else
            erSeq(0) = eSeq(0) & eSeqVal(0) & eSeq(0) & eSeqVal(1) & eSeq(0) & eSeqVal(2)
            erSeq(1) = eSeq(1) & eSeqVal(0) & eSeq(1) & eSeqVal(1) & eSeq(1) & eSeqVal(2)
            erSeq(2) = eSeq(2) & eSeqVal(0) & eSeq(2) & eSeqVal(1) & eSeq(2) & eSeqVal(2)
        End If
        cbo = ctls("cboClubPattern")
        ' The same interleave or group choice one level up, wrapping each entrant block in club
        ' labels. With club and entrant set to ID and both patterns 0, the sample begins
        ' C1E1X1E2X1E3X1C2E1X1...
        If cbo IsNot Nothing AndAlso cbo.SelectedIndex = 0 Then
            cErSeq(0) = cSeq(0) & erSeq(0) & cSeq(1) & erSeq(0) & cSeq(2) & erSeq(0)
            cErSeq(1) = cSeq(0) & erSeq(1) & cSeq(1) & erSeq(1) & cSeq(2) & erSeq(1)
            cErSeq(2) = cSeq(0) & erSeq(2) & cSeq(1) & erSeq(2) & cSeq(2) & erSeq(2)
        Else
            cErSeq(0) = cSeq(0) & erSeq(0) & cSeq(0) & erSeq(1) & cSeq(0) & erSeq(2)
            cErSeq(1) = cSeq(1) & erSeq(0) & cSeq(1) & erSeq(1) & cSeq(1) & erSeq(2)
            cErSeq(2) = cSeq(2) & erSeq(0) & cSeq(2) & erSeq(1) & cSeq(2) & erSeq(2)
        End If
        ctls("lblSample").Text = cErSeq(0) & ".." & cErSeq(1) & ".." & cErSeq(2) & ".."
    End Sub

    ''' <summary>
    ''' Handle a change to the sequence method for clubs
    ''' </summary>
    ''' <param name="ctls"></param>
    ''' <remarks></remarks>
    Friend Sub setSequenceClubOption(ByVal ctls As Control.ControlCollection)
        With CType(ctls("cboClubOption"), ComboBox)
            ' The pattern applies only to ID and alphabetic club order; Ignore and user defined
            ' hide it.
            ctls("cboClubPattern").Visible = .SelectedIndex = 1 Or .SelectedIndex = 2
            ctls("lblClubPattern").Visible = .SelectedIndex = 1 Or .SelectedIndex = 2
            setSequenceSample(ctls)
        End With
    End Sub

    ''' <summary>
    ''' Handle a change to the sequence method for entrants
    ''' </summary>
    ''' <param name="ctls"></param>
    ''' <remarks></remarks>
    Friend Sub setSequenceEntrantOption(ByVal ctls As Control.ControlCollection)
        With CType(ctls("cboEntrantOption"), ComboBox)
            ' Some forms have no entrant pattern combo, and then visibility and the sample are
            ' left untouched.
            If ctls("cboEntrantPattern") IsNot Nothing Then
                ctls("cboEntrantPattern").Visible = .SelectedIndex = 1 Or .SelectedIndex = 2 Or .SelectedIndex = 3
                ctls("lblEntrantPattern").Visible = .SelectedIndex = 1 Or .SelectedIndex = 2 Or .SelectedIndex = 3
                setSequenceSample(ctls)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Return true if the sequence contains a split point
    ''' </summary>
    ''' <param name="seq"></param>
    ''' <returns></returns>
    Friend Function sequenceHasBreak(ByVal seq As String) As Boolean
        ' The sixth character is compared as a number; a spec shorter than six characters throws.
        sequenceHasBreak = seq.Substring(5, 1) = 1
    End Function

    ''' <summary>
    ''' Resequence the competition
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub setCompetitionSequence()
        If currComp IsNot Nothing Then
            ' "All" matches every medium and class, and under Option Compare Text names match
            ' case-insensitively.
            setSequence("All", "All")
        End If
    End Sub

    ''' <summary>
    ''' Control the sequence function
    ''' </summary>
    ''' <param name="medName"></param>
    ''' <remarks></remarks>
    Friend Sub setSequence(ByVal medName As String, ByVal clsName As String)

        For Each med As clsMedium In currComp.MediumList
            If medName = "All" Or medName = med.Name Then
                modPCS_Common.currMedium = med
                ' Portfolio media are sequenced through a built class instead of their own class
                ' list.
                If modPCS_Common.currMedium.IsPortfolio Then
                    'show the resequence function for the entrants in the portfolio
                    currClass = createPortfolioClass(modPCS_Common.currMedium)
                    modPCS_Common.currMedium.MaxClasses = modPCS_Common.currMedium.ClassList.Count
                    If currClass IsNot Nothing Then setClassSequence()
                Else
                    For Each cls As clsClass In med.ClassList
                        If clsName = "All" Or clsName = cls.Name Then
                            currClass = cls
                            setClassSequence()
                        End If
                    Next
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Resequence the entries for the current class
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub setClassSequence()

        Dim clubRecs As New List(Of clsClub)
        Dim cRec As clsClub
        Dim addClub As Boolean
        ' A newly created shared club list always starts with a "None" club, the name given below
        ' to entries with no club.
        If clubList Is Nothing Then
            clubList = New List(Of clsClub)
            cRec = New clsClub
            With cRec
                .Name = "None"
                clubList.Add(cRec)
            End With
        End If
        For Each entryRec In currClass.compEntries
            'create list of clubs and club counters
            If entryRec.entrant.ClubName = "" Then entryRec.entrant.ClubName = "None"
            ' Clubs are told apart by name here, case-insensitively.
            addClub = clubRecs.Find(
                 Function(c) c.Name = entryRec.entrant.ClubName) Is Nothing
            If addClub Then
                If entryRec.entrant.club Is Nothing Then
                    cRec = New clsClub
                    cRec.Name = entryRec.entrant.ClubName
                    clubRecs.Add(cRec)
                    clubList.Add(cRec)
                Else
                    clubRecs.Add(entryRec.entrant.club)
                End If
            End If
        Next

        seqSpec = CType(
         IIf(currClass.DefaultSequence = "",
         optClubDefaultSequence, currClass.DefaultSequence), String)
        ' if this is an interclub and there's a halfway break
        'process entries for each club and show alternate entries from each club
        If currComp.IsInterclub And sequenceHasBreak(seqSpec) Then
            'set first round of entries for each club
            Dim maxEvents As Integer = 0
            ' The largest entry count of any club in this class sizes the first half.
            For Each cRec In clubRecs
                Dim clubEntries As Integer = currClass.compEntries.FindAll(Function(e) e.entrant.club Is cRec).Count
                If clubEntries > maxEvents Then maxEvents = clubEntries
            Next
            ' This reorders compEntries in place, so the half split below follows the club
            ' sequence.
            setClubSequence(currClass.compEntries)
            'decide which goes in the first round of alternation
            Dim firstHalf As New List(Of clsEntry)
            Dim secondHalf As New List(Of clsEntry)
            For Each cRec In clubRecs
                ' eCount is reused as a running per-club counter and must start at zero.
                cRec.eCount = 0
            Next
            For Each entryRec In currClass.compEntries
                ' The threshold is half of maxEvents rounded up: 5 gives 3, 4 gives 2. Each club's
                ' entries up to that count go in the first half.
                If entryRec.entrant.club.eCount < Math.Truncate((maxEvents / 2) + 0.5) Then
                    'these will go first
                    firstHalf.Add(entryRec)
                Else
                    'and these go later
                    secondHalf.Add(entryRec)
                End If
                entryRec.entrant.club.eCount += 1
            Next
            ' Taken before the halves are joined, while firstHalf still holds only the first half.
            If sequenceHasBreak(seqSpec) Then currClass.SplitShowAfter = firstHalf.Count
            'organise the races within clubs 
            setClubSequence(firstHalf)
            setClubSequence(secondHalf)
            'and then join the races together
            firstHalf.AddRange(secondHalf)
            ' Numbering the joined list and then sorting by SeqNo makes compEntries follow it.
            setEntrySeqNos(firstHalf)
            clsEntry.setSortKey(cskSeqNo)
            currClass.compEntries.Sort()
        Else
            setClubSequence(currClass.compEntries)
            ' CInt rounds halves to even, so 5 entries split after 2 and 7 after 4.
            If sequenceHasBreak(seqSpec) Then currClass.SplitShowAfter = CInt(currClass.compEntries.Count / 2)
        End If
        currClass.DisplaySequenceSet = True
    End Sub

    ''' <summary>
    ''' Reset the sequence of entries for all entrants in the club
    ''' </summary>
    ''' <param name="recs"></param>
    ''' <remarks></remarks>
    Private Sub setClubSequence(ByRef recs As List(Of clsEntry))

        ' Reset so club sorting starts from ID unless changed below.
        clsClub.setSortKey(cskID)

        ' Club digit 0 skips club grouping entirely.
        If seqSpec.Substring(0, 1) = 0 Then
            'handle as entrants
            setEntrantSequence(recs)
            Exit Sub
        End If
        Dim clubRecs As New List(Of clsClub)
        Dim addClub As Boolean
        ' Clubs here are matched by object identity, not by name.
        For Each entryRec In recs
            If entryRec.entrant.club Is Nothing Then
                'avoid saving an occasional entry with a missing entrant
                entryRec.entrant.ClubName = "None"
                Continue For
            End If
            addClub = True
            For Each cRec In clubRecs
                If entryRec.entrant.club Is cRec Then
                    addClub = False
                    Exit For
                End If
            Next
            If addClub Then clubRecs.Add(entryRec.entrant.club)
        Next
        'we now have a list of the clubs that have entries in this section

        If seqSpec.Substring(0, 1) = 3 Then
            ' A single club needs no ordering; a cancelled dialog keeps first-appearance order.
            If clubRecs.Count > 1 Then
                Dim seq As New frmResequence
                seq.lblCaption.Text = "Set the Club order"
                seq.setFromCollection(clubRecs)
                If seq.ShowDialog() = DialogResult.OK _
                 Then seq.getFromList(clubRecs)
            End If
        Else
            If seqSpec.Substring(0, 1) = 1 Then clsClub.setSortKey(cskID)
            If seqSpec.Substring(0, 1) = 2 Then clsClub.setSortKey(cskName)
            clubRecs.Sort()
        End If
        'clubRecs is now sorted in the order the clubs are to be shown, for this special case

        'process the entrant, entry sequence for all entries in each club
        'create the club sequence according to the required pattern
        Dim totEntries As Integer = 0
        ' Each club's entries are gathered into seqER and ordered by entrant before the merge.
        For Each cRec In clubRecs
            cRec.seqER.Clear()
            For Each rec In recs
                If rec.entrant.club Is cRec Then cRec.seqER.Add(rec)
            Next
            setEntrantSequence(cRec.seqER)
            totEntries += cRec.seqER.Count
        Next

        'rebuild the recs list in the correct club, entrant sequence
        recs.Clear()
        Dim clubCtr As Integer = 0 'indexes the clubs
        Dim entCtr As Integer = 0 'indexes the entries
        ' totEntries counts down to zero, so each gathered entry is placed exactly once.
        While totEntries > 0
            If clubCtr < clubRecs.Count AndAlso entCtr < clubRecs(clubCtr).seqER.Count Then
                ' (the second condition skips a club without entries)
                recs.Add(clubRecs(clubCtr).seqER(entCtr))
                totEntries -= 1
            End If
            ' Pattern 0 takes one entry from each club per round, skipping exhausted clubs: clubs
            ' A with 3 and B with 1 give A1 B1 A2 A3. Pattern 1 emits each club's entries
            ' together.
            If seqSpec.Substring(1, 1) = 0 Then
                clubCtr += 1
                If clubCtr = clubRecs.Count Then
                    clubCtr = 0
                    entCtr += 1
                End If
            Else
                entCtr += 1
                If entCtr = clubRecs(clubCtr).seqER.Count Then
                    entCtr = 0
                    clubCtr += 1
                End If
            End If
        End While
        setEntrySeqNos(recs)

    End Sub

    Private Sub setEntrantSequence(ByRef recs As List(Of clsEntry))
        ' Entrant digit 0 orders the entries directly, without grouping by entrant.
        If seqSpec.Substring(2, 1) = 0 Then
            'handle as entries
            setEntrySequence(recs)
            Exit Sub
        End If
        'process the entries for all entrants in the recs collection
        Dim entRecs As New List(Of clsEntrant)
        Dim addEnt As Boolean
        Dim totEntries As Integer
        Dim entCtr As Integer
        Dim entSqCtr As Integer
        ' Entrants are told apart by SortName, case-insensitively.
        For Each rec In recs
            addEnt = True
            For Each eRec In entRecs
                If rec.entrant.SortName = eRec.SortName Then
                    addEnt = False
                    Exit For
                End If
            Next
            If addEnt Then entRecs.Add(rec.entrant)
        Next
        'we now have a list of the entrants that have entries in this section

        If seqSpec.Substring(2, 1) = 4 Then
            If entRecs.Count > 1 Then
                Dim entForm As New frmResequence
                entForm.lblCaption.Text = "Set the entrant order"
                entForm.setFromCollection(entRecs)
                If entForm.ShowDialog() = DialogResult.OK _
                Then entForm.getFromList(entRecs)
            End If
        ElseIf seqSpec.Substring(2, 1) = 1 Then
            randomiseEntrants(entRecs)
        Else
            If seqSpec.Substring(2, 1) = 2 Then clsEntrant.setSortKey(cskID)
            If seqSpec.Substring(2, 1) = 3 Then clsEntrant.setSortKey(cskName)
            entRecs.Sort()
        End If
        'entRecs is now sorted in the order the entrants are to be shown, for this special case

        'process the entry sequence for all entries from each entrant
        '(clubRecs is in the correct ent sequence for all the club entries,
        'but we need to re-sequence the club entries to be in the right ent 
        'sort sequence...
        totEntries = 0
        ' Each entrant's entries are those of its own list for the current medium and class that
        ' recs holds (one half of an interclub break may hold only some), ordered in a list of
        ' their own.
        Dim entLists As New List(Of List(Of clsEntry))
        For Each eRec In entRecs
            'find out if the entrant has entries in this medium and class
            Dim entryList As List(Of clsEntry) = getEntryList(eRec)
            If entryList IsNot Nothing Then
                'there are entries
                entryList = entryList.Intersect(recs).ToList()
                setEntrySequence(entryList, CStr(eRec.ShortName))
                totEntries += entryList.Count
            End If
            entLists.Add(entryList)
        Next
        'now fetch all the entries in entrant sequence to create the club sequence
        entCtr = 0
        entSqCtr = 0
        recs.Clear()
        Dim entries As List(Of clsEntry)
        While totEntries > 0
            '... we need to get all this entrant's entries (if any) in the order appropriate for this club
            entries = entLists(entCtr)
            If entries IsNot Nothing AndAlso entSqCtr < entries.Count Then
                recs.Add(entries(entSqCtr))
                totEntries -= 1
            End If
            ' Same round-robin or grouped choice as for clubs, driven by the entrant pattern
            ' digit.
            If seqSpec.Substring(3, 1) = 0 Then
                entCtr += 1
                If entCtr = entRecs.Count Then
                    entCtr = 0
                    entSqCtr += 1
                End If
            Else
                entSqCtr += 1
                If entSqCtr = entries.Count Then
                    entSqCtr = 0
                    entCtr += 1
                End If
            End If
        End While
        setEntrySeqNos(recs)
    End Sub

    ''' <summary>
    ''' Find an entrant entry list
    ''' </summary>
    ''' <param name="ent"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getEntryList(ByVal ent As clsEntrant) As List(Of clsEntry)

        ' Nothing means the entrant has no such medium, class or entries; callers must check.
        Dim medCls As clsMedium = ent.findMedium(currMedium.Name)
        If medCls IsNot Nothing Then
            Dim cls As clsClass = medCls.findClass(currClass.Name)
            If cls IsNot Nothing AndAlso cls.EntryList.Count > 0 _
            Then Return cls.EntryList
        End If
        Return Nothing

    End Function

    ''' <summary>
    ''' Set the internal sequence for all entries in the list
    ''' </summary>
    ''' <param name="recs"></param>
    ''' <remarks></remarks>
    Private Sub setEntrySequence(ByRef recs As List(Of clsEntry), Optional ByVal entName As String = "")

        ' Lists of zero or one entry are left as they are, including their SeqNo values.
        If recs.Count > 1 Then
            Select Case seqSpec.Substring(4, 1)
                Case 0
                    randomiseEntries(recs)
                Case 1
                    clsEntry.setSortKey(cskID)
                    recs.Sort()
                    setEntrySeqNos(recs)
                Case 2
                    ' Existing numbering becomes the starting order if any entry has one;
                    ' otherwise ID order.
                    Dim key As Int16 = cskID
                    For Each entry In recs
                        If entry.SeqNo > 0 Then
                            key = cskSeqNo
                            Exit For
                        End If
                    Next
                    clsEntry.setSortKey(key)
                    recs.Sort()
                    ' Shown as dialogs, as the other methods below are, so that a caller that is
                    ' itself a dialog (the Presenter's sequence warning) is not left waiting.
                    Dim method As New frmSeqMethod
                    method.ShowDialog()
                    Select Case method.method
                        Case "K" 'keyboard sequencing
                            Dim keyboard As New frmSetEntrySequence
                            With keyboard
                                .entries = recs
                                .lblTitle.Text = currClass.Name & " " & currMedium.Name
                                .ShowDialog()
                            End With
                        Case "D" 'drag-and-drop sequencing
                            Dim seq As New frmResequence
                            With seq
                                .lblCaption.Text = "Set the Entry order" & IIf(entName = "", "", " for " & entName)
                                .setFromEntryList(recs, currMedium.isPDI)
                                mainForm.Visible = False
                                .ShowDialog()
                                mainForm.Visible = True
                                ' The order is read back whatever the dialog result.
                                .getFromEntryList(recs)
                            End With
                        Case "L" 'lightbox sequencing
                            Dim lightbox As New frmLightboxSorter
                            With lightbox
                                .imageSet = recs
                                lightbox.ShowDialog()
                            End With
                        Case "X" 'do nothing
                    End Select
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Numbers run 1, 2, 3... in list order, overwriting earlier values.
    ''' </summary>
    Private Sub setEntrySeqNos(ByVal eList As List(Of clsEntry))
        Dim ctr As Integer = 1
        For Each entry In eList
            entry.SeqNo = ctr
            ctr += 1
        Next
    End Sub

End Module

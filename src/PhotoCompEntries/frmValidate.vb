' Checks the current competition, its media, classes, entrants and entries, and lists each problem
' found as a grid row with a suggested action. validateComp is the single entry point: it clears
' the grid, runs the competition-level checks, then checkEntrants (which calls checkPortfolioEntry
' and checkEntry), then checkInterclub. Each row carries a repair routine and its target, so
' clicking a row's cell runs that routine and then revalidates from scratch. The check routines
' share currEntrant, currMedium and currClass, which they set as they walk the data, and
' errEntrant, clsID and checkEntry read them, so those helpers give correct text only while the
' walk has them set. Option Compare Text makes every = and <> string test below case-insensitive.
Option Compare Text
Public Class frmValidate
    ''' <summary>
    ''' Every repair routine takes one Object target, so any of them can be stored with whatever it
    ''' should act on.
    ''' </summary>
    Private Delegate Sub errorHandler(target As Object)
    ''' <summary>
    ''' Pairs a repair routine with its target; setError stores it both in errorItems and in the
    ''' grid row's Tag. handler is held as Object and converted back to errorHandler when the row is
    ''' clicked.
    ''' </summary>
    Private Structure errorElement
        Public handler As Object
        Public target As Object
    End Structure
    ''' <summary>
    ''' Holds either an entrant or a clsValClub in entOrClub, plus the class where the issue was
    ''' found, for showEntrantEntry and showClubEntrants.
    ''' </summary>
    Private Structure entError
        Public entOrClub As Object
        Public entClass As clsClass
    End Structure
    ''' <summary>
    ''' Holds one element per reported issue. It is cleared with the grid on each run, and its Count
    ''' decides whether the "No errors found" row is added.
    ''' </summary>
    Private errorItems As New Collection
    Private Sub frmValidate_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        validateComp()
    End Sub

    ''' <summary>
    ''' The checkbox controls whether unacknowledged entries are reported, so the whole list is
    ''' rebuilt.
    ''' </summary>
    Private Sub chkAck_CheckedChanged(sender As Object, e As EventArgs) Handles chkAck.CheckedChanged
        validateComp()
    End Sub

    Private Sub dgvIssues_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvIssues.CellContentClick
        ' Header-row clicks give RowIndex -1 and those rows have no Tag.
        If e.RowIndex < 0 Then Exit Sub
        ' setError sets the Tag on every row it adds, so each data row carries an errorElement.
        Dim issue As errorElement = dgvIssues.Rows(e.RowIndex).Tag
        Dim eh As errorHandler = issue.handler
        ' The "no entries" row is added with no handler, so clicking it does nothing and does not
        ' revalidate.
        If eh IsNot Nothing Then
            eh.Invoke(issue.target)
            ' Rebuilding the list after a repair drops issues that were fixed and shows any new
            ' ones the repair caused.
            validateComp()
        End If
    End Sub
    Private Sub validateComp()
        Try
            ' Finally re-enables the form on every exit path, including the early Exit Sub below.
            Me.Enabled = False  '2018.01.15 Disable control to force completion or exit
            dgvIssues.Rows.Clear()
            errorItems.Clear()
            ' #1/1/1900# is used throughout as the "not set" date value.
            If currComp.CompDate = #1/1/1900# Then
                setError(AddressOf showCompData, currComp, "The competition has no date", "Add the date")
            End If
            ' hasEntries becomes True only when at least one non-portfolio class of the medium has
            ' entries. Portfolio classes are neither flagged as empty nor counted. A medium
            ' holding one empty class and one portfolio class therefore produces two rows: delete
            ' the class and delete the medium.
            For Each med In currComp.MediumList
                Dim hasEntries As Boolean = False
                For Each cls In med.ClassList
                    If Not cls.isPortfolio Then
                        If cls.compEntries.Count = 0 Then
                            setError(AddressOf deleteElement, cls, "The " & med.Name & " " & cls.Name _
                                    & " class has no entries", "Delete it")
                        Else
                            hasEntries = True
                        End If
                    End If
                    ' This changes the competition data during validation by clamping MaxClasses
                    ' to the number of classes. For example, MaxClasses 3 with 2 classes becomes
                    ' 2.
                    If med.MaxClasses > med.ClassList.Count Then
                        med.MaxClasses = med.ClassList.Count
                    End If
                Next
                If hasEntries Then
                    ' The image folder is checked only for PDI media that actually have entries.
                    If med.isPDI And Not FileIO.FileSystem.DirectoryExists(currComp.ImageFolder) Then
                        setError(AddressOf showMediumData, med, "The folder specified for PDI images does not exists", "Locate the image folder")
                    End If
                Else
                    setError(AddressOf deleteElement, med, "The " & med.Name & " medium has no classes", "Delete it")
                End If
            Next
            ' Entrant checks run only when the competition has at least one entry. Otherwise a
            ' single row with no handler is shown.
            If currComp.hasEntry Then
                checkEntrants()
                If currComp.IsInterclub Then
                    checkInterclub()
                End If
                ' "No errors found" is based on errorItems after all checks. Its handler,
                ' nullError, does nothing, so clicking the row only revalidates.
                If errorItems.Count = 0 Then
                    setError(AddressOf nullError, Nothing, "No errors found")
                End If
            Else
                setError(Nothing, Nothing, "The competition has no entries")
            End If
        Catch ex As Exception
            ' An exception whose message begins with the DataGridView "No row can be added" text
            ' ends the run quietly. Any other exception is rethrown after Finally runs.
            If Not ex.Message.StartsWith("No row can be added to a DataGridView") Then
                Throw
            Else
                Exit Sub  '2019/01/07 Fix apparent bug - form had vanished
            End If
        Finally
            ' resizeToList runs on every exit path, including the early exit and a rethrow.
            resizeToList(Me, 0)
            Me.Enabled = True  '2017.10.01
        End Try
    End Sub
    ''' <summary>
    ''' The loop variable currEntrant is not declared here, so the loop updates the shared variable
    ''' that errEntrant, clsID-based messages and checkEntry read. aEntrant refers to the same
    ''' object.
    ''' </summary>
    Private Sub checkEntrants()
        For Each currEntrant In currEntrantList
            Dim aEntrant = currEntrant
            ' memberListEntry is refreshed on every run by matching ShortName. It is Nothing for
            ' non-members, and the member and default-class checks below depend on it.
            aEntrant.memberListEntry = membersList.Find(Function(m) m.ShortName = aEntrant.ShortName)
            If aEntrant.hasEntry Then
                If aEntrant.ClubName = "None" And currComp.IsInterclub Then
                    setError(AddressOf showEntrantData, currEntrant, "Unknown club for " & aEntrant.ShortName, "Add it")
                End If
                ' In members-only competitions an entrant must be in the members list. A listed
                ' member must also have the home club name and, when optWarnIfUnpaid is set, be
                ' paid up.
                If currComp.IsMembersOnly Then
                    If aEntrant.memberListEntry Is Nothing Then
                        setError(AddressOf showEntrantData, currEntrant, aEntrant.ShortName & " is not shown as a member", "Mark as a member or delete their entry")
                    Else
                        If aEntrant.ClubName <> optHomeClubName Then
                            setError(AddressOf showEntrantData, currEntrant, aEntrant.ShortName & " is a member of this club but their club is shown as " & aEntrant.ClubName, "Change their club or delete their entry")
                        End If
                        If optWarnIfUnpaid And Not aEntrant.IsPaidUp Then
                            setError(AddressOf showEntrantData, currEntrant, aEntrant.ShortName & " is not a paid up member", "Mark as 'Paid up' or delete entry")
                        End If
                    End If
                End If
                ' The acknowledgement check applies only while chkAck is ticked.
                If chkAck.Checked And aEntrant.AcknowledgedOn = #1/1/1900# Then  '2018.01.20
                    setError(AddressOf sendAcknowledgement, currEntrant, aEntrant.ShortName & " - entry has not been acknowledged", "Send acknowlegement")
                End If
                ' A maximum of 0 means no limit; the medium and class limits below follow the same
                ' rule. For example, 7 entries against a competition MaxEntries of 6 raises one
                ' row.
                If currComp.MaxEntries > 0 Then
                    If currEntrant.entries.Count > currComp.MaxEntries Then
                        ' errEntrant records the shared currEntrant and currClass as they stand at
                        ' this call.
                        setError(AddressOf showEntrantEntry, errEntrant,
                             currEntrant.ShortName & " has " & setPlural(currEntrant.entries.Count, "entry", "entries", True, False) & " but the maximum for the competition is " &
                             currComp.MaxEntries, "Choose entry(s) to delete")
                    End If
                End If
                For Each currMedium In aEntrant.MediumList
                    ' compMedium is the competition medium that this entrant medium belongs to,
                    ' and its limits are the ones applied.
                    Dim compMedium As clsMedium = currMedium.compMedium
                    If compMedium.MaxClasses > 0 Then
                        If currMedium.ClassList.Count > compMedium.MaxClasses Then
                            setError(AddressOf showEntrantEntry, errEntrant,
                                 aEntrant.ShortName & " has entered too many classes", "Change classes or delete entries")
                        End If
                    End If
                    If compMedium.MaxEntries > 0 Then
                        If currMedium.EntryCount > compMedium.MaxEntries Then
                            setError(AddressOf showEntrantEntry, errEntrant,
                                 aEntrant.ShortName & " has " & setPlural(currMedium.EntryCount, "entry", "entries", True, False) & " in " & compMedium.Name &
                                " but the medium maximum is " & compMedium.MaxEntries, "Choose entry(s) to delete")
                        End If
                    End If
                    ' Portfolio media get the matching-entry-count check before their classes are
                    ' walked.
                    If currMedium.compMedium.IsPortfolio Then
                        checkPortfolioEntry(currMedium)
                    End If
                    ' An index loop is used because empty classes are removed from the entrant's
                    ' own ClassList during the walk, and idx advances only when nothing was
                    ' removed. For example, with classes [A (0 entries), B (2)], A is removed at
                    ' idx 0, B moves to idx 0 and is checked, then idx becomes 1 and the loop
                    ' ends.
                    Dim idx As Integer = 0
                    While idx < currMedium.ClassList.Count
                        ' currClass is shared and is read by clsID, errEntrant and checkEntry's
                        ' file-type test.
                        currClass = currMedium.ClassList(idx)
                        If currClass.EntryList.Count = 0 Then
                            currMedium.ClassList.RemoveAt(idx)
                        Else
                            idx += 1
                            With currClass
                                If .compClass.MaxEntries > 0 Then
                                    If .EntryList.Count > .compClass.MaxEntries Then
                                        setError(AddressOf showEntrantEntry, errEntrant,
                                             currEntrant.ShortName & " has " & setPlural(.EntryList.Count, "entry", "entries", True, False) & clsID() & " but the class maximum is " &
                                             .compClass.MaxEntries, "Choose entry(s) to delete")
                                    End If
                                End If
                                If Not currMedium.compMedium.IsPortfolio Then
                                    If currComp.IsMembersOnly Then
                                        ' The default-class check applies only to non-portfolio
                                        ' media in members-only competitions where the medium
                                        ' allows a single class, and only for entrants who have a
                                        ' member record.
                                        If currMedium.compMedium.MaxClasses = 1 Then
                                            If currEntrant.memberListEntry IsNot Nothing Then  '2018.01.24
                                                ' A mismatch is reported only when the default class
                                                ' is also among this entrant's classes. For example,
                                                ' with default "Open" and entries in both Open and
                                                ' Advanced, the Advanced class is flagged; with
                                                ' entries only in Advanced, nothing is reported.
                                                Dim defaultClass As String = currEntrant.memberListEntry.defaultClass(currMedium)
                                                Dim hasClass As Boolean = False
                                                For Each cls In currMedium.ClassList
                                                    If cls.Name = defaultClass Then hasClass = True
                                                Next
                                                If hasClass AndAlso .Name <> defaultClass AndAlso .EntryList.Count > 0 Then
                                                    setError(AddressOf showEntrantEntry, errEntrant, currEntrant.ShortName & " has entered " & .Name & " but their membership record shows they should enter " &
                                                                     defaultClass, "Change entry class or member details")
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                                ' Entries in portfolio classes are skipped, so checkEntry sees
                                ' only ordinary entries.
                                For Each entry In .EntryList
                                    If Not entry.compClass.isPortfolio Then
                                        checkEntry(entry)
                                    End If
                                Next
                            End With
                        End If
                    End While
                Next
            Else
                setError(AddressOf showEntrantEntry, errEntrant, aEntrant.ShortName & " has no entries ", "Adjust the entry")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Any exception raised while checking one entry is shown in a message box, and validation then
    ''' continues with the next entry.
    ''' </summary>
    Private Sub checkEntry(er As clsEntry)
        Try
            Dim e As clsEntry = er
            ' An entry is treated as an image when its medium is PDI, or when the medium allows
            ' both and a file name is given. Every other entry is treated as a print, which needs
            ' a text and a received date.
            If e.compClass.medium.isPDI OrElse (e.compClass.medium.IsBoth AndAlso e.ImageFileName <> "") Then
                If e.ImageFileName = "" Then setError(AddressOf showEntryData, er, "Missing image file for entry " & e.ID & " for " & e.entrant.ShortName, "Add image")
                If e.ImageFileName <> "" AndAlso Not FileIO.FileSystem.FileExists(e.imageFilePath) Then
                    setError(AddressOf showEntryData, er, e.entrant.ShortName & "'s image file " & e.ImageFileName & " does not exist", "Find image")
                End If
                ' The file-type test uses the shared currClass, which checkEntrants has set to the
                ' class it is walking.
                If Not isValidFileType(e.ImageFileName, currClass.ValidFileTypes) Then
                    setError(AddressOf showEntryData, er, IO.Path.GetExtension(er.ImageFileName) & " files are not allowed in the " & clsID(), "Update or delete the entry")
                End If
            Else
                If e.ImageFileName <> "" Then
                    ' currEntrant is the shared entrant, and it matches the entry's own entrant
                    ' when this is called from checkEntrants.
                    setError(AddressOf showEntryData, er, currEntrant.ShortName & " " & Chr(34) & e.Text & Chr(34) &
                             " : non-PDI entry has image file - in wrong medium?", "Check entry")
                End If
                If e.Text = "" Then
                    setError(AddressOf showEntryData, er, currEntrant.ShortName & " : entry must have a title or a description", "Add title or description")
                End If
                If e.ImageReceivedDate = #1/1/1900# Then setError(AddressOf showEntryData, er, currEntrant.ShortName & " " & Chr(34) & e.Text & Chr(34) &
                             " :  print not shown as received", "Tick or delete entry")
            End If
            If e.entryClass.Name = "Unknown" Then
                setError(AddressOf showEntryData, er, currEntrant.ShortName & " : unknown class", "Change class or delete entry")
            End If
            If e.entrant.ShortName = "" Then
                setError(AddressOf showEntryData, er, "No entrant name", "Add the name or delete entry")
            End If
            ' This writes to the entry during validation, and the forced False feeds the two title
            ' checks below.
            If Not e.compClass.TitlesPermitted Then
                e.TextIsTitle = False  'Set false pre 4.4.90 entries
            End If
            ' When titles are required, a row is raised unless the text is non-empty and marked as
            ' a title.
            If (e.compClass.TitlesRequired) And
                        (e.Text = "" Or
                            Not e.TextIsTitle) Then
                setError(AddressOf showEntryData, er, currEntrant.ShortName & " : entry must have a title", "Add title")
            End If
            ' Both sides are lower-cased because String.Contains is not affected by Option Compare
            ' Text. For example, with LastName "Smith", the title "Smithfield Market" is flagged.
            If (e.TextIsTitle AndAlso e.Text.ToLower.Contains(e.entrant.LastName.ToLower)) Then
                setError(AddressOf showEntryData, er, currEntrant.ShortName & " : " & Chr(34) & e.Text & Chr(34) &
                             " contains the entrant's last name", "Edit title")
            End If
        Catch ex As Exception
            Dim msg As String = "Null entry"
            If er IsNot Nothing Then
                msg = "Error validating " & er.ID & " for " & er.EntrantID
            End If
            MsgBox(msg & ": " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Counts the non-portfolio classes this entrant entered in a portfolio medium and takes the
    ''' first one as the reference. Every other entered class must have the same number of entries
    ''' as the reference. For example, 3 entries in the first class and 2 in another flags the other
    ''' class.
    ''' </summary>
    Private Function checkPortfolioEntry(med As clsMedium) As Boolean
        Dim ok As Boolean
        Dim xCls As clsClass = Nothing
        Dim NbrClasses As Integer = 0
        For Each cls In med.ClassList
            If Not cls.isPortfolio Then
                If xCls Is Nothing Then xCls = cls
                NbrClasses += 1
            End If
        Next
        If xCls IsNot Nothing Then
            ' The count is compared with the total number of classes in the competition medium.
            If NbrClasses <> med.compMedium.ClassList.Count Then
                setError(AddressOf showEntrantEntry, errEntrant, currEntrant.ShortName & " has entered too few portfolio classes in " & med.Name, "Addjust the portfolio entry")
            End If
            For Each aClass In med.ClassList
                If Not aClass.isPortfolio Then
                    If aClass.EntryList.Count <> xCls.EntryList.Count Then
                        Dim e As New entError
                        e.entOrClub = currEntrant
                        e.entClass = currClass
                        setError(AddressOf showEntrantEntry, e, currEntrant.ShortName & " has entered the wrong number of portfolio entries in the " &
                                 aClass.Name & " class",
                         "Add an entry to this class or delete the round from all classes")
                    End If
                End If
            Next
        End If
        Return ok
    End Function
    ''' <summary>
    ''' For each competition class, groups the entrants who have entries in it by club name, then
    ''' checks per-club limits and whether all clubs have the same entry count. currMedium and
    ''' currClass are set so clsID names the class being checked.
    ''' </summary>
    Private Sub checkInterclub()
        For Each med In currComp.MediumList
            For Each cls In med.ClassList
                currMedium = med
                currClass = cls

                ' valClubs is rebuilt for each class, with clubs added in the order they are first
                ' found.
                Dim valClubs As New List(Of clsValClub)
                For Each anEntrant In currEntrantList
                    Dim e = anEntrant
                    Dim aMedium As clsMedium = e.findMedium(med.Name)
                    If aMedium IsNot Nothing Then
                        Dim aClass As clsClass = aMedium.findClass(cls.Name)
                        If aClass IsNot Nothing AndAlso aClass.hasEntry Then
                            ' Club names are matched case-insensitively because of Option Compare
                            ' Text.
                            Dim vc As clsValClub = valClubs.Find(Function(c) c.name = e.ClubName)
                            If vc Is Nothing Then
                                vc = New clsValClub(e.ClubName)
                                valClubs.Add(vc)
                            End If
                            vc.entrantList.Add(e)
                        End If
                    End If
                Next

                For Each club In valClubs
                    ' Clubs with no entries in this class are not checked. A maximum of 0 means no limit.
                    If club.entries(cls) > 0 Then
                        Dim CE As New entError
                        CE.entOrClub = club
                        CE.entClass = cls
                        ' A maximum of 0 means no limit. The minimum needs no such guard, because
                        ' a minimum of 0 can never be undershot.
                        If cls.MaxClubEntries > 0 AndAlso club.entries(cls) > cls.MaxClubEntries Then
                            setError(AddressOf showClubEntrants, CE,
                                     club.name & " has " & setPlural(club.entries(cls), "entry", "entries", True, False) & " in " & clsID() &
                         " but the class maximum is " & cls.MaxClubEntries, "Choose entries to delete")
                        End If
                        If club.entries(cls) < cls.MinClubEntries Then
                            setError(AddressOf showClubEntrants, CE,
                                 club.name & " has " & setPlural(club.entries(cls), "entry", "entries", True, False) & " in " & clsID() &
                     " but the class minimum is " & cls.MinClubEntries, "Choose entries to delete")
                        End If
                        ' entrants counts club members with at least one entry in the class, while
                        ' entries sums their entries. For example, two members with 2 and 3
                        ' entries give entrants 2 and entries 5.
                        If cls.MaxClubEntrants > 0 AndAlso club.entrants(cls) > cls.MaxClubEntrants Then
                            setError(AddressOf showClubEntrants, CE,
                                     club.name & " has entries from " & setPlural(club.entrants(cls), "entrant", "", True, False) & " in " & clsID() &
                         " but the class maximum is " & cls.MaxClubEntrants, "Choose entries to delete")
                        End If
                        If club.entrants(cls) < cls.MinClubEntrants Then
                            setError(AddressOf showClubEntrants, CE,
                                 club.name & " has entries from " & setPlural(club.entrants(cls), "entrant", "", True, False) & " in " & clsID() &
                         " but the class minimum is " & cls.MinClubEntrants, "Choose entries to delete")
                        End If
                    End If
                Next
                ' Each club is compared with the first club, and only the first mismatch is
                ' reported per class. For example, with counts [4, 4, 3, 2] only the third club is
                ' named.
                For i = 1 To valClubs.Count - 1
                    If valClubs(i).entries(cls) <> valClubs(0).entries(cls) Then
                        setError(AddressOf showAllEntries, Nothing, valClubs(i).name & " has a different number of entries", "Check")
                        Exit For
                    End If
                Next
            Next
        Next
    End Sub
    ''' <summary>
    ''' Holds one club's entrants for a single class check. Counts are computed on each read by
    ''' finding each entrant's medium and class by name.
    ''' </summary>
    Private Class clsValClub
        Public Property name As String
        Public ReadOnly Property entrantList As New List(Of clsEntrant)
        ''' <summary>
        ''' Because this is the default property, club(cls) returns the club's entry count in that
        ''' class.
        ''' </summary>
        Default Public ReadOnly Property entries(cls As clsClass) As Integer
            Get
                Return count(cls, False)
            End Get
        End Property
        Public ReadOnly Property entrants(cls As clsClass) As Integer
            Get
                Return count(cls, True)
            End Get
        End Property
        Public Sub New(name As String)
            Me.name = name
        End Sub
        ''' <summary>
        ''' When the entries parameter is True, each entrant with entries in the class adds 1,
        ''' giving a head count. When it is False, their entry counts are summed. Entrants without
        ''' the medium or class add nothing.
        ''' </summary>
        Private Function count(cls As clsClass, entries As Boolean) As Integer
            Dim cnt As Integer = 0
            For Each entrant In Me.entrantList
                Dim currMedium = entrant.findMedium(cls.medium.Name)
                If currMedium IsNot Nothing Then
                    Dim aClass = currMedium.findClass(cls.Name)
                    If aClass IsNot Nothing AndAlso aClass.EntryList.Count > 0 Then
                        If entries Then
                            cnt += 1
                        Else
                            cnt += aClass.EntryList.Count
                        End If
                    End If
                End If
            Next
            Return cnt
        End Function
    End Class
    ''' <summary>
    ''' Records the shared currEntrant and currClass at the moment of the call, for handlers that
    ''' open the entrant's entries.
    ''' </summary>
    Private Function errEntrant() As entError
        Dim thisEntrant As New entError
        thisEntrant.entOrClub = currEntrant
        thisEntrant.entClass = currClass
        Return thisEntrant
    End Function
    ''' <summary>
    ''' Reads the shared currMedium and currClass, so both must be set before it is called. The
    ''' result begins with a space so it can be appended directly.
    ''' </summary>
    Private Function clsID() As String
        Return " in the " & currMedium.Name & " " & currClass.Name & " class"
    End Function
    ''' <summary>
    ''' Rows.Add returns the new row's index, which is used to fetch the row. Each issue adds
    ''' exactly one grid row and one errorItems element.
    ''' </summary>
    Private Sub setError(handler As errorHandler, target As Object, issue As String,
                         Optional Action As String = "")
        Dim row As DataGridViewRow = dgvIssues.Rows(dgvIssues.Rows.Add)
        row.Cells!colIssue.Value = issue
        row.Cells!colAction.Value = Action
        Dim e As New errorElement
        e.handler = handler
        e.target = target
        errorItems.Add(e)
        row.Tag = e
    End Sub
    Private Sub showCompData(target As Object)
        Dim d As String = InputBox("Enter the competition date", appTitle,
                                   Format(Today, "d-mmm-yy"))
        ' A blank or cancelled input leaves the date unchanged, and only input that passes
        ' isInvalid is stored.
        If d <> "" Then
            If Not isInvalid(d, "The date", True, False, True, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False) Then
                currComp.CompDate = parseDate(d, False)
            End If
        End If
    End Sub
    Private Sub showMediumData(target As Object)
        ' The target is not used; the chosen folder becomes the competition's image folder.
        currComp.ImageFolder = getFolder("Select the image folder", False, "")
    End Sub
    Private Sub sendAcknowledgement(target As Object)
        ' Recorded as the download records it, so the entrant leaves the list and is not sent it again.
        CType(target, clsEntrant).AcknowledgedOn = Now
        sendBatchEmails("acknowledgement", Nothing, "", "", Nothing, "", target, Nothing)
    End Sub
    Private Sub showEntryData(target As Object)
        Dim ent As New frmEntry
        ent.entryRecord = target
        showForm(ent, True)
    End Sub
    ''' <summary>
    ''' Expects an entError and opens the entry form on its entrant.
    ''' </summary>
    Private Sub showEntrantEntry(target As Object)
        Dim frm As New frmEntry
        frm.entrant = CType(target, entError).entOrClub
        showForm(frm, True)
    End Sub
    Private Sub showEntrantData(target As Object)
        Dim ent As New frmUpdateEntrant
        ent.entrant = target
        showForm(ent, True)
    End Sub
    ''' <summary>
    ''' Sets the shared currClass to the class where the club issue was found before opening the
    ''' club form. .entOrClub is a clsValClub, read late-bound for its name.
    ''' </summary>
    Private Sub showClubEntrants(target As Object)
        With CType(target, entError)
            Dim clubEntrant As New frmEditClubEntrants
            clubEntrant.clubname = .entOrClub.name
            currClass = .entClass
            showForm(clubEntrant, True)
        End With
    End Sub
    ''' <summary>
    ''' Default classes are stored as "medium|class" strings. Answering Yes removes any default for
    ''' the entry's medium and adds the entry's own class, so "Print|Open" becomes "Print|Advanced".
    ''' Answering No opens the entry instead, and the entry list is shown either way.
    ''' </summary>
    Private Sub showClassMismatch(target As Object)
        If MsgBox("Do you want to amend the member's record?",
            MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
            With CType(target, clsEntry)
                Dim defaultClasses As List(Of String) = .entrant.memberListEntry.DefaultClasses
                defaultClasses.RemoveAll(Function(d) d.Split("|"c)(0) = .entryClass.medium.Name)
                defaultClasses.Add(.entryClass.medium.Name & "|" & .entryClass.Name)
            End With
        Else
            showEntryData(target)
        End If
        showForm(New frmViewEntries, True)
    End Sub
    Private Sub showAllEntries(target As Object)
        showForm(New frmViewEntries, True)
    End Sub
    ''' <summary>
    ''' A medium is removed from the competition and a class from its own medium. Any other target
    ''' is deleted through a late-bound delete call.
    ''' </summary>
    Private Sub deleteElement(target As Object)
        If TypeOf target Is clsMedium Then
            currComp.MediumList.Remove(target)
        ElseIf TypeOf target Is clsClass Then
            CType(target, clsClass).medium.ClassList.Remove(target)
        Else
            target.delete()
        End If
    End Sub
    ''' <summary>
    ''' Does nothing; it gives the "No errors found" row a handler so that clicking it triggers
    ''' revalidation.
    ''' </summary>
    Private Sub nullError(target As Object)

    End Sub


    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click

        Me.Close() '2021.06.19
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub


End Class

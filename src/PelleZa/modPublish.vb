' Builds the list of records a report prints and fills the shared selectedData list, then sets
' currentDictionary to match the report's data type. selectData resets selectedData, loads the
' per-level selection types and branches on currSpec.DataType. Club and group reports first gather
' entrants into aggregate objects and filter them with recordSelected. Entrant and entry reports
' filter on the Y/N flags of currUPEselType, and the awarded report makes one record per award.
' The sequence combo boxes on the selection forms feed the shared sortKeys lists, read through
' _baseGroup, which setSequenceCombos must set first. Option Compare Text makes every string =
' test here case-insensitive.
Option Compare Text

Imports System.Runtime.CompilerServices
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32

Module modPublish
    ''' <summary>
    ''' Replaced on every selectData call, after the records are chosen, with the element dictionary
    ''' for the current data type.
    ''' </summary>
    Friend currentDictionary As Dictionary(Of String, locateField)
    ' A list of Object sorts through each record's own (generic) CompareTo, called late-bound.
    Friend selectedData As New List(Of Object)

    ''' <summary>
    ''' The same literal fills the combo boxes and is tested in setEntrySortKeyFromCombo and
    ''' getsortKeyValue, so the item and its matching test cannot drift apart.
    ''' </summary>
    Friend Const cMedClassLit As String = "Medium/Class"

    Friend Sub selectData()
        selectedData.Clear()
        ' This must run before the branch below, because the club, package and group branches read
        ' uesClubSchool, uesPackage and uesGroup.
        setUES()
        Select Case currSpec.DataType
            Case "S" ' clubs and schools
                makeClublist(currEntrantList)
            Case "P" 'packages
                selectPackages(currPackageList)
            Case "G" 'report of group members 
                ' The group branch replaces selectedData with a new list instead of filling the
                ' cleared one.
                selectedData = makeGroupList(currEntrantList)
            Case "E" ' report of entrants
                ' The entrant and entry branches filter on the flags of currUPEselType, not on the
                ' per-level selection types set above, and their True/False result is ignored
                ' here.
                selectEntrants()
            Case "Y"   ' report of entries in To Print Var order
                selectEntries()
            Case "A" 'report of awarded entries 
                SelectAwarded()
        End Select
        currentDictionary = getElemDictionary(currSpec.DataType)
    End Sub
    ''' <summary>
    ''' The selection types of the current layout, by type. A layout that has none for a level (no
    ''' criteria were set) gets a blank one, which selects every record.
    ''' </summary>
    Private Sub setUES()
        ' If() returns the new blank object only when Find returns Nothing, and the Type test is
        ' case-insensitive.
        uesClubSchool = If(currSpec.UPESelTypeList.Find(Function(u) u.Type = "Club/School"), New clsUPESelType(currSpec))
        uesPackage = If(currSpec.UPESelTypeList.Find(Function(u) u.Type = "Package"), New clsUPESelType(currSpec))
        uesGroup = If(currSpec.UPESelTypeList.Find(Function(u) u.Type = "Group"), New clsUPESelType(currSpec))
    End Sub
    Private Sub makeClublist(ByVal eList As List(Of clsEntrant))
        Dim clublist As New List(Of clsUEClub)
        For Each e In eList
            ' This writes "None" back onto the entrant itself, so every entrant without a club is
            ' gathered into one club named "None".
            If e.ClubName = "" Then
                e.ClubName = "None"
            End If
            ' The name match is case-insensitive, so entrants with "Camera Club" and "camera club"
            ' share one club, named by whichever entrant came first.
            Dim club = clublist.Find(Function(c) c.Name = e.ClubName)
            If club Is Nothing Then
                club = New clsUEClub
                club.Name = e.ClubName

                clublist.Add(club)
            End If
            club.Elist.Add(e)
        Next


        For Each club In clublist
            If recordSelected(club, uesClubSchool) Then  'send the election type and the club object to the recordselected routine.  It returns true or false as to club selection 
                selectedData.Add(club)
            End If
            ' Totals are recalculated for every club, whether or not it was selected.
            club.recalcTotals()
        Next
        selectedData.Sort(Function(a, b) a.CompareTo(b))
    End Sub
    Private Sub selectPackages(ByVal pkgList As List(Of clsPackage))
        For Each pkg In pkgList
            If recordSelected(pkg, uesPackage) Then
                selectedData.Add(pkg)
            End If
        Next
        ' setSortKey is called on the class, not on one package, so the country-then-name order
        ' set here applies to every package comparison in the sort below.
        clsPackage.setSortKey(cskCountry, cskName)
        selectedData.Sort(Function(a, b) a.CompareTo(b))

    End Sub
    Private Function makeGroupList(ByVal eList As List(Of clsEntrant)) As List(Of Object)
        Dim groupList As New List(Of clsUEGroup)
        For Each e In eList
            If e.IsGroupOwner Or e.IsGroupMember Then
                ' Owners and members are grouped by the entrant's own Email, so a member joins the
                ' owner's group only when the two share the same address.
                Dim ownerEmail = e.Email
                Dim group = groupList.Find(Function(g) g.OwnerID = ownerEmail)
                If group Is Nothing Then
                    'create new group object.
                    group = New clsUEGroup
                    group.OwnerID = e.Email
                    groupList.Add(group)
                End If
                If e.IsGroupOwner Then
                    ' The owner goes to the front, so Elist(0) is the owner whatever order the
                    ' entrants come in. A group whose owner never appears keeps Owner as Nothing.
                    group.Elist.Insert(0, e)
                    group.Owner = e
                Else
                    group.Elist.Add(e)
                End If
            End If
        Next
        'now select the groups  
        makeGroupList = New List(Of Object)
        For Each g In groupList
            If recordSelected(g, uesGroup) Then
                makeGroupList.Add(g)
            End If
            g.recalcTotals()
        Next
        makeGroupList.Sort(Function(a, b) a.CompareTo(b))
    End Function
    ''' <summary>
    ''' The result starts True and becomes False only when a criterion with IsOr False fails, which
    ''' ends the loop. Example with criteria A (and), B (or), C (and): A passes, B fails and C
    ''' passes gives True, and a failing C gives False. An empty criteria list selects the record.
    ''' </summary>
    Private Function recordSelected(ByVal record As Object, ByVal ues As clsUPESelType) As Boolean
        Debug.Print("")
        ' The criteria may read the shared currUPEselType, so it is set to this level's type
        ' before they run, and it stays set after the call.
        currUPEselType = ues

        Dim Selected As Boolean = True
        For Each ss In ues.UPESelectionList
            If ss.isSelected(record) Then
                If ss.IsOr Then
                    Selected = True
                End If
            Else
                If Not ss.IsOr Then
                    Selected = False
                    Exit For
                End If
            End If
        Next

        Return Selected
    End Function
    ''' <summary>
    ''' Returns False when nothing passes, and then skips the sort.
    ''' </summary>
    Friend Function selectEntrants() As Boolean
        selectedData.Clear()
        For Each eR In currEntrantList
            If entSelected(eR) Then selectedData.Add(eR)
        Next
        If selectedData.Count = 0 Then
            selectEntrants = False
            Exit Function
        End If
        currUPEselType.sortData()
        selectEntrants = True

    End Function
    Private Function entSelected(ByVal ent As clsEntrant) As Boolean
        With currUPEselType
            ' Every flag below follows one pattern: "Y" requires the condition, "N" excludes it,
            ' and any other value ignores it. In each test And binds tighter than Or.
            If .SelAcc = "Y" And Not ent.hasAcceptance("All") _
            Or .SelAcc = "N" And ent.hasAcceptance("All") Then Return False

            If .SelAward = "Y" And Not ent.hasAward(Not .SelAwardCommended) _
            Or .SelAward = "N" And ent.hasAward(Not .SelAwardCommended) Then Return False

            If .SelMember = "Y" And Not ent.IsMember _
            Or .SelMember = "N" And ent.IsMember Then Return False

            ' The age flag is inverted: "Y" rejects entrants over the limit and so keeps those
            ' within it, while "N" keeps only those over it.
            If .SelAge = "Y" And ent.OverAgeLimit _
            Or .SelAge = "N" And Not ent.OverAgeLimit Then Return False

            Dim FWDisposal As Boolean = False
            ' An entrant counts as forwarded when either the print or the PDI disposal is "F".
            ' entrySelected looks only at the one that matches the entry's medium.
            If ent.PrintDisposal = "F" Or ent.PDIDisposal = "F" Then FWDisposal = True
            If .SelFwd = "Y" And Not FWDisposal _
            Or .SelFwd = "N" And FWDisposal Then Return False
        End With
        Return True
    End Function
    Friend Function selectEntries(Optional awardsOnly As Boolean = False) As Boolean
        selectedData.Clear()

        With currUPEselType
            For Each medium In currComp.MediumList
                ' A blank or "All" medium or class takes every one, and any other value must match
                ' the name, ignoring case.
                If .SelMedium = "" Or .SelMedium = "All" Or medium.Name = .SelMedium Then
                    For Each EClass In medium.ClassList
                        If .SelClass = "" Or .SelClass = "All" Or EClass.Name = .SelClass Then
                            For Each er In EClass.compEntries
                                If entrySelected(er) Then selectedData.Add(er)
                            Next
                        End If
                    Next
                End If
            Next
            If selectedData.Count = 0 Then
                selectEntries = False
                Exit Function
            End If
            .sortData()
        End With
        selectEntries = True
    End Function
    Friend Function entrySelected(ByVal er As clsEntry) As Boolean

        With currUPEselType
            If .SelAcc = "Y" And Not er.IsAccepted _
            Or .SelAcc = "N" And er.IsAccepted Then Return False

            ' With "L" the score must lie in the inclusive range from min to max. With min "10"
            ' and max "15", a score of 15 is kept and 16 is dropped. "Y" drops only a score of 0,
            ' and "N" drops any score above 0.
            If .SelScore = "L" Then
                If er.Score < parseSng(.SelScoreMin) _
                        Or er.Score > parseSng(.SelScoreMax) _
                        Then Return False
            ElseIf .SelScore = "Y" And er.Score = 0 _
            Or .SelScore = "N" And er.Score > 0 Then
                Return False
            End If

            If .SelHeld = "Y" And Not er.isHeldBack() _
            Or .SelHeld = "N" And er.isHeldBack Then Return False

            Dim hasAward As Boolean = er.HasAward(Not .SelAwardCommended)

            If .SelAward = "Y" And Not hasAward _
            Or .SelAward = "N" And hasAward Then Return False

            If .SelMember = "Y" And Not er.entrant.IsMember _
            Or .SelMember = "N" And er.entrant.IsMember Then Return False

            If .SelAge = "Y" And er.entrant.OverAgeLimit _
            Or .SelAge = "N" And Not er.entrant.OverAgeLimit Then Return False

            If .SelQual = "Y" And Not er.HasQualifier _
            Or .SelQual = "N" And er.HasQualifier Then
                Return False
            End If

            Dim FWDisposal As Boolean = False
            If er.entryClass.medium.IsPrint Then
                If er.entrant.PrintDisposal = "F" Then FWDisposal = True
            ElseIf er.entrant.PDIDisposal = "F" Then
                FWDisposal = True
            End If
            If .SelFwd = "Y" And Not FWDisposal _
            Or .SelFwd = "N" And FWDisposal Then Return False

            Return True
        End With

    End Function
    ''' <summary>
    ''' Makes one clsAwarded per award. Awards held by entrants come first, without medium, class or
    ''' text, and awards held by entries follow with those fields filled. The final sort mixes both
    ''' kinds into one order.
    ''' </summary>
    Private Sub SelectAwarded()
        selectedData.Clear()
        For Each Entrant In currEntrantList
            For Each a In Entrant.AwardList
                Dim aw As New clsAwarded
                aw.FirstName = Entrant.FirstName
                aw.Lastname = Entrant.Lastname
                aw.honours = Entrant.Honours
                ' The award is cloned onto the new record, so changes to the record do not touch
                ' the entrant's own award list.
                aw.AwardList.Add(a.clone(aw, True))

                selectedData.Add(aw)
            Next
        Next
        For Each medium In currComp.MediumList
            For Each EClass In medium.ClassList
                For Each er In EClass.compEntries
                    For Each a In er.AwardList
                        Dim aw As New clsAwarded
                        aw.FirstName = er.Entrant.Firstname
                        aw.Lastname = er.Entrant.Lastname
                        aw.honours = er.Entrant.Honours
                        aw.MediumName = medium.Name
                        aw.ClassName = EClass.Name
                        aw.text = er.text

                        aw.AwardList.Add(a.clone(aw, True))

                        selectedData.Add(aw)
                    Next
                Next
            Next
        Next
        selectedData.Sort(Function(a, b) a.CompareTo(b))

    End Sub

    ''' <summary>
    ''' Declared as Object, so the member access in getSortCBOstring and getNPSpec is late-bound. It
    ''' is set only by setSequenceCombos.
    ''' </summary>
    Dim _baseGroup As Object
    Friend Sub setSequenceCombos(ByVal baseForm As Object)
        ' Entry and award reports use the entries form, and every other type uses the entrants
        ' form.
        Dim Entries As Boolean = (currSpec.DataType = "Y" Or currSpec.DataType = "A")
        If Entries Then
            With CType(baseForm, frmSelectEntries)
                _baseGroup = .grpSequence
            End With
        Else
            With CType(baseForm, frmSelectEntrants)
                _baseGroup = .grpSequence
            End With
        End If
        ' Every combo in the group gets the same list. "-" matches no sort key, so choosing it
        ' adds nothing to the key list. Entry-only options appear only for entry and award
        ' reports.
        For Each ctl As Control In _baseGroup.Controls
            If TypeOf (ctl) Is ComboBox Then
                Dim cb = CType(ctl, ComboBox)
                cb.Items.Clear()
                cb.Items.Add("-")
                cb.Items.Add(cMedClassLit)
                cb.Items.Add("Country")
                cb.Items.Add("Package ID")
                cb.Items.Add("Entrant ID")
                cb.Items.Add("Entrant name")
                If Entries Then
                    cb.Items.Add("Entry ID")
                    cb.Items.Add("Entry Seq")
                    cb.Items.Add("Title")
                    cb.Items.Add("Award")
                    cb.Items.Add("Score")
                End If
                cb = Nothing
            End If
        Next
        ' Runs after the lists are filled, so it works on complete item lists.
        currUPEselType.setSortKeyCombo(_baseGroup)
    End Sub
    ''' <summary>
    ''' Reads the combos through _baseGroup, not baseForm, so setSequenceCombos must have run first.
    ''' The shared sortKeys list is rebuilt in combo order, and combos that match no key are
    ''' skipped. Example: Country, -, Entrant name gives [cskCountry, cskName].
    ''' </summary>
    Friend Sub setSortKeyFromCombo(ByVal baseForm As Form)

        If currSpec.DataType = "Y" Or currSpec.DataType = "A" Then
            clsEntry.sortKeys = New List(Of Short) ' restarts 

            For i = 0 To 3
                setEntrySortKeyFromCombo(i)
            Next
        Else
            clsEntrant.sortKeys = New List(Of Short) ' restarts 
            For i = 0 To 3
                setEntrantSortKeyFromCombo(i)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Only these three options add an entrant key. Package ID and Medium/Class are offered in the
    ''' combos but add nothing here.
    ''' </summary>
    Private Sub setEntrantSortKeyFromCombo(ByVal i As Integer)

        Dim S = getSortCBOstring(i)

        If S = "Country" Then
            clsEntrant.sortKeys.Add(cskCountry)
        ElseIf S = "Entrant ID" Then
            clsEntrant.sortKeys.Add(cskID)
        ElseIf S = "Entrant name" Then
            clsEntrant.sortKeys.Add(cskName)
        End If
    End Sub
    Private Sub setEntrySortKeyFromCombo(ByVal i As Integer)

        Dim S = getSortCBOstring(i)

        ' Here "Award" maps to cskAwardSeq, while getsortKeyValue maps "Award" to cskAwardName.
        If S = cMedClassLit Then
            clsEntry.sortKeys.Add(cskMedClass)
        ElseIf S = "Package ID" Then
            clsEntry.sortKeys.Add(cskPackageID)
        ElseIf S = "Entry ID" Then
            clsEntry.sortKeys.Add(cskID)
        ElseIf S = "Entry Seq" Then
            clsEntry.sortKeys.Add(cskSeqNo)
        ElseIf S = "Score" Then
            clsEntry.sortKeys.Add(cskScore)
        ElseIf S = "Award" Then
            clsEntry.sortKeys.Add(cskAwardSeq)
        ElseIf S = "Title" Then
            clsEntry.sortKeys.Add(cskTitle)
        ElseIf S = "Country" Then
            clsEntry.sortKeys.Add(cskCountry)
        ElseIf S = "Entrant ID" Then
            clsEntry.sortKeys.Add(cskEntrantID)
        ElseIf S = "Entrant name" Then
            clsEntry.sortKeys.Add(cskEntrantName)
        End If
    End Sub
    ''' <summary>
    ''' Returns the entry's sort-key text for the option chosen in combo ndx, or "" when that option
    ''' matches no key.
    ''' </summary>
    Private Function getsortKeyValue(ByVal ndx As Integer, ByVal er As clsEntry) As String

        Dim S = getSortCBOstring(ndx)

        If S = cMedClassLit Then
            Return er.SortKey(cskMedClass)
        ElseIf S = "Package ID" Then
            Return er.SortKey(cskPackageID)
        ElseIf S = "Entry ID" Then
            Return er.SortKey(cskID)
        ElseIf S = "Entry Seq" Then
            Return er.SortKey(cskSeqNo)
        ElseIf S = "Score" Then
            Return er.SortKey(cskScore)
        ElseIf S = "Award" Then
            Return er.SortKey(cskAwardName)
        ElseIf S = "Title" Then
            Return er.SortKey(cskTitle)

        ElseIf S = "Country" Then
            Return er.SortKey(cskCountry)
        ElseIf S = "Entrant ID" Then
            Return er.SortKey(cskEntrantID)
        ElseIf S = "Entrant name" Then
            Return er.SortKey(cskEntrantName)

        End If
        Return ""
    End Function
    ''' <summary>
    ''' Combos are looked up by control name, and an index outside 0 to 3 gives "".
    ''' </summary>
    Private Function getSortCBOstring(ByVal i As Integer) As String
        With _baseGroup
            Select Case i
                Case 0 : Return .Controls("cboSeq1").text
                Case 1 : Return .Controls("cboSeq2").text
                Case 2 : Return .Controls("cboSeq3").text
                Case 3 : Return .Controls("cboSeq4").text
                Case Else : Return ""
            End Select
        End With
    End Function
    ''' <summary>
    ''' Only three check boxes exist, so index 3 or higher returns False.
    ''' </summary>
    Private Function getNPSpec(ByVal i As Integer) As Boolean
        With _baseGroup
            Select Case i
                Case 0 : Return .chkNP1.checked()
                Case 1 : Return .chkNP2.checked()
                Case 2 : Return .chkNP3.checked()
                Case Else : Return False
            End Select
        End With
    End Function
End Module

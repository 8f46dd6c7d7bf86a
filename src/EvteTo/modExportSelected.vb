' Writes competition data to a spreadsheet through ee, one line per record, in nested levels
' chosen by the current spec: clubs or schools, packages, groups, media, classes, entrants and
' entries. exportHeaders and exportCompetitionData write the header lines. exportLines picks the
' top level from currSpec.DataType and builds that level's list from the current entrant or
' package list. Each export routine then writes its records and descends into the first lower
' level whose element type has a spec. The uet fields give each level's columns and value getters,
' and the ues fields hold optional filters applied by recordSelected, which also sets the shared
' currUPEselType. Option Compare Text makes every string = here case-insensitive, including the
' club, medium and class names used as grouping keys.
Option Compare Text

Module modExportSelected
    ''' <summary>
    ''' Every header and data cell goes through this object, so it must be assigned before any
    ''' export routine runs.
    ''' </summary>
    Friend ee As clsExcelExport

    ''' <summary>
    ''' Per-level element types; a level whose field is Nothing or has no spec is never written or
    ''' descended into.
    ''' </summary>
    Friend uetCompetiton As clsUEElemType
    Friend uetClubSchool As clsUEElemType
    Friend uetPackage As clsUEElemType
    Friend uetGroup As clsUEElemType
    Friend uetCompMedium As clsUEElemType
    Friend uetCompClass As clsUEElemType
    Friend uetEntrant As clsUEElemType
    Friend uetMedium As clsUEElemType
    Friend uetClass As clsUEElemType
    Friend uetEntry As clsUEElemType

    ''' <summary>
    ''' Per-level selection criteria; Nothing means every record of that level passes.
    ''' </summary>
    Friend uesClubSchool As clsUPESelType
    Friend uesPackage As clsUPESelType
    Friend uesGroup As clsUPESelType
    Friend uesCompMedium As clsUPESelType
    Friend uesCompClass As clsUPESelType
    Friend uesEntrant As clsUPESelType
    Friend uesMedium As clsUPESelType
    Friend uesClass As clsUPESelType
    Friend uesEntry As clsUPESelType

    Friend Sub exportCompetitionData()
        ' The header is written only when the competition type has a spec and ShowHeader is set,
        ' and the data line needs the spec as well.
        setHeaderLine(uetCompetiton)
        If hasSpec(uetCompetiton) Then exportCompetition()
    End Sub

    Friend Sub exportHeaders()
        ' Headers are written in this fixed order, and hasSpec and ShowHeader are checked
        ' separately for each level.
        setHeaderLine(uetClubSchool)
        setHeaderLine(uetPackage)
        setHeaderLine(uetGroup)
        setHeaderLine(uetCompMedium)
        setHeaderLine(uetCompClass)
        setHeaderLine(uetEntrant)
        setHeaderLine(uetMedium)
        setHeaderLine(uetClass)
        setHeaderLine(uetEntry)
    End Sub

    Friend Sub exportLines()
        ' Letters are matched case-insensitively under Option Compare Text, so "s" picks the club
        ' list too; any other letter writes no lines.
        Select Case currSpec.DataType
            Case "S" : exportClubsSchools(makeClublist(currEntrantList))
            Case "P" : exportPackages(selectPackages(currPackageList))
            Case "G" : exportGroups(makeGroupList(currEntrantList))
            Case "M" : exportCompMedia(selectCompMedia(currEntrantList))
            Case "C" : exportCompClasses(selectCompClasses(currEntrantList))
            Case "E" : exportEntrants(selectEntrants(currEntrantList))
            Case "Y" : exportEntries(selectEntries(currEntrantList))
        End Select
    End Sub

    Private Sub exportCompetition()
        setDataLine(uetCompetiton, currComp)
    End Sub

    ''' <summary>
    ''' After each club line only the first specced level, tried as medium, class, entrant, entry,
    ''' is nested. For example, with media and entrants both specced, each club gets medium lines,
    ''' and entrants appear under each medium rather than directly under the club.
    ''' </summary>
    Private Sub exportClubsSchools(elist As List(Of clsUEClub))
        For Each club In elist
            setDataLine(uetClubSchool, club)
            If hasSpec(uetMedium) Then
                exportCompMedia(selectCompMedia(club.Elist))
            ElseIf hasSpec(uetClass) Then
                exportCompClasses(selectCompClasses(club.Elist))
            ElseIf hasSpec(uetEntrant) Then
                exportEntrants(selectEntrants(club.Elist))
            ElseIf hasSpec(uetEntry) Then
                exportEntries(selectEntries(club.Elist))
            End If
        Next
    End Sub

    Private Sub exportPackages(elist As List(Of clsPackage))
        For Each pkg In elist
            setDataLine(uetPackage, pkg)
            If hasSpec(uetMedium) Then
                exportCompMedia(selectCompMedia(pkg.EntrantList))
            ElseIf hasSpec(uetClass) Then
                exportCompClasses(selectCompClasses(pkg.EntrantList))

            ElseIf hasSpec(uetEntrant) Then
                exportEntrants(selectEntrants(pkg.EntrantList))
            ElseIf hasSpec(uetEntry) Then
                exportEntries(selectEntries(pkg.EntrantList))
            End If
        Next
    End Sub

    Private Sub exportGroups(elist As List(Of clsUEGroup))
        For Each group In elist
            setDataLine(uetGroup, group)
            ' Unlike clubs and packages, groups test the uetCompMedium and uetCompClass specs
            ' before nesting, while the lines are still written with uetMedium and uetClass.
            If hasSpec(uetCompMedium) Then
                exportCompMedia(selectCompMedia(group.Elist))
            ElseIf hasSpec(uetCompClass) Then
                exportCompClasses(selectCompClasses(group.Elist))
            ElseIf hasSpec(uetEntrant) Then
                exportEntrants(selectEntrants(group.Elist))
            ElseIf hasSpec(uetEntry) Then
                exportEntries(selectEntries(group.Elist))
            End If
        Next
    End Sub

    Private Sub exportCompMedia(elist As List(Of clsUEMedium))
        ' The media are gathered across all entrants in the list. An entrant listed under one
        ' medium can therefore show up again under another medium it also has.
        For Each med In elist
            setDataLine(uetMedium, med)
            If hasSpec(uetCompClass) Then
                exportCompClasses(selectCompClasses(med.Elist))
            ElseIf hasSpec(uetEntrant) Then
                exportEntrants(selectEntrants(med.Elist))
            ElseIf hasSpec(uetEntry) Then
                exportEntries(selectEntries(med.Elist))
            End If
        Next
    End Sub

    Private Sub exportCompClasses(elist As List(Of clsUEClass))
        For Each ocls In elist
            setDataLine(uetClass, ocls)
            If hasSpec(uetEntry) Then
                exportEntries(selectEntries(ocls.Elist))
            End If
        Next
    End Sub

    Private Sub exportEntrants(elist As List(Of clsEntrant))
        currSpec.UEElemTypeList.Find(Function(u) u.Name = "Entrant")
        For Each ent In elist
            ' Totals are recalculated before the line is written, so getters that read totals see
            ' the entrant's current entries.
            ent.recalcTotals()
            setDataLine(uetEntrant, ent)
            If hasSpec(uetMedium) Then
                exportMedia(selectMedia(ent))
            ElseIf hasSpec(uetClass) Then
                exportClasses(selectClasses(ent))
            ElseIf hasSpec(uetEntry) Then
                exportEntries(selectEntries(ent.entries))
            End If
        Next
    End Sub

    Private Sub exportMedia(elist As List(Of clsUEMedium))
        ' These media come from selectMedia, so each med.Elist holds only the one entrant being
        ' exported.
        For Each med In elist
            setDataLine(uetMedium, med)
            If hasSpec(uetClass) Then
                exportCompClasses(selectCompClasses(med.Elist))
            ElseIf hasSpec(uetEntry) Then
                exportEntries(selectEntries(med.Elist))
            End If
        Next
    End Sub

    Private Sub exportClasses(elist As List(Of clsUEClass))
        For Each ocls In elist
            setDataLine(uetClass, ocls)
            If hasSpec(uetEntry) Then
                exportEntries(selectEntries(ocls.Elist))
            End If
        Next
    End Sub

    Private Function hasSpec(elem As clsUEElemType)
        ' The Nothing check lets callers pass level fields that were never assigned.
        Return elem IsNot Nothing AndAlso elem.hasSpec
    End Function

    Private Sub exportEntries(elist As List(Of clsEntry))
        For Each ent In elist

            setDataLine(uetEntry, ent)
        Next
    End Sub

    Private Sub setHeaderLine(uet As clsUEElemType)
        ' The dict entry for each element is called with a mode letter and a record: "H" returns
        ' the header text, "V" the value for rec, and "F" the format code.
        If Not hasSpec(uet) OrElse Not uet.ShowHeader Then Return
        For Each elem In uet.UEelementList
            ee.setCellRC(-1, elem.Column, uet.dict(elem.Name)("H", Nothing))
        Next
        ' Header and data lines both end with this call after their cells are set with row -1 at
        ' each element's column.
        ee.selectCell(0, 1)
    End Sub

    Private Sub setDataLine(uet As clsUEElemType, rec As Object)
        ' The guard covers only Nothing and an empty element list, not hasSpec. exportCompetition
        ' relies on its caller's check, and nested routines test hasSpec before descending.
        If uet Is Nothing OrElse uet.UEelementList.Count = 0 Then Return
        For Each elem In uet.UEelementList
            Dim s As Object = uet.dict(elem.Name)("V", rec)
            ' For "BO" fields a value equal to "True" in any case takes the true literal, and
            ' anything else, including empty, takes the false literal. UseTFDefaults chooses the
            ' spec-wide literals over the element's own.
            If uet.dict(elem.Name)("F", Nothing) = "BO" Then
                If s = "True" Then
                    s = IIf(elem.UseTFDefaults, currSpec.TrueLit, elem.TrueLit)
                Else
                    s = IIf(elem.UseTFDefaults, currSpec.FalseLit, elem.FalseLit)
                End If
            End If
            ' A multi-column value is split on "|" and written one cell per piece. For example,
            ' with Column 4 and "a|b|c", the pieces go to columns 4, 5 and 6. The number of cells
            ' follows the piece count, not Columns.
            If elem.Columns > 1 Then
                Dim sa As String() = s.Split("|")
                Dim c = elem.Column
                For Each val As String In sa
                    ee.setCellRC(-1, c, val)
                    c += 1
                Next
            Else
                ee.setCellRC(-1, elem.Column, s)
            End If
        Next

        ee.selectCell(0, 1)
    End Sub

    ''' <summary>
    ''' Groups entrants by club name in first-seen order with a linear Find, then filters and sorts
    ''' the clubs.
    ''' </summary>
    Private Function makeClublist(eList As List(Of clsEntrant)) As List(Of clsUEClub)
        Dim tlist As New List(Of clsUEClub)
        For Each ent In eList
            ' The entrant itself is changed, so a blank club name stays "None" after the export.
            If ent.ClubName = "" Then ent.ClubName = "None"
            Dim club As clsUEClub = tlist.Find(Function(c) c.Name = ent.ClubName)
            If club Is Nothing Then
                club = New clsUEClub
                club.Name = ent.ClubName
                tlist.Add(club)
            End If
            club.Elist.Add(ent)
        Next
        Dim olist As New List(Of clsUEClub)
        For Each club In tlist
            ' Totals are recalculated for every club, including those the selection leaves out.
            If uesClubSchool Is Nothing OrElse recordSelected(club, uesClubSchool) Then olist.Add(club)
            club.recalcTotals()
        Next
        ' List.Sort uses the default comparer and throws InvalidOperationException unless the
        ' element type implements IComparable.
        olist.Sort()
        Return olist
    End Function

    Private Function selectPackages(pkgList As List(Of clsPackage)) As List(Of clsPackage)
        Dim olist As New List(Of clsPackage)
        For Each pkg In pkgList
            If uesPackage Is Nothing OrElse recordSelected(pkg, uesPackage) Then olist.Add(pkg)
        Next
        olist.Sort()
        Return olist
    End Function

    ''' <summary>
    ''' Only group owners and members are kept. Each is keyed by its own Email, so a member joins
    ''' the group whose owner shares that Email.
    ''' </summary>
    Private Function makeGroupList(eList As List(Of clsEntrant)) As List(Of clsUEGroup)
        Dim tlist As New List(Of clsUEGroup)
        For Each ent In eList
            If ent.IsGroupOwner Or ent.IsGroupMember Then
                Dim group As clsUEGroup = tlist.Find(Function(g) g.OwnerID = ent.Email)
                If group Is Nothing Then
                    group = New clsUEGroup
                    group.OwnerID = ent.Email
                    tlist.Add(group)
                End If
                If ent.IsGroupOwner Then
                    ' The owner is inserted at index 0 so it leads its group's entrant list. A
                    ' group with no owner entrant keeps Owner unset.
                    group.Elist.Insert(0, ent)
                    group.Owner = ent
                Else
                    group.Elist.Add(ent)
                End If
            End If
        Next
        Dim olist As New List(Of clsUEGroup)
        For Each group In tlist
            If uesGroup Is Nothing OrElse recordSelected(group, uesGroup) Then olist.Add(group)
            group.recalcTotals()
        Next
        olist.Sort()
        Return olist
    End Function

    ''' <summary>
    ''' Builds one summary per distinct medium name, holding every entrant that lists it. For
    ''' example, A (Oil, Watercolour) and B (Oil) give Oil with A and B, and Watercolour with A. The
    ''' order is first-seen and unsorted.
    ''' </summary>
    Private Function selectCompMedia(eList As List(Of clsEntrant)) As List(Of clsUEMedium)
        Dim tlist As New List(Of clsUEMedium)
        For Each ent In eList
            For Each med In ent.MediumList
                Dim msum As clsUEMedium = tlist.Find(Function(ms) ms.Name = med.Name)
                If msum Is Nothing Then
                    msum = New clsUEMedium
                    msum.Name = med.Name
                    tlist.Add(msum)
                End If
                msum.Elist.Add(ent)
            Next
        Next
        Dim olist As New List(Of clsUEMedium)
        For Each ovm In tlist
            If uesMedium Is Nothing OrElse recordSelected(ovm, uesMedium) Then olist.Add(ovm)
        Next
        Return olist
    End Function

    Private Function selectCompClasses(elist As List(Of clsEntrant)) As List(Of clsUEClass)
        Dim tlist As New List(Of clsUEClass)
        For Each ent In elist
            For Each med In ent.MediumList
                For Each ocls In med.ClassList
                    ' The key joins medium and class, as in "Oil : Portrait", so classes with the
                    ' same name under different media stay separate.
                    Dim ucls As clsUEClass = tlist.Find(Function(uc) uc.Name = med.Name & " : " & ocls.Name)
                    If ucls Is Nothing Then
                        ucls = New clsUEClass
                        ucls.Name = med.Name & " : " & ocls.Name
                        tlist.Add(ucls)
                    End If
                    ucls.Elist.Add(ent)
                Next
            Next
        Next
        Dim olist As New List(Of clsUEClass)
        For Each ocls In tlist
            If uesClass Is Nothing OrElse recordSelected(ocls, uesClass) Then olist.Add(ocls)
        Next
        Return olist
    End Function

    Private Function selectEntrants(elist As List(Of clsEntrant)) As List(Of clsEntrant)
        ' Without an active selection the caller's own list instance is returned, not a copy.
        If uesEntrant Is Nothing OrElse Not uesEntrant.hasSelect Then
            Return elist
        Else
            Dim tlist As New List(Of clsEntrant)
            For Each ent In elist
                If uesEntrant Is Nothing OrElse recordSelected(ent, uesEntrant) Then tlist.Add(ent)
            Next
            Return tlist
        End If
    End Function

    ''' <summary>
    ''' Each summary's Elist holds only ent, so nested lines under a per-entrant medium stay limited
    ''' to that entrant.
    ''' </summary>
    Private Function selectMedia(ent As clsEntrant) As List(Of clsUEMedium)
        Dim tlist As New List(Of clsUEMedium)
        For Each ovm In ent.MediumList
            Dim uvm As clsUEMedium = tlist.Find(Function(uv) uv.Name = ovm.Name)
            If uvm Is Nothing Then
                uvm = New clsUEMedium
                uvm.Name = ovm.Name
                tlist.Add(uvm)
            End If
            uvm.Elist.Add(ent)
        Next
        Dim olist As New List(Of clsUEMedium)
        For Each ovm In tlist
            If uesMedium Is Nothing OrElse recordSelected(ovm, uesMedium) Then olist.Add(ovm)
        Next
        Return olist
    End Function

    Private Function selectClasses(ent As clsEntrant) As List(Of clsUEClass)
        Dim tlist As New List(Of clsUEClass)
        For Each med In ent.MediumList
            For Each ocls In med.ClassList
                Dim ucls As clsUEClass = tlist.Find(Function(uc) uc.Name = med.Name & " : " & ocls.Name)
                If ucls Is Nothing Then
                    ucls = New clsUEClass
                    ucls.Name = med.Name & " : " & ocls.Name
                    tlist.Add(ucls)
                End If
                ucls.Elist.Add(ent)
            Next
        Next
        Dim olist As New List(Of clsUEClass)
        For Each ocls In tlist
            If uesClass Is Nothing OrElse recordSelected(ocls, uesClass) Then olist.Add(ocls)
        Next
        Return olist
    End Function

    Private Function selectClasses(med As clsMedium) As List(Of clsUEClass)
        Dim tlist As New List(Of clsUEClass)
        For Each ocls In med.ClassList
            Dim ucls As clsUEClass = tlist.Find(Function(uc) uc.Name = med.Name & " : " & ocls.Name)
            If ucls Is Nothing Then
                ucls = New clsUEClass
                ucls.Name = med.Name & " : " & ocls.Name
                tlist.Add(ucls)
            End If
            ucls.Elist.AddRange(ocls.EntryList)
        Next
        Dim olist As New List(Of clsUEClass)
        For Each ocls In tlist
            If uesClass Is Nothing OrElse recordSelected(ocls, uesClass) Then olist.Add(ocls)
        Next
        Return olist
    End Function

    ''' <summary>
    ''' Entrants are filtered first, so entries of entrants the selection excludes are dropped
    ''' before the entry filter runs.
    ''' </summary>
    Private Function selectEntries(elist As List(Of clsEntrant)) As List(Of clsEntry)
        Dim tlist As New List(Of clsEntry)
        For Each ent In selectEntrants(elist)
            tlist.AddRange(ent.entries)
        Next
        Return selectEntries(tlist)
    End Function

    ''' <summary>
    ''' Like selectEntrants, this returns the given list itself when no entry selection is active.
    ''' </summary>
    Private Function selectEntries(elist As List(Of clsEntry)) As List(Of clsEntry)
        If uesEntry Is Nothing OrElse Not uesEntry.hasSelect Then
            Return elist
        Else
            Dim tlist As New List(Of clsEntry)
            For Each ent In elist
                If uesEntry Is Nothing OrElse recordSelected(ent, uesEntry) Then tlist.Add(ent)
            Next
            Return tlist
        End If
    End Function

    ''' <summary>
    ''' Starts True and stops at the first non-Or criterion that fails, returning False. Otherwise
    ''' it returns True, including for an empty criteria list. For example, with [X and, Y or], if X
    ''' fails the result is False and Y is never tested. If X matches, the result is True whatever Y
    ''' gives.
    ''' </summary>
    Private Function recordSelected(record As Object, ues As clsUPESelType) As Boolean
        ' The shared currUPEselType is set before any criterion is evaluated, and each selection
        ' type passed here overwrites it.
        currUPEselType = ues
        Dim isSelected As Boolean = True
        For Each uses In ues.UPESelectionList
            If uses.isSelected(record) Then
                If uses.IsOr Then isSelected = True
            ElseIf Not uses.IsOr Then
                isSelected = False
                Exit For
            End If
        Next
        Return isSelected
    End Function
End Module

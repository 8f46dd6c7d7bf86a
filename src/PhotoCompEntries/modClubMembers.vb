' Loads, saves and looks up the member list and the clubs or schools list, keeping them in the
' shared membersList, clubList and CommunityList. importMembers, importClubs and importSchools
' fill these lists through importProperties, so they must run before the find and get functions
' that search them. Option Compare Text makes every name, code and alias comparison here ignore
' case. getClub and getMember add an entry when no match exists, so both lists grow during use.
' The export subs then write the lists back to the members path or to a clubs or schools file.
Option Compare Text
Imports PhotoCompEntries.modCommon,
    PhotoCompEntries.modPCS_Common,
    PhotoCompEntries.modPCS_Literals,
    PhotoCompEntries.modCompetitionSpecificationFile,
    System.IO

Module modClubMembers
    Friend Sub importMembers()    'Must be called from an invoked method
        ' EntrantList is cleared first so that only entries read from the file are copied. If the
        ' import fails, membersList keeps its previous contents.
        EntrantList.Clear()
        If importProperties(getMembersPath.FullName, False) Then
            ' The entries are copied into a new list, so later clearing of EntrantList leaves
            ' membersList intact.
            membersList = New List(Of clsEntrant)(EntrantList)
            membersList.Sort()
        End If
    End Sub
    ''' <summary>
    ''' The search order is the competition folder, then its parent, then the default. For example,
    ''' a competition in Club\Comp1 with Members.xml only in Club returns Club\Members.xml.
    ''' </summary>
    Friend Function getMembersPath() As FileInfo      'returns last folder to hold a Members file or the default path
        If Not currComp Is Nothing Then
            Dim tDir = New DirectoryInfo(currComp.directory)
            Dim tFilePath = New FileInfo(Path.Combine(tDir.FullName, "Members.xml"))
            If tFilePath.Exists Then Return tFilePath

            ' Parent is Nothing when the competition folder is a root, so the parent check is
            ' skipped.
            tDir = tDir.Parent
            If Not tDir Is Nothing Then
                tFilePath = New FileInfo(Path.Combine(tDir.FullName, "Members.xml"))
                If tFilePath.Exists Then Return tFilePath
            End If
        End If

        Return New FileInfo(appFamilyFolder("Members.xml"))
    End Function
    Friend Sub importClubs()    'Must be called from an invoked method
        CommunityList.Clear()
        ' clubList is reassigned only when at least one community was read. Otherwise it keeps
        ' whatever it held before.
        If importProperties(clubsPath, False) Then
            If CommunityList.Count > 0 Then
                clubList = CommunityList(0).ClubList
                ' Sort and the BinarySearch in getClub must use the same name ordering, or the
                ' insert positions there would be wrong.
                clsClub.setSortKey({cskName})
                clubList.Sort()
            End If
        Else
            ' On a failed import, an empty community is added so that CommunityList(0), which the
            ' export subs use, still exists.
            CommunityList.Add(New clsCommunity(Nothing))
        End If
    End Sub
    Friend Sub importSchools()    'Must be called from an invoked method
        CommunityList.Clear()
        ' Unlike clubsPath, this requires currComp to be set.
        If importProperties(IO.Path.Combine(currComp.directory, "Schools.xml"), False) Then
            If CommunityList.Count > 0 Then
                clubList = CommunityList(0).ClubList
                clsClub.setSortKey({cskName})
                clubList.Sort()
            End If
        Else
            CommunityList.Add(New clsCommunity(Nothing))
        End If
    End Sub
    Friend Sub exportMembers()
        exportProperties(membersList, getMembersPath.FullName, False, False, False)
    End Sub
    Friend Sub exportClubs()
        Dim tPath As String = appCommonFolder("Clubs.xml")
        If Not currComp Is Nothing Then
            ' Yes writes into the competition folder. No, or having no current competition, writes
            ' to the common folder.
            If MsgBox(setCompOrEx("Is this clubs list just for this competition (Yes) or for all competitions (No)"), MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                tPath = Path.Combine(currComp.directory, "Clubs.xml")
            End If
        End If
        exportProperties(CommunityList(0), tPath, False, False, False)
    End Sub
    Friend Sub exportSchools()
        exportProperties(CommunityList(0), IO.Path.Combine(currComp.directory, "Schools.xml"), False, False, False)
    End Sub
    Friend Function clubsPath() As String
        Dim tPath As String = appCommonFolder("Clubs.xml")
        If Not currComp Is Nothing AndAlso My.Computer.FileSystem.FileExists(Path.Combine(currComp.folder, "Clubs.xml")) Then
            tPath = Path.Combine(currComp.folder, "Clubs.xml")
        End If

        Return tPath
    End Function
    ''' <summary>
    ''' Returns the competition's web folder when a competition-specific Clubs.xml exists locally,
    ''' and otherwise the organisation's web folder. currComp must not be Nothing.
    ''' </summary>
    Friend Function clubsWebPath() As String
        Dim tFolder As String = currComp.webOrganisationFolder
        If My.Computer.FileSystem.FileExists(Path.Combine(currComp.folder, "Clubs.xml")) Then
            tFolder = currComp.webCompetitionFolder
        End If

        Return tFolder
    End Function
    Friend Function findClubByName(name As String) As clsClub
        Return clubList.Find(Function(c) c.Name = name)
    End Function
    Friend Function findClubByCode(code As String) As clsClub
        ' A blank or all-space code returns Nothing rather than matching a club whose code is
        ' empty.
        If code.Trim = "" Then Return Nothing
        Return clubList.Find(Function(tClb) tClb.Code = code)
    End Function
    Friend Function getClub(name As String, Optional code As String = "", Optional country As String = "") As clsClub
        If country = "" Then country = optClubHomeCountry

        Dim newClub As New clsClub(Nothing)
        With newClub
            ' An empty name gives a club named "None" with no code or country.
            If name = "" Then
                .Name = "None"
            Else
                .Name = name
                .Code = code
                .Country = country
            End If
        End With

        Dim idx = clubList.BinarySearch(newClub)
        If idx >= 0 Then Return clubList(idx)
        ' When no match is found, BinarySearch returns the bitwise complement of the insertion
        ' point. Xor -1 recovers it: -3 Xor -1 = 2, so the club goes at index 2 and the list stays
        ' sorted.
        clubList.Insert(idx Xor -1, newClub)
        Return newClub
    End Function
    Friend Function getClub(ent As clsEntrant) As clsClub
        ' An entrant with no club is changed to "Unknown" before the lookup.
        If ent.ClubName = "" Then ent.ClubName = "Unknown"
        Dim cClb = clubList.Find(Function(c) c.Name = ent.ClubName)
        If cClb Is Nothing Then
            cClb = New clsClub(Nothing)
            cClb.Name = ent.ClubName
            ' Inserted at its sorted position.
            Dim idx = clubList.BinarySearch(cClb)
            ' A negative idx is converted as in the other getClub. A non-negative idx, meaning an
            ' entry equal by sort order that Find did not match, inserts at that index.
            clubList.Insert(If(idx < 0, idx Xor -1, idx), cClb)
        End If
        Return cClb
    End Function
    ''' <summary>
    ''' One surname match with the same first name is returned at once, and otherwise an alias is
    ''' tried. Any remaining surname matches go to a dialog where the user picks a member, and
    ''' Cancel returns Nothing. No surname match at all also returns Nothing.
    ''' </summary>
    Friend Function checkDuplicateMember(firstName As String, lastName As String) As clsEntrant
        Dim tMbrs = membersList.FindAll(Function(m) m.LastName = lastName.Trim)
        If tMbrs.Count = 1 Then
            If tMbrs(0).FirstName = firstName.Trim Then Return tMbrs(0)
            Dim tMbr = findAlias(firstName.Trim, lastName.Trim)
            If Not tMbr Is Nothing Then Return tMbr
        End If
        If tMbrs.Count > 0 Then
            Dim getUnique As New frmGetUniqueMember
            getUnique.firstName = firstName.Trim
            getUnique.lastName = lastName.Trim
            getUnique.candidates = tMbrs
            getUnique.ShowDialog()
            If getUnique.DialogResult = DialogResult.Cancel Then
                Return Nothing
            Else
                Return getUnique.member
            End If
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Returns True when the alias is free. A member whose short name equals the alias blocks it
    ''' unless that short name equals memberName. In that case, or when no short name matches, any
    ''' member already using the alias blocks it.
    ''' </summary>
    Friend Function checkMemberAlias(memberAlias As String, memberName As String) As Boolean
        Dim mbr = membersList.Find(Function(m) m.ShortName = memberAlias)
        If mbr Is Nothing OrElse mbr.ShortName = memberName Then
            mbr = membersList.Find(Function(m) m.MemberAlias = memberAlias)
        End If
        Return mbr Is Nothing
    End Function
    Friend Sub maintainMemberList(ent As clsEntrant)
        ' Only for members-only competitions outside exhibition mode. getMember may create the
        ' member before the personal data is copied.
        If Not appIsExhibition AndAlso currComp.IsMembersOnly Then getMember(ent.FirstName, ent.LastName).updatePersonalData(ent)
    End Sub
    Friend Function findMember(firstName As String, lastName As String) As clsEntrant
        ' SortName is matched as "Last First", while findAlias matches the alias as "First Last".
        Dim mbr = membersList.Find(Function(m) m.SortName = formatName(lastName) & " " & formatName(firstName))
        If mbr Is Nothing Then mbr = findAlias(firstName, lastName)

        Return mbr
    End Function
    Friend Function getMember(firstName As String, lastName As String) As clsEntrant
        Dim mbr As clsEntrant = findMember(firstName, lastName)
        If mbr Is Nothing Then
            mbr = New clsEntrant(Nothing)
            mbr.FirstName = formatName(firstName)
            mbr.LastName = formatName(lastName)

            ' A new member is a local member of the home club, is stamped with the current time,
            ' and is appended without re-sorting membersList.
            mbr.IsLocalMember = True
            mbr.ClubName = optHomeClubName

            mbr.EntrantCreatedOn = Now

            membersList.Add(mbr)
        End If

        Return mbr
    End Function
    Private Function findAlias(firstName As String, lastName As String) As clsEntrant
        Return membersList.Find(Function(m) m.MemberAlias = formatName(firstName) & " " & formatName(lastName))
    End Function
End Module

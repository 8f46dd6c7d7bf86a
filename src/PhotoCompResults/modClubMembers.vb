' Loads, saves and searches the club member list and the club or schools list kept in XML files.
' Imports go through importProperties, which fills EntrantList or CommunityList; the results are
' then copied into the shared membersList and clubList. The exports write those lists back to the
' paths the finder functions choose. Option Compare Text makes every = on strings here ignore
' case, including the name matches inside the Find lambdas. getClub relies on clubList staying
' sorted for BinarySearch, which the club and school imports set up by choosing the name sort key
' and sorting.
Option Compare Text

Module modClubMembers

    ''' <summary>
    ''' Clears EntrantList first so that only the file's entrants are copied. membersList is
    ''' replaced with a sorted copy only when the import reports success; otherwise the previous
    ''' list stays in place.
    ''' </summary>
    Friend Sub importMembers()
        '======================
        EntrantList.Clear()
        If importProperties(getMembersPath().FullName, False) Then
            membersList = New List(Of clsEntrant)(EntrantList)
            membersList.Sort()
        End If

    End Sub

    ''' <summary>
    ''' Looks for Members.xml in the current competition's directory, then in its parent directory,
    ''' and falls back to the application family folder. The fallback FileInfo is returned whether
    ''' or not that file exists, and exportMembers writes to whichever path this returns.
    ''' </summary>
    Friend Function getMembersPath() As IO.FileInfo
        '===================================================
        If Not currComp Is Nothing Then
            Dim d As New IO.DirectoryInfo(currComp.directory)
            Dim thisFile As New IO.FileInfo(IO.Path.Combine(d.FullName, "Members.xml"))
            If thisFile.Exists Then Return thisFile
            'Also try the parent as the competition may be in a sub-folder
            d = d.Parent
            If Not d Is Nothing Then
                thisFile = New IO.FileInfo(IO.Path.Combine(d.FullName, "Members.xml"))
                If thisFile.Exists Then Return thisFile
            End If
        End If
        Return New IO.FileInfo(appFamilyFolder("Members.xml"))

    End Function

    ''' <summary>
    ''' Clubs come from the first community in the file. On a failed import an empty community is
    ''' added so that CommunityList(0) can be indexed by the exports, while clubList keeps its
    ''' previous contents. A successful import with no communities leaves CommunityList empty.
    ''' </summary>
    Friend Sub importClubs()
        '===================
        CommunityList.Clear()
        If importProperties(clubsPath, False) Then
            If CommunityList.Count > 0 Then
                clubList = CommunityList(0).ClubList
                ' Setting the name sort key before sorting keeps clubList in the order that
                ' getClub's BinarySearch expects.
                clsClub.setSortKey(cskName)
                clubList.Sort()
            End If
        Else
            CommunityList.Add(New clsCommunity)
        End If

    End Sub

    ''' <summary>
    ''' Works like importClubs but reads Schools.xml from the competition directory only, so
    ''' currComp must be set.
    ''' </summary>
    Friend Sub importSchools()
        '=====================
        Dim thisPath = IO.Path.Combine(currComp.directory, "Schools.xml")
        CommunityList.Clear()
        If importProperties(thisPath, False) Then
            If CommunityList.Count > 0 Then
                clubList = CommunityList(0).ClubList
                clsClub.setSortKey(cskName)
                clubList.Sort()
            End If
        Else
            CommunityList.Add(New clsCommunity)
        End If

    End Sub

    Friend Sub exportMembers()
        '======================
        exportProperties(membersList, getMembersPath().FullName)

    End Sub

    ''' <summary>
    ''' Defaults to the common folder. When a competition is open the user is asked, and Yes writes
    ''' into the competition directory instead. CommunityList must hold at least one community,
    ''' which importClubs ensures whenever its import fails.
    ''' </summary>
    Friend Sub exportClubs()
        '===================
        Dim thisPath As String = appCommonFolder("Clubs.xml")
        If Not currComp Is Nothing Then
            Dim msg = "Is this clubs list just for this competition (Yes) or for all competitions (No)"
            If MsgBox(setCompOrEx(msg), MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                thisPath = IO.Path.Combine(currComp.directory, "Clubs.xml")
            End If
        End If
        exportProperties(CommunityList(0), thisPath)

    End Sub

    Friend Sub exportSchools()
        '======================
        Dim thisPath = IO.Path.Combine(currComp.directory, "Schools.xml")
        exportProperties(CommunityList(0), thisPath)

    End Sub

    ''' <summary>
    ''' Prefers a Clubs.xml in the competition folder over the common one, and otherwise returns the
    ''' common path whether or not that file exists.
    ''' </summary>
    Friend Function clubsPath() As String
        '=================================
        Dim thisPath = appCommonFolder("Clubs.xml")
        If Not currComp Is Nothing Then
            If FileIO.FileSystem.FileExists(IO.Path.Combine(currComp.folder, "Clubs.xml")) Then
                thisPath = IO.Path.Combine(currComp.folder, "Clubs.xml")
            End If
        End If
        Return thisPath

    End Function


    ''' <summary>
    ''' Chooses the competition web folder when the competition has its own Clubs.xml, mirroring the
    ''' choice made by clubsPath, and the organisation web folder otherwise. currComp must be set.
    ''' </summary>
    Friend Function clubsWebPath() As String
        '===================================
        Dim thisPath = currComp.webOrganisationFolder
        If FileIO.FileSystem.FileExists(IO.Path.Combine(currComp.folder, "Clubs.xml")) Then
            thisPath = currComp.webCompetitionFolder
        End If
        Return thisPath

    End Function

    Friend Function findClubByName(ByVal name As String) As clsClub
        '==========================================================
        Return clubList.Find(Function(c) c.Name = name)

    End Function

    ''' <summary>
    ''' A blank or all-space code returns Nothing at once, so clubs without a code are never matched
    ''' by it. Otherwise the first club whose code matches, ignoring case, is returned, or Nothing.
    ''' </summary>
    Friend Function findClubByCode(ByVal code As String) As clsClub
        '==========================================================
        If code.Trim = "" Then Return Nothing
        Return clubList.Find(Function(tClb) tClb.Code = code)

    End Function

    ''' <summary>
    ''' Returns the existing club that sorts equal to the given details, or inserts a new one at its
    ''' sorted position so that clubList stays ordered.
    ''' </summary>
    Friend Function getClub(ByVal name As String, Optional ByVal code As String = "", Optional ByVal country As String = "") As clsClub
        '===============================================================================================================================
        If country = "" Then country = optClubHomeCountry
        Dim thisClub As New clsClub
        With thisClub
            ' An empty name yields a club named None with no code or country, so the defaulted
            ' country goes unused in that case.
            If name = "" Then
                .Name = "None"   ' Avoid null name
            Else
                .Name = name
                .Code = code
                .Country = country
            End If
        End With
        ' When nothing matches, BinarySearch returns the bitwise complement of the insertion
        ' point, and Xor -1 undoes it. For example, -3 Xor -1 = 2, so the new club goes in at
        ' index 2.
        Dim ndx = clubList.BinarySearch(thisClub)
        If ndx < 0 Then
            clubList.Insert(ndx Xor -1, thisClub)
        Else
            thisClub = clubList(ndx)
        End If
        Return thisClub

    End Function

    ''' <summary>
    ''' Looks up by name, ignoring case, rather than by sort order. A blank club name on the entrant
    ''' is first changed to Unknown, so the entrant itself is altered.
    ''' </summary>
    Friend Function getClub(ByVal ent As clsEntrant) As clsClub
        '=====================================================
        If ent.ClubName = "" Then ent.ClubName = "Unknown"
        Dim thisClub = clubList.Find(Function(c) c.Name = ent.ClubName)
        If thisClub Is Nothing Then
            thisClub = New clsClub
            thisClub.Name = ent.ClubName
            Dim ndx = clubList.BinarySearch(thisClub)
            ' If BinarySearch finds an equal-sorting club that Find missed, the new club is
            ' inserted at that index, ahead of it. Otherwise it goes in at the complemented
            ' insertion point.
            clubList.Insert(If(ndx < 0, ndx Xor -1, ndx), thisClub)
        End If
        Return thisClub

    End Function

    ''' <summary>
    ''' Resolves a typed name to an existing member and asks the user when the last name alone is
    ''' ambiguous. Returns Nothing when no member has that last name or when the dialog is
    ''' cancelled.
    ''' </summary>
    Friend Function checkDuplicateMember(ByVal firstName As String, ByVal lastName As String) As clsEntrant
        '==================================================================================================
        Dim thisMember As clsEntrant

        Dim candidates = membersList.FindAll(Function(m) m.LastName = lastName.Trim)
        ' A single candidate with a matching first name is returned without asking. With a
        ' different first name, the alias lookup gets a chance before the code falls through to
        ' the dialog.
        If candidates.Count = 1 Then
            If candidates(0).FirstName = firstName.Trim Then
                Return candidates(0)
            Else
                Dim aliasMember = findAlias(firstName.Trim, lastName.Trim)
                If Not aliasMember Is Nothing Then
                    Return aliasMember
                End If
            End If
        End If

        ' Reached with one non-matching candidate and no alias, or with several candidates. When
        ' there are no candidates at all, the alias is never tried.
        If candidates.Count > 0 Then
            Dim getUnique = New frmGetUniqueMember()
            getUnique.firstName = firstName.Trim
            getUnique.lastName = lastName.Trim
            getUnique.candidates = candidates
            getUnique.ShowDialog()
            If getUnique.DialogResult = DialogResult.Cancel Then
                thisMember = Nothing
            Else
                thisMember = getUnique.member
            End If
        Else    ' Didn't find a match
            thisMember = Nothing
        End If
        Return thisMember

    End Function


    ''' <summary>
    ''' Returns True when memberAlias is free to use: no member's ShortName equals it (unless
    ''' memberName is that same ShortName), and no member already holds it as MemberAlias.
    ''' </summary>
    Friend Function checkMemberAlias(ByVal memberAlias As String, ByVal memberName As String) As Boolean
        '=================================================================================================

        ' Check that the candidate alias is unique
        Dim thisMember = membersList.Find(Function(m) m.ShortName = memberAlias)
        If Not thisMember Is Nothing Then
            If thisMember.ShortName = memberName Then ' Already recorded
            Else
                Return False
            End If
        End If
        Return membersList.Find(Function(m) m.MemberAlias = memberAlias) Is Nothing

    End Function

    ''' <summary>
    ''' Exhibitions and competitions that are not members-only keep no member data. Because of
    ''' OrElse, currComp is read only for non-exhibitions. getMember adds the entrant as a new
    ''' member when not found, before the personal data is copied.
    ''' </summary>
    Friend Sub maintainMemberList(ByVal ent As clsEntrant)
        '========================================
        If appIsExhibition OrElse Not currComp.IsMembersOnly Then Exit Sub
        ' Need to update the member's personal data    
        getMember(ent.FirstName, ent.LastName).updatePersonalData(ent)

    End Sub

    ''' <summary>
    ''' Matches SortName against the formatted name as "Last First", then falls back to a member
    ''' whose alias is "First Last", both compared ignoring case.
    ''' </summary>
    Friend Function findMember(ByVal firstName As String, ByVal lastName As String) As clsEntrant
        '========================================================================================
        Dim mmbr = membersList.Find(Function(m) m.SortName = formatName(lastName) & " " & formatName(firstName))
        If mmbr Is Nothing Then mmbr = findAlias(firstName, lastName)
        Return mmbr

    End Function

    ''' <summary>
    ''' New members are appended without re-sorting membersList. Each one is marked local, given the
    ''' home club and stamped with the current time.
    ''' </summary>
    Friend Function getMember(ByVal firstName As String, ByVal lastName As String) As clsEntrant
        '========================================================================================
        Dim thisMember = findMember(firstName, lastName)
        If thisMember Is Nothing Then ' This member is not yet recorded so add the details
            thisMember = New clsEntrant
            With thisMember
                .FirstName = formatName(firstName)
                .LastName = formatName(lastName)
                .IsLocalMember = True
                .ClubName = optHomeClubName
                .EntrantCreatedOn = Now
            End With
            membersList.Add(thisMember)
        End If
        Return thisMember

    End Function
    ''' <summary>
    ''' An alias is stored in "First Last" order, the reverse of SortName, with formatName applied
    ''' to each part.
    ''' </summary>
    Private Function findAlias(ByVal firstName As String, ByVal lastName As String) As clsEntrant
        '========================================================================================
        Return membersList.Find(Function(m) m.MemberAlias = formatName(firstName) & " " & formatName(lastName))

    End Function


End Module

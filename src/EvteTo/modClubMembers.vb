Option Compare Text

Imports System.IO

Module modClubMembers

    ' import members list
    Friend Sub importMembers()
        ' read members file, members.xml
        EntrantList.Clear()

        If importProperties(getMembersPath.FullName) Then
            ' Copied into a new list so that clearing EntrantList on a later import leaves the
            ' members list intact.
            membersList = New List(Of clsEntrant)(EntrantList)
            membersList.Sort()
        End If
    End Sub

    ''' <summary>
    ''' Searches the competition folder first, then its parent folder, then the family folder, so
    ''' exportMembers writes back to the same file that was read.
    ''' </summary>
    Friend Function getMembersPath() As FileInfo
        ' get members path if in competition's folder else general members folder
        If currComp IsNot Nothing Then
            Dim tDirInfo = New DirectoryInfo(currComp.directory)
            Dim tFileInfo = New FileInfo(Path.Combine(tDirInfo.FullName, "Members.xml"))

            If tFileInfo.Exists Then
                Return tFileInfo
            Else
                tDirInfo = tDirInfo.Parent

                If tDirInfo IsNot Nothing Then
                    tFileInfo = New FileInfo(Path.Combine(tDirInfo.FullName, "Members.xml"))

                    If tFileInfo.Exists Then
                        Return tFileInfo
                    End If
                End If
            End If
        End If

        ' Returned even when this file does not exist, so the first save creates it here.
        Return New FileInfo(appFamilyFolder("Members.xml"))
    End Function

    Friend Sub importClubs()
        ' Read clubs file, clubs.xml
        CommunityList.Clear()

        ' The sort key is set before sorting, with or without a clubs file, because the
        ' BinarySearch in getClub needs the list ordered by the same comparison.
        clsClub.setSortKey(cskName)

        If importProperties(clubsPath) Then
            If CommunityList.Count > 0 Then
                clubList = CommunityList(0).ClubList
                clubList.Sort()
            End If
        Else
            ' An empty community keeps CommunityList(0) valid for exportClubs and exportSchools
            ' after a failed load, and holds the clubs added from now on.
            CommunityList.Add(New clsCommunity())
            clubList = CommunityList(0).ClubList
        End If
    End Sub

    Friend Sub importSchools()
        ' Read schools file, Schools.xml
        CommunityList.Clear()

        ' Needs a current competition, because schools have no shared fallback file.
        If importProperties(Path.Combine(currComp.directory, "Schools.xml")) Then
            If CommunityList.Count > 0 Then
                clubList = CommunityList(0).ClubList

                clsClub.setSortKey(cskName)
                clubList.Sort()
            End If
        Else
            CommunityList.Add(New clsCommunity())
        End If
    End Sub

    Friend Sub exportMembers()
        exportProperties(membersList, getMembersPath.FullName, False, False, False)
    End Sub

    Friend Sub exportClubs()
        Dim tPath As String = appCommonFolder("Clubs.xml")

        If currComp IsNot Nothing Then
            ' Answering No, or having no current competition, saves to the shared file in the
            ' common folder.
            If MsgBox(setCompOrEx("Is this clubs list just for this competition (Yes) or for all competitions (No)"), MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.Yes Then
                tPath = Path.Combine(currComp.directory, "Clubs.xml")
            End If
        End If

        exportProperties(CommunityList(0), tPath, False, False, False)
    End Sub

    Friend Sub exportSchools()
        exportProperties(CommunityList(0), Path.Combine(currComp.directory, "Schools.xml"), False, False, False)
    End Sub

    ''' <summary>
    ''' A competition's own clubs file takes precedence over the shared one only when that file
    ''' exists.
    ''' </summary>
    Friend Function clubsPath() As String
        Dim tPath As String = appCommonFolder("Clubs.xml")

        If currComp IsNot Nothing Then
            If FileIO.FileSystem.FileExists(Path.Combine(currComp.folder, "Clubs.xml")) Then
                tPath = Path.Combine(currComp.folder, "Clubs.xml")
            End If
        End If

        Return tPath
    End Function

    ''' <summary>
    ''' Makes the same choice as clubsPath, but between the web folders.
    ''' </summary>
    Friend Function clubsWebPath() As String
        Dim tPath As String = currComp.webOrganisationFolder

        If FileIO.FileSystem.FileExists(Path.Combine(currComp.folder, "Clubs.xml")) Then
            tPath = currComp.webCompetitionFolder
        End If

        Return tPath
    End Function

    Friend Function findClubByName(name As String) As clsClub
        Return clubList.Find(Function(c) c.Name = name)
    End Function

    Friend Function findClubByCode(code As String) As clsClub
        ' find the club by the club code
        If code.Trim = "" Then
            Return Nothing
        Else
            Return clubList.Find(Function(tClb) tClb.Code = code)
        End If
    End Function

    Friend Function getClub(name As String, Optional code As String = "", Optional country As String = "") As clsClub
        ' create, find, or get the specified club

        ' set the default country
        If country = "" Then
            country = optClubHomeCountry
        End If

        ' create a club with the specified properties
        Dim tClub As New clsClub

        With tClub
            ' An empty name gives the "None" club, with no code or country.
            If name = "" Then
                .Name = "None"
            Else
                .Name = name
                .Code = code
                .Country = country
            End If
        End With

        ' find the club in the list
        Dim i = clubList.BinarySearch(tClub)

        ' if not in the list then add it
        If i < 0 Then
            ' BinarySearch returns the bitwise complement of the insertion point when the club is
            ' absent, and Xor -1 reverses it (for example -3 becomes 2), so the list stays in sort
            ' order.
            clubList.Insert(i Xor -1, tClub)
        Else
            tClub = clubList(i)
        End If

        Return tClub
    End Function

    Friend Function getClub(ent As clsEntrant) As clsClub
        ' create, find, or get the specified club
        If ent.ClubName = "" Then
            ent.ClubName = "Unknown"
        End If

        ' find the club in the list
        Dim c = clubList.Find(Function(c1) c1.Name = ent.ClubName)

        If c Is Nothing Then
            c = New clsClub With {.Name = ent.ClubName}

            Dim i = clubList.BinarySearch(c)

            clubList.Insert(If(i < 0, i Xor -1, i), c)
        End If

        Return c
    End Function

    ''' <summary>
    ''' A single surname match with the same first name, or an alias match, is returned directly.
    ''' Otherwise the user picks from all surname matches, and Cancel returns Nothing.
    ''' </summary>
    Friend Function checkDuplicateMember(firstName As String, lastName As String) As clsEntrant
        ' check for duplicate entrant
        Dim tList As List(Of clsEntrant) = membersList.FindAll(Function(m) m.LastName = lastName.Trim)

        If tList.Count = 1 Then
            If tList(0).FirstName = firstName.Trim Then
                Return tList(0)
            Else
                ' check if this is an alias
                ' by seeing if an entrant in the list has the same name as the number 1 entrant
                Dim tEnt As clsEntrant = findAlias(firstName.Trim, lastName.Trim)

                If tEnt IsNot Nothing Then
                    Return tEnt
                End If
            End If
        End If

        If tList.Count > 0 Then
            Dim gum As New frmGetUniqueMember With {
                .firstName = firstName.Trim,
                .lastName = lastName.Trim,
                .candidates = tList
            }

            gum.ShowDialog()

            If gum.DialogResult = DialogResult.Cancel Then
                Return Nothing
            Else
                Return gum.member
            End If
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns True when the alias is free. A member whose short name equals memberName is skipped
    ''' and the aliases are checked instead.
    ''' </summary>
    Friend Function checkMemberAlias(memberAlias As String, memberName As String) As Boolean
        ' check for a duplicate alias
        Dim tMember As clsEntrant = membersList.Find(Function(m) m.ShortName = memberAlias)

        If tMember Is Nothing OrElse tMember.ShortName = memberName Then
            tMember = membersList.Find(Function(m) m.MemberAlias = memberAlias)
        End If

        ' return true if alias not found
        Return tMember Is Nothing
    End Function

    Friend Sub maintainMemberList(ent As clsEntrant)
        ' add the entrant's details to the member list
        If Not appIsExhibition AndAlso (currComp.IsMembersOnly) Then
            getMember(ent.FirstName, ent.LastName).updatePersonalData(ent)
        End If
    End Sub

    Friend Function findMember(firstName As String, lastName As String) As clsEntrant
        ' after collation, the members list contains the club members in compliance with membership rule
        ' in this procedure we see if entrant is a club members, nonmembers won't be found in the list
        Dim tEnt As clsEntrant = membersList.Find(Function(ent) ent.SortName = formatName(lastName) & " " & formatName(firstName))

        ' true member might be using 'member alias
        If tEnt Is Nothing Then
            tEnt = findAlias(firstName, lastName)
        End If

        Return tEnt
    End Function

    Friend Function getMember(firstName As String, lastName As String) As clsEntrant
        ' find member
        Dim tEnt As clsEntrant = findMember(firstName, lastName)

        ' if member is not found a member is to be created
        If tEnt Is Nothing Then
            ' New members are treated as local members of the home club.
            tEnt = New clsEntrant With {
                .FirstName = formatName(firstName),
                .LastName = formatName(lastName),
                .IsLocalMember = True,
                .ClubName = optHomeClubName,
                .EntrantCreatedOn = Now
            }

            membersList.Add(tEnt)
        End If

        Return tEnt
    End Function

    Private Function findAlias(firstName As String, lastName As String) As clsEntrant
        ' find the member whose alias matches the given name
        Return membersList.Find(Function(m) m.MemberAlias = formatName(firstName) & " " & formatName(lastName))
    End Function

End Module

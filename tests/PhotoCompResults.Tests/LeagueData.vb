Imports System.IO

''' <summary>
''' A club league for the league tests: two judged rounds and the league over them.
''' </summary>
Friend Module LeagueData
    ''' <summary>
    ''' Makes the members-only rounds "Round 1" (60 days ago, entry n scores 10 + n) in
    ''' root\round1 and "Round 2" (30 days ago, 21 - 2n) in root\round2, each as TestData's
    ''' competition (Ann, Bob and Cy in PDI Open and Nature, Ann and Bob in Prints Mono) with a
    ''' Gold medal for the best of each class. Returns their paths.
    ''' </summary>
    Friend Function makeRounds(root As String) As String()
        Return {makeRound(Path.Combine(root, "round1"), "Round 1", -60, Function(id) 10 + id),
                makeRound(Path.Combine(root, "round2"), "Round 2", -30, Function(id) 21 - 2 * id)}
    End Function

    Private Function makeRound(folder As String, name As String, days As Integer, score As Func(Of Integer, Single)) As String
        makeCompetition(folder)
        currComp.Name = name
        currComp.CompDate = Today.AddDays(days)
        currComp.IsMembersOnly = True
        For Each med As clsMedium In currComp.MediumList
            For Each cls As clsClass In med.ClassList
                Dim gold As New clsAward(cls) With {.Name = "Gold medal", .ReportSeq = 1, .ScoreValue = 3}
                cls.AwardList.Add(gold)
                For Each er As clsEntry In cls.compEntries
                    er.score(-1) = score(er.ID)
                Next
                cls.rankEntries(False)
                cls.compEntries(0).AwardList.Add(gold.clone(cls.compEntries(0)))
            Next
        Next
        currComp.save()
        exportProperties(currEntrantList, currComp.entrantsFilePath, False, False, False)
        Return currComp.CompFilePath
    End Function

    ''' <summary>
    ''' The league "Club League" over the two rounds (see makeRounds) as the league screen adds them,
    ''' built, current and saved in the leagues file.
    ''' </summary>
    Friend Function makeLeague(root As String) As clsLeague
        Dim rounds As String() = makeRounds(root)
        importLeagues()
        currLeague = New clsLeague(LeaguesList(0)) With {.Name = "Club League"}
        For Each round As String In rounds
            importProperties(round)
            currLeague.LeagueCompList.Add(New clsLeagueComp(currLeague) With {.Name = currComp.Name, .CompDate = currComp.CompDate, .Path = round})
        Next
        currLeague.buildLeague()
        LeaguesList(0).LeagueList.Add(currLeague)
        LeaguesList(0).LastUsed = currLeague.Name
        exportLeagues()
        Return currLeague
    End Function
End Module

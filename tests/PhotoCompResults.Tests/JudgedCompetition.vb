Imports System.IO

''' <summary>
''' The shared test competition, judged: every entry scored, and awards in each class.
''' </summary>
Friend Module JudgedCompetition
    ''' <summary>
    ''' Makes "Test Salon" in folder (see TestData.makeCompetition), scores entry n with 10 + n and
    ''' gives the best of each class a Gold medal and the second a Commended, then saves it and reads
    ''' it back as the menu screen does (ranks included).
    ''' </summary>
    Friend Function makeJudgedCompetition(folder As String) As clsCompetition
        makeCompetition(folder)
        currComp.IsInterclub = True
        currComp.ProjectorResolutionX = 1024
        currComp.ProjectorResolutionY = 768
        ' Mono writes JPEGs without a resolution (JFIF units 0); a camera's say 72 dpi, as here.
        For Each jpg As String In Directory.GetFiles(currComp.ImageFolder, "*.jpg")
            Dim bytes As Byte() = File.ReadAllBytes(jpg)
            bytes(13) = 1 : bytes(15) = 72 : bytes(17) = 72
            File.WriteAllBytes(jpg, bytes)
        Next
        For Each med As clsMedium In currComp.MediumList
            For Each cls As clsClass In med.ClassList
                Dim gold As New clsAward(cls) With {.Name = "Gold medal", .ReportSeq = 1, .ScoreValue = 3}
                Dim hc As New clsAward(cls) With {.Name = "Commended", .ReportSeq = 2, .ScoreValue = 1, .Commended = True}
                cls.AwardList.Add(gold)
                cls.AwardList.Add(hc)
                For Each er As clsEntry In cls.compEntries
                    er.score(-1) = 10 + er.ID
                Next
                cls.rankEntries(False)
                For Each er As clsEntry In cls.compEntries
                    If er.rank = 1 Then er.AwardList.Add(gold.clone(er))
                    If er.rank = 2 Then er.AwardList.Add(hc.clone(er))
                Next
            Next
        Next
        currComp.save()
        exportProperties(currEntrantList, currComp.entrantsFilePath, False, False, False)
        Return openCompetition(currComp.CompFilePath)
    End Function

    ''' <summary>
    ''' Reads a competition and its entrants and ranks each class, as the menu screen does on opening.
    ''' </summary>
    Friend Function openCompetition(compPath As String) As clsCompetition
        currComp = Nothing
        CompetitionList.Clear()
        EntrantList.Clear()
        importProperties(compPath)
        currComp.CompFilePath = compPath
        importProperties(currComp.entrantsFilePath)
        currEntrantList = New List(Of clsEntrant)(EntrantList)
        For Each med As clsMedium In currComp.MediumList
            For Each cls As clsClass In med.ClassList
                cls.invalidateCompEntriesCache()
                cls.rankEntries(False)
            Next
        Next
        Return currComp
    End Function
End Module

Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' Jobs of the shared core that every program compiles (e-mail templates, exports, reading XML
''' files), run through EvteTo's copy of it. They share the program's module state with
''' EvteToTests, so they run in its collection.
''' </summary>
<Collection("EvteTo")>
Public Class SharedCoreTests

    Private Function openCompetition() As clsCompetition
        Return makeCompetition(Path.Combine(newSandbox(), "comp"))
    End Function

    <Fact>
    Public Sub AnEmailTemplateKeepsBothBranchesOfANestedCondition()
        openCompetition()
        Dim template As String = "%if(hasPDI)PDIs%if(hasPrint) and prints%else only%endif%endif"
        Using New DialogAnswers("OK", "OK")
            Assert.Equal("PDIs and prints", emailCompileText(template, currEntrantList(0)))
            Assert.Equal("PDIs only", emailCompileText(template, currEntrantList(2)))
        End Using
    End Sub

    ''' <summary>
    ''' A template compiled before any entrant is set, as the first mail of a certificates run is.
    ''' </summary>
    <Fact>
    Public Sub ACompetitionConditionNeedsNoEntrantAndFollowsTheCompetition()
        openCompetition()
        GetType(clsCompetition).Assembly.GetType("EvteTo.modCompileEmail").GetField("thisEntrant", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
        Dim template As String = "Results%if(compHasScores) with scores%endif."
        Assert.Equal("Results with scores.", emailCompileText(template))
        For Each cls In currComp.MediumList.SelectMany(Function(m) m.ClassList)
            cls.MaxScore = 0
        Next
        Assert.Equal("Results.", emailCompileText(template))
    End Sub

    <Fact>
    Public Sub TheFeePaidTagAndWordsEndingInTheAreFilledWhole()
        openCompetition()
        Dim ann As clsEntrant = currEntrantList(0)
        ann.FeeCcy = "£"
        ann.Fee = 30
        ann.FeePaid = 20
        Assert.Equal("Fee £30.00, paid £20.00. We bathe them in light.", emailCompileText("Fee %Fee, paid %FeePaid. We bathe them in light.", ann))
    End Sub

    ''' <summary>No level and no rules set, whatever earlier exports left.</summary>
    Private Sub clearExportLevels()
        uetCompetiton = Nothing : uetClubSchool = Nothing : uetPackage = Nothing : uetGroup = Nothing : uetCompMedium = Nothing
        uetCompClass = Nothing : uetEntrant = Nothing : uetMedium = Nothing : uetClass = Nothing : uetEntry = Nothing
        uesClubSchool = Nothing : uesPackage = Nothing : uesGroup = Nothing : uesCompMedium = Nothing : uesCompClass = Nothing
        uesEntrant = Nothing : uesMedium = Nothing : uesClass = Nothing : uesEntry = Nothing
    End Sub

    Private Function export(csv As String) As String()
        ee = New clsExcelExport("", "Exported", True, ","c, False)
        exportHeaders()
        exportLines()
        ee.close(csv, False, False, False)
        Return File.ReadAllLines(csv)
    End Function

    ''' <summary>
    ''' Exports by group with no group rules, and by entrant with the media and classes under each.
    ''' </summary>
    <Fact>
    Public Sub ExportsByGroupAndByEntrantWithMediaWriteTheirRows()
        Dim root As String = Path.GetDirectoryName(Path.GetDirectoryName(openCompetition().CompFilePath))
        SetFieldDictionary(False)
        currComp.recalcTotals()
        currEntrantList(0).IsGroupOwner = True
        clearExportLevels()
        Try
            currSpec = New clsUEspec(Nothing) With {.Name = "Groups", .DataType = "G", .OutputType = "C"c}
            uetGroup = EvteToTests.elemType(currSpec, "Group", "Group", "EntryCount")
            Assert.Equal({"sep=,", "Entry Count", "3"}, export(Path.Combine(root, "g.csv")))

            uetGroup = Nothing
            currSpec = New clsUEspec(Nothing) With {.Name = "Entrants", .DataType = "E", .OutputType = "C"c}
            uetEntrant = EvteToTests.elemType(currSpec, "Entrant", "Entrant", "LastName")
            uetMedium = EvteToTests.elemType(currSpec, "Medium", "Medium", "ClassCount")
            uetClass = EvteToTests.elemType(currSpec, "Class", "Class", "ClassName")
            Dim lines As String() = export(Path.Combine(root, "e.csv"))
            Assert.Equal({"Last Name", "Class Count", "Class Name", "Able"}, lines.Skip(1).Take(4))
            Assert.Contains("Prints : Mono", lines)
        Finally
            clearExportLevels()
        End Try
    End Sub

    <Fact>
    Public Sub AFileReadAfterABrokenOneGivesOnlyItsOwnElements()
        newSandbox()
        Dim seen As New List(Of String)
        Dim handler As setXMLTag = Function(tag, value, parms, debug)
                                       seen.Add(tag & "=" & value & String.Concat(parms.Keys))
                                       Return True
                                   End Function
        Using New DialogAnswers("OK")
            Assert.False(importPropertiesFromString("<Entrant id=""1"">Ann<", handler, Nothing, "broken.xml"))
        End Using
        seen.Clear()
        Assert.True(importPropertiesFromString("<Entrant id=""2"">Bob</Entrant>", handler, Nothing, "good.xml"))
        Assert.Equal({"pcs_root=", "Entrant=Bobid"}, seen)
    End Sub

    <Fact>
    Public Sub AListSavedUnderOneRootIsOneDocumentThatReadsBack()
        Dim file As String = Path.Combine(newSandbox(), "recent.xml")
        exportProperties(New List(Of clsRecentComp) From {New clsRecentComp(Nothing) With {.Name = "Spring"}, New clsRecentComp(Nothing) With {.Name = "Autumn"}}, file, False, False, True)
        Dim doc As New Xml.XmlDocument
        doc.Load(file)
        Assert.Equal(2, doc.DocumentElement.ChildNodes.Count)
        RecentCompList.Clear()
        importProperties(file)
        Assert.Equal({"Spring", "Autumn"}, RecentCompList.Select(Function(r) r.Name))
        RecentCompList.Clear()
    End Sub

    ''' <summary>An organisation that left its currency symbol blank, and no exhibition open.</summary>
    <Fact>
    Public Sub AnExhibitionEntrantReadsWithNoExhibitionOpen()
        newSandbox()
        currComp = Nothing
        EntrantList.Clear()
        appIsExhibition = True
        optClubDefaultCCYsymbol = ""
        Try
            Using New DialogAnswers("OK")
                Assert.True(importFromXMLstring("<Entrant ID=""1"" LastName=""Able"" FirstName=""Ann""><PaymentMethod>PP</PaymentMethod></Entrant>"))
            End Using
        Finally
            appIsExhibition = False
            optClubDefaultCCYsymbol = "£"
        End Try
        Assert.Equal("PP", EntrantList.Single.PaymentMethod)
    End Sub

    ''' <summary>
    ''' A negated key sorts on its field from the highest down, with the next key breaking ties:
    ''' entrants and entries by club (Beta PS before Alpha CC), clubs by rank.
    ''' </summary>
    <Fact>
    Public Sub ANegatedSortKeySortsItsFieldDescending()
        openCompetition()
        Dim entrants As New List(Of clsEntrant)(currEntrantList)
        clsEntrant.setSortKey(-cskEntrantClub, cskID)
        entrants.Sort()
        Assert.Equal({"Baker", "Able", "Cole"}, entrants.Select(Function(e) e.LastName))
        Dim entries As New List(Of clsEntry)(currEntrantList.SelectMany(Function(e) e.entries))
        clsEntry.setSortKey(-cskEntrantClub, cskID)
        entries.Sort()
        Assert.Equal({4, 5, 6, 1, 2, 3, 7, 8}, entries.Select(Function(er) er.ID))
        Dim clubs As New List(Of clsClub) From {New clsClub With {.Name = "Alpha CC", .rank = 2}, New clsClub With {.Name = "Beta PS", .rank = 1}, New clsClub With {.Name = "Gamma CC", .rank = 3}}
        clsClub.setSortKey(-cskRank)
        clubs.Sort()
        Assert.Equal({"Gamma CC", "Alpha CC", "Beta PS"}, clubs.Select(Function(c) c.Name))
        clsClub.sortKeys = Nothing
    End Sub

    ''' <summary>
    ''' An HTML mail with web images (http and https) before a picture on this machine: the web
    ''' images stay links and the picture goes with the mail as embedded content.
    ''' </summary>
    <Fact>
    Public Sub AnHtmlMailLinksItsWebImagesAndEmbedsItsPictures()
        Dim root As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))
        Using sink = TestServer.smtpSink(Path.Combine(root, "mail"))
            ' A log that exists, so that no box asks where to keep one.
            File.WriteAllText(Path.Combine(newSandbox(sink.Port), "email.log"), "")
            Dim picture As String = Path.Combine(makeCompetition(Path.Combine(root, "comp")).ImageFolder, "img1.jpg")
            Dim body As String = "<p>Our logos</p><p><img src='http://www.example.org/logo.png'><img src=""https://www.example.org/badge.png""></p><p><img src='" & picture & "' alt=mine></p>"
            ' As the batch mailer sends each message: from the club's ID, with no message box.
            Assert.False(New clsEmailMessage("club", "ann@example.org", "Pictures", body, True, False).send())
            Dim mail As String = sink.mails().Single().Replace("=" & vbCrLf, "").Replace("=" & vbLf, "").Replace("=3D", "=")
            Assert.Contains("<img src='http://www.example.org/logo.png'><img src=""https://www.example.org/badge.png"">", mail)
            Dim cid As String = Text.RegularExpressions.Regex.Match(mail, "<img src='cid:([^']+)' alt=mine>").Groups(1).Value
            Assert.NotEqual("", cid)
            Assert.Contains("content-id: <" & cid & ">", mail.ToLower)
        End Using
    End Sub

End Class

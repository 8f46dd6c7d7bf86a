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

End Class

Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' Jobs of the shared core that every program compiles (e-mail templates, exports, reading XML
''' files), run through EvteTo's copy of it. They share the program's module state with
''' EvteToTests, so they run in its collection.
''' </summary>
<Collection("EvteTo")>
Public Class CoreMendsTests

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

End Class

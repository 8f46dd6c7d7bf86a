Imports System.IO
Imports Xunit

''' <summary>
''' One test a job of the knockout, through its control form, on the competition that TestData
''' makes (PDI: Open with pictures 1, 4 and 7, Nature; Prints: Mono).
''' </summary>
<Collection("PhotoCompKnockout")>
Public Class KnockoutTests

    ''' <summary>Makes the competition and opens the control form, which asks for the competition file.</summary>
    Private Function openControl() As IDisposable
        Dim root As String = newSandbox()
        Dim comp = makeCompetition(Path.Combine(root, "comp"))
        ' A 1280x1024 projector is saved with the competition so the display test can check the
        ' panels' shape against it.
        comp.ProjectorResolutionX = 1280
        comp.ProjectorResolutionY = 1024
        comp.save()
        Dim pcss As String = comp.CompFilePath
        ' Clearing currComp and the recent list makes the control form ask for a competition file,
        ' which the answer below supplies.
        currComp = Nothing
        RecentCompList.Clear()
        control = New frmAction
        ' The answer names the file and presses Open in the dialog the form shows while it opens;
        ' the returned handle closes the program when a test's Using ends.
        Using New DialogAnswers(pcss & "|Open")
            Return showInProgram(control)
        End Using
    End Function

    ''' <summary>
    ''' Set by openControl so each test can reach the form's buttons and lists.
    ''' </summary>
    Private control As frmAction

    Private Function openForm(Of T As Form)() As T
        ' SingleOrDefault gives Nothing when no such form is open and throws if two are, so a
        ' second display window would fail the test.
        Return Application.OpenForms.OfType(Of T).SingleOrDefault()
    End Function

    <Fact>
    Public Sub OpeningACompetitionListsItsClasses()
        Using openControl()
            Assert.Equal("Test Salon", currComp.Name)
            Assert.Equal({"Open", "Nature", "Mono"}, control.cboClass.Items.Cast(Of clsClass).Select(Function(c) c.Name).ToArray())
            Assert.True(control.cmdStart.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TheKnockoutRunsRoundByRoundToTheWinner()
        Using openControl()
            ' Index 0 is Open, whose pictures 1, 4 and 7 give one pair and one bye.
            control.cboClass.SelectedIndex = 0
            control.cmdStart.PerformClick()
            Dim display = openForm(Of frmDisplayImage)()
            ' The two image panels keep the projector's shape (1280x1024).
            Assert.InRange(display.pnlImg1.Height, display.pnlImg1.Width * 1024 \ 1280 - 1, display.pnlImg1.Width * 1024 \ 1280 + 1)
            Assert.Equal({"Picture 1", "Picture 4"}, {display.lblTitle1.Text, display.lblTitle2.Text})
            ' Choosing the right-hand picture makes Picture 4 the round 1 winner.
            control.cmdRight.PerformClick()
            ' Picture 7 had no partner in round 1 and meets the winner in round 2.
            Assert.Equal("Round 2: Picture 4 v Picture 7", control.lblPair.Text)
            Assert.Equal({"Picture 4", "Picture 7"}, {display.lblTitle1.Text, display.lblTitle2.Text})
            ' Picture 7 wins the final, so the display closes and the winner form opens.
            control.cmdRight.PerformClick()
            Dim winner = openForm(Of frmWinnerImage)()
            Assert.Null(openForm(Of frmDisplayImage)())
            Assert.Equal({"Picture 7", "Cy Cole"}, {winner.lblTitle.Text, winner.lblEntrant.Text})
            Assert.False(control.cmdLeft.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AClassWithOneEntryHasNoKnockout()
        Using openControl()
            Dim mono = currComp.findMedium("Prints").findClass("Mono")
            ' Removing an entry leaves Mono with one, so starting shows a single message, answered
            ' OK, and opens no display.
            mono.compEntries.RemoveAt(0)
            control.cboClass.SelectedItem = mono
            Using answers As New DialogAnswers("OK")
                control.cmdStart.PerformClick()
                Assert.Single(answers.Seen)
            End Using
            Assert.Null(openForm(Of frmDisplayImage)())
        End Using
    End Sub

    <Fact>
    Public Sub BlackScreenCoversTheImageScreenUntilClicked()
        Using openControl()
            control.cmdBlack.PerformClick()
            Dim black = openForm(Of frmBlack)()
            Assert.Equal(imageScreen.Bounds, black.Bounds)
            ' OnClick is protected, so reflection raises the click that should close the black
            ' form.
            black.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(black, {EventArgs.Empty})
            Assert.True(black.IsDisposed)
        End Using
    End Sub

End Class

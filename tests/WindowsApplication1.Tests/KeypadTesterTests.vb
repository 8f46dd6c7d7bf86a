Imports Xunit

''' <summary>
''' One test a job of the keypad tester, through its own form. The Raw Input stand-in finds no
''' devices, so no keyboard or keypad is ever listed.
''' </summary>
<Collection("WindowsApplication1")>
Public Class KeypadTesterTests

    Private Function startTester() As frmMain
        Application.OpenForms.OfType(Of frmHelp).ToList().ForEach(Sub(f) f.Close())
        Dim frm As New frmMain
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    <Fact>
    Public Sub StartSaysThatNoKeypadsWereFoundAndListsNone()
        Dim frm = startTester()
        Assert.Equal("No keyboards or keypads were found", frm.Label1.Text)
        Assert.Equal(0, frm.dgvKeyPads.Rows.Count)
        frm.Close()
    End Sub

    <Fact>
    Public Sub TheTimerDropsAPadThatIsNoLongerFound()
        Dim frm = startTester()
        ' A key from pad 7: Home stands for 7 whether NumLock is on or off.
        Dim pad = frm.getKey(New RawInputEventArgs(New IntPtr(7), New KeyboardData With {.Key = Keys.Home}))
        Assert.Equal(7, pad.KeyValue)
        pad.active = True
        Assert.True(frm.timRefresh.Enabled)
        Dim deadline = Now.AddSeconds(3)
        While pad.active AndAlso Now < deadline
            Application.DoEvents()
        End While
        Assert.False(pad.active)
        Assert.Equal(0, frm.dgvKeyPads.Rows.Count)
        frm.Close()
    End Sub

    <Fact>
    Public Sub HelpOpensTheHelpWindowAgainOnceClosed()
        Dim frm = startTester()
        Dim help = Application.OpenForms.OfType(Of frmHelp).Single()
        help.Close()
        frm.cmdHelp.PerformClick()
        Assert.NotSame(help, Application.OpenForms.OfType(Of frmHelp).Single())
        frm.Close()
    End Sub

    <Fact>
    Public Sub FinishClosesTheTester()
        Dim frm = startTester()
        frm.cmdFinish.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub

End Class

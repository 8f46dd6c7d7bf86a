' Supports the presentation screens: it resolves the control and image monitors from option
' indices, builds the competition title from a token template, plays score announcements from wav
' files, and formats scores for display. One SoundPlayer is reused by every announcement, so each
' file replaces the last one's location. The entry lists here are module-wide and shared with
' other code.
Option Compare Text
Imports System.Threading
Imports System.Media
Imports System.Speech.Synthesis
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Windows.Forms

Module modPresenter

    Friend synthesizer = New SpeechSynthesizer
    Friend PhotExDataPath As String
    Friend PhotExImagePath As String
    Friend cLitViaLanFalse As Integer = 0
    Friend cLitViaLanLoading As Integer = 1
    Friend cLitViaLanLoaded As Integer = 2
    Friend cLitViaLanResultsApplied As Integer = 3

    Friend Function getScoreLogFile() As String
        ' The score log sits in the same folder as the current competition file, so currComp must
        ' be set first.
        Return FileIO.FileSystem.GetParentPath(currComp.CompFilePath) + "\PhotExPresenter_ScoreLog.txt"
    End Function

    Friend Function controlScreen() As Screen
        ' An index past the attached monitors, such as 2 with only two screens, falls back to the
        ' primary screen.
        If optPDIcontrolScreen < Screen.AllScreens.Length Then
            controlScreen = Screen.AllScreens(optPDIcontrolScreen)
        Else
            controlScreen = Screen.PrimaryScreen
        End If
    End Function

    Friend Function imageScreen() As Screen
        If optPDIimageScreen < Screen.AllScreens.Length Then
            imageScreen = Screen.AllScreens(optPDIimageScreen)
        Else
            imageScreen = Screen.PrimaryScreen
        End If
    End Function

    Friend Sub setScreenPosition(frm As Form, screenIndex As Integer)
        ' Any index other than controlScreenIndex selects the image screen, and the form is sized
        ' to cover that whole screen.
        Dim scr As Screen = CType(IIf(screenIndex = controlScreenIndex, controlScreen, imageScreen), Screen)
        With scr
            frm.Bounds = scr.Bounds
        End With

    End Sub

    Friend Function getCompetitionTitle() As String
        ' Each token is replaced case-insensitively at every occurrence, with today's date in long
        ' format, and &null is simply removed.
        Return Replace(Replace(Replace(Replace(Replace(optStartUpText, "&club", optHomeClubName, 1, -1, CompareMethod.Text), "&today", Format(Now, "D"), 1, -1, CompareMethod.Text), "&judge", currComp.JudgeName, 1, -1, CompareMethod.Text), "&name", currComp.DisplayName, 1, -1, CompareMethod.Text), "&null", "", 1, -1, CompareMethod.Text)
    End Function

    Friend selectedPresentationEntries As New List(Of clsEntry)
    Friend imageSet As New List(Of clsEntry)
    Friend entriesForDeletion As New List(Of clsEntry)


    Friend PrintEntryPos As New Point(-1, -1)


    Private wavPlayer As New SoundPlayer

    Friend Sub announceScore(voice As Char, ID As String)

        If Not voice = "" Then
            Dim bit100s As Integer
            Dim wavFile As String = ""
            'handle 100s

            If IsNumeric(ID) AndAlso CDbl(ID) > 20 Then
                ' A number over 20 with no file of its own is split into tens and units. For 47 it
                ' plays ann40 then ann7. For 40 the units become "0" and are skipped below.
                If Not FileIO.FileSystem.FileExists(IO.Path.Combine(Application.StartupPath, "PCS_Announcements\ann" & ID & voice & ".wav")) Then
                    bit100s = CInt(CLng(ID) \ 10) * 10
                    ID = CStr(CDbl(ID) Mod 10)
                    wavFile = IO.Path.Combine(Application.StartupPath, "PCS_Announcements\ann" & bit100s & voice & ".wav")
                    If FileIO.FileSystem.FileExists(wavFile) Then 'no error if missing
                        wavPlayer.SoundLocation = wavFile
                        wavPlayer.PlaySync()
                    End If
                End If
            End If
            If Not IsNumeric(ID) OrElse CDbl(ID) > 0 Then
                wavFile = IO.Path.Combine(Application.StartupPath, "PCS_Announcements\ann" & ID & voice & ".wav")
                If FileIO.FileSystem.FileExists(wavFile) Then 'no error if missing
                    wavPlayer.SoundLocation = wavFile
                    ' With no delay the last file plays asynchronously and the caller continues at
                    ' once. Otherwise it plays to the end, then the thread sleeps for the delay
                    ' given in seconds.
                    If optAnnounceDelay = 0 Then
                        wavPlayer.Play()
                    Else
                        wavPlayer.PlaySync()
                    End If
                End If
            End If
            If optAnnounceDelay > 0 Then
                Thread.Sleep(CInt(optAnnounceDelay * 1000.0F))
            End If

        End If
    End Sub

    Friend Function getManagerShare() As String
        Return ""

    End Function

    Friend Function formatScore(score As Single, Optional suppressZero As Boolean = True) As String
        ' Zero shows as blank unless suppressZero is False.
        If score = 0 Then
            formatScore = CStr(IIf(suppressZero, "", "0"))
        Else
            If (Not currClass Is Nothing AndAlso currClass.UseHalfMarks) Or reportHalfMarks Then
                ' In half-mark mode 7.5 gives "7½" and 7 gives "7 " with a trailing space.
                Dim intScore As Integer = CInt(Int(score))
                'this copes with a score which is passed rounded by parent comp
                formatScore = CStr(intScore & IIf(score - intScore > 0, "½", " "))
            Else
                ' CInt rounds halves to even, so 7.5 gives 8 and 6.5 gives 6.
                formatScore = CStr(CInt(score))
            End If
        End If
    End Function

End Module

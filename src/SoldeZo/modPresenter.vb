Option Compare Text

Module modPresenter

    Friend PhotExDataPath As String
    Friend PhotExImagePath As String
    Friend selectedPresentationEntries As New List(Of clsEntry)
    Friend imageSet As New List(Of clsEntry)
    Friend synthesizer = New System.Speech.Synthesis.SpeechSynthesizer
    Friend entriesForDeletion As New List(Of clsEntry)

    ''' <summary>
    ''' The score log always sits in the same folder as the competition file.
    ''' </summary>
    Friend Function getScoreLogFile() As String

        Return FileIO.FileSystem.GetParentPath(currComp.CompFilePath) & "\" & "PhotExPresenter_ScoreLog.txt"

    End Function

    Friend Function controlScreen() As Screen

        ' An index at or beyond the screen count, for example after a monitor is unplugged, falls
        ' back to the primary screen.
        If optPDIcontrolScreen < Screen.AllScreens.Length Then
            Return Screen.AllScreens(optPDIcontrolScreen)
        Else
            Return Screen.PrimaryScreen
        End If

    End Function

    Friend Function imageScreen() As Screen

        If optPDIimageScreen < Screen.AllScreens.Length Then
            Return Screen.AllScreens(optPDIimageScreen)
        Else
            Return Screen.PrimaryScreen
        End If

    End Function

    Friend Sub setScreenPosition(frm As Form, screenIndex As Integer)

        ' Index 0 selects the control screen and any other value the image screen. IIf evaluates
        ' both calls.
        Dim scrn As Screen = IIf(screenIndex = 0, controlScreen(), imageScreen())

        frm.Bounds = scrn.Bounds

    End Sub

    Friend Function getCompetitionTitle() As String

        Dim t As String = Replace(optStartUpText, "&club", optHomeClubName, Compare:=CompareMethod.Text)

        t = Replace(t, "&today", Format(Now, "D"), Compare:=CompareMethod.Text)

        t = Replace(t, "&judge", currComp.JudgeName, Compare:=CompareMethod.Text)

        t = Replace(t, "&name", currComp.DisplayName, Compare:=CompareMethod.Text)

        ' "&null" is removed last, so the token is also stripped if it appears inside any
        ' substituted value.
        Return Replace(t, "&null", "", Compare:=CompareMethod.Text)

    End Function

    Friend cLitViaLanFalse As Integer = 0
    Friend cLitViaLanLoading As Integer = 1
    Friend cLitViaLanLoaded As Integer = 2
    Friend cLitViaLanResultsApplied As Integer = 3

    ' Given a value create the sound that announces it.
    ' The ID value is embedded in the filename.
    '
    ' If there is no announcement for a numeric ID above 20, say 55, then the
    ' announcements for its tens and its units are played one after the other.

    Private wavPlayer As New System.Media.SoundPlayer
    Friend PrintEntryPos As New Point(-1, -1)

    Friend Sub announceScore(voice As Char, ID As String)

        If voice = "" Then Exit Sub

        Dim announceFile As String = ""

        ' ID 55 with no file of its own plays ann50 plus the voice, then ID becomes 5 and ann5
        ' plays below. ID 70 plays ann70 only, because the units are zero.
        If IsNumeric(ID) AndAlso ID > 20 AndAlso Not FileIO.FileSystem.FileExists(IO.Path.Combine(Application.StartupPath, "IXRORIO_Announcements" & "\" & "ann" & ID & CStr(voice) & ".wav")) Then

            Dim tens As Integer = (ID \ 10) * 10
            ID = ID Mod 10

            announceFile = IO.Path.Combine(Application.StartupPath, "IXRORIO_Announcements" & "\" & "ann" & tens & CStr(voice) & ".wav")

            If FileIO.FileSystem.FileExists(announceFile) Then

                wavPlayer.SoundLocation = announceFile
                ' Synchronous, so the first part finishes before the same player is loaded with
                ' the units file.
                wavPlayer.PlaySync()

            End If

        End If

        ' Non-numeric IDs always try their file. A numeric zero plays nothing.
        If Not IsNumeric(ID) OrElse ID > 0 Then

            ' Get specific value to be read, using the given voice
            ' Will get the integer value of the ID number or image ID numerical component

            announceFile = IO.Path.Combine(Application.StartupPath, "IXRORIO_Announcements" & "\" & "ann" & ID & CStr(voice) & ".wav")

            If FileIO.FileSystem.FileExists(announceFile) Then

                wavPlayer.SoundLocation = announceFile

                ' With no delay, playback runs asynchronously and the call returns at once.
                ' Otherwise it waits for the sound and then pauses.
                If optAnnounceDelay = 0 Then
                    wavPlayer.Play()
                Else
                    wavPlayer.PlaySync()
                End If

            End If

        End If

        ' The delay is in seconds, so 2 gives 2000 ms. It applies even when no file was found.
        If optAnnounceDelay > 0 Then Threading.Thread.Sleep(optAnnounceDelay * 1000)

    End Sub

    Friend Function getManagerShare() As String

        Return ""

    End Function

    Friend Function formatScore(score As Single, Optional suppressZero As Boolean = True) As String

        If score = 0 Then

            ' Format as string.

            formatScore = IIf(suppressZero, "", "0")

        ElseIf (Not currClass Is Nothing AndAlso currClass.UseHalfMarks) Or reportHalfMarks Then

            ' Int floors, so any fraction shows a half: 7.25 and 7.5 both give "7½". A whole 7
            ' gives "7 " with a trailing space, so both forms have the same length.
            Dim marks As Integer = CInt(Int(score))
            formatScore = marks & IIf(score - marks > 0, "½", " ")

        Else

            ' CInt rounds halves to even: 7.5 gives "8" and 6.5 gives "6".
            formatScore = CStr(CInt(score))

        End If

    End Function

End Module

Option Compare Text
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports Windows.RawInput

'Manages keypads,  value codes and ASCII-code conversions
''' <summary>
''' Shared state for all keypads. The shift, caps lock and AltGr flags are module-wide, so a Shift
''' held on one device affects the characters decoded from any keyboard.
''' </summary>
Module modKeyInput

    ''' <summary>
    ''' Holds clsKeypad objects in detection order. Each kp.ID is its zero-based position at the
    ''' time it was added.
    ''' </summary>
    Friend keyPads As New Collection

    Friend keypadsInitialized As Boolean = False                    'set once all keypads initialised

    Friend kpScoreForm As frmKeypadScore = Nothing

    Friend shiftKeyDown As Boolean = False
    Friend capsLockKeyDown As Boolean = False
    Friend altGrKeyDown As Boolean = False
    ''' <summary>
    ''' Cleared at the start of every getKey call. It is then set to "{CAPSLOCK}" on caps lock
    ''' release, or gets "+" appended for a shifted letter.
    ''' </summary>
    Friend kbModifier As String = ""

    'sets up:
    ' list of keypads and their handles
    Friend Function initializeKeypads() As Boolean    'Return True if successful
        ' The list is rebuilt from scratch, so IDs restart at 0 on every call.
        keyPads.Clear()
        keypadsInitialized = False

        ' Every raw keyboard device becomes a clsKeypad, including the ordinary keyboard. Which
        ' devices are real keypads is only settled after the test dialog.
        Dim devices() As RawDevice = RawDevice.GetRawDevices()     'Find all keyboards connected

        For Each device As RawDevice In devices
            If device.RawType = RawType.Keyboard Then
                Dim kp As New clsKeypad
                kp.ID = keyPads.Count
                kp.Handle = device.Handle.ToInt32
                ' A Score of -1 means no score yet. Devices still at -1 after the test dialog are
                ' treated as keyboards.
                kp.Score = -1
                kp.Buffer = -1
                keyPads.Add(kp)
            End If
        Next

        ' Raw input is registered only while the test dialog is open, so the dialog receives key
        ' presses from every device.
        RawDevice.RegisterRawDevices(UsagePage.GenericDesktopControls, GenericDesktopControlUsage.Keyboard, InputMode.Background)

        ' The dialog is modal, so the counting below runs only after the test form has closed.
        Dim kpForm As New frmKeypadScore
        kpForm.enableKeypads()
        kpForm.test = True
        kpForm.ShowDialog()

        RawDevice.UnregisterRawDevices(UsagePage.GenericDesktopControls, GenericDesktopControlUsage.Keyboard)                 'unregister

        'set up keyboard and keypad flags and count actual keypads
        Dim rv As Integer = 0
        For Each kp As clsKeypad In keyPads
            ' A device that never produced a score during the test is flagged as a keyboard.
            ' Example: three pads pressed and the laptop keyboard left idle gives rv = 3.
            kp.IsKeyBoard = kp.Score = -1
            If kp.IsKeyPad Then rv += 1
        Next

        keypadsInitialized = True

        ' A count that differs from optJudgeCount can still be accepted. Answering No leaves
        ' keypadsInitialized False, and the function returns False.
        If rv <> optJudgeCount Then
            If MsgBox(setPlural(rv, "keypad", "", True, True) & " found - continue using keypads?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then
                keypadsInitialized = False
            End If
        End If
        Return keypadsInitialized
    End Function

    'process KPscore message
    Friend Sub applyKeyPadScore(ByVal result As Single, ByVal er As clsEntry, ByRef scoreString As String)

        Dim hasKP As Boolean = False
        For Each kp As clsKeypad In keyPads
            If kp.IsKeyPad And kp.Score > -1 Then hasKP = True
        Next
        If hasKP Then
            If showControl.keypadInOut Then
                er.flagState = (result = 0)
                scoreString = IIf(result = 0, "In", "Out")
                announceScore(optKeyPadAnnounce, IIf(result = 0, "I", "O"))
            Else
                ' Cleared before refilling so re-scoring an entry replaces its judge scores. Pads
                ' still at -1 are added too, in keypad order.
                er.judgeScores.Clear()
                For Each kp As clsKeypad In keyPads
                    If kp.IsKeyPad Then er.judgeScores.Add(kp.Score)
                Next
                er.Score = result
                If result > 0 Then scoreString = er.formattedScore(True)
                ' Scores are announced only for classes whose MaxScore is 100 or less.
                If er.compClass.MaxScore <= 100 Then
                    announceScore(optKeyPadAnnounce, result)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the keypad with Key or KeyValue filled in for a key-up event. Returns Nothing for
    ''' modifier keys, key-down events, unreadable raw data and input from a device that is no
    ''' keypad; modifier keys still update the shared flags.
    ''' </summary>
    Friend Function getKey(e As RawInputEventArgs) As clsKeypad
        Dim kp As clsKeypad = Nothing
        For Each pad As clsKeypad In keyPads
            If e.Handle = pad.Handle Then kp = pad           'identify keypad
        Next
        ' An unknown handle is taken to be a keypad that was reconnected under a new handle.
        If kp Is Nothing Then
            kp = recoverLostKeypad(e.Handle)                  'first time received keypad initialises
        End If
        If kp Is Nothing Then Return Nothing

        ' reset runs before any filtering, so even an ignored event clears the pad's previous Key
        ' and SendKeysValue.
        kp.reset()
        kbModifier = ""

        Dim data As KeyboardData = Nothing
        Try
            data = DirectCast(e.GetRawData(), KeyboardData)
        Catch        'When there's a keyboard error such as  clipboard
            Return Nothing          'ignore
        End Try

        If data.Key = Keys.ControlKey Then           'also issued for Alt-GR
            Return Nothing                           'ignore this key
        ElseIf data.Key = Keys.Alt Then
            If data.KeyState = 256 Then        'Alt

                altGrKeyDown = True

            ElseIf data.KeyState = 257 Then    'UP

                altGrKeyDown = False

            End If
            Return Nothing                           'ignore this key

        ElseIf data.Key = Keys.CapsLock Then
            If data.KeyState = 257 Then    'KEYUP
                kbModifier = "{CAPSLOCK}"
                ' Toggled on release only, so one press flips the state exactly once.
                capsLockKeyDown = Not capsLockKeyDown
            End If
            Return Nothing                           'ignore caps lock up/down

        ElseIf data.Key = Keys.ShiftKey Then       'must now handle shift key status directly  as not available from rawInput
            If data.KeyState = 256 Then        'Shift   (KeyDown)

                shiftKeyDown = True

            ElseIf data.KeyState = 257 Then    'UP

                shiftKeyDown = False

            End If
            Return Nothing                           'ignore this key
        ElseIf data.KeyState <> 257 Then     '256 = KeyDown,   257  keyUP
            Return Nothing              'keyDown,   256  (seen on some devices)
        Else               'key is down
            ' Keyboards get character conversion; keypads get a position index.
            If kp.IsKeyBoard Then                'no award for shift keys    let keyboard control app look after them
                Call getASCIIcode(data.Key, kp)
            Else
                kp.ActionCode = KeyAction.keypadIndex                             ' for "in/out (assumes this is correct)    
                Call getKeyPadIndex(data.Key, kp)             ' just finds the keyPadIndex
            End If
            Return kp
        End If

    End Function

    'World is divided into four camps:
    '        Normal ASCII keys, including space, number keys, printing function keys, NumPad entries, .... these are just converted from Raw to ASCII values
    '        A (needs to be shifted) Key as in above with shift applied...e.g "1" becomes "!"
    '        A (needs to be shifted) special function key (from the set /*-+.) assigned to special function for keypad entry (e.g.addition/subtraction  to increase/decrease score)  - 
    '                becomes its  intrinsic code in accord with the rest of the application  (+ for example has a identity of ~;    E.g. "/" becomes "?")
    '        A (needs to be shifted) special function key  assigned to special function for video playback    (e.g. ctrl-v: postfix  "V"  becomes "v")
    '             A function to process keyStrokes from systemwide keyboard  when used to perform these special actions is necessary
    Friend Sub getASCIIcode(ByVal keyVal As Integer, ByRef kp As clsKeypad)
        ' Digit and letter Keys values equal their ASCII codes, so unshifted digits pass through
        ' unchanged. A result of 0 means the key has no mapping.
        Dim ASCIIcode As Integer = 0

        If keyVal >= 48 And keyVal <= 57 Then          'numerals 0-9
            If shiftKeyDown Then
                ASCIIcode = shiftedNumeric(keyVal, kp)
            Else
                ASCIIcode = keyVal
            End If
        ElseIf keyVal >= 65 And keyVal <= 90 Then      'uppercase alphabet a-z
            ' Uppercase when exactly one of caps lock and shift is active. Example: keyVal 65 with
            ' caps lock on and shift down gives 97 ("a").
            ASCIIcode = IIf((capsLockKeyDown And Not shiftKeyDown) Or (Not capsLockKeyDown And shiftKeyDown), keyVal, keyVal + 32)
            ' SendKeysValue always holds the lowercase letter; shift is carried separately in
            ' kbModifier as "+".
            kp.SendKeysValue = Chr(keyVal + 32)
            If shiftKeyDown Then kbModifier &= "+"
        Else              'special keys                             
            If shiftKeyDown Then
                ASCIIcode = specialKeyShifted(keyVal, kp)             'handles: shift and key
            Else
                ASCIIcode = specialKey(keyVal, kp)                    'handles special keys not shifted
            End If
        End If
        kp.Key = ASCIIcode
    End Sub


    'handles: numerics with  the shift key down
    Private Function shiftedNumeric(ByVal keyVal As Integer, ByVal kp As clsKeypad) As Integer
        Dim aChar As Char
        aChar = vbNullChar
        Select Case keyVal
            Case 49
                aChar = "!"
            Case 52
                aChar = "$"
            Case 53
                aChar = "%"
                ' SendKeysValue is set only for characters with a special meaning to SendKeys. The
                ' getter wraps it in braces, so "%" is sent as "{%}".
                kp.SendKeysValue = "%"
            Case 54
                aChar = "^"
                kp.SendKeysValue = "^"
            Case 55
                aChar = "&"
            Case 56
                aChar = "*"
            Case 57
                aChar = "("
                kp.SendKeysValue = "("
            Case 48
                aChar = ")"
                kp.SendKeysValue = ")"
        End Select
        If optKeyboardLayout = KBlayout.UK Then      'handles some other special keys
            Select Case keyVal
                Case 50
                    aChar = """"
                Case 51
                    aChar = "£"     'Pound sterling sign
            End Select
        ElseIf optKeyboardLayout = KBlayout.US Then
            Select Case keyVal
                Case 50
                    aChar = "@"
                Case 51
                    aChar = "#"
            End Select
        End If
        Return (Asc(aChar))
    End Function


    'sets sendKeysValue,  returns rv (ascii equivalent)
    Private Function specialKey(ByVal keyVal As Integer, ByVal kp As clsKeypad) As Integer
        Dim aChar As Char
        aChar = vbNullChar
        Select Case keyVal
            Case Keys.Space
                aChar = " "
            Case Keys.Oem1
                aChar = ";"
            Case Keys.Oemplus
                aChar = "="
            Case Keys.Oemcomma
                aChar = ","
            Case Keys.OemMinus
                aChar = "-"
            Case Keys.OemPeriod
                aChar = "."
            Case Keys.Oem2
                aChar = "/"
            Case Keys.Oem3
                aChar = "'"
            Case Keys.Oem4
                aChar = "["
                kp.SendKeysValue = "["
            Case Keys.Oem5
                aChar = "\"
            Case Keys.Oem6
                aChar = "]"
                kp.SendKeysValue = "]"
            Case Keys.Oem7
                aChar = "#"
            Case Keys.Oem8
                aChar = "`"
        End Select
        If aChar <> "" Then
            Return (Asc(aChar))
        Else
            Dim rv As Integer = 0
            Select Case keyVal
                Case Keys.Back
                    rv = Keys.Back      'VK coding does the job well
                    kp.SendKeysValue = "BS"
                Case Keys.Tab
                    rv = Keys.Tab
                    kp.SendKeysValue = "TAB"
                Case Keys.Return
                    rv = Keys.Return
                    kp.SendKeysValue = "ENTER"
                Case Keys.Escape
                    rv = Keys.Escape
                    kp.SendKeysValue = "ESC"
                Case Keys.End
                    rv = Keys.End
                    kp.SendKeysValue = "END"
                Case Keys.Left
                    rv = Keys.Left
                    kp.SendKeysValue = "LEFT"
                Case Keys.Up
                    rv = Keys.Up
                    kp.SendKeysValue = "UP"
                Case Keys.Right
                    rv = Keys.Right
                    kp.SendKeysValue = "RIGHT"
                Case Keys.Down
                    rv = Keys.Down
                    kp.SendKeysValue = "DOWN"
                Case Keys.Delete
                    rv = Keys.Delete
                    kp.SendKeysValue = "DEL"
                Case Keys.F1
                    rv = Keys.F1
            End Select
            If optKeyboardLayout = KBlayout.UK Then

            ElseIf optKeyboardLayout = KBlayout.US Then

            End If
            Return (rv)
        End If
    End Function

    'specialkeysevested with shift key down   
    'sets sendKeysValue,  returns rv (ascii equivalent)
    Private Function specialKeyShifted(ByVal keyVal As Integer, ByVal kp As clsKeypad) As Integer
        Dim aChar As Char
        aChar = vbNullChar
        Select Case keyVal
            Case Keys.Space
                aChar = " "
            Case Keys.Oem1
                aChar = ":"
            Case Keys.Oemplus
                aChar = "+"
                kp.SendKeysValue = "+"
            Case Keys.Oemcomma
                aChar = "<"
            Case Keys.OemMinus
                aChar = "_"
            Case Keys.OemPeriod
                aChar = ">"
            Case Keys.Oem2
                aChar = "?"
            Case Keys.Oem4
                aChar = "{"
                kp.SendKeysValue = "{"
            Case Keys.Oem5
                aChar = "|"
            Case Keys.Oem6
                aChar = "}"
                kp.SendKeysValue = "}"
            Case Keys.Oem7
                aChar = "~"
                kp.SendKeysValue = "~"
        End Select
        'can't test of following
        If optKeyboardLayout = KBlayout.UK Then        'deals specifically with keys unique to UK and US keyboards
            Select Case keyVal
                Case Keys.Oem3
                    aChar = "@"
                Case Keys.Oem8
                    aChar = "¬" 'Not sign
            End Select
        ElseIf optKeyboardLayout = KBlayout.US Then
            Select Case keyVal
                Case Keys.Oem3
                    aChar = """"
                Case Keys.Oem8
                    aChar = "~"
                    kp.SendKeysValue = "~"
            End Select
        End If

        If aChar <> "" Then
            Return (Asc(aChar))
        Else
            Dim rv As Integer = 0
            Select Case keyVal
                Case Keys.Tab
                    rv = Keys.Tab
            End Select
            Return (rv)
        End If
    End Function


    'Maps KeyCode toPhysical keyPad index
    Private Sub getKeyPadIndex(ByVal keyCode As Integer, ByVal kp As clsKeypad)
        Select Case keyCode
            Case Keys.Home      'LOOK UP Correct default num PAD values
                keyCode = Keys.NumPad7
            Case Keys.Up
                keyCode = Keys.NumPad8
            Case Keys.PageUp
                keyCode = Keys.NumPad9
            Case Keys.Left
                keyCode = Keys.NumPad4
            Case Keys.Clear
                keyCode = Keys.NumPad5
            Case Keys.Right
                keyCode = Keys.NumPad6
            Case Keys.End
                keyCode = Keys.NumPad1
            Case Keys.Down
                keyCode = Keys.NumPad2
            Case Keys.PageDown
                keyCode = Keys.NumPad3
            Case Keys.Insert
                keyCode = Keys.NumPad0
            Case Keys.Delete
                keyCode = Keys.Decimal

            Case Keys.Select
            Case Keys.Print
            Case Keys.Execute
            Case Keys.PrintScreen
        End Select
        ' Codes 0-9 are the digits. Enter, the operators, Back and Tab take 10-17.
        Dim bufferCode As Integer = -1  'no response
        Select Case keyCode
            Case Keys.Back  'backspace in most cases
                bufferCode = 16
            Case Keys.Tab
                bufferCode = 17
            Case Keys.Enter
                bufferCode = 10

            Case Keys.NumPad0
                bufferCode = 0
            Case Keys.NumPad1
                bufferCode = 1
            Case Keys.NumPad2
                bufferCode = 2
            Case Keys.NumPad3
                bufferCode = 3
            Case Keys.NumPad4
                bufferCode = 4
            Case Keys.NumPad5
                bufferCode = 5
            Case Keys.NumPad6
                bufferCode = 6
            Case Keys.NumPad7
                bufferCode = 7
            Case Keys.NumPad8
                bufferCode = 8
            Case Keys.NumPad9
                bufferCode = 9

            Case Keys.Multiply
                bufferCode = 14
            Case Keys.Subtract
                bufferCode = 12
            Case Keys.Add
                bufferCode = 11
            Case Keys.Decimal
                bufferCode = 15
            Case Keys.Divide
                bufferCode = 13
        End Select
        ' KeyValue becomes the index in optKeypadKeyAssignments whose entry equals bufferCode. If
        ' several entries match, the last one wins; if none match, it stays -1.
        kp.KeyValue = -1        'no response
        For I As Integer = 0 To optKeypadKeyAssignments.Length - 1
            If optKeypadKeyAssignments(I) = bufferCode Then kp.KeyValue = I
        Next
    End Sub


    ''' <summary>
    ''' Finds the first registered pad whose handle no longer matches a connected keyboard. It gives
    ''' that pad the new handle, so the pad keeps its ID, score and average. When that happens,
    ''' automatic assignment on kpScoreForm is switched off.
    ''' </summary>
    Private Function recoverLostKeypad(ByVal missingHandle As Integer) As clsKeypad

        Dim missingPad As clsKeypad = Nothing
        Dim connectedPad As clsKeypad = Nothing
        For Each onePad As clsKeypad In keyPads                'find handle for pad not connected
            connectedPad = Nothing
            ' The device list is re-read for each pad, so each comparison uses the current
            ' connections.
            For Each device As RawDevice In RawDevice.GetRawDevices()     ' Look for the handle that matches this one
                If device.RawType = RawType.Keyboard Then
                    If New IntPtr(onePad.Handle) = device.Handle Then connectedPad = onePad
                End If
            Next
            If connectedPad Is Nothing Then                          'no longer connected
                missingPad = onePad
                Exit For
            End If
        Next
        If missingPad Is Nothing Then
            Return Nothing
        Else                                                'auto assignment won't work any more  - disable auto
            If kpScoreForm IsNot Nothing Then
                kpScoreForm.chkAuto.Checked = False
            End If
            missingPad.Handle = missingHandle 'auto (a new lostPad is connected with missingHandle
            Return missingPad
        End If
    End Function

End Module

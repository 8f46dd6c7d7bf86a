' Lists the keypads attached to the machine, keeping the main keyboard off the list, and shows the
' last keypad key pressed on each one. Load registers for raw keyboard input and builds keyPads,
' one clsKeypad per device handle. It marks the device with the lowest handle, and any with nearby
' handles, as the console keyboard. A timer calls refreshLists, which adds new devices, flags each
' keypad active if it is still enumerated, and redraws the grid through report. Raw input events
' go through getKey to record the pressed key, and the shared kpBusy flag drops input that arrives
' while either path is running.
Option Explicit On

Imports System.Runtime.InteropServices
Imports Windows.RawInput.RawDevice
Imports Windows.RawInput
Imports System.Resources
Public Class frmMain
    ''' <summary>
    ''' Only getKeyPadByHandle adds entries, one per distinct handle; entries are never removed,
    ''' only marked inactive.
    ''' </summary>
    Friend keyPads As New Collection
    ''' <summary>
    ''' Form height minus grid height, captured once in Shown so report can size the form to fit the
    ''' rows.
    ''' </summary>
    Dim baseHeight As Integer = 0
    ''' <summary>
    ''' Last ID handed out; reset in Load so that only non-keyboard devices are numbered 1, 2, 3 and
    ''' so on.
    ''' </summary>
    Dim lastID As Integer = 0
    Dim kpBusy As Boolean = False               'class is called by multiple threads and I dont want any collisions

    Dim helpform As frmHelp = Nothing

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim rtn = Windows.RawInput.RawDevice.RegisterRawDevices(UsagePage.Generic, UsageId.Keyboard, InputMode.InputSink Or InputMode.NoLegacy)
        ' Enumerate the static keyboard by the handle.
        Dim devices As RawDevice() = GetRawDevices()
        For Each dev As RawDevice In devices
            If dev.RawType = RawType.Keyboard Then
                ' Called only for its side effect of adding each keyboard handle to keyPads.
                Dim kp As clsKeypad = getKeyPadByHandle(dev.Handle)
            End If
        Next
        ' Without any keyboard (no raw input devices can be reached) there is nothing to list.
        If keyPads.Count = 0 Then
            Label1.Text = "No keyboards or keypads were found"
            Exit Sub
        End If
        ' The Collection is 1-based, so Item(1) is the first device found.
        Dim keyboard As clsKeypad = CType(keyPads.Item(1), clsKeypad)           'first item will do as default keyboard if I find nothing else
        For Each kp As clsKeypad In keyPads
            ' Picks the smallest absolute handle; for handles 65599, 65601 and 131075, 65599
            ' becomes the keyboard.
            If Math.Abs(kp.Handle) < Math.Abs(keyboard.Handle) Then keyboard = kp
        Next
        keyboard.IsKeyBoard = True

        lastID = 0
        For Each kp As clsKeypad In keyPads
            ' Handles strictly within 100 of the keyboard's count as the same keyboard, so in that
            ' example 65601 is marked too, and 131075 gets ID 1.
            If Math.Abs(kp.Handle) > Math.Abs(keyboard.Handle) - 100 AndAlso
               Math.Abs(kp.Handle) < Math.Abs(keyboard.Handle) + 100 Then kp.IsKeyBoard = True     'adjacent handle values
            If Not kp.IsKeyBoard Then lastID += 1 : kp.ID = lastID
        Next

    End Sub

    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        showHelp()
        ' Taken before refreshLists resizes the form, so it holds the fixed, non-grid part of the
        ' height.
        baseHeight = Me.Height - dgvKeyPads.Height

        refreshLists()

        ' Attached only after the first refresh, so no key is handled before the list exists.
        AddHandler RawDevice.RawInput, AddressOf kp_rawInput_Handler          'do this at the end
        timRefresh.Start()        'keep checking to see if device goes away

    End Sub

    Private Sub timRefresh_Tick(sender As Object, e As EventArgs) Handles timRefresh.Tick
        refreshLists()
    End Sub

    Private Sub refreshLists()
        kpBusy = True
        ' Picks up keyboards plugged in since the last tick and gives them the next ID.
        Dim devices As RawDevice() = GetRawDevices()
        For Each dev As RawDevice In devices
            If dev.RawType = RawType.Keyboard Then
                Dim kp As clsKeypad = getKeyPadByHandle(dev.Handle)
            End If
        Next

        Dim keyboard As Boolean
        For Each kp As clsKeypad In keyPads
            keyboard = False
            ' A keypad is active only if its handle appears among the currently enumerated
            ' keyboards; an unplugged device stays in keyPads but drops off the grid.
            Dim devs As RawDevice() = GetRawDevices()
            For Each dev As RawDevice In devs
                If dev.RawType = RawType.Keyboard Then
                    If kp.Handle = dev.Handle Then
                        keyboard = True
                    End If
                End If
            Next
            kp.active = keyboard            'devicewas enumerated as a keyb oard
        Next
        report()
        kpBusy = False
    End Sub

    Private Sub report()
        'report to interface
        dgvKeyPads.Rows.Clear()
        ' Row number shown in the grid, 1-based and separate from kp.ID.
        Dim i As Integer = 1
        For Each kp As clsKeypad In keyPads
            If kp.active AndAlso
               Not kp.IsKeyBoard Then           'keep it off the colsole list
                Dim value As String = CStr(kp.ID)
                dgvKeyPads.Rows.Add(i, value, kp.KeyValue)
                i += 1
            End If
        Next
        ' Grows or shrinks the form so every listed row shows without a vertical scrollbar.
        Me.Height = baseHeight + getDGVHeight(dgvKeyPads)
    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        Dim result = Windows.RawInput.RawDevice.UnregisterRawDevices(UsagePage.Generic, UsageId.Keyboard)
        Me.Close()
    End Sub


    Private Sub kp_rawInput_Handler(sender As Object, e As RawInputEventArgs)
        ' Input that arrives while busy is dropped, not queued.
        If Not kpBusy Then                  'kb can be pressed fast , dont want a collision with the refresh
            kpBusy = True
            Try
                ' Stopped so a tick cannot run refreshLists in the middle of handling this key.
                timRefresh.Stop()
                ' getKey updates the keypad in place, so report shows the new KeyValue.
                Dim kp As clsKeypad = getKey(e)
                report()
                timRefresh.Start()
            Finally
                kpBusy = False
            End Try
        End If

    End Sub
    Friend Function getKey(e As RawInputEventArgs) As clsKeypad
        ' A key from an unseen handle adds that device here, before the next timer refresh.
        Dim kp As clsKeypad = getKeyPadByHandle(e.Handle)

        Dim keyboardData As Windows.RawInput.KeyboardData = Nothing
        'The rawData value is stored as  vkey code in the keyboardData.Key property.
        Try
            'Get the raw data.
            keyboardData = CType(e.GetRawData(), Windows.RawInput.KeyboardData)
        Catch
            ' If the raw data is not keyboard data, no key is recorded, though the keypad may
            ' already have been added above.
            Return Nothing
        End Try

        kp.Key = keyboardData.Key
        getKeyPadIndex(kp.Key, kp)
        Return kp
    End Function
    ''' <summary>
    ''' Navigation codes sent with NumLock off are first turned into numpad codes, so Up becomes
    ''' NumPad8 and then index 8. Digits map to 0 to 9, and Enter to 10. Add, Subtract, Divide,
    ''' Multiply and Decimal map to 11 to 15, and Back and Tab to 16 and 17. Any other key leaves
    ''' KeyValue unchanged.
    ''' </summary>
    Private Sub getKeyPadIndex(keyCode As Integer, kp As clsKeypad)
        Select Case keyCode
            Case Keys.Home '36                         'home to 7 (shift+Home to 7)
                keyCode = Keys.NumPad7
            Case Keys.Up   '38                        'up to 8 ( shift+up to 8 )
                keyCode = Keys.NumPad8
            Case Keys.PageUp  '33                     'PgUp to 9 (shift+pgup to 9)
                keyCode = Keys.NumPad9
            Case Keys.Left   '37                      'left to 4 (shift+left to 4)
                keyCode = Keys.NumPad4
            Case Keys.Clear   '12                   '5
                keyCode = Keys.NumPad5
            Case Keys.Right    '39                    '6
                keyCode = Keys.NumPad6
            Case Keys.End                           '1
                keyCode = Keys.NumPad1
            Case Keys.Down                          '2
                keyCode = Keys.NumPad2

            Case Keys.PageDown '34
                keyCode = Keys.NumPad3                        '3

            Case Keys.Insert    '45
                keyCode = Keys.NumPad0
            Case Keys.Delete   '46
                keyCode = Keys.Decimal
            Case Keys.Select
            Case Keys.Print
            Case Keys.Execute
            Case Keys.PrintScreen
        End Select

        ' Stays -1 for any key not in the table below.
        Dim kpIndex As Integer = -1
        Select Case keyCode
            Case Keys.Back
                kpIndex = 16
            Case Keys.Tab
                kpIndex = 17

            Case Keys.Enter
                kpIndex = 10
            Case Keys.NumPad0
                kpIndex = 0
            Case Keys.NumPad1
                kpIndex = 1
            Case Keys.NumPad2
                kpIndex = 2
            Case Keys.NumPad3
                kpIndex = 3
            Case Keys.NumPad4
                kpIndex = 4
            Case Keys.NumPad5
                kpIndex = 5
            Case Keys.NumPad6
                kpIndex = 6
            Case Keys.NumPad7
                kpIndex = 7
            Case Keys.NumPad8
                kpIndex = 8
            Case Keys.NumPad9
                kpIndex = 9
            Case Keys.Multiply
                kpIndex = 14
            Case Keys.Subtract
                kpIndex = 12
            Case Keys.Add
                kpIndex = 11
            Case Keys.Decimal
                kpIndex = 15
            Case Keys.Divide
                kpIndex = 13
        End Select
        If kpIndex > -1 Then
            kp.KeyValue = kpIndex
        End If
    End Sub
    ''' <summary>
    ''' A linear search by handle; when nothing matches, a new keypad is created with the next ID
    ''' and appended.
    ''' </summary>
    Private Function getKeyPadByHandle(handle As Integer) As clsKeypad
        For Each kp As clsKeypad In keyPads
            If handle = kp.Handle Then
                Return kp
            End If
        Next
        Dim ckp As New clsKeypad
        lastID += 1
        ckp.ID = lastID
        ckp.Handle = handle
        keyPads.Add(ckp)
        Return ckp
    End Function
    ''' <summary>
    ''' Header plus every row, plus 26 when a horizontal scrollbar shows, plus 2 for the border; a
    ''' 23-pixel header and three 22-pixel rows give 91.
    ''' </summary>
    Private Function getDGVHeight(dgvCtl As DataGridView) As Integer
        Dim h As Integer = dgvCtl.ColumnHeadersHeight
        For Each row As DataGridViewRow In dgvCtl.Rows
            h += row.Height
        Next
        If dgvHasHScrollbar(dgvCtl) Then
            h += 26
        End If
        Return h + 2
    End Function
    ''' <summary>
    ''' A horizontal scrollbar is assumed when the column widths together exceed the grid width by
    ''' more than 2.
    ''' </summary>
    Private Function dgvHasHScrollbar(dgv As DataGridView)
        Dim W As Integer = 0
        For Each col As DataGridViewColumn In dgv.Columns
            W += col.Width
        Next
        Return W > dgv.Width + 2
    End Function

    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
        showHelp()
    End Sub
    Private Sub showHelp()
        ' Keeps at most one help window open; the button does nothing while one is showing.
        If helpform Is Nothing Then
            helpform = New frmHelp
            AddHandler helpform.FormClosed, AddressOf frmHelp_FormClosed
            helpform.Show()
        End If
    End Sub
    Private Sub frmHelp_FormClosed(sender As Object, e As FormClosedEventArgs)
        helpform = Nothing                      'restore it and allow redisplay
    End Sub
End Class

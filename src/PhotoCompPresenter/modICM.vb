' Wraps Windows GDI, User32 and Mscms calls for colour management: it creates and deletes device
' contexts by device name, queries or sets a DC's ICM mode, reads its colour profile and
' associates a profile with a monitor. Profile enumeration stores the target list, list box or
' combo box in a module field and passes a selector (0, 1 or 2) to EnumICMProfiles, and
' ICMcallBack uses that selector to pick the target. Every profile path passes through getICMname,
' which returns the bare file name and records the folder in the shared _icmPath. A DC obtained
' from monitorHdc belongs to the caller and must be passed to monitorReleaseDC.
Option Compare Text

Module modICM
    ''' <summary>
    ''' Values passed to SetICMMode; ICM_QUERY returns the current mode without changing it.
    ''' </summary>
    Public Enum ICM_MODE
        ICM_OFF = 1
        ICM_ON = 2
        ICM_QUERY = 3
        ICM_DONE_OUTSIDEDC = 4
    End Enum

    ''' <summary>
    ''' Mirrors the Win32 DISPLAY_DEVICE layout; the fixed-size inline strings give the marshalled
    ''' size the API expects, and strucSize must be set to Marshal.SizeOf before each
    ''' EnumDisplayDevices call.
    ''' </summary>
    Public Structure strucDisplay_Device
        Dim strucSize As Integer
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=32)> Dim DeviceName As String
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=128)> Dim DeviceString As String
        Dim StateFlags As Integer
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=128)> Dim DeviceID As String
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=128)> Dim DeviceKey As String
    End Structure


    'C API calls for ICM
    Private Declare Function CreateDC Lib "gdi32.dll" Alias "CreateDC" (ByVal driver As String, ByVal device As IntPtr, ByVal output As IntPtr, ByVal devMode As IntPtr) As Integer
    Private Declare Function DeleteDC Lib "gdi32.dll" Alias "DeleteDC" (ByVal dc As IntPtr) As Integer
    Private Declare Function SetICMMode Lib "gdi32.dll" Alias "SetICMMode" (ByVal hdc As IntPtr, ByVal iEnableICM As Integer) As Integer
    Private Declare Function SetICMProfile Lib "gdi32.dll" Alias "SetICMProfile" (ByVal hdc As IntPtr, ByVal filename As String) As Integer
    ''' <summary>
    ''' Called twice by GetICMProfile below: first with no buffer so that nameSize receives the
    ''' required length, then with a buffer of that capacity.
    ''' </summary>
    Private Declare Function GetICMProfile Lib "gdi32.dll" Alias "GetICMProfile" (ByVal hdc As IntPtr, ByRef nameSize As Integer, ByVal filename As System.Text.StringBuilder) As Integer
    Private Declare Function EnumICMProfiles Lib "gdi32.dll" Alias "EnumICMProfiles" (ByVal hdc As IntPtr, ByVal callback As enumICMcallback, ByVal parm As Integer) As Integer
    Private Declare Function EnumDisplayDevices Lib "User32.dll" Alias "EnumDisplayDevices" (ByVal device As String, ByVal devNum As Integer, ByRef dd As strucDisplay_Device, ByVal dwFlags As Integer) As Integer
    Private Declare Function AssociateColorProfileWithDevice Lib "Mscms.dll" Alias "AssociateColorProfileWithDevice" (ByVal machine As IntPtr, ByVal profile As String, ByVal [device] As String) As Integer

    ''' <summary>
    ''' Each read creates a new DC for the named device, so every call must be matched by a
    ''' monitorReleaseDC call.
    ''' </summary>
    Public ReadOnly Property monitorHdc(ByVal devName As String) As IntPtr
        Get
            Dim position As New Point(0, 0)
            monitorHdc = CreateDC(devName, Nothing, Nothing, Nothing)
        End Get
    End Property
    Friend Sub monitorReleaseDC(ByVal dc As IntPtr)
        DeleteDC(dc)
    End Sub

    ''' <summary>
    ''' The getter queries the mode without changing it; in the setter a zero result from SetICMMode
    ''' leads to no action.
    ''' </summary>
    Public Property ICMmode(ByVal hdc As System.IntPtr) As ICM_MODE
        Get
            ICMmode = SetICMMode(hdc, ICM_MODE.ICM_QUERY)
        End Get
        Set(ByVal Mode As ICM_MODE)
            If SetICMMode(hdc, Mode) = 0 Then
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the two-call pattern: the first call only fills Length, and the second reads into a
    ''' buffer of that size. On success only the file name is returned, and _icmPath is updated as a
    ''' side effect; on failure the result is an empty string.
    ''' </summary>
    Friend Function GetICMProfile(ByVal hdc As System.IntPtr) As String

        Dim wrkString As System.Text.StringBuilder
        Dim Length As Integer = 0

        ' Get the length of sProfile without actually reading the profile
        Call GetICMProfile(hdc, Length, Nothing)

        ' Size the sProfile string accordingly and preserve the return value.
        '  DO NOT trim nulls from sProfile since this may actually be two profiles!
        wrkString = New System.Text.StringBuilder(Length)
        If (GetICMProfile(hdc, wrkString.Capacity, wrkString) <> 0) Then
            ' Success!  We have the default ICM profile!
            GetICMProfile = getICMname(wrkString.ToString())
        Else
            ' Failure.  Probably no profile specified for the device
            GetICMProfile = ""
        End If

    End Function

    ' used to set devices other than the default monitor
    Friend Function SetICMProfile(ByVal profileName As String, ByVal deviceName As String) As Boolean

        ' Walks display adapters by index until EnumDisplayDevices returns 0. On the first adapter
        ' whose name matches, it takes that adapter's first monitor (index 0) and associates the
        ' profile with the monitor's DeviceID. It returns False if no adapter matches or the
        ' matched adapter reports no monitor.
        Dim myDisplayDevice As New strucDisplay_Device
        myDisplayDevice.strucSize = Runtime.InteropServices.Marshal.SizeOf(myDisplayDevice)
        Dim count As Integer = 0

        While EnumDisplayDevices(Nothing, count, myDisplayDevice, 0) <> 0
            If myDisplayDevice.DeviceName = deviceName Then
                ' any of the monitor devices will do
                Dim myMonitorDevice As New strucDisplay_Device
                myMonitorDevice.strucSize = Runtime.InteropServices.Marshal.SizeOf(myMonitorDevice)
                If EnumDisplayDevices(myDisplayDevice.DeviceName, 0, myMonitorDevice, 0) <> (0) Then
                    Return AssociateColorProfileWithDevice(Nothing, profileName, myMonitorDevice.DeviceID) <> 0
                End If
                Return False
            End If
            ' try the next device
            count += 1
        End While
        Return False

    End Function

    ''' <summary>
    ''' Signature of the callback that EnumICMProfiles invokes once for each installed profile path.
    ''' </summary>
    Public Delegate Function enumICMcallback(ByVal filename As String, ByVal param As Integer) As Integer

    ''' <summary>
    ''' Set by the buildICMprofileList overloads just before enumerating and read by ICMcallBack, so
    ''' only one enumeration can use them at a time.
    ''' </summary>
    Dim _profileList As List(Of String)
    Dim _profileListBox As ListBox
    Dim _profileCboBox As ComboBox

    ''' <summary>
    ''' Each overload stores its target and passes its own selector, which EnumICMProfiles hands
    ''' unchanged to every callback; the Boolean result is the API's nonzero return.
    ''' </summary>
    Public Function buildICMprofileList(ByVal hdc As IntPtr, ByVal lst As List(Of String)) As Boolean
        _profileList = lst
        buildICMprofileList = EnumICMProfiles(hdc, AddressOf ICMcallBack, 0)
    End Function
    Public Function buildICMprofileList(ByVal hdc As IntPtr, ByVal lstBox As ListBox) As Boolean
        _profileListBox = lstBox
        buildICMprofileList = EnumICMProfiles(hdc, AddressOf ICMcallBack, 1)
    End Function
    Public Function buildICMprofileList(ByVal hdc As IntPtr, ByVal cboBox As ComboBox) As Boolean
        _profileCboBox = cboBox
        buildICMprofileList = EnumICMProfiles(hdc, AddressOf ICMcallBack, 2)
    End Function


    ' 0 = build list
    ' 1 = fill listbox
    ' 2 = fill comboBox
    Private Function ICMcallBack(filename As String, param As Integer) As Integer
        ' The selector chooses the target set by the overload that started the enumeration; an
        ' unknown selector adds nothing.
        Select Case param
            Case 0
                _profileList.Add(getICMname(filename))
            Case 1
                _profileListBox.Items.Add(getICMname(filename))
            Case 2
                _profileCboBox.Items.Add(getICMname(filename))
        End Select
        ' Returning nonzero tells EnumICMProfiles to continue with the next profile.
        Return 1
    End Function

    ''' <summary>
    ''' Default profile folder, overwritten by getICMname with the folder of the last full path it
    ''' processed.
    ''' </summary>
    Dim _icmPath As String = "C:\Windows\system32\spool\DRIVERS\COLOR"

    ''' <summary>
    ''' Splits at the last backslash: for "C:\a\b\x.icm" it returns "x.icm" and sets _icmPath to
    ''' "C:\a\b". A name without a backslash is returned unchanged and leaves _icmPath as it was.
    ''' </summary>
    Friend Function getICMname(icmPath As String) As String
        Dim p As Integer = icmPath.LastIndexOf("\")
        If p > -1 Then
            _icmPath = icmPath.Substring(0, p)
            getICMname = icmPath.Substring(p + 1)
        Else
            getICMname = icmPath
        End If
    End Function

End Module

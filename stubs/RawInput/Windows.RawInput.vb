' Stand-in for Windows.RawInput (raw keyboard input from several USB keypads through the Windows
' Raw Input API, a device that can't be had here). Only the members that the keypad code calls.
' It finds no devices, registers nothing and never raises RawInput.
' Its namespace is System.Windows.RawInput, not Windows.RawInput: a top-level Windows namespace
' would hide System.Windows from the programs' many "Windows.Forms." names. The code's
' "Windows.RawInput.X" still resolves through the project-level Imports System; a program that
' uses the unqualified names imports System.Windows.RawInput in its project.
Namespace Global.System.Windows.RawInput

    ''' <summary>HID usage page; both names are used by the callers.</summary>
    Public Enum UsagePage As UShort
        Generic = 1
        GenericDesktopControls = 1
    End Enum

    ''' <summary>HID usage in the generic desktop page; UsageId and GenericDesktopControlUsage are the callers' two names.</summary>
    Public Enum UsageId As UShort
        Keyboard = 6
    End Enum
    Public Enum GenericDesktopControlUsage As UShort
        Keyboard = 6
    End Enum

    ''' <summary>Registration flags (the RIDEV_ values of the Raw Input API).</summary>
    <Flags>
    Public Enum InputMode
        NoLegacy = &H30
        InputSink = &H100
        Background = &H100
    End Enum

    Public Enum RawType
        Keyboard = 1
    End Enum

    Public Class RawDevice
        Public Property Handle As IntPtr
        Public Property RawType As RawType

        ''' <summary>Raised for each key press on a registered device.</summary>
        Public Shared Event RawInput As EventHandler(Of RawInputEventArgs)

        ''' <summary>No raw input devices can be reached here: the list is empty.</summary>
        Public Shared Function GetRawDevices() As RawDevice()
            Return New RawDevice() {}
        End Function
        Public Shared Function RegisterRawDevices(usagePage As UsagePage, usage As UShort, mode As InputMode) As Boolean
            Return False
        End Function
        Public Shared Function UnregisterRawDevices(usagePage As UsagePage, usage As UShort) As Boolean
            Return False
        End Function
    End Class

    ''' <summary>
    ''' For callers that reach RawDevice's shared GetRawDevices unqualified (Imports of the
    ''' RawDevice type): importing the type itself would make RawType ambiguous between the
    ''' property and the enum.
    ''' </summary>
    Public Module RawDevices
        Public Function GetRawDevices() As RawDevice()
            Return RawDevice.GetRawDevices()
        End Function
    End Module

    Public Class RawInputEventArgs
        Inherits EventArgs
        Private ReadOnly _data As Object
        Public Sub New(handle As IntPtr, data As Object)
            Me.Handle = handle
            _data = data
        End Sub
        ''' <summary>The device that sent the input.</summary>
        Public ReadOnly Property Handle As IntPtr
        ''' <summary>The input's data, a KeyboardData for a keyboard.</summary>
        Public Function GetRawData() As Object
            Return _data
        End Function
    End Class

    Public Class KeyboardData
        Public Property Key As Keys
        ''' <summary>The window message: 256 key down, 257 key up.</summary>
        Public Property KeyState As Integer
    End Class

End Namespace

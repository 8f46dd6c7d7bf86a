''' <summary>
''' Named integer codes for Excel-style alignment, border edge and line-style settings, plus
''' separate lightbox type codes.
''' </summary>
Module ExcelConstants
    Friend Const xlLeft As Int32 = -4131
    Friend Const xlCenter As Int32 = -4108
    Friend Const xlRight As Int32 = -4152
    Friend Const xlTop As Int32 = -4160
    Friend Const xlBottom As Int32 = -4107
    Friend Const xlEdgeBottom As Int32 = 9
    Friend Const xlEdgeRight As Int32 = 10
    Friend Const xlContinuous As Int32 = 1
    Friend Const xlNone As Int32 = -4142
End Module
Module lightbox
    'lightbox types
    Public Const cLBassignAward As Integer = 0
    Public Const cLBassignScore As Integer = 1
    Public Const cLBassignHoldBack As Integer = 2
    Public Const cLBassignRank As Integer = 3
    Public Const cLBassignAccept As Integer = 4
End Module

Friend Module ExcelConstants

    ''' <summary>
    ''' Numeric values of Excel's XlHAlign, XlVAlign, XlBordersIndex and XlLineStyle constants.
    ''' </summary>
    Friend Const xlLeft As Int32 = -4131
    Friend Const xlCenter As Int32 = -4108
    Friend Const xlRight As Int32 = -4152

    Friend Const xlTop As Int32 = -4160
    Friend Const xlBottom As Int32 = -4107

    Friend Const xlEdgeBottom As Int32 = 9
    Friend Const xlEdgeRight As Int32 = 10

    Friend Const xlContinuous = 1
    Friend Const xlNone = -4142

End Module

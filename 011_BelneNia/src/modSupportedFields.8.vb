Imports ExcelApi.Style
Imports ExcelApi

Imports System.Collections.Concurrent
Imports System.Data.Common

Partial Module modSupportedFields

    ''' <summary>
    ''' Implementations return Object, so callers must cast the located value.
    ''' </summary>
    Public Delegate Function locateField(type As Char, source As Object) As Object

End Module

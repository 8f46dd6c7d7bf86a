' Passes exceptions that reach the Visual Basic application framework uncaught to
' modCommon.createErrorEmail.
Imports Microsoft.VisualBasic.ApplicationServices

Namespace My
    
    Partial Friend Class MyApplication
        
        Private Sub MyApplication_UnhandledException(sender As Object, e As UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' Only the exception itself is forwarded; the sender is ignored.
            modCommon.createErrorEmail(e.Exception)
        End Sub
    End Class
End Namespace

Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Raised only without a debugger attached; the app still exits after this handler returns.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            'Unhandled exception is now managed & reported by email and file description form.
            modCommon.createErrorEmail(e.Exception)

        End Sub

    End Class

End Namespace

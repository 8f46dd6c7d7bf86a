' Passes any exception left unhandled by the application framework to createErrorEmail, which
' offers a save and then reports it.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Call Global.EvteTo.modCommon.createErrorEmail(e.Exception)
        End Sub

    End Class

End Namespace

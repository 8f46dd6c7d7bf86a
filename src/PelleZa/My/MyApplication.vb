' Hands each exception that the application framework reports as unhandled to
' modCommon.createErrorEmail.
Namespace My
    Partial Friend Class MyApplication

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) _
            Handles Me.UnhandledException

            ' ExitApplication is left unchanged, so the application still closes after this call.
            Global.PelleZa.modCommon.createErrorEmail(e.Exception)
        End Sub

    End Class
End Namespace

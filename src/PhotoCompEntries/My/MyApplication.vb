' Passes each exception the application leaves uncaught to createErrorEmail.
Namespace My
Partial Friend Class MyApplication

    ''' <summary>
    ''' The Visual Basic application framework raises this event.
    ''' </summary>
    Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        createErrorEmail(e.Exception)
    End Sub

End Class
End Namespace

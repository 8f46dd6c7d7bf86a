Module modVelraRia
    ''' <summary>
    ''' The batches waiting to be sent: found by frmStart in diBatchFolder and listed by frmAction.
    ''' </summary>
    Friend batchList As New List(Of IO.FileInfo)
    ''' <summary>
    ''' The folder that modSendEmail.sendBatchEmails writes the batches to.
    ''' </summary>
    Friend diBatchFolder As IO.DirectoryInfo
    Friend Const maxInt As Integer = Integer.MaxValue
End Module

Namespace My
    ''' <summary>
    ''' frmStart opens frmProgress or frmAction and then closes itself, so the application runs on
    ''' until every form is closed.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ShutdownStyle = ApplicationServices.ShutdownMode.AfterAllFormsClose
            MainForm = Global.VelraRia.frmStart
        End Sub
    End Class
End Namespace

' Loads email settings and makes sure the batch folder exists. With a command-line argument, it
' waits two seconds and opens the progress form. Otherwise it lists the settled batch files and
' opens the action form, or reports that there are none.
Option Compare Text

Public Class frmStart

    Private Sub frmStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        appTitle = "VelraRia"
        appGroup = "IXRORIO"
        'Below initializes paths and configuration data
        importEmailSettings(appCommonFolder("EmailSettings.xml"))
        diBatchFolder = New IO.DirectoryInfo(appCommonFolder("Batch_Email"))
        If Not diBatchFolder.Exists Then
            diBatchFolder.Create()
        End If


        Dim args() As String = System.Environment.GetCommandLineArgs()

        ' args(0) holds the program path, so index 1 is the first real argument.
        If args.Length > 1 AndAlso args(1) <> "" Then

            System.Threading.Thread.Sleep(2000)
            Dim fp As New frmProgress
            fp.Show()

        Else

            batchList.Clear()
            For Each fi As IO.FileInfo In diBatchFolder.GetFiles()
                ' Only files last written more than two seconds ago are listed, so a file written
                ' one second ago is left out.
                If fi.LastWriteTime < Now.AddSeconds(-2) Then

                    batchList.Add(fi)

                End If
            Next

            If batchList.Count > 0 Then

                Dim fa As New frmAction
                fa.Show()
            Else
                MsgBox("There are no batches of email to be sent", MsgBoxStyle.OkOnly, appTitle)
            End If


        End If

        Close()

    End Sub

End Class

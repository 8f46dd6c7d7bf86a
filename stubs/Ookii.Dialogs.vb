' Replacement for Ookii.Dialogs (Vista-style common dialogs, not served here): the folder browser
' that the programs call, handing on to Windows Forms' FolderBrowserDialog.
Namespace Ookii.Dialogs

    Public Class VistaFolderBrowserDialog
        Public Property Description As String = ""
        ''' <summary>Shows the description as the window title; FolderBrowserDialog has no title, so the description shows in the dialog.</summary>
        Public Property UseDescriptionForTitle As Boolean
        Public Property ShowNewFolderButton As Boolean = True
        Public Property SelectedPath As String = ""

        Public Function ShowDialog() As DialogResult
            Using fbd As New FolderBrowserDialog
                fbd.Description = Description
                fbd.ShowNewFolderButton = ShowNewFolderButton
                fbd.SelectedPath = SelectedPath
                Dim result As DialogResult = fbd.ShowDialog()
                If result = DialogResult.OK Then SelectedPath = fbd.SelectedPath
                Return result
            End Using
        End Function
    End Class

End Namespace

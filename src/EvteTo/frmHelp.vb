''' <summary>
''' Shows a help page (modHelp.showAbout writes the page into wb) beside the program's window.
''' </summary>
Public Class frmHelp

    Private Sub frmHelp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        fitToScreen()
    End Sub

    ''' <summary>
    ''' Keeps the help window inside the working area of its screen, full height, at the right.
    ''' </summary>
    Friend Sub fitToScreen()
        Dim area As Rectangle = Screen.FromControl(Me).WorkingArea
        Width = Math.Min(Width, area.Width)
        Height = area.Height
        Location = New Point(area.Right - Width, area.Top)
    End Sub

End Class

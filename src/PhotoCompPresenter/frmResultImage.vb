' Shows a result image on the configured image screen, kept on top, and closes on any key release
' or mouse click.
Imports cmImage
Public Class frmResultImage
    Private Sub frmResultImage_Activate(sender As Object, e As EventArgs) Handles Me.Activated
        Call setScreenPosition(Me, imageScreenIndex)
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is cmImage.CMimage Or TypeOf ctl Is Label Then
                ' Activated fires on every activation, so removing first keeps a single close
                ' handler on each image or label control.
                RemoveHandler ctl.MouseUp, AddressOf frmResultImage_MouseUp
                AddHandler ctl.MouseUp, AddressOf frmResultImage_MouseUp
            End If

        Next
        Me.TopMost = True
    End Sub


    Private Sub frmResultImage_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        Call Me.Close()
    End Sub

    Private Sub frmResultImage_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        Call Me.Close()
    End Sub
End Class

''' <summary>
''' A form that moves itself to a chosen screen whenever it is activated, and closes on a click
''' anywhere when clickToClose is set.
''' </summary>
Public Class frmBlack
    Private _clickToClose As Boolean = False
    Private _screenIndex As Integer = controlScreenIndex

    Public WriteOnly Property clickToClose As Boolean
        Set(ByVal value As Boolean)
            _clickToClose = value
        End Set
    End Property
    Public WriteOnly Property screenIndex As Integer
        Set(ByVal value As Integer)
            _screenIndex = value
        End Set
    End Property
    Private Sub frmBlack_Activate(sender As Object, e As EventArgs) Handles Me.Activated
        ' This runs on every activation, so a screenIndex set later takes effect the next time the
        ' form is activated.
        modPhotoCompKnockout.setScreenPosition(Me, _screenIndex)
    End Sub

    Private Sub frmBlack_Click(sender As Object, e As EventArgs) Handles Me.Click
        If _clickToClose Then Me.Close()
    End Sub

    Private Sub frmBlack_Load(sender As Object, e As EventArgs) Handles Me.Load
        For Each c As Control In Me.Controls
            ' Child controls receive their own clicks, so each one is wired to the form's click
            ' handler; controls added after Load are not wired.
            AddHandler c.Click, AddressOf frmBlack_Click
        Next
    End Sub
End Class

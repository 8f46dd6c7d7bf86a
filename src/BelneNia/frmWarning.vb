''' <summary>
''' Shown when the competition being updated took place more than a month ago: OK carries on with
''' the update, Cancel leaves it.
''' </summary>
Public Class frmWarning
    Private Sub frmWarning_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = appTitle
        lblWarning.Text = setCompOrEx("This competition took place on " & Format(currComp.CompDate, "d") &
                                      ", more than a month ago." & vbCr & "Do you want to update it all the same?")
    End Sub
End Class

''' <summary>
''' Shows help text in a label, sizes the form to fit it, and closes itself when the mouse is
''' released over the form or the label.
''' </summary>
Public Class frmPHhelp
    WriteOnly Property helpText As String
        Set(value As String)
            ' Each "|" becomes a line break, so "a|b" shows two lines.
            lblText.Text = value.Replace("|", vbCrLf)
            ' Adds to the current height instead of setting it, so each new text grows the form
            ' again.
            Me.Height += lblText.Height + lblClickToClose.Height + 20
            Me.Width = Math.Max(lblText.Width + 20, 120)
        End Set
    End Property
    Private Sub frmPHhelp_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TopMost = True
        lblText.BackColor = BackColor
        Me.Focus()
    End Sub
    Private Sub lblText_Mouseup(sender As Object, e As EventArgs) Handles Me.MouseUp, lblText.MouseUp
        Me.Close()
    End Sub
End Class

''' <summary>
''' A two-button choice dialog that reports the pick through its DialogResult: Score closes it with
''' Yes and Award closes it with No.
''' </summary>
Public Class frmAwardsOrPad

    Private Sub cmdScore_Click(sender As Object, e As EventArgs) Handles cmdScore.Click
        DialogResult = DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub cmdAward_Click(sender As Object, e As EventArgs) Handles cmdAward.Click
        DialogResult = DialogResult.No
        Me.Close()

    End Sub
End Class

Public Class frmPastEntrantCountry

    ''' <summary>
    ''' The caller reads cboCountry's selection after this dialog closes.
    ''' </summary>
    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click

        'We don't need to do anything here - the selection will be determined by the parent function.

        Me.Close()

    End Sub
End Class

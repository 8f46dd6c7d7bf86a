''' <summary>
''' Worksheet picker dialog: choosing any entry in lstWS closes it at once with an OK result, and
''' the selection stays on the list.
''' </summary>
Public Class frmSelectExcelWorksheet

    Private Sub frmSelectExcelWorksheet_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown


    End Sub

    Private Sub lstWS_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstWS.SelectedIndexChanged
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

End Class

' Records which kind of data the current spec holds: Return turns the checked option button into a
' one-letter DataType code and closes with OK only when a code is present, while Cancel closes
' without changing anything.
Option Compare Text

Public Class frmDataType

#Region " Form code "

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReturn.Click
        ' A False result leaves the dialog open so the user can pick an option.
        If gatherData() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Function gatherData() As Boolean
        Dim thisSpec As clsUPspec = currSpec
        If btnClubs.Checked Then
            thisSpec.DataType = "S"
        End If
        If btnPackages.Checked Then
            thisSpec.DataType = "P"
        End If
        If btnGroups.Checked Then
            thisSpec.DataType = "G"
        End If
        If btnEntrants.Checked Then
            thisSpec.DataType = "E"
        End If
        If btnEntries.Checked Then
            thisSpec.DataType = "Y"
        End If
        If btnAwards.Checked Then
            thisSpec.DataType = "A"
        End If

        ' When no button is checked, DataType keeps whatever value it already had, so a previously
        ' set code still counts as success.
        Return thisSpec.DataType <> ""
    End Function

#End Region

End Class

''' <summary>
''' Lets the user choose which entries to print: Next opens frmPrintEntries when btnComp is checked,
''' otherwise frmPrintClubEntries.
''' </summary>
Public Class frmSelectScoresheets

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        If btnComp.Checked Then
            showForm(New frmPrintEntries, False)
        Else
            ' Any state other than btnComp checked opens the club form.
            showForm(New frmPrintClubEntries, False)
        End If

    End Sub

    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        Me.Close()
    End Sub

End Class

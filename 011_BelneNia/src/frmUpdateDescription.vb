Option Compare Text
''' <summary>
''' Edits the description (the rules, for a competition) of target, which may be the competition,
''' a medium or a class: any object with a Description. lblTypeLit names what is edited.
''' </summary>
Public Class frmUpdateDescription
    Public Property target As Object
    Public Property dType As String = ""

    Private Sub frmUpdateDescription_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtDescription.Text = target.Description
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        target.Description = txtDescription.Text.Trim
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class

Option Compare Text
''' <summary>
''' Adds a medium to the current competition and makes it currMedium; OK means it was added.
''' </summary>
Public Class frmNewMedium
    Private Sub frmNewMedium_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = setCompOrEx("Add a medium to the competition")
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        Dim name As String = txtName.Text
        ' An empty medium makes the name check speak of a medium; it has no classes to clash with.
        If isInvalid(name, "The name of the medium") OrElse invalidClassName(name, New clsMedium(Nothing)) Then Exit Sub
        ' A name already in use is reported by getMedium, which then returns Nothing.
        Dim med As clsMedium = currComp.getMedium(name, btnPrint.Checked, btnBoth.Checked, chkPDIreqd.Checked, True)
        If med Is Nothing Then Exit Sub
        currMedium = med
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class

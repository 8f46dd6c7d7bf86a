' Dialog that loads the two shared watermark options on open and writes them back only when Apply
' passes validation.
Option Strict Off
Option Explicit On


Public Class frmCopyright

    Private Sub frmCopyright_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtFontsize.Text = OptWatermarkFontSize
        chkClubName.Checked = OptWaterMarkClub

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        ' An invalid font size returns early, so the dialog stays open and neither option changes.
        If isInvalid(txtFontsize.Text, "Font size", True, False, False, 6, 100) Then Return
        OptWatermarkFontSize = txtFontsize.Text
        OptWaterMarkClub = chkClubName.Checked

        ' Cancel never reaches these assignments, so it leaves both options as loaded.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class

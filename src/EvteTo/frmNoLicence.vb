Option Compare Text

Public Class frmNoLicence
    Private Sub frmNoLicence_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CenterToScreen()
        Me.Text = appTitle

    End Sub

    Private Sub lblIxrorioLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblIxrorioLink.LinkClicked
        ' Open default browser and go to the web site
        Process.Start("www.vendor.example")
    End Sub

    Private Sub cmdContinue_Click(sender As Object, e As EventArgs) Handles cmdContinue.Click
        ' If the licence code is wrong, null out the text box.
        If txtLicence.Text.Trim <> "" AndAlso setLicence(txtLicence.Text.Trim) = False Then
            txtLicence.Text = ""
        Else  ' Either the licence code has been set, or this is a transient installation...
            Me.Close()
        End If
    End Sub

End Class

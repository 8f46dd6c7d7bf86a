''' <summary>
''' Dialog reporting missing downloads: Return sets abortDownload and closes the form, and Export
''' writes the title line, then the result text, through an outputWriter.
''' </summary>
Public Class frmMissingDownloads
    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        ' Set before Close, so the flag is in place once the form closes.
        abortDownload = True
        Close()
    End Sub

    Private Sub lnkShowAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkShowAbout.LinkClicked
        showAbout("")
    End Sub

    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        Dim writer As New outputWriter("Missing downloads", ".txt", "", "", False, "", False)
        writer.writeLine(lblTitle.Text)
        writer.write(txtResult.Text)
        writer.close()
    End Sub
End Class

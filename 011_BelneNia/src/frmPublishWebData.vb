Option Compare Text
''' <summary>
''' Uploads the current competition's specification to the web entry site, which then takes
''' entries for it.
''' </summary>
Public Class frmPublishWebData
    Private Sub frmPublishWebData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblComp.Text = currComp.DisplayName
        lblFolder.Text = "Web folder: " & currComp.webCompetitionFolder
    End Sub

    Private Sub cmdPublish_Click(sender As Object, e As EventArgs) Handles cmdPublish.Click
        Cursor = Cursors.WaitCursor
        Dim ok As Boolean = uploadPCSStoWeb(currComp)
        Cursor = Cursors.Default
        lblStatus.Text = IIf(ok, setCompOrEx("The competition is published on the web"), "The competition was not published")
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class

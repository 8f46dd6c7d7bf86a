Option Compare Text

Public Class frmCheckUpdates
    ReadOnly website As String = optUpdateSite
    ''' <summary>
    ''' Set by check from the third field of the first newer entry and used by the release notes
    ''' link, so check must run before the link is clicked.
    ''' </summary>
    Dim notesID As String = ""

    Private Sub frmCheckUpdates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = IIf(optDebug, Me.Name, appTitle + " - Available updates")
        lblFamilyName.Text = appFamily
    End Sub

    Public Function check() As Boolean
        Dim versionLines() As String
        Dim fields() As String

        chkCheckOption.Checked = optCheckForUpdates

        ' Split receives a single character here, so lines break on the carriage return and keep a
        ' line feed, which is stripped below.
        versionLines = downloadAsHTML(website + "Release_Notes/" + "Versions.htm").Split(vbCrLf)

        For Each line In versionLines
            line = line.Replace(vbLf, "")
            If line <> "" Then
                fields = line.Split(";")
                ' Entries read family;version;notes page, and version 2.3.15 encodes as 20315, so
                ' an entry of 20400 counts as newer; And evaluates both sides, so every non-empty
                ' line needs a numeric second field.
                If fields(0) = appFamily And CInt(fields(1)) > My.Application.Info.Version.Major * 10000 + My.Application.Info.Version.Minor * 100 + My.Application.Info.Version.Build Then
                    notesID = fields(2)
                    ' The first newer entry wins, so line order decides which notes are linked.
                    Return True
                End If
            End If
        Next
        Return False
    End Function

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click

        optCheckForUpdates = chkCheckOption.Checked

        If btnDownload.Checked Then
            Try
                Process.Start("http://" + website + appFamily + "_Install" + ".exe")
                End
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, appTitle)
            End Try

        End If
        Me.Close()
    End Sub

    Private Sub releaseNotes_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles releaseNotes.LinkClicked
        Process.Start("http://" + website + "/Release_Notes/" + notesID)
    End Sub
End Class

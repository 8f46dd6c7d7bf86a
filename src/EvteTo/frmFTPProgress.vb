''' <summary>
''' Shows progress while a caller loops over files to upload or download. Before showing the form,
''' set fileCount, which also becomes the bar's Maximum, and action. After each file, call
''' cancelProgress with the number of files done and, optionally, the remaining time in ticks. It
''' updates the label and the bar, shows an estimate only when more than 10 seconds remain, and
''' calls DoEvents so a Cancel click can set the flag it returns. The bar rejects values above
''' Maximum, so fileCount must be set first.
''' </summary>
Public Class frmFTPProgress

    Private iFileCount As Integer
    Private iCancelFlag As Boolean = False

    Private iAction As String = "Uploading"

    Public WriteOnly Property fileCount() As Integer
        Set(ByVal value As Integer)
            iFileCount = value
            pgrBar.Maximum = iFileCount
        End Set
    End Property

    Public WriteOnly Property action() As String
        Set(ByVal value As String)
            iAction = value             ' set to either uploading or downloading
        End Set
    End Property

    Private Sub frmFTPProgress_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = appTitle
        CenterToScreen()
        pgrBar.Value = 1
    End Sub

    Friend Function cancelProgress(ByVal filesDone As Integer, Optional ByVal timeRemaining As Long = 0L) As Boolean
        lblStatus.Text = iAction & " file " & (filesDone + 1) & " of " & iFileCount
        pgrBar.Value = filesDone

        Dim span As New TimeSpan(timeRemaining)     '--- allow for the time to settle
        If span.TotalSeconds > 10 Then
            lblEstimate.Text = "Estimated time remaining - " & IIf(span.TotalSeconds > 59, CInt(Math.Floor(span.TotalMinutes)) & " minutes", span.Seconds & " seconds")
        Else
            lblEstimate.Text = ""
        End If

        Me.Refresh()
        Application.DoEvents()
        Return iCancelFlag
    End Function

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        iCancelFlag = True
    End Sub
End Class

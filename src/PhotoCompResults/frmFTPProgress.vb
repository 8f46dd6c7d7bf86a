' Shows the progress of a multi-file transfer and lets the user cancel it. The caller sets
' fileCount, and optionally action, then calls cancelProgress after each file. That call pumps the
' message loop so a Cancel click can run and set the flag. The flag is returned to the caller,
' which decides whether to stop its loop.
Option Explicit On
Option Strict On

Public Class frmFTPProgress
    '
    '   Module level variables
    '
    Private iFileCount As Integer
    Private iCancelFlag As Boolean = False
    Private iAction As String = "Uploading"
    '
    '   Public write only properties
    '
    Public WriteOnly Property fileCount As Integer
        Set(value As Integer)
            iFileCount = value
            pgrBar.Maximum = iFileCount
        End Set
    End Property
    Public WriteOnly Property action As String
        Set(value As String)
            iAction = value
        End Set
    End Property
    Private Sub frmFTPProgress_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        Me.Text = appTitle
        Me.CenterToScreen()
        pgrBar.Value = 1
    End Sub
    Friend Function cancelProgress(ByVal filesDone As Integer, Optional ByVal timeRemaining As Long = 0) As Boolean
        '
        lblStatus.Text = iAction & " file " & CStr(filesDone + 1) & " of " & CStr(iFileCount)
        pgrBar.Value = filesDone
        ' timeRemaining is in ticks of 100 ns, so 900000000 ticks is 90 seconds, which passes the
        ' 59-second test and is shown as "1 minutes" after flooring 1.5.
        Dim est As TimeSpan = New TimeSpan(timeRemaining)
        If est.TotalSeconds > 10 Then   'Don't bother with estimate until at least 10 seconds
            lblEstimate.Text = "Estimated time remaining - " & CStr(IIf(est.TotalSeconds > 59, CStr(Math.Floor(est.TotalMinutes)) & " minutes", CStr(Math.Floor(est.TotalSeconds)) & " seconds"))
        Else
            lblEstimate.Text = ""
        End If
        Refresh()
        Application.DoEvents()
        Return iCancelFlag
    End Function

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        iCancelFlag = True
    End Sub
End Class

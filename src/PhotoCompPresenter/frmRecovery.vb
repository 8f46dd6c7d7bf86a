''' <summary>
''' Asks whether to reapply backed-up scores, acceptances and awards that are newer than the last
''' save, returning OK for Recover and Cancel for Ignore. The caller must set buDate and saveDate
''' before the form loads, because the Load handler builds its message from them. The save time
''' always shows the weekday and date. The backup time drops the date when both fall on the same
''' day: a 9:05 save and 14:30 backup on one day give "to 14:30".
''' </summary>
Public Class frmRecovery
    Public WriteOnly Property buDate As Date
        Set(value As Date)
            _buDate = value
        End Set
    End Property

    Public WriteOnly Property saveDate As Date
        Set(value As Date)
            _saveDate = value
        End Set
    End Property

    Private _buDate As Date
    Private _saveDate As Date

    Private Sub frmRecovery_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim buFormat As String = "H:mm on dddd d MMMM"
        If Date.Compare(_buDate.Date, _saveDate.Date) = 0 Then
            ' same day as the last save, just show time
            buFormat = "H:mm"
        End If

        lblWarningText.Text = "Scores/Acceptances/Awards for this " & setCompOrEx("competition") &
            " were last saved at " & Format(_saveDate, "H:mm on dddd d MMMM") &
            " but the backup file has data to " & Format(_buDate, buFormat) &
            "." & vbCrLf & vbCrLf & "Do you want to reapply these Scores/Acceptances/Awards?"
    End Sub

    Private Sub cmdIgnore_Click(sender As Object, e As EventArgs) Handles cmdIgnore.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdRecover_Click(sender As Object, e As EventArgs) Handles cmdRecover.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class

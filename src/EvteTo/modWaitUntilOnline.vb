''' <summary>
''' Returns True at once when online; otherwise shows the wait dialog and reports whether it ended
''' with OK.
''' </summary>
Module modWaitUntilOnline
    Friend Function waitUntilOnline() As Boolean
        If My.Computer.Network.IsAvailable Then Return True
        Using lFrm As New frmwaitUntilOnline
            lFrm.ShowDialog()
            Return (lFrm.DialogResult = DialogResult.OK)
        End Using
    End Function
End Module

Module modWaitUntilOnline
    Friend Function waitUntilOnline() As Boolean
        ' Already online, so no dialog is needed.
        If My.Computer.Network.IsAvailable Then Return True
        Dim lFrm As New frmwaitUntilOnline
        lFrm.ShowDialog()
        ' ShowDialog blocks until the form closes. Only OK, set when the network returns, counts
        ' as online.
        Return (lFrm.DialogResult = DialogResult.OK)
    End Function
End Module

''' <summary>
''' Modal wait dialog that closes itself when network availability changes, returning OK if the
''' network came up and Cancel if not; the Cancel button also returns Cancel.
''' </summary>
Public Class frmwaitUntilOnline
    Private Sub frmwaitUntilOnline_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = appTitle
        AddHandler My.Computer.Network.NetworkAvailabilityChanged, AddressOf netStatus_Changed
    End Sub
    Private Sub netStatus_Changed(sender As Object, e As Devices.NetworkAvailableEventArgs)
        Me.DialogResult = IIf(e.IsNetworkAvailable, DialogResult.OK, DialogResult.Cancel)
        Me.Close()
    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub frmwaitUntilOnline_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Detach here so the shared network event no longer calls into a closed form.
        RemoveHandler My.Computer.Network.NetworkAvailabilityChanged, AddressOf netStatus_Changed
    End Sub
End Class

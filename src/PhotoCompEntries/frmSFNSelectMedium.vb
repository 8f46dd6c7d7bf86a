' Modal picker that returns OK from Select and Cancel from Cancel; the caller reads the medium
' property afterwards to get the chosen item.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Public Class frmSFNSelectMedium
    Public ReadOnly Property medium() As clsMedium
        Get
            ' With Option Strict Off, SelectedItem is cast implicitly to clsMedium; it is Nothing
            ' when no item is selected.
            medium = lstMedia.SelectedItem
        End Get
    End Property

    Private Sub frmSFNSelectMedium_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        If Not optDebug Then Me.Text = appTitle & " - select a medium"
    End Sub
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub cmdSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelect.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub lstMedia_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstMedia.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, which keeps Select disabled.
        cmdSelect.Enabled = (lstMedia.SelectedIndex > -1)
    End Sub
End Class

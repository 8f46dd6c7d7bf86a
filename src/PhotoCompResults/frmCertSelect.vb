Option Compare Text

''' <summary>
''' Lets the user tick which of the qualifying entrants get their certificates. The caller sets
''' entrantList before showing the form and reads it back: the ticked entrants after Send, none
''' after Cancel.
''' </summary>
Public Class frmCertSelect
    Public Property entrantList As New List(Of clsEntrant)

    Private Sub frmCertSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = IIf(optDebug, Me.Name, appTitle & " - select certificate recipients")
        For Each ent As clsEntrant In entrantList
            clbEntrants.Items.Add(ent, True)
        Next
        ToolTip.SetToolTip(clbEntrants, "Untick the entrants who should not be sent certificates")
    End Sub

    Private Sub cmdSend_Click(sender As Object, e As EventArgs) Handles cmdSend.Click
        entrantList = New List(Of clsEntrant)
        For Each ent As clsEntrant In clbEntrants.CheckedItems
            entrantList.Add(ent)
        Next
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        entrantList = New List(Of clsEntrant)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class

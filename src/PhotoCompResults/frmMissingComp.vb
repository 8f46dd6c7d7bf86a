' Shows the user that a competition is missing, naming it by path (or by name when no path is
' stored). When stored class results exist, it offers to use them and to stop showing this
' message. The caller must set missing before the form loads, then reads DialogResult.
Option Compare Text
Option Explicit On

Public Class frmMissingComp

    ''' <summary>
    ''' Must be assigned through missing before Load runs, because Load reads it without a Nothing
    ''' check.
    ''' </summary>
    Dim _missing As clsLeagueComp
    WriteOnly Property missing As clsLeagueComp
        Set(value As clsLeagueComp)
            _missing = value
        End Set
    End Property

    Private Sub frmMissingComp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = IIf(optDebug, Me.Name, appTitle & " - missing competition")

        ' An empty path falls back to the name, so the label is never left blank while a name
        ' exists.
        If _missing.Path = "" Then
            lblMissing.Text = _missing.Name
        Else
            lblMissing.Text = _missing.Path
            ToolTip.SetToolTip(lblMissing, _missing.Path)
        End If

        ' Only with stored class results does the dialog offer to continue and reveal the
        ' don't-show checkbox.
        If _missing.LeagueClassList.Count > 0 Then
            lblContinue.Text = "Click OK to use the stored results for this competition"
            chkDontShow.Visible = True
        End If

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' Checking Visible means the flag changes only when the checkbox was actually offered.
        If chkDontShow.Visible AndAlso chkDontShow.Checked Then
            _missing.ShowMissingMessage = False
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class

' A dialog for editing one exported field's settings, which are handed in through elem before the
' form is shown. On Shown it fills the address panel for the Post or Address fields, or the
' true/false literal panel when the field's type entry under "F" is "BO". Apply writes the
' controls back into the same element and closes with OK. Option Compare Text makes these name and
' code comparisons case-insensitive.
Option Compare Text

Friend Class frmUpdateElemSpec
    ''' <summary>
    ''' Must be set through elem before showing, because Shown and Apply read it without a Nothing
    ''' check.
    ''' </summary>
    Private _elem As clsUEelement
    Public WriteOnly Property elem As clsUEelement
        Set(ByVal value As clsUEelement)
            _elem = value
        End Set
    End Property

    Private Sub frmUpdateElemSpec_shown(sender As Object, e As EventArgs) Handles Me.Shown
        With _elem
            Me.Text = appTitle & "- Exported field :" & .Name
            If .Name = "Post" Or .Name = "Address" Then
                Me.cboAddressLines.Text = .Columns
                Me.chkIncludeCountry.Checked = .Flag
                'position the panels
                pnlAddress.Top = pnlBinary.Top
                pnlBinary.Visible = False
                ' The address panel takes the binary panel's place, so the form resizes by their
                ' height difference; for example, heights of 120 and 80 make the form 40 taller.
                Me.Height += (pnlAddress.Height - pnlBinary.Height)

            Else
                If currUEelemType.dict(.Name)("F"c, Nothing) = "BO" Then
                    chkDefault.Text = "Use default values (" & currSpec.TrueLit & "/" & currSpec.FalseLit & ")"
                    chkDefault.Checked = .UseTFDefaults
                    txtTrueLit.Text = .TrueLit
                    txtFalseLit.Text = .FalseLit
                    pnlAddress.Visible = False
                End If
            End If
        End With
    End Sub

    Private Sub chkDefault_CheckedChanged(sender As Object, e As EventArgs) Handles chkDefault.CheckedChanged
        ' The custom literals can be edited only while the defaults are unchecked.
        pnlTFValues.Enabled = Not chkDefault.Checked
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        With _elem
            ' Apply tests the "BO" type before the address names, which is the reverse of the
            ' order used in Shown.
            If currUEelemType.dict(.Name)("F"c, Nothing) = "BO" Then
                .UseTFDefaults = chkDefault.Checked
                .TrueLit = txtTrueLit.Text
                .FalseLit = txtFalseLit.Text
            Else
                If .Name = "Post" Or .Name = "Address" Then
                    ' The editable combo may hold empty or non-numeric text; keep the dialog open then.
                    Dim cols As Integer
                    If Not Integer.TryParse(cboAddressLines.Text, cols) Then
                        MsgBox("Enter a whole number of address lines.", MsgBoxStyle.Exclamation, appTitle)
                        ' Setting None before leaving stops the click from closing the dialog, so
                        ' the user can correct the text.
                        Me.DialogResult = DialogResult.None
                        cboAddressLines.Focus()
                        Exit Sub
                    End If
                    .Columns = cols
                    .Flag = chkIncludeCountry.Checked
                End If
            End If
        End With
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cboAddressLines_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAddressLines.SelectedIndexChanged
        ' The country option is shown only for the first list entry; typed text gives an index of
        ' -1, which hides it.
        Me.chkIncludeCountry.Visible = (cboAddressLines.SelectedIndex = 0)
    End Sub
End Class

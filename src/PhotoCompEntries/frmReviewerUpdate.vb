''' <summary>
''' Edits one reviewer's grid row in place: the row property must be assigned before the form loads,
''' Load copies the first name, last name, email and threshold cells into the text boxes, and Apply
''' checks last name, email and threshold with isInvalid, then reads hasError and returns before
''' writing if it is set. On success the text boxes are written back into the same row object and
''' the form closes, while Cancel closes without touching the row.
''' </summary>
Public Class frmReviewerUpdate

    Private _row As DataGridViewRow

    ''' <summary>
    ''' Must be set before the form is shown. Load reads the name, email and threshold cells from this row, and
    ''' Apply writes back into it.
    ''' </summary>
    Public WriteOnly Property row As DataGridViewRow
        Set(value As DataGridViewRow)
            _row = value
        End Set
    End Property

    Private Sub frmReviewerUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        With _row
            txtFirstName.Text = .Cells("colFirstName").Value
            txtLastName.Text = .Cells("colLastName").Value
            txtEmail.Text = .Cells("colEmail").Value
            ' The threshold cell may hold an integer or an empty string, so it is converted
            ' explicitly rather than assigned like the text cells.
            txtThreshold.Text = Convert.ToString(.Cells("colThreshold").Value)
        End With

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click

        With txtLastName
            isInvalid(.Text, "The last name", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, True)
        End With
        With txtEmail
            isInvalid(.Text, "The email", True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, True, False)
        End With
        With txtThreshold
            isInvalid(.Text, "The threshold", False, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False)
        End With
        If hasError Then Exit Sub

        With _row
            .Cells("colFirstName").Value = txtFirstName.Text
            .Cells("colLastName").Value = txtLastName.Text
            .Cells("colEmail").Value = txtEmail.Text
            ' A threshold that parses to 0 is stored as an empty string, otherwise as the integer,
            ' so "12" gives 12; IIf evaluates both branches, so parseInt runs twice either way.
            .Cells("colThreshold").Value = IIf((parseInt(txtThreshold.Text) = 0), "", parseInt(txtThreshold.Text))
        End With

        Me.Close()

    End Sub

    Private Sub settoooltips()

        With ToolTip
            .SetToolTip(txtFirstName, "Optional")
            .SetToolTip(txtLastName, "Required")
            .SetToolTip(txtEmail, "Optional")
        End With

    End Sub

    Private Sub lnkAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAbout.LinkClicked
        showAbout("")
    End Sub
End Class

' Dialog that edits one judge object handed in through the judge property, which must be set
' before the form loads. Load copies the judge's fields into the controls. Apply writes the edited
' values back into that same object once hasError is False after its three checks. The caller
' reads the result from DialogResult and sees the changes through its own reference to the judge.
Option Compare Text

Imports BelneNia.modCommon
Imports BelneNia.modPCS_Common

Public Class frmUpdateJudge
    Private _judge As clsJudge = Nothing

    Public Property judge() As clsJudge
        Get
            Return _judge
        End Get
        Set(ByVal value As clsJudge)
            _judge = value
        End Set
    End Property


    Private Sub frmUpdateJudge_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With _judge
            setCboFromValue(cboSalut, .Salut)
            txtJudgeFirst.Text = .FirstName
            txtJudgeLast.Text = .LastName
            txtJudgeHonours.Text = .Honours
            ' The country list is filled before Text is set, so a saved country can match an
            ' entry; an empty saved country leaves the combo's default selection.
            addCountries(cboJudgeCountry)
            If .Country <> "" Then
                cboJudgeCountry.Text = .Country
            End If
            txtJudgeEmail.Text = .Email
            txtJudgePhone.Text = .Phone
        End With
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub cmdApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        Call isInvalid(txtJudgeFirst.Text, "First name", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, True)
        Call isInvalid(txtJudgeLast.Text, "Last name", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False)
        Call isInvalid(txtJudgeEmail.Text, "Email address", True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, False, False)
        ' hasError is read only after all three isInvalid calls have run, so the judge is written
        ' back only when it is False at that point.
        If Not hasError Then
            With _judge
            ' Only a new judge with an empty ID takes the next competition ID; an existing judge
            ' keeps its ID.
            If .ID = "" Then
                .ID = currComp.nextJudgeID
            End If
            .Salut = cboSalut.Text()
            .FirstName = formatName(txtJudgeFirst.Text)
            .LastName = formatName(txtJudgeLast.Text)
            .Honours = Trim(txtJudgeHonours.Text)
            .Country = cboJudgeCountry.Text
            .Email = txtJudgeEmail.Text()
            .Phone = Trim(txtJudgePhone.Text)
            End With
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End If
    End Sub

    Private Sub txt_DragDrop(sender As Object, e As DragEventArgs) Handles txtJudgeFirst.DragDrop, txtJudgeLast.DragDrop, txtJudgeEmail.DragDrop, txtJudgePhone.DragDrop
        ' The dropped text replaces the whole box instead of being inserted at the cursor.
        CType(sender, TextBox).Text = e.Data.GetData(DataFormats.Text)
    End Sub
    Private Sub txt_DragEnter(sender As Object, e As DragEventArgs) Handles txtJudgeFirst.DragEnter, txtJudgeLast.DragEnter, txtJudgeEmail.DragEnter, txtJudgePhone.DragEnter
        ' Any other data leaves the effect at None, so the drop is refused and DragDrop does not
        ' fire.
        If e.Data.GetDataPresent(DataFormats.Text) Then e.Effect = DragDropEffects.Copy
    End Sub

End Class

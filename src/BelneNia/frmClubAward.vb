''' <summary>
''' Dialog that edits the award set through awd: Load copies its name, limit and score into the text
''' boxes, and Apply validates the boxes and writes them back. The caller must set awd before the
''' form loads, because Load reads it directly. Apply closes with OK only when hasError is false
''' after the three isInvalid checks. Cancel closes without touching the award.
''' </summary>
Public Class frmClubAward
    Private _awd As clsAward
    Public Property awd() As clsAward
        Get
            Return _awd
        End Get
        Set(value As clsAward)
            _awd = value
        End Set
    End Property
    Private Sub frmClubAward_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not optDebug Then _
            Me.Text = "Add or update an award  for " & currClass.nameLit(False) & " " & currMedium.NameLit(False)

        Me.txtName.Text = _awd.Name
        ' A limit of 99 or 0 shows as a blank box, so an unlimited award reads as empty; any other
        ' limit shows its number.
        Me.txtAvail.Text = IIf(_awd.MaxAwards = 99 OrElse _awd.MaxAwards = 0, "", _awd.MaxAwards)
        ' A score of 100 shows as blank, matching the rule in Apply that keeps 100 when the box is
        ' left empty.
        Me.txtPoints.Text = IIf(_awd.scoreValue = 100, "", Format(_awd.scoreValue, "#;;"))

        setToolTips()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click

        isInvalid(Me.txtName.Text, "Award name", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, True)
        isInvalid(Me.txtAvail.Text, "Available number", True, False, False, 0, 99, Nothing, Nothing, False, False, False, False, True, False)
        isInvalid(Me.txtPoints.Text, "Point value", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False)

        If Not hasError Then
            _awd.Name = Me.txtName.Text
            Dim available As Integer = parseInt(Me.txtAvail.Text)
            ' A blank or zero entry is stored as 99, the same value Load turns back into a blank
            ' box.
            If available = 0 Then
                _awd.MaxAwards = 99
            Else
                _awd.MaxAwards = available
            End If
            ' set the available number to match the maximum
            _awd.Available = _awd.MaxAwards
            ' A blank box with a score of 100 keeps the 100; in every other case the box is
            ' parsed, so clearing a score of 5 stores whatever parseInt returns for empty text.
            If Not (Me.txtPoints.Text.Trim = "" AndAlso _awd.scoreValue = 100) Then _awd.scoreValue = parseInt(Me.txtPoints.Text)
            ' The match ignores case, so a name such as "Highly Commended" marks the award as
            ' commended.
            _awd.Commended = _awd.Name.ToLower.Contains("commended")
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(lblName, "The name of the award")
            .SetToolTip(lblMax, "The  maximum number of this type of award that can be awarded in the class" & vbCr _
                        & "If there is no limit, leave blank or enter 99")
            .SetToolTip(lblPoints, "The points associated with this award when calculating league tables etc.")
        End With

    End Sub
End Class

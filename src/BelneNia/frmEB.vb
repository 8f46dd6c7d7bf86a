' Edits the current competition's early-bird settings. On load it reads currComp and copies the
' currency labels from parent, so parent must be set before the form loads. Apply validates the
' fees, then rewrites FeeEB and EBDate and closes the form.
Option Compare Text

Public Class frmEB
    Friend parent As frmUpdateCompetition

    Private Sub frmEB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With currComp
            ' The date 1/1/1900 means no early-bird date is set, and Apply writes the same value
            ' when the box is unchecked.
            chkAllowEB.Checked = (.EBDate <> #1/1/1900#)
            dtpEB.MinDate = .EntriesOpen
            dtpEB.MaxDate = .EntriesClose
            If .EBDate <> #1/1/1900# Then dtpEB.Value = .EBDate

            lblEBCCY1.Text = parent.lblFeeAllCCY1.Text
            lblEBCCY2.Text = parent.lblFeeAllCCY2.Text
            lblEBCCY3.Text = parent.lblFeeAllCCY3.Text

            For ccyNdx = 1 To 3
                ' Only currencies whose label is not empty get an enabled fee box. Each box is
                ' filled from FeeEB by its position.
                If getText(Me, "lblEBCCY" & ccyNdx) <> "" Then
                    setText(Me, "lblEBCCY" & ccyNdx, getText(Me, "lblEBCCY" & ccyNdx))
                    Me.findControl("lblEBCCY" & ccyNdx).Enabled = True
                    setValue("txtEBCCY", .FeeEB, ccyNdx)
                    Me.findControl("txtEBCCY" & ccyNdx).Enabled = True
                End If
            Next
        End With
    End Sub
    Private Sub setValue(tb As String, col As Collection, ccyNdx As Integer, Optional nullv As Boolean = False)
        ' And binds tighter than OrElse, so a fee with no FeeEB entry is blanked whatever nullv
        ' is.
        If ccyNdx > col.Count OrElse CStr(col.Item(ccyNdx)) = "" And nullv = True Then
            setText(Me, tb & ccyNdx, "")
            Exit Sub
        End If
        Dim amt As Single = parseSng(col.Item(ccyNdx))
        ' When nullv is False, as it is from Load, a zero fee shows as an empty box.
        If amt = 0 And nullv = False Then
            setText(Me, tb & ccyNdx, "")
        Else
            setText(Me, tb & ccyNdx, formatCCY(amt))
        End If
    End Sub
    Private Function formatCCY(amt As Single) As String
        If amt = 0 Then
            formatCCY = 0
        ElseIf (amt >= 100 AndAlso amt = Math.Truncate(amt)) Then
            formatCCY = CStr(amt)
        Else
            formatCCY = Format(amt, "0.00")
        End If
    End Function

    Private Sub chkAllowEB_CheckedChanged(sender As Object, e As EventArgs) Handles chkAllowEB.CheckedChanged
        ' The taller height reveals the date and fee controls, and the shorter one hides them.
        Me.Height = IIf(chkAllowEB.Checked, 203, 73)
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        With currComp
            If chkAllowEB.Checked Then
                For ccyNdx = 1 To 3
                    If Me.findControl("lblEBCCY" & ccyNdx).Text <> "" Then
                        If isInvalid(getText(Me, "txtEBCCY" & ccyNdx), "The fee for " & Me.findControl("lblEBCCY" & ccyNdx).Text.Trim, True, True, False) Then Exit Sub
                    End If
                Next
            End If
            ' The checks above can exit early, so a failed check leaves FeeEB and EBDate
            ' unchanged.
            .FeeEB.Clear()
            If chkAllowEB.Checked Then
                .EBDate = dtpEB.Value
                For ccyNdx = 1 To 3
                    If Me.findControl("lblEBCCY" & ccyNdx).Text <> "" Then
                        .FeeEB.Add(getText(Me, "txtEBCCY" & ccyNdx))
                    End If
                Next
            Else
                .EBDate = #1/1/1900#
            End If
        End With
        Me.Close()
    End Sub
End Class

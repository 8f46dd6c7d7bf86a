''' <summary>
''' Dialog for choosing which entry details to show, and the thumbnail size. On load it copies the
''' shared optEI settings into its controls, and on Apply it writes them back, closing with OK;
''' Cancel closes without saving anything.
''' </summary>
Public Class frmHTMLindexSpec

#Region "Form-level variables"
#End Region

    Private Sub frmHTMLindexSpec_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkEntryID.Checked = optEIshowID
        chkName.Checked = optEIshowName
        chkHonours.Checked = optEIshowHonours
        chkCountry.Checked = optEIshowCountry
        chkTitle.Checked = optEIshowTitle
        chkScore.Checked = optEIshowScore
        chkAward.Checked = optEIshowAward
        chkGroup.Checked = optEIshowClub
        chkThumb.Checked = optEIshowThumb
        txtThumbsize.Text = optEIthumbSize
        chkGroup.Text = setGroupType(chkGroup.Text)
        If currComp.IsInterclub = False Then
            chkGroup.Visible = False
            ' Shrinks the form by the hidden checkbox's height so no empty gap remains where the
            ' group option was.
            Me.Height -= chkGroup.Height
        End If
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        ' The size is validated only when thumbnails are on; if validation fails, the sub exits
        ' before any setting is saved and the dialog stays open.
        If chkThumb.Checked Then
            If isInvalid(txtThumbsize.Text, "Thumbnail size", True, False, False, 30, 400, Nothing, Nothing, False, False, False, False, False, False) Then
                Exit Sub
            End If
        End If
        optEIshowID = chkEntryID.Checked
        optEIshowName = chkName.Checked
        optEIshowHonours = chkHonours.Checked
        optEIshowCountry = chkCountry.Checked
        optEIshowTitle = chkTitle.Checked
        optEIshowScore = chkScore.Checked
        optEIshowAward = chkAward.Checked
        optEIshowClub = chkGroup.Checked
        optEIshowThumb = chkThumb.Checked
        ' When thumbnails are off, the stored size is left unchanged, so unvalidated text never
        ' reaches CInt, which would throw on non-numeric input.
        If chkThumb.Checked Then
            optEIthumbSize = CInt(txtThumbsize.Text)
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class

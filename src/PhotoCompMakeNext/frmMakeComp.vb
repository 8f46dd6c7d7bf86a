''' <summary>
''' Dialog for editing the title, description and judge of the shared currComp, which must be set
''' before it opens because Load copies those fields into the text boxes. Next writes the trimmed
''' text back, saves it and offers an upload. When makeAllComps is set, makeNewComp must succeed
''' before anything is stored. Finish closes with Abort and every other button closes with OK, so
''' only Abort tells the caller that Finish was chosen.
''' </summary>
Public Class frmMakeComp
    Private Sub frmMakeComp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblCompName.Text = currComp.Name
        txtTitle.Text = currComp.Title
        txtDescription.Text = currComp.Description
        txtJudge.Text = currComp.JudgeName
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        ' Abort is the one result that sets Finish apart from the other buttons.
        Me.DialogResult = DialogResult.Abort
        Me.Close()
    End Sub

    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        ' If makeNewComp returns False the form stays open and the edits are not stored.
        ' The summary (makeAllComps False) edits a competition already made.
        If makeAllComps AndAlso Not makeNewComp(newCompsFolder.FullName) Then Exit Sub
        With currComp
            .Title = txtTitle.Text.Trim
            .Description = txtDescription.Text.Trim
            .JudgeName = txtJudge.Text.Trim
            ' Saving comes before the upload prompt, so the edits are stored even if the upload is
            ' declined.
            .save()
            If MsgBox("Upload " & .Name & " to the web?", vbYesNo, appTitle) = MsgBoxResult.Yes Then
                uploadNewComp()
            End If
        End With
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdIgnore_Click(sender As Object, e As EventArgs) Handles cmdIgnore.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class

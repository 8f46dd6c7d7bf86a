''' <summary>
''' A modal picker that reports its outcome through DialogResult: picking a list entry closes with
''' OK and the name is then read from selectedFileName, Cancel closes with Cancel, and Browse closes
''' with Retry so the caller can take another route to a file.
''' </summary>
Public Class frmSelectImage

    Public ReadOnly Property selectedFileName() As String
        Get
            selectedFileName = lstImages.SelectedItem
        End Get
    End Property

    Private Sub frmSelectClass_shown(sender As System.Object, e As EventArgs) Handles MyBase.Shown

        Me.Text = IIf(optDebug, Me.Name, My.Application.Info.Title & " - " & currComp.Name)
        ToolTip.SetToolTip(lstImages, setCompOrEx("These are images in the competition folder that are not yet associated with an entry"))

        resizeToList(Me, 0)

    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Any index change, even one set from code, ends the dialog at once.
    ''' </summary>
    Private Sub lstImages_SelectedIndexChanged(sender As System.Object, e As EventArgs) Handles lstImages.SelectedIndexChanged
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdBrowse_Click(sender As System.Object, e As System.EventArgs) Handles cmdBrowse.Click
        Me.DialogResult = Windows.Forms.DialogResult.Retry
        Me.Close()
    End Sub

End Class

Public Class frmWinnerImage
    'this form simply shows a large frame with the specified winning image and the competition title, image title, and the entrant's name. 

    Private Sub frmWinnerImage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'display the winner image as a sizeable frame.

        Me.Bounds = imageScreen.Bounds 'full screen coverage

            With winningEntry 'show the winning entry's image, title and entrant details

                lblTitle.Text = .Text
                lblEntrant.Text = .entrant.FullName & IIf(currComp.IsInterclub, " (" & .entrant.ClubName & ")", "")

                ' Centres the panel vertically in the borderless full-screen form. For example, a
                ' height of 1080 and a panel of 236 give a Top of 422.
                pnlResult.Top = (Me.Height - pnlResult.Height) / 2
                ' With Top 422 the image becomes 613 x 402, which is the space above the panel
                ' less 20.
                Me.cmImage.Width = pnlResult.Top * 3 / 2 - 20 'size image to 3:2 and the "quiet area"
                Me.cmImage.Height = pnlResult.Top - 20
                Me.cmImage.Left = Me.Width - Me.cmImage.Width - 20
                Me.cmImage.Show(.imageFilePath) 'a bit messy, but we keep cmImage for image handling code stuff !!!!!!!!!

            End With

    End Sub
End Class

Public Class frmDisplayImage
    ''' <summary>
    ''' Tracks which image fills the full panel: "L", "R", or "N" for none, so showFull can tell a
    ''' second click on the same image from a first.
    ''' </summary>
    Private lastImg As Char = "N"

    Private Sub frmDisplayImage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Bounds = modPhotoCompKnockout.imageScreen.Bounds

        pnlImg1.Top = 0
        pnlImg2.Top = 0
        ' Each panel takes half the client width less 5 and matches the projector's aspect ratio,
        ' e.g. width 1930 gives 960, and a 1920x1080 projector then gives height 540.
        pnlImg1.Width = (Me.ClientRectangle.Width / 2) - 5
        pnlImg1.Height = pnlImg1.Width / currComp.ProjectorResolutionX * currComp.ProjectorResolutionY

        'just in case the window height is too small
        If pnlImg1.Height > Me.ClientRectangle.Height Then
            pnlImg1.Height = Me.ClientRectangle.Height
            ' The width is the full client height times the aspect ratio, halved, e.g. height 800
            ' at 1920x1080 gives 711.
            pnlImg1.Width = (Me.ClientRectangle.Height * currComp.ProjectorResolutionX / currComp.ProjectorResolutionY) / 2
        End If

        pnlImg2.Width = pnlImg1.Width
        pnlImg2.Height = pnlImg1.Height
        ' Centres each panel within its own half of the window.
        pnlImg1.Left = ((Me.ClientRectangle.Width / 2) - pnlImg1.Width) / 2
        pnlImg2.Left = (Me.ClientRectangle.Width / 2) + ((Me.ClientRectangle.Width / 2) - pnlImg1.Width) / 2
        lblTitle1.Text = ""
        lblTitle2.Text = ""

        ' The full panel spans both image panels and sits on top of them.
        pnlFull.Bounds = New Rectangle(pnlImg1.Left, pnlImg1.Top, pnlImg2.Right - pnlImg1.Left, pnlImg1.Height)
        pnlFull.BringToFront()

    End Sub

    Friend Sub setImages()
        cmImage1.Show(entry1.imageFilePath)
        cmImage2.Show(entry2.imageFilePath)
        lblTitle1.Text = entry1.Text
        lblTitle2.Text = entry2.Text
        pnlFull.Visible = False
        ' Resetting to "N" means the next click on either image opens the full view.
        lastImg = "N"
    End Sub


    Friend Sub clearImages()
        cmImage1.Image = Nothing
        cmImage2.Image = Nothing
        lblTitle1.Text = ""
        lblTitle2.Text = ""
        pnlFull.Visible = False
        lastImg = "N"
    End Sub


    Friend Sub cmImage1_Click(sender As Object, e As EventArgs) Handles cmImage1.Click
        showFull("L")
    End Sub

    Friend Sub cmImage2_Click(sender As Object, e As EventArgs) Handles cmImage2.Click
        showFull("R")
    End Sub


    Private Sub showFull(ByVal imgID As Char)
        ' Clicking the image already shown full hides the full view instead of reloading it.
        If imgID = lastImg Then
            pnlFull.Visible = False
            lastImg = "N"
        Else
            Select Case imgID
                Case "L"c
                    cmImageFull.Show(entry1.imageFilePath)
                    lblTitleFull.Text = entry1.Text
                Case "R"c
                    cmImageFull.Show(entry2.imageFilePath)
                    lblTitleFull.Text = entry2.Text
            End Select
            lastImg = imgID
            pnlFull.Visible = True
        End If
    End Sub
End Class

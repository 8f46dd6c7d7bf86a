' Edits the header settings of the current slide show: whether headers are produced automatically,
' their font, and the text and fill colours. On load, the header folder is created if missing, and
' the stored font spec and colour names are read into the controls. Font changes go through
' selectFont on the slide show's own font object. Only Apply writes the checkbox, the serialised
' font and the colour names back to the slide show; Cancel just closes.
Option Explicit On
Option Strict On

Public Class frmHeaderSpec
    Private Sub frmHeaderSpec_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
                                   Handles MyBase.Load

        With currSlideShow

            ' -----------------------------------------
            ' All slides (including headers) are stored
            ' -----------------------------------------
            If Not Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(headerPath) Then Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(headerPath)
            With New IO.DirectoryInfo(headerPath)
                ' Auto headers start checked if the header folder is still empty, even when
                ' NoHeaders is set.
                chkAuto.Checked = ( _
                    (.GetFiles.Count = 0) Or _
                    Not currSlideShow.NoHeaders)

                If Not .Exists Then .Create()

            End With

            ' Rebuilds the slide show's font object from its stored text spec so the label and
            ' dialog work on it.
            deSerialiseFont(.FontSpec, .font)
            lblFont.Text = CStr(.font.Size) & "," & .font.Name
            ' The preview is always drawn at 10 points, so the label stays readable; a 48-point
            ' font shows as "48,name" in 10-point type.
            lblFont.Font = New System.Drawing.Font(.font.FontFamily, 10, .font.Style)
            cpTextColour.Color = colourFromName(.FontColour)
            cpFillColour.Color = colourFromName(.FillColour)

        End With

    End Sub

    Private Sub lblFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                              Handles lblFont.Click

        ' ------------------------
        ' Display the font dialog
        ' ------------------------
        With currSlideShow
            If selectFont(.font) Then
                lblFont.Text = CStr(.font.Size) & "," & .font.Name
                lblFont.Font = New System.Drawing.Font(.font.FontFamily, 10, .font.Style)
            End If

        End With

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click

        With currSlideShow
            .NoHeaders = Not chkAuto.Checked
            .FontSpec = serialiseFont(.font)
            ' Colours are stored by name, which colourFromName turns back into colours on the next
            ' load.
            .FontColour = cpTextColour.Color.Name
            .FillColour = cpFillColour.Color.Name

        End With
        Me.Close()
    End Sub

    Private Sub chkAuto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAuto.CheckedChanged
        ' The header options can only be edited while automatic headers are switched on.
        grpHeaders.Enabled = chkAuto.Checked
    End Sub
End Class

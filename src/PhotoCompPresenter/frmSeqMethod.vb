Option Compare Text

Public Class frmSeqMethod

    'Holds the chosen method
    Private _method As Char = ""

    ''' <summary>
    ''' "X" means Cancel. If the form closes without a button, the initial value is returned.
    ''' </summary>
    Public ReadOnly Property method
        Get
            'Shared method returns the user's selected method
            'K = keyboard
            'D = dragging titles
            'L = dragging images on a lightbox
            Return _method

        End Get
    End Property
    Private Sub frmSeqMethod_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lblMedClass.Text = currClass.Name & " " & currMedium.Name
        ' The lightbox is offered only for PDI media or media viewed as PDI. Shrinking the form
        ' moves the bottom-anchored Cancel button up.
        If (currMedium.isPDI Or currMedium.ViewAsPDI) = False Then
            pnlLightbox.Visible = False
            Me.Height -= pnlLightbox.Height
        End If


    End Sub

    Private Sub cmd_Click(sender As Object, e As EventArgs) Handles cmdKeyboard.Click, _
                cmdList.Click, cmdLightbox.Click

        'The user has clicked a button - assign result and exit
        Select Case sender.name
            Case "cmdKeyboard" : _method = "K"
            Case "cmdList" : _method = "D"
            Case "cmdLightbox" : _method = "L"
        End Select

        Call Me.Close()

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        _method = "X"
        Call Me.Close()
    End Sub
End Class

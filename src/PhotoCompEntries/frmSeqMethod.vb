Option Compare Text
Public Class frmSeqMethod
    Private _method As Char = vbNullChar
    Private Sub frmSeqMethod_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblMedClass.Text = currClass.Name & " " & currMedium.Name
        If Not (currMedium.isPDI Or currMedium.ViewAsPDI) Then
            'Only PDIs can arrange by dragging on a lightbox
            pnlLightbox.Visible = False
            ' Cancel is anchored to the bottom, so shrinking the form moves it up into the hidden
            ' panel's space.
            Me.Height = Me.Height - pnlLightbox.Height
        End If
    End Sub
    Private Sub cmd_Click(sender As Object, e As EventArgs) Handles cmdKeyboard.Click, cmdList.Click, cmdLightbox.Click
        'https://docs.microsoft.com/en-us/dotnet/visual-basic/misc/bc42016
        Select Case sender.name
            Case "cmdKeyboard"
                'Typing sequence numbers with the keyboard
                _method = "K"c
            Case "cmdList"
                'Dragging titles in a list
                _method = "D"c
            Case "cmdLightbox"
                'Dragging images on a lightbox
                _method = "L"c
        End Select
        Me.Close()
    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        _method = "X"c
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns K, D or L for the chosen method, X for Cancel, or vbNullChar if closed without a
    ''' click.
    ''' </summary>
    Public ReadOnly Property method
        Get
            Return _method
        End Get
    End Property
End Class

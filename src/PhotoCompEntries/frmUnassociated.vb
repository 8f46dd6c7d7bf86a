''' <summary>
''' On load, lists every string in unassociatedImageList in txtUnassociated, one per line.
''' </summary>
Public Class frmUnassociated

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmUnassociated_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim s As String
        For Each s In unassociatedImageList
            txtUnassociated.Text += s + vbCrLf
        Next
        ' Put the caret at the start with nothing selected, after the text was appended.
        txtUnassociated.SelectionStart = 0
        txtUnassociated.SelectionLength = 0

    End Sub
End Class

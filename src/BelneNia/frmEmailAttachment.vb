''' <summary>
''' Shows, adds and removes file paths in a list the caller hands over through the attachments
''' property, which must be set before the form loads because loading fills the list box from it;
''' edits change that same list object.
''' </summary>
Public Class frmEmailAttachment
    Private _attachments As List(Of String)
    Private Sub frmEmailAttachment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        setList()
    End Sub

    Private Sub setList()
        lstAtt.Items.Clear()
        For Each att As String In _attachments
            lstAtt.Items.Add(att)
        Next
    End Sub
    Public Property attachments As List(Of String)
        Get
            Return _attachments
        End Get
        Set(value As List(Of String))
            _attachments = value
        End Set
    End Property


    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Dim ofd As OpenFileDialog
        ofd = New OpenFileDialog()
        ofd.Title = "Select the file to attach"
        ofd.CheckFileExists = True
        ' Any result other than Cancel adds the path, even one already listed.
        If ofd.ShowDialog() <> DialogResult.Cancel Then
            _attachments.Add(ofd.FileName)
            lstAtt.Items.Add(ofd.FileName)
            Me.Refresh()
        End If
        ofd.Dispose()
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' Relies on list box rows matching list indexes one to one; setList then rebuilds the box.
        _attachments.RemoveAt(lstAtt.SelectedIndex)
        setList()
    End Sub

    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        Me.Close()
    End Sub

    Private Sub lstAtt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAtt.SelectedIndexChanged
        ' Delete is enabled only while a row is selected.
        cmdDelete.Enabled = lstAtt.SelectedIndex > -1
    End Sub
End Class

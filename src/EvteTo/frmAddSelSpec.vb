' Lists the fields of the current selection type that pass toShow with "A", and returns the
' clicked field's name through fName with an OK dialog result. Callers read fName only after
' ShowDialog reports OK.
Imports System.ComponentModel

Public Class frmAddSelSpec
    Private _fName As String


    Public ReadOnly Property fName As String
        Get
            Return _fName
        End Get
    End Property

    Dim fields As New List(Of locateField)
    Private Sub frmAddElemSpec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = appTitle & "- Add a selection field"
        For Each fld In currUPEselType.dict.Values
            If toShow(fld, "A") Then
                lstFields.Items.Add(fld("N", Nothing))
            End If
        Next fld
    End Sub

    Private Sub frmAddElemSpec_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        resizeToList(Me, 0)
    End Sub

    Private Sub lstFields_Click(sender As Object, e As EventArgs) Handles lstFields.Click
        ' A click on empty list space leaves SelectedIndex at -1, so nothing is picked and the
        ' dialog stays open.
        If lstFields.SelectedIndex < 0 Then Exit Sub
        _fName = lstFields.Items(lstFields.SelectedIndex)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class

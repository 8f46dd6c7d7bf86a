' Lists every class in currLeague except the current one and lets the user pick one. The caller
' sets thisClassName first so that class is excluded. After OK, the same property returns the
' chosen name.
Option Compare Text
Option Explicit On

Public Class frmSelectToClass

    Private _thisClassName As String = ""
    Property thisClassName As String
        Get
            thisClassName = _thisClassName
        End Get
        Set(value As String)
            _thisClassName = value
        End Set
    End Property

    Private Sub frmSelectToClass_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' Option Compare Text makes this name comparison case-insensitive.
        For Each lclass In currLeague.LeagueClassSpecList
            If lclass.Name <> _thisClassName Then
                lstClasses.Items.Add(lclass.Name)
            End If
        Next

        resizeToList(Me, 0)

    End Sub

    Private Sub lstClasses_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstClasses.SelectedIndexChanged
        ' Select stays usable only while an item is highlighted, so SelectedItem below is never
        ' Nothing.
        cmdSelect.Enabled = (lstClasses.SelectedIndex > -1)
    End Sub

    Private Sub cmdSelect_Click(sender As Object, e As EventArgs) Handles cmdSelect.Click
        ' Replaces the incoming name; on Cancel the property keeps the value the caller set.
        _thisClassName = lstClasses.SelectedItem
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class

' Lists classes gathered through add and, on Apply, calls setSequence for each one, then saves
' currComp once and returns OK. Cancel returns Cancel without calling setSequence. The label is
' built from the class count at Load, so every add must come before the form is shown.
Imports System.Windows.Forms.Screen

Public Class frmDisplaySequenceUnset
    Private classList As New List(Of clsClass)

    ''' <summary>
    ''' True once at least one class has been added. Reading it with more than one class also
    ''' appends to lblInfo.Text.
    ''' </summary>
    ReadOnly Property hasEntries As Boolean
        Get
            hasEntries = classList.Count > 0
            If classList.Count > 1 Then
                lblInfo.Text += "es"
            End If
        End Get
    End Property

    Private Sub frmDisplaySequenceUnset_Load(sender As Object, e As EventArgs) Handles Me.Load
        If optDebug = False Then
            Me.Text = My.Application.Info.Title & " - Display sequence"
        End If

        lblInfo.Text = "The display sequence has not been set for the following " & setPlural(classList.Count, "class", "classes", False, False)

        ' Centres the form on controlScreen's working area, offset by the screen's bounds. With a
        ' 1920-wide working area and a 600-wide form, Left becomes Bounds.Left + 660.
        Me.Left = controlScreen.Bounds.Left + (controlScreen.WorkingArea.Width - Me.Width) / 2
        Me.Top = controlScreen.Bounds.Top + (controlScreen.WorkingArea.Height - Me.Height) / 2

    End Sub

    Friend Sub add(ByVal cls As clsClass)
        classList.Add(cls)
        lstClass.Items.Add(cls.medium.Name & " - " & cls.Name)
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        For Each cls As clsClass In classList
            setSequence(cls.medium.Name, cls.Name)
        Next
        currComp.save()
        Me.DialogResult = DialogResult.OK
        Close()
    End Sub
End Class

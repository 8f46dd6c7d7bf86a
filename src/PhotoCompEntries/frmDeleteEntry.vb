' Confirms deleting a competition entry and can email its entrant a disqualification notice
' drafted from the entry, its entrant and the current competition. The caller must set entry
' before the form loads; setting fullsize enlarges the form at load. Buttons delete without email,
' enlarge the form, or check the subject and text and send before deleting.
Option Compare Text

Public Class frmDeleteEntry
    Public Property entry As clsEntry
    Public Property fullsize As Boolean = False

    Private Sub frmDeleteEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With entry
            lblName.Text = .entrant.ShortName
            lblTitle.Text = .Text
            txtSubject.Text = currComp.DisplayName
            Dim path As String = ""
            ' The image path is added in brackets only when one is set, so an entry with
            ' ImageHomePath "river.jpg" reads "Sunset (river.jpg)".
            If .ImageHomePath <> "" Then path = " (" & .ImageHomePath & ")"
            txtText.Text = "Dear " & .entrant.FullName & vbNewLine & vbNewLine &
                            "Your entry " & vbNewLine &
                            "     " & .Text & path & vbNewLine & vbNewLine &
                            "has been disqualified from " & .compClass.nameLit(False) & vbNewLine & vbNewLine &
                            "Regards" & vbNewLine & vbNewLine &
                            currComp.Organiser
        End With
        If fullsize Then
            Me.Size = New Size(632, 476)
        End If
    End Sub

    Private Sub cmdDelEmail_Click(sender As Object, e As EventArgs) Handles cmdDelEmail.Click
        ' Uses the same 632 by 476 size that fullsize applies at load.
        resizeToForm(632, 476, False)
    End Sub

    Private Sub cmdDelNoEmail_Click(sender As Object, e As EventArgs) Handles cmdDelNoEmail.Click
        entry.delete(True, True)
        Me.Close()
    End Sub


    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdDelSend_Click(sender As Object, e As EventArgs) Handles cmdDelSend.Click
        isInvalid(txtSubject.Text, "The Subject", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, True)
        isInvalid(txtText.Text, "Message text", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False)
        ' Sending and deletion happen only when hasError is False after both checks, so a failed
        ' check keeps the form open and the entry intact.
        If Not hasError Then
            sendEmail(entry.entrant.Email, txtText.Text, txtSubject.Text, Nothing, "", True, False, True)
            entry.delete(True, True)
            Me.Close()
        End If
    End Sub
End Class

Option Compare Text
''' <summary>
''' The awards of every class of the current competition, medium by medium, with how many of each
''' may be given.
''' </summary>
Public Class frmSummary
    Private Sub frmSummary_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sb As New System.Text.StringBuilder
        Dim total As Integer = 0
        For Each med As clsMedium In currComp.MediumList
            sb.AppendLine(med.Name)
            For Each cls As clsClass In med.ClassList
                sb.AppendLine("    " & cls.Name)
                For Each awd As clsAward In cls.AwardList
                    ' 0 and 99 mean no limit.
                    Dim count As String = If(awd.MaxAwards = 0 OrElse awd.MaxAwards = 99, "no limit", awd.MaxAwards.ToString)
                    sb.AppendLine("        " & awd.Name & " (" & count & ")")
                    total += 1
                Next
            Next
        Next
        sb.AppendLine(setPlural(total, "award"))
        txtSummary.Text = sb.ToString
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class

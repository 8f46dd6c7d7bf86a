''' <summary>
''' Rolls the current competition forward a year. On load, the open, close and judging dates are
''' each shown one year later. On Next, the dates are accepted only if they run open, close, judging
''' in that order, and are then written back to currComp.
''' </summary>
Public Class frmUpdateDates

    Private Sub frmUpdateDates_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        With currComp

            lblCompName.Text = .DisplayName
            calOpen.Value = .EntriesOpen.Date.AddYears(1)
            ' Adding a day and subtracting a minute sets the close time to 23:59 on the closing
            ' day, a year on.
            calClose.Value = .EntriesClose.Date.AddYears(1).AddDays(1).AddMinutes(-1)
            calComp.Value = .CompDate.Date.AddYears(1)

        End With

    End Sub
    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click

        If calClose.Value < calOpen.Value Then
            MsgBox("Entries can't close before they open", vbOKOnly, appTitle)
            Exit Sub
        End If

        If calComp.Value < calClose.Value Then
            MsgBox("Entries must close before judging day", vbOKOnly, appTitle)
            Exit Sub
        End If

        With currComp

            .EntriesOpen = calOpen.Value
            .EntriesClose = calClose.Value
            .CompDate = calComp.Value

        End With

        Me.Close()


    End Sub
End Class

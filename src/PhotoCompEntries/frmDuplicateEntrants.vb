' Lists the entrants handed in through dups in a grid, one row per entrant, with Y flags for PDIs,
' prints and acceptances. The filled grid is then the source for printing and export, titled with
' the current competition's name.
Option Compare Text

Public Class frmDuplicateEntrants

    Dim _dups As List(Of clsEntrant)
    ''' <summary>
    ''' Must be set before the form is shown, because the Shown handler loops over _dups.
    ''' </summary>
    Public WriteOnly Property dups As List(Of clsEntrant)
        Set(value As List(Of clsEntrant))
            _dups = value
        End Set
    End Property

    Private Sub frmDuplicateEntrants_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' The form stays disabled while the grid fills, and Finally re-enables it even when an
            ' error is rethrown.
            Me.Enabled = False

            For Each et As clsEntrant In _dups
                Dim nuRow As Integer = dgvResults.Rows.Add

                With dgvResults.Rows(nuRow)
                    .Cells("colID").Value = et.ID
                    .Cells("colName").Value = et.ShortName
                    .Cells("colEmail").Value = et.Email & IIf(et.Suffix <> "", " " & et.Suffix, "")
                    .Cells("colPDIs").Value = IIf(et.hasPDIs, "Y", "")
                    .Cells("colPrints").Value = IIf(et.hasPrints, "Y", "")
                    .Cells("colAcc").Value = IIf(et.hasAcceptance("All"), "Y", "")
                End With

            Next

        Catch ex As Exception
            ' Only the grid's refusal to add rows is ignored, which keeps the rows already added;
            ' other errors propagate.
            If ex.Message.StartsWith("No row can be added to a DataGridView") Then
                'do nothing
            Else
                Throw
            End If

        Finally
            resizeToList(Me, 0)
            Me.Enabled = True
        End Try

    End Sub

    Private Sub lnkAbout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAbout.LinkClicked
        showAbout("")
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        initialiseDGVPrinting(dgvResults, 10, False)
        dgvPrint(currComp.Name & " - Potentially duplicated entries", True, False, False)
    End Sub

    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        initialiseDGVExport(dgvResults)
        dgvExport(currComp.Name & " - Potentially duplicated entries", "Potential_Duplicates", True, False)
    End Sub

    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        Me.Close()
    End Sub
End Class

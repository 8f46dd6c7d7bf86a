Imports System.Windows.Forms

Public Class frmResultsControl

    ''' <summary>
    ''' WithEvents lets resultsFormClosed follow the projected form, so closing it by any means also
    ''' closes this panel.
    ''' </summary>
    Private WithEvents iResultsForm As frmResults

    ''' <summary>
    ''' Must be set before this form is shown, because Load uses it straight away.
    ''' </summary>
    Public WriteOnly Property resultsform As frmResults
        Set(value As frmResults)
            iResultsForm = value
        End Set
    End Property

    Private Sub frmResultsControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        setForm()
        iResultsForm.Show()
    End Sub

    Private Sub cmdPrevious_Click(sender As Object, e As EventArgs) Handles cmdPrevious.Click
        iResultsForm.moveElement(-1)
        ' Refresh after moving so the buttons and label match the new position.
        setForm()
    End Sub

    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        iResultsForm.moveElement(1)
        setForm()
    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        iResultsForm.Close()
        Me.Close()
    End Sub

    Private Sub resultsFormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles iResultsForm.FormClosed
        'Close ourself if results form gets closed
        Me.Close()
    End Sub


    'Sets the buttons to be enabled or disabled, so you cant go next/prev further than defined
    Private Sub setForm()
        cmdNext.Enabled = iResultsForm.hasNext
        cmdPrevious.Enabled = iResultsForm.hasPrev
        'Replacing if & present (escape it because label text is special with &)
        lblNext.Text = iResultsForm.nextName.Replace("&", "&&")
    End Sub

End Class

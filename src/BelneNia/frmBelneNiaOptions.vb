' Adds a member web service tab to a host options form, filling it from the opt settings in setTab
' and writing them back in gatherTab. setTab must run first, because it stores the host form whose
' status label the test buttons report to.
Option Compare Text


Public Class frmBelneNiaOptions
    Private base As frmUpdateOptionsBase


    Public Sub setTab(ByVal pBase As frmUpdateOptionsBase)
        base = pBase
        base.tabOptions.TabPages.Add(Me.tpBelneNia)

        Me.chkUseWebMM.Checked = optUseWebMM
        Me.txtMemberWebService.Text = optMemberWebService
        Me.chkWebMMAuto.Checked = optWebMMAuto
    End Sub

    Public Function gatherTab() As Boolean
        optUseWebMM = chkUseWebMM.Checked

        ' When the checkbox is cleared, the URL and auto settings keep their earlier values. A
        ' failed URL check returns False after optUseWebMM has already been updated.
        If optUseWebMM Then
            If Not validateWSurl(txtMemberWebService.Text) Then
                gatherTab = False
                Exit Function
            End If
            optMemberWebService = txtMemberWebService.Text

            ' Auto is stored as True only when it is checked and the URL text is not empty.
            optWebMMAuto = (chkWebMMAuto.Checked) And txtMemberWebService.Text <> ""
        End If

        gatherTab = True
    End Function


    Private Sub cmdTest_Click(sender As Object, e As EventArgs) Handles cmdTest.Click
        With txtMemberWebService
            testWSconnection(.Text, Me.base.lblStatus, False)
        End With
    End Sub

    Private Sub cmdNow_Click(sender As Object, e As EventArgs) Handles cmdNow.Click
        With txtMemberWebService
            ' This is the same call as cmdTest_Click, except that the final argument is True.
            testWSconnection(.Text, Me.base.lblStatus, True)
        End With
    End Sub

    Private Sub chkUseWebMM_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseWebMM.CheckedChanged
        grpMemberManagement.Enabled = chkUseWebMM.Checked
    End Sub
End Class

''' <summary>
''' Lets the user pick classes from the current competition to combine, and passes them to
''' frmCombineClasses. When the form is shown it builds one tab for each medium that is not a
''' portfolio; each tab holds a checked list of that medium's classes and keeps the medium in its
''' Tag. If no tab is built, the form warns the user and closes. Apply reads the first control on
''' each tab as its list and collects the checked classes in tab order. If none are checked, Apply
''' warns and keeps the form open; otherwise it shows the combining form and then closes.
''' </summary>
Public Class frmSelectCombinedClasses

    Private Sub frmSelectCombinedClasses_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        For Each med As clsMedium In currComp.MediumList
            If Not med.IsPortfolio Then
                Dim tp As New TabPage
                With tp
                    .Text = med.Name
                    Dim clb As New CheckedListBox
                    With clb
                        .Dock = DockStyle.Fill
                        .CheckOnClick = True
                        For Each clas As clsClass In med.ClassList
                            .Items.Add(clas)
                        Next
                    End With
                    .Controls.Add(clb)
                    .Tag = med
                    tbcMedia.TabPages.Add(tp)
                End With
            End If
        Next
        If tbcMedia.TabPages.Count = 0 Then
            MsgBox("You have no eligible media (you can't combine into Portfolios)", MsgBoxStyle.OkOnly, appTitle)
            Me.Close()
        Else
            tbcMedia.TabPages.Item(0).Select()
        End If

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        Dim f As New frmCombineClasses
        With f
            .selectedItems = New List(Of clsClass)
            For Each tp As TabPage In tbcMedia.TabPages
                For Each clas As clsClass In DirectCast(tp.Controls.Item(0), CheckedListBox).CheckedItems
                    .selectedItems.Add(clas)
                Next
            Next
            If .selectedItems.Count = 0 Then
                MsgBox("You did not select any classes", MsgBoxStyle.Information, appTitle)
                Exit Sub
            End If

            showForm(f, True)
        End With
        Me.Close()

    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked

        showAbout("")

    End Sub

End Class

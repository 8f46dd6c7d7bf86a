Option Compare Text
''' <summary>
''' Updates currMedium: its name, its classes and its description. The classes are changed in the
''' medium at once; Apply stores the name.
''' </summary>
Public Class frmUpdateMedium
    Private Sub frmUpdateMedium_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Update the " & currMedium.Name & " medium"
        txtName.Text = currMedium.Name
        showClasses()
    End Sub

    Private Sub showClasses()
        lstClasses.Items.Clear()
        For Each cls As clsClass In currMedium.ClassList
            lstClasses.Items.Add(cls.Name)
        Next
        cmdRemoveClass.Enabled = lstClasses.Items.Count > 0
    End Sub

    Private Sub cmdAddClass_Click(sender As Object, e As EventArgs) Handles cmdAddClass.Click
        Dim name As String = ""
        If getValidMedClsName(name, "", currMedium) Then
            currMedium.getClass(name)
            showClasses()
        End If
    End Sub

    Private Sub cmdRemoveClass_Click(sender As Object, e As EventArgs) Handles cmdRemoveClass.Click
        If lstClasses.SelectedIndex < 0 Then Exit Sub
        Dim cls As clsClass = currMedium.findClass(lstClasses.SelectedItem)
        If cls.EntryList.Count > 0 AndAlso MsgBox("This class has entries - remove it all the same?", MsgBoxStyle.YesNo, appTitle) = MsgBoxResult.No Then Exit Sub
        currMedium.removeClass(cls)
        showClasses()
    End Sub

    Private Sub cmdDescription_Click(sender As Object, e As EventArgs) Handles cmdDescription.Click
        Dim frm As New frmUpdateDescription With {.target = currMedium, .dType = "medium"}
        frm.lblTypeLit.Text = "Description of the " & currMedium.Name & " medium"
        showForm(frm, True)
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        Dim name As String = txtName.Text
        If isInvalid(name, "The name of the medium") Then Exit Sub
        ' Another medium of the same name is refused.
        Dim other As clsMedium = currComp.findMedium(name)
        If other IsNot Nothing AndAlso other IsNot currMedium Then
            showDuplicateMediumError(name)
            Exit Sub
        End If
        currMedium.Name = name
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class

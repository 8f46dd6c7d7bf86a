Option Compare Text
''' <summary>
''' Edits the description (the rules, for a competition) of target, which may be the competition,
''' a medium or a class: any object with a Description in each language (Description_fr and so
''' on). lblTypeLit names what is edited and dType what kind of text it is, for the title. The texts
''' of all the languages are stored on Apply.
''' </summary>
Public Class frmUpdateDescription
    Public Property target As Object
    Public Property dType As String = ""

    ''' <summary>
    ''' The languages offered and the suffix of their Description property.
    ''' </summary>
    Private ReadOnly languages As String(,) = {{"English", ""}, {"French", "_fr"}, {"German", "_de"}, {"Spanish", "_es"}, {"Italian", "_it"}, {"Turkish", "_tr"}}
    Private ReadOnly texts As New List(Of String)
    Private shown As Integer = 0

    Private Sub frmUpdateDescription_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If dType <> "" Then Text = "Update the " & dType
        For l As Integer = 0 To languages.GetUpperBound(0)
            cboLanguage.Items.Add(languages(l, 0))
            texts.Add(appExtensions.getProperty(target, "Description" & languages(l, 1)))
        Next
        txtDescription.Text = texts(0)
        cboLanguage.SelectedIndex = 0
        ' Attached once the English text is shown, so the first selection keeps nothing.
        AddHandler cboLanguage.SelectedIndexChanged, AddressOf cboLanguage_SelectedIndexChanged
    End Sub

    Private Sub cboLanguage_SelectedIndexChanged(sender As Object, e As EventArgs)
        texts(shown) = txtDescription.Text.Trim
        shown = cboLanguage.SelectedIndex
        txtDescription.Text = texts(shown)
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        texts(shown) = txtDescription.Text.Trim
        For l As Integer = 0 To languages.GetUpperBound(0)
            appExtensions.setProperty(target, "Description" & languages(l, 1), texts(l))
        Next
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class

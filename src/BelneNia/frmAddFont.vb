' Edits a caller-supplied list of font entries, each stored as a one-letter prefix ("A" or "T")
' plus a name; the combo box lists the names in list order, so its indexes match list indexes.
' AddedFonts must be set before the form loads, and edits change that list directly.
Option Compare Text

Public Class frmAddFont

    Private _addedFonts As List(Of String)
    Public WriteOnly Property AddedFonts() As List(Of String)
        Set(value As List(Of String))
            _addedFonts = value
        End Set
    End Property

    Private Sub frmAddFont_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        For Each addedFont As String In _addedFonts
            ' Substring(1) drops the prefix, so an empty entry would throw here.
            cboFontName.Items.Add(addedFont.Substring(1))
        Next
    End Sub

    Private Sub cboFontName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFontName.SelectedIndexChanged
        If cboFontName.SelectedIndex > -1 Then
            cmdRemove.Visible = True

            ' Any prefix other than "A" selects Times.
            If _addedFonts(cboFontName.SelectedIndex).StartsWith("A") Then
                btnArial.Checked = True
            Else
                btnTimes.Checked = True
            End If
        Else
            cmdRemove.Visible = False
        End If
    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        If cboFontName.SelectedIndex > -1 Then
            ' Indexes line up because items were added in list order.
            _addedFonts.RemoveAt(cboFontName.SelectedIndex)
        End If

        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        If Not cboFontName.Text.Trim = "" Then
            ' With Arial checked and "Verdana" typed, the entry becomes "AVerdana".
            Dim replaceableFont As String = IIf(btnArial.Checked, "A", "T") & cboFontName.Text
            If cboFontName.SelectedIndex > -1 Then
                _addedFonts(cboFontName.SelectedIndex) = replaceableFont
            Else
                _addedFonts.Add(replaceableFont)
            End If

        End If

        Me.Close()
    End Sub

End Class

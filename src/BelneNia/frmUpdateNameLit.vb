' Edits the optional localized title of either the current medium or the current class, chosen by
' isMed, in one of four languages. On load and on each language change, getText copies the
' matching namelit field into the text box. Apply checks the trimmed text against sibling items,
' then stores the untrimmed text in the selected language's field. Option Compare Text makes every
' string comparison here case-insensitive. isMed must be set before the form loads.
Option Compare Text

Public Class frmUpdateNameLit
    Private _isMed As Boolean

    Public Property isMed() As Boolean
        Get
            Return Me._isMed
        End Get
        Set(ByVal value As Boolean)
            Me._isMed = value
        End Set
    End Property

    Private Sub frmUpdateNameLit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With Me.cboLanguage.Items
            .Add("English")
            .Add("French")
            .Add("German")
            .Add("Turkish")
        End With
        ' Moving from no selection to index 0 raises SelectedIndexChanged, so getText already runs
        ' here as well as below.
        Me.cboLanguage.SelectedIndex = 0

        Dim itemName As String
        If isMed Then
            itemName = currMedium.Name
        Else
            itemName = currClass.Name
        End If
        Me.lblPrompt.Text = "Enter the optional title for " & itemName

        getText()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        Dim CurrCollection As Object

        If isMed Then
            ' Siblings of a medium are the component's mediums; siblings of a class are the
            ' current medium's classes.
            CurrCollection = currComp.MediumList
        Else
            CurrCollection = currMedium.ClassList
        End If

        'enforces unique names
        Dim newTitle As String
        newTitle = txtNameLit.Text.Trim

        ' An empty title skips the uniqueness check, so clearing a title is always accepted.
        If newTitle <> "" Then
            For Each item As Object In CurrCollection
                ' The item being edited is skipped so it may keep a title equal to its own name.
                If item Is IIf(isMed, currMedium, currClass) Then Continue For
                ' Only Name and the English nameLit are compared, whatever language is selected;
                ' "beam" is rejected if a sibling is named "Beam".
                If item.Name = newTitle OrElse item.nameLit = newTitle Then
                    MsgBox("You already have a " & IIf(isMed, "medium", "class") & " with this name", MsgBoxStyle.Information, appTitle)
                    Exit Sub
                End If
            Next
        End If

        Dim obj As Object
        If isMed Then
            obj = currMedium
        Else
            obj = currClass
        End If

        Select Case Me.cboLanguage.SelectedItem
            Case "French"
                obj.namelit_fr = Me.txtNameLit.Text
            Case "German"
                obj.namelit_de = Me.txtNameLit.Text
            Case "Turkish"
                obj.namelit_tr = Me.txtNameLit.Text
            ' English and any unmatched selection write the base namelit field.
            Case Else
                obj.namelit = Me.txtNameLit.Text
        End Select

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cboLanguage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLanguage.SelectedIndexChanged
        getText()

    End Sub

    Private Sub getText()
        Dim obj As Object
        If isMed Then
            obj = currMedium
        Else
            obj = currClass
        End If

        Select Case Me.cboLanguage.SelectedItem
            Case "French"
                Me.txtNameLit.Text = obj.namelit_fr
            Case "German"
                Me.txtNameLit.Text = obj.namelit_de
            Case "Turkish"
                Me.txtNameLit.Text = obj.namelit_tr
            Case Else
                Me.txtNameLit.Text = obj.namelit
        End Select
    End Sub
End Class

' Edits one offer's text in four languages, held in currComp.OfferList at position _ndx. On load
' the box shows the last language that has text. Switching language saves the box into the
' previously shown language before loading the new one. Apply saves and closes, and Delete swaps
' the offer for a new clsOffer.
Option Compare Text
Public Class frmOfferText
    Dim _ndx As Integer = 0
    Dim lc As String = ""
    ''' <summary>
    ''' Language whose text is currently in the box, so saveText writes there even after the combo
    ''' has moved on.
    ''' </summary>
    Dim langNdx As Integer = 0

    Public WriteOnly Property ndx() As Integer
        Set(value As Integer)
            _ndx = value
        End Set
    End Property
    Private Sub frmOfferText_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        With Me.cboLanguage.Items
            .Add("English")
            .Add("French")
            .Add("German")
            .Add("Turkish")
        End With
        Me.cboLanguage.SelectedIndex = 0
        If _ndx < currComp.OfferList.Count Then
            Dim [of] As clsOffer = currComp.OfferList.Item(_ndx)
            ' Later checks override earlier ones: English and German text both set selects German
            ' (2).
            If [of].Text <> "" Then Me.cboLanguage.SelectedIndex = 0
            If [of].Text_fr <> "" Then Me.cboLanguage.SelectedIndex = 1
            If [of].Text_de <> "" Then Me.cboLanguage.SelectedIndex = 2
            If [of].Text_tr <> "" Then Me.cboLanguage.SelectedIndex = 3
            setText()
        End If
        ' Attached only after the initial selection, so setting SelectedIndex during load does not
        ' call saveText.
        AddHandler cboLanguage.SelectedIndexChanged, AddressOf cboLanguage_SelectedIndexChanged
    End Sub
    Private Sub cboLanguage_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        saveText()
        setText()
    End Sub

    Private Sub cmdApply_Click(sender As System.Object, e As System.EventArgs) Handles cmdApply.Click
        saveText()
        Me.Close()
    End Sub
    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        If _ndx < currComp.OfferList.Count Then
            currComp.OfferList(_ndx) = New clsOffer(Nothing)
        End If
        Me.Close()
    End Sub
    Private Sub setText()
        Me.txtOfferText.Text = ""
        ' When _ndx equals Count the offer doesn't exist yet, so the box stays empty and langNdx
        ' keeps its value.
        If _ndx <> currComp.OfferList.Count Then
            Dim [of] As clsOffer = currComp.OfferList.Item(_ndx)
            Select Case Me.cboLanguage.SelectedIndex
                Case 0 : Me.txtOfferText.Text = [of].Text
                Case 1 : Me.txtOfferText.Text = [of].Text_fr
                Case 2 : Me.txtOfferText.Text = [of].Text_de
                Case 3 : Me.txtOfferText.Text = [of].Text_tr
            End Select
            [of] = Nothing
            Me.langNdx = Me.cboLanguage.SelectedIndex
        End If
    End Sub
    Private Sub saveText()
        Dim offerCount As Integer = currComp.OfferList.Count
        ' Pads the list so index _ndx exists: Count 2 and _ndx 3 adds offers 2 and 3, while _ndx
        ' below Count adds none.
        For i As Integer = offerCount To _ndx
            currComp.OfferList.Add(New clsOffer(Nothing))
        Next
        Dim [of] As clsOffer = currComp.OfferList.Item(_ndx)
        Select Case Me.langNdx
            Case 0 : [of].Text = Me.txtOfferText.Text
            Case 1 : [of].Text_fr = Me.txtOfferText.Text
            Case 2 : [of].Text_de = Me.txtOfferText.Text
            Case 3 : [of].Text_tr = Me.txtOfferText.Text
        End Select
        [of] = Nothing
    End Sub

End Class

' Defines an offer with text in up to four languages plus two lists of fees, stored in
' clsOfferBase and ordered by Text in clsOffer. Reading from XML goes through setXMLTag, which
' assigns the text fields and appends each Fee or FeeHome value, and endXMLsection, which adds the
' offer to the parent's OfferList. writeData writes the reverse: one Offer element with only the
' non-empty texts, one element per fee item, then any callback content.
Option Compare Text
Public Class clsOffer
    Inherits clsOfferBase
    Implements IComparable(Of clsOffer)
#Region "Class Methods"
    Public Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
#End Region
#Region "Compartion Method"
    Public Function SortKey()
        ' Only Text is the key, so an offer with just a translated text has key "" and sorts
        ' before any offer whose Text is set.
        Return Text
    End Function
    Public Overrides Function toString() As String
        Return CStr(SortKey())
    End Function
    Public Function CompareTo(other As clsOffer) As Integer Implements IComparable(Of clsOffer).CompareTo
        ' Option Compare Text makes both equality and ordering case-insensitive.
        If SortKey() = other.SortKey() Then
            Return 0
        Else
            Return IIf(other.SortKey > SortKey(), -1, 1)
        End If
    End Function
#End Region

End Class
Public Class clsOfferBase
    Public Overridable Property Text As String = ""
    Public Overridable Property Text_fr As String = ""
    Public Overridable Property Text_de As String = ""
    Public Overridable Property Text_tr As String = ""
    Public Overridable Property Fee As New Collection
    Public Overridable Property FeeHome As New Collection
    Public Property parent As Object

    Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)
    Public writeDataCallback As writeDataCallbackDelegate
    Friend Function getText() As String
        ' Falls back in the order Text, Text_tr, Text_fr, Text_de, and returns "" only when all
        ' four are empty.
        If Me.Text <> "" Then Return Me.Text
        If Me.Text_tr <> "" Then Return Me.Text_tr
        If Me.Text_fr <> "" Then Return Me.Text_fr
        If Me.Text_de <> "" Then Return Me.Text_de
        Return ""
    End Function
    Public Sub New(Optional parent As Object = Nothing)
        Me.parent = parent
    End Sub
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsOffer
        Dim newClass As New clsOffer(parent)
        newClass.updateFrom(Me, children)
        Return newClass
    End Function

    ''' <summary>
    ''' Fee and FeeHome are copied item by item, so a clone has its own fee collections.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            Me.Text = .Text
            Me.Text_fr = .Text_fr
            Me.Text_de = .Text_de
            Me.Text_tr = .Text_tr
            Me.Fee = New Collection
            For Each o In .Fee
                Me.Fee.Add(o)
            Next
            Me.FeeHome = New Collection
            For Each o In .FeeHome
                Me.FeeHome.Add(o)
            Next
        End With
    End Sub
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim xmlValue As Object
        xmlValue = xmlPropertyValue(tag, value)
        ' Under Option Compare Text the tag names match case-insensitively. Unknown tags are
        ' ignored, and repeated Fee or FeeHome tags accumulate in document order.
        Select Case tag
            Case "Text" : Me.Text = xmlValue
            Case "Text_fr" : Me.Text_fr = xmlValue
            Case "Text_de" : Me.Text_de = xmlValue
            Case "Text_tr" : Me.Text_tr = xmlValue
            Case "Fee" : Me.Fee.Add(xmlValue)
            Case "FeeHome" : Me.FeeHome.Add(xmlValue)
        End Select
    End Sub
    Public Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        parent.OfferList.add(cls)
    End Sub
    Public Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Return value
    End Function

    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub
    Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("Offer")
            ' Empty texts are skipped, so reading this output back leaves those fields at their
            ' default "", which keeps the same values.
            If Me.Text <> "" Then
                .WriteElementString("Text", xmlExportObject("Text", Me.Text))
            End If
            If Me.Text_fr <> "" Then
                .WriteElementString("Text_fr", xmlExportObject("Text_fr", Me.Text_fr))
            End If
            If Me.Text_de <> "" Then
                .WriteElementString("Text_de", xmlExportObject("Text_de", Me.Text_de))
            End If
            If Me.Text_tr <> "" Then
                .WriteElementString("Text_tr", xmlExportObject("Text_tr", Me.Text_tr))
            End If

            ' Each fee item becomes its own Fee element, matching setXMLTag, which appends one
            ' item per Fee tag.
            For Each o In Me.Fee
                .WriteElementString("Fee", xmlExportObject("Fee", o))
            Next

            For Each z In Me.FeeHome
                .WriteElementString("FeeHome", xmlExportObject("FeeHome", z))
            Next
            ' The callback runs inside the Offer element, after the standard fields and before the
            ' closing tag.
            If writeDataCallback IsNot Nothing Then writeDataCallback(xmlwriter)

            .WriteEndElement()
        End With
    End Sub
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function
End Class

' Adds sort-key persistence, list sorting and XML-load hookup to a selection type that is ordered
' by its Name. saveSortKeys stores signed field codes as a pipe-delimited string. sortData turns
' that string back into the shared key list of the entrant or entry class and sorts selectedData
' with it. setSortKeyCombo shows the same string in up to four combo boxes. Option Compare Text
' makes every string comparison here case-insensitive.
Option Compare Text

Partial Public Class clsUPESelType : Inherits clsUPESelTypeBase : Implements IComparable(Of clsUPESelType)

    Friend Property dict As Dictionary(Of String, modSupportedFields.locateField)

    Public ReadOnly Property hasSelect As Boolean
        Get
            ' A list that exists but is empty counts as having no selection.
            Return UPESelectionList IsNot Nothing AndAlso UPESelectionList.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' A list of 3 and -1 becomes "3|-1|". A Nothing list leaves SortKeys empty, so sortData does
    ''' nothing.
    ''' </summary>
    Friend Sub saveSortKeys(elemSortKeys As List(Of Short))
        SortKeys = ""
        If elemSortKeys IsNot Nothing Then
            For Each s In elemSortKeys
                SortKeys &= s & "|"
            Next
        End If
    End Sub
    Friend Sub sortData()
        If SortKeys = "" Then Exit Sub
        ' RemoveEmptyEntries drops the empty piece after the trailing "|".
        Dim SortKeysArray = SortKeys.Split({"|"}, StringSplitOptions.RemoveEmptyEntries)
        Select Case currSpec.DataType
            Case "E"
                ' The keys go into a shared field on clsEntrant, which the comparison below reads,
                ' so they are set before Sort runs.
                clsEntrant.sortKeys = New List(Of Short)
                For Each k In SortKeysArray
                    ' The implicit conversion to Short throws if a stored piece is not numeric.
                    Dim ks As Short = k
                    clsEntrant.sortKeys.Add(ks)
                Next
                ' Keys are tried in order, and the first one on which the entrants differ decides.
                ' With key 2, the larger value gives -1 times Sign(2), so larger values come
                ' first. A negative key gives ascending order, and key 0 gives 0.
                selectedData.Sort(Function(ByVal ent1 As clsEntrant, ByVal ent2 As clsEntrant)
                                      For Each sortvalue In clsEntrant.sortKeys
                                          If ent1.SortKey(sortvalue) <> ent2.SortKey(sortvalue) Then
                                              Return (IIf(ent1.SortKey(sortvalue) > ent2.SortKey(sortvalue), -1, 1) * Math.Sign(sortvalue))
                                          End If
                                      Next
                                      Return 0
                                  End Function)
            Case "Y"
                clsEntry.sortKeys = New List(Of Short)
                For Each k In SortKeysArray
                    Dim ks As Short = k
                    clsEntry.sortKeys.Add(ks)
                Next
                ' Same key handling as the entrant case, but it works on clsEntry.
                selectedData.Sort(Function(ByVal ent1 As clsEntry, ByVal ent2 As clsEntry)
                                      For Each sortvalue In clsEntry.sortKeys
                                          If ent1.SortKey(sortvalue) <> ent2.SortKey(sortvalue) Then
                                              Return (IIf(ent1.SortKey(sortvalue) > ent2.SortKey(sortvalue), -1, 1) * Math.Sign(sortvalue))
                                          End If
                                      Next
                                      Return 0
                                  End Function)
        End Select
    End Sub
    Friend Sub setSortKeyCombo(basegroup)
        Dim SortKeysArray = SortKeys.Split({"|"}, StringSplitOptions.RemoveEmptyEntries)
        ' Key position i fills the combo box cboSeq(i+1).
        For i = 0 To SortKeysArray.Length - 1
            Dim sortcombo As ComboBox = Nothing
            Select Case i
                Case 0 : sortcombo = basegroup.controls("cboSeq1")
                Case 1 : sortcombo = basegroup.controls("cboSeq2")
                Case 2 : sortcombo = basegroup.controls("cboSeq3")
                Case 3 : sortcombo = basegroup.controls("cboSeq4")
            End Select
            Dim keyvalue = SortKeysArray(i)
            ' Select Case takes the first matching constant, so the earlier cskID case always
            ' answers before the later one.
            Select Case keyvalue
                Case cskCountry : setKeyName(sortcombo, "Country")
                Case cskID : setKeyName(sortcombo, If(currSpec.DataType = "Y", "Entry ID", "Entrant ID"))
                Case cskName : setKeyName(sortcombo, "Entrant name")
                Case cskMedClass : setKeyName(sortcombo, "Medium/Class")
                Case cskPackageID : setKeyName(sortcombo, "Package ID")

                Case cskID : setKeyName(sortcombo, "Entry ID")
                Case cskSeqNo : setKeyName(sortcombo, "Entry Seq")
                Case cskScore : setKeyName(sortcombo, "Score")
                Case cskAwardSeq : setKeyName(sortcombo, "Award")
                Case cskTitle : setKeyName(sortcombo, "Title")

                Case cskEntrantID : setKeyName(sortcombo, "Entrant ID")
                Case cskEntrantName : setKeyName(sortcombo, "Entrant name")
                Case Else
            End Select
        Next
    End Sub
    ''' <summary>
    ''' The item text is matched case-insensitively. If nothing matches, the selection is cleared.
    ''' </summary>
    Private Sub setKeyName(cbo As ComboBox, name As String)
        For i = 0 To cbo.Items.Count - 1
            If cbo.Items(i) = name Then
                cbo.SelectedIndex = i
                Exit Sub
            End If
        Next
        cbo.SelectedIndex = -1
    End Sub

    Public Overrides Sub endXMLsection(cls As Object, parent As Object)
        ' The field dictionary is rebuilt from Type once the XML section ends, and only then is
        ' the object added to the parent's list.
        _dict = getElemDictionary(MyBase.Type)
        parent.UPESelTypeList.add(cls)
    End Sub

    Public Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

#Region "IComparable and SortKey"
    Public Function SortKey()
        Return Name
    End Function
    Public Overrides Function ToString() As String
        Return SortKey()
    End Function
    Public Function CompareTo(other As clsUPESelType) As Integer Implements IComparable(Of clsUPESelType).CompareTo
        ' Names are compared as text, ignoring case, so "abc" and "ABC" compare equal.
        If SortKey() = other.SortKey() Then
            Return 0
        Else : Return IIf(other.SortKey() > SortKey(), -1, 1)
        End If
    End Function
#End Region
End Class

' Stores a selection type's sort keys and applies them. saveSortKeys writes field numbers as a
' "|"-terminated string. sortData parses that string into the shared sortKeys list of clsEntrant
' or clsEntry, chosen by currSpec.DataType, and then sorts selectedData. setSortKeyCombo shows the
' same keys in up to four combo boxes. When its XML section ends, the object builds its field
' dictionary and adds itself to its parent's list. Objects display and compare by Name, which
' ignores case because of Option Compare Text.
Option Compare Text
Imports PelleZa.modUniversalPrinting
Imports PelleZa.modSupportedFields
Public Class clsUPESelType
    Inherits clsUPESelTypeBase
    Implements IComparable(Of clsUPESelType)

    Friend Property dict As Dictionary(Of String, locateField)
    ''' <summary>
    ''' False both when the list is Nothing and when it is empty, so callers need no separate null
    ''' check.
    ''' </summary>
    Public ReadOnly Property hasSelect As Boolean
        Get
            Return UPESelectionList IsNot Nothing AndAlso UPESelectionList.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' Writes each field number followed by "|", so {3, -1} becomes "3|-1|"; a Nothing list leaves
    ''' SortKeys empty, which sortData treats as no sorting.
    ''' </summary>
    Friend Sub saveSortKeys(elemSortKeys As List(Of Short))
        SortKeys = ""
        If elemSortKeys IsNot Nothing Then
            For Each fieldNr As Short In elemSortKeys
                SortKeys &= fieldNr & "|"
            Next
        End If
    End Sub

    Friend Sub sortData()
        If SortKeys <> "" Then
            ' RemoveEmptyEntries drops the empty piece after the trailing "|"; CShort below throws
            ' if a piece is not a number within Short range.
            Dim seq() As String = SortKeys.Split({"|"}, StringSplitOptions.RemoveEmptyEntries)
            Select Case currSpec.DataType
                Case "E"
                    ' The keys replace the shared list on clsEntrant because the comparer below
                    ' reads them from there rather than from this object.
                    clsEntrant.sortKeys = New List(Of Short)
                    For Each key As String In seq
                        Dim nr = CShort(key)
                        clsEntrant.sortKeys.Add(nr)
                    Next
                    selectedData.Sort(Function(ent1 As clsEntrant, ent2 As clsEntrant)
                                          For Each sKey As Short In clsEntrant.sortKeys
                                              If ent1.SortKey(sKey) <> ent2.SortKey(sKey) Then
                                                  ' Keys are tried in order and the first differing
                                                  ' one decides; its sign sets the direction, so for
                                                  ' key 3 the larger value sorts first (-1), while for
                                                  ' key -3 the result is multiplied by -1 and the
                                                  ' smaller value sorts first.
                                                  Return CInt(IIf(ent1.SortKey(sKey) > ent2.SortKey(sKey), -1, 1) * Math.Sign(sKey))
                                              End If
                                          Next
                                          ' Equal on every key; List.Sort is not stable, so such
                                          ' items may end up in any relative order.
                                          Return 0
                                      End Function)

                ' Same steps as for "E" but with clsEntry's shared list; any other DataType leaves
                ' selectedData unsorted.
                Case "Y"
                    clsEntry.sortKeys = New List(Of Short)
                    For Each key As String In seq
                        Dim nr = CShort(key)
                        clsEntry.sortKeys.Add(nr)
                    Next
                    selectedData.Sort(Function(ent1 As clsEntry, ent2 As clsEntry)
                                          For Each sKey As Short In clsEntry.sortKeys
                                              If ent1.SortKey(sKey) <> ent2.SortKey(sKey) Then
                                                  Return CInt(IIf(ent1.SortKey(sKey) > ent2.SortKey(sKey), -1, 1) * Math.Sign(sKey))
                                              End If
                                          Next
                                          Return 0
                                      End Function)

            End Select
        End If
    End Sub

    ''' <summary>
    ''' The i-th stored key selects its display name in combo box cboSeq(i+1) of basegroup, which is
    ''' accessed late-bound.
    ''' </summary>
    Friend Sub setSortKeyCombo(basegroup As Object)
        Dim seq() As String = SortKeys.Split({"|"}, StringSplitOptions.RemoveEmptyEntries)
        For i = 0 To seq.Length - 1
            Dim cbo As ComboBox = Nothing
            Select Case i
                Case 0
                    cbo = basegroup.controls("cboSeq1")
                Case 1
                    cbo = basegroup.controls("cboSeq2")
                Case 2
                    cbo = basegroup.controls("cboSeq3")
                Case 3
                    cbo = basegroup.controls("cboSeq4")
            End Select

            Dim key As String = seq(i)
            Select Case key
                Case cskCountry
                    setKeyName(cbo, "Country")

                Case cskID
                    ' The ID key is labelled "Entry ID" for data types "Y" and "A" and "Entrant
                    ' ID" for all others.
                    setKeyName(cbo, If(currSpec.DataType = "Y" Or currSpec.DataType = "A", "Entry ID", "Entrant ID"))

                Case cskName
                    setKeyName(cbo, "Entrant name")

                Case cskMedClass
                    setKeyName(cbo, "Medium/Class")

                Case cskPackageID
                    setKeyName(cbo, "Package ID")

                Case cskID
                    setKeyName(cbo, "Entry ID")

                Case cskSeqNo
                    setKeyName(cbo, "Entry Seq")

                Case cskScore
                    setKeyName(cbo, "Score")

                Case cskAwardSeq
                    setKeyName(cbo, "Award")

                Case cskTitle
                    setKeyName(cbo, "Title")

                Case cskEntrantID 'key is definable
                    setKeyName(cbo, "Entrant ID")

                Case cskEntrantName 'key is definable
                    setKeyName(cbo, "Entrant name")

            End Select
        Next
    End Sub

    ''' <summary>
    ''' Items are compared under Option Compare Text, so case is ignored; when nothing matches, the
    ''' selection is cleared to -1 instead of keeping an earlier choice.
    ''' </summary>
    Private Sub setKeyName(cbo As ComboBox, name As String)
        For i = 0 To cbo.Items.Count - 1
            If cbo.Items(i) = name Then
                cbo.SelectedIndex = i
                Return
            End If
        Next
        cbo.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Once the section has been read, the field dictionary is built from Type and the object is
    ''' added to the parent's list through late binding.
    ''' </summary>
    Public Overrides Sub endXMLsection(cls As Object, parent As Object)
        dict = getElemDictionary(Type)
        parent.UPESelTypeList.add(cls)
    End Sub
    Public Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    Public Function SortKey()
        Return Name
    End Function

    Public Overrides Function ToString() As String
        Return SortKey()
    End Function

    ''' <summary>
    ''' Orders by Name, ignoring case; ToString returns the same Name, so lists show what they sort
    ''' by.
    ''' </summary>
    Public Function CompareTo(other As clsUPESelType) As Integer Implements System.IComparable(Of clsUPESelType).CompareTo
        Return If(SortKey() = other.SortKey, 0, If(other.SortKey > SortKey, -1, 1))
    End Function
End Class

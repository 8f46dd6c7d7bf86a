' Element type within an export specification that adds a field lookup dictionary and ordering by
' Name to the shared base. When its XML section closes, the base adds it to the parent's list,
' then Type falls back to Name and the dictionary is looked up by Type. Option Compare Text makes
' all name comparisons here case-insensitive.
Option Compare Text

Public Class clsUEElemType
    Inherits clsUEElemTypeBase
    Implements IComparable(Of clsUEElemType)

    Friend Property dict As Dictionary(Of String, locateField)

    Public ReadOnly Property hasSpec As Boolean
        Get
            ' True only when at least one element is defined; saveChanges removes element types
            ' that fail this.
            Return UEelementList IsNot Nothing AndAlso UEelementList.Count > 0
        End Get
    End Property

    Function findElem(ByVal name As String) As clsUEelement
        Return UEelementList.Find(Function(ue As clsUEelement) ue.Name = name)
    End Function

    Public Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)

    End Sub
    Public Overrides Sub endXMLsection(cls As Object, parent As Object)
        MyBase.endXMLsection(cls, parent)
        If Type = "" Then Type = Name
        dict = getElemDictionary(Type)
    End Sub

    Friend Overloads Sub updateFrom(obj As clsUEElemType, Optional children As Boolean = True)
        MyBase.updateFrom(obj, children)

        With obj
            ' The dictionary is shared with the source object, not rebuilt from Type.
            _dict = .dict
        End With
    End Sub
    Public Function SortKey()
        Return Name
    End Function
    Public Overrides Function ToString() As String
        Return SortKey()
    End Function

    Public Function CompareTo(other As clsUEElemType) As Integer Implements IComparable(Of clsUEElemType).CompareTo
        If SortKey() = other.SortKey() Then Return 0 Else Return IIf(other.SortKey() > SortKey(), -1, 1)
    End Function

End Class

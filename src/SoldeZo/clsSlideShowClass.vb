Option Compare Text

Public Class clsSlideShowClass
	Inherits clsSlideShowClassBase
	
	Implements IComparable(Of clsSlideShowClass)

	Public Sub New(Optional parent As Object = Nothing)

		MyBase.New(parent)

	End Sub

	''' <summary>
	''' Classes sort and display by MediumName.
	''' </summary>
	Public Function SortKey() As Object 'Must be declared "Public" for object browsers to work
		Return Me.MediumName
	End Function
	Public Overrides Function toString() As String
		Return SortKey()
	End Function

	''' <summary>
	''' Option Compare Text makes this comparison ignore case, so names differing only in case
	''' return 0.
	''' </summary>
	Public Function CompareTo(other As clsSlideShowClass) As Integer Implements IComparable(Of clsSlideShowClass).CompareTo
		'By default sorts in ascending order
		If SortKey() = other.SortKey Then
			CompareTo = 0
		Else
			CompareTo = IIf(other.SortKey > Me.SortKey, -1, 1)
		End If
	End Function


End Class

Option Compare Text

Public Class clsSlideShows
	Inherits clsSlideShowsBase
	
	Implements IComparable(Of clsSlideShows)

	Public Sub New(Optional parent As Object = Nothing)

		MyBase.New(parent)

	End Sub

	''' <summary>
	''' SortKey is always empty, so every collection compares equal and toString is empty.
	''' </summary>
	Public Function SortKey() As Object 'Must be declared "Public" for object browsers to work
		Return ""
	End Function
	Public Overrides Function toString() As String
		Return SortKey()
	End Function

	''' <summary>
	''' Always returns 0, because both keys are empty.
	''' </summary>
	Public Function CompareTo(other As clsSlideShows) As Integer Implements IComparable(Of clsSlideShows).CompareTo
		'By default sorts in ascending order
		If SortKey() = other.SortKey Then
			CompareTo = 0
		Else
			CompareTo = IIf(other.SortKey > Me.SortKey, -1, 1)
		End If
	End Function


End Class

Option Compare Text

Public Class clsSlideShow
	Inherits clsSlideShowBase

	Implements IComparable(Of clsSlideShow)

	Public Property isNew As Boolean = False '  flags slideshow as never having been saved

	Public Property font As Font   'pptSlideView scales fonts for display depending font on format (cine=256 x 192, photo =128x192)

	Public Sub New(Optional parent As Object = Nothing)

		MyBase.New(parent)

	End Sub

	''' <summary>
	''' Slideshows sort and display by Name.
	''' </summary>
	Public Function SortKey() As Object 'Must be declared "Public" for object browsers to work
		Return Me.Name
	End Function
	Public Overrides Function toString() As String
		Return SortKey()
	End Function

	''' <summary>
	''' Option Compare Text makes this comparison ignore case, so "Club" and "CLUB" return 0.
	''' </summary>
	Public Function CompareTo(other As clsSlideShow) As Integer Implements IComparable(Of clsSlideShow).CompareTo
		'By default sorts in ascending order
		If SortKey() = other.SortKey Then
			CompareTo = 0
		Else
			CompareTo = IIf(other.SortKey > Me.SortKey, -1, 1)
		End If
	End Function

End Class

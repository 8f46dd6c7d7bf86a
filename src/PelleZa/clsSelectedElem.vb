''' <summary>
''' Wraps one clsUPElementSpec, which the constructor sets, in a class of its own.
''' </summary>
Public Class clsSelectedElem
	Public Property Elem As clsUPElementSpec

	Public Sub New(pElem As clsUPElementSpec)
		_elem = pElem
	End Sub

End Class

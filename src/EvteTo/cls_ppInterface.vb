' Defines a country record that picks its currency symbol from flags and name, and a PayPal
' request record that writes itself out as one XML element. Option Compare Text makes every = and
' > on strings here case-insensitive, and the CompareTo methods and the "Turkey" test in ccy
' depend on that. clsPayPalRequest adds ordering by TXID on top of clsPayPalRequestBase. The base
' class holds the fields, copies them through clone and updateFrom, and offers overridable XML
' hooks.
Option Compare Text

Public Class clsCountry
    Implements IComparable(Of clsCountry)
    Private _name As String = ""
    Public ReadOnly Property name() As String
        Get
            Return _name
        End Get
    End Property
    Private _ppCode As String = ""
    Public ReadOnly Property ppCode() As String
        Get
            Return _ppCode
        End Get
    End Property
    Private _dialCode As String = ""
    Public ReadOnly Property dialCode() As String
        Get
            Return _dialCode
        End Get
    End Property
    Private _isUK As Boolean = False
    ''' <summary>
    ''' The flag only selects the pound sign in ccy.
    ''' </summary>
    Public ReadOnly Property isUK() As Boolean 'UK = Pounds Sterling
        Get
            Return _isUK
        End Get
    End Property
    Private _isEuro As Boolean = False
    Public ReadOnly Property isEuro() As Boolean
        Get
            Return _isEuro
        End Get
    End Property
    Public ReadOnly Property ccy() As String 'currency
        Get
            ' The tests run in order, so a country flagged both isUK and isEuro gets "£". Only an
            ' unflagged country named "Turkey" (any casing) gets "TKL", and every other country
            ' gets "$".
            ccy = If(isUK, "£", If(isEuro, "€", If(name = "Turkey", "TKL", "$")))
        End Get
    End Property

    Public Sub New(ByVal name As String, ByVal ppCode As String, ByVal dialCode As Integer, Optional ByVal isUK As Boolean = False, Optional ByVal isEuro As Boolean = False)
        _name = name
        _ppCode = ppCode
        ' The dial code is taken as an Integer and kept as its decimal text, so 44 is stored as
        ' "44" and no leading zero can survive.
        _dialCode = CStr(dialCode)
        _isUK = isUK
        _isEuro = isEuro
    End Sub

    Public Function CompareTo(other As clsCountry) As Integer Implements IComparable(Of clsCountry).CompareTo
        ' Orders by name, ignoring case, so "alpha" before "Beta" gives -1 and "UK" against "uk"
        ' gives 0.
        CompareTo = If(_name = other.name, 0, IIf(other.name > _name, -1, 1))
    End Function
End Class
Public Class clsPayPalRequest
	Inherits clsPayPalRequestBase
	Implements IComparable(Of clsPayPalRequest)
	Public Sub New(Optional parent As Object = Nothing)
		MyBase.New(parent)
	End Sub
	Public Function SortKey()
		' The function has no declared return type and returns TXID as an Object, so comparisons
		' of the key are late-bound.
		SortKey = Me.TXID
	End Function
	Public Overrides Function ToString() As String
		Return SortKey()
	End Function
	Public Overloads Function CompareTo(ByVal other As clsPayPalRequest) As Integer Implements IComparable(Of clsPayPalRequest).CompareTo
		' Sorting is by TXID text, ignoring case. Requests with equal TXIDs compare as 0.
		CompareTo = If(SortKey() = other.SortKey, 0, IIf(other.SortKey > SortKey(), -1, 1))
	End Function
End Class
Public Class clsPayPalRequestBase
	''' <summary>
	''' The 1900-01-01 default marks an unset time, and writeData skips the At attribute when it
	''' sees this value.
	''' </summary>
	Private _At As Date = #1900-01-01#
	Private _Amount As Single = 0
	Private _TXID As String = ""
	Private _Pending As Boolean = False
	Private _Accepted As Boolean = False
	Private _Parent As Object
	Public writeDataCallback As writeDataCallbackDelegate

	Public Overridable Property [At] As Date
		Get
			Return _At
		End Get
		Set(value As Date)
			_At = value
		End Set
	End Property

	Public Overridable Property [Amount] As Single
		Get
			Return _Amount
		End Get
		Set(value As Single)
			_Amount = value
		End Set
	End Property

	Public Overridable Property [TXID] As String
		Get
			Return _TXID
		End Get
		Set(value As String)
			_TXID = value
		End Set
	End Property

	Public Overridable Property [Pending] As Boolean
		Get
			Return _Pending
		End Get
		Set(value As Boolean)
			_Pending = value
		End Set
	End Property

	Public Overridable Property [Accepted] As Boolean
		Get
			Return _Accepted
		End Get
		Set(value As Boolean)
			_Accepted = value
		End Set
	End Property

	Public Property [parent] As Object
		Get
			Return _Parent
		End Get
		Set(value As Object)
			_Parent = value
		End Set
	End Property

	Public Sub New(Optional parent As Object = Nothing)
		_Parent = parent
	End Sub
	''' <summary>
	''' Clone request
	''' </summary>
	''' <param name="parent">Object parent: must be passed as sub-classes will not find correct parent</param>
	Friend Function clone(parent As Object, Optional children As Boolean = True) As clsPayPalRequest

		' The new object gets the caller's parent because updateFrom copies only the five data
		' fields and never the parent.
		clone = New clsPayPalRequest(parent:=parent)
		clone.updateFrom(Me, children:=children)
	End Function
	Friend Sub updateFrom(obj As Object, Optional children As Boolean = True) 'children not required here

		' obj is late-bound and must expose At, Amount, TXID, Pending and Accepted. The values go
		' straight into the fields and bypass any overridden setters.
		With obj

			_At = .At
			_Amount = .Amount
			_TXID = .TXID
			_Pending = .Pending
			_Accepted = .Accepted
		End With
	End Sub

	Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
		Call xmlPropertyValue(tag, value)
	End Sub

	Public Overridable Sub newXMLsection(cls As Object, parent As Object)

	End Sub
	Public Overridable Sub endXMLsection(ByRef cls As Object, parent As Object)
		' parent is late-bound and must expose a PayPalRequestList with an add method.
		Call parent.PayPalRequestList.add(cls)
	End Sub
	Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String)

		xmlPropertyValue = value
	End Function
	Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)

		' The writer is opened, the element is written, and then the document is ended, so this
		' overload produces a complete file.
		Dim xmlWriter As clsXMLwriter = New clsXMLwriter(fPath, append)
		writeData(xmlWriter)
		xmlWriter.WriteEndDocument()

	End Sub
	Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
		With xmlwriter
			.WriteStartElement("PayPalRequest")
			If _At = #1900-01-01# Then
			Else
				' Invariant culture with "d-MM-yyyy HH:mm:ss" gives an unpadded day, a two-digit
				' month and a 24-hour time, whatever the machine's locale.
				.WriteAttributeString("At", CStr(xmlExportObject("At", _At.ToString("d-MM-yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture))))
			End If
			' Amount is always written, even when it is 0. At and TXID are left out when unset,
			' and Pending and Accepted appear only when True.
			.WriteAttributeString("Amount", CStr(xmlExportObject("Amount", _Amount)))
			If _TXID = "" Then
			Else
				.WriteAttributeString("TXID", CStr(xmlExportObject("TXID", _TXID)))
			End If
			If _Pending Then .WriteAttributeString("Pending", "True")
			If _Accepted Then .WriteAttributeString("Accepted", "True")
			If writeDataCallback IsNot Nothing Then
				' The callback runs after the attributes and before the end tag, so anything it
				' writes lands inside this PayPalRequest element.
				writeDataCallback.Invoke(xmlwriter)
			End If
			.WriteEndElement()
		End With
	End Sub

	Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
		' The base version returns the value unchanged, and overrides can rewrite a value by its
		' tag before it is written.
		Return obj
	End Function

	Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)
End Class

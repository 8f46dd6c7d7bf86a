' Each country stores a name, a code, a dialling code and flags for the UK and the euro, all fixed
' at construction. The ccy property gives a currency symbol from those flags, and CompareTo orders
' countries by name.
Option Compare Text
Public Class clsCountry : Implements IComparable(Of clsCountry)
    Private _name As String = ""
    Private _ppCode As String = ""
    Private _dialCode As String = ""
    Private _isUK As Boolean = False
    Private _isEuro As Boolean = False

    ReadOnly Property name As String
        Get
            Return _name
        End Get
    End Property
    ReadOnly Property ppCode As String
        Get
            Return _ppCode
        End Get
    End Property
    ReadOnly Property dialCode As String
        Get
            Return _dialCode
        End Get
    End Property
    ReadOnly Property isUK As Boolean
        Get
            Return _isUK
        End Get
    End Property
    ReadOnly Property isEuro As Boolean
        Get
            Return _isEuro
        End Get
    End Property
    ReadOnly Property ccy As String
        Get
            ' UK takes precedence over euro, Turkey is matched by its exact name, and every other
            ' country defaults to "$".
            Return If(isUK, "£", If(isEuro, "€", If(name = "Turkey", "TKL", "$")))
        End Get
    End Property
    Sub New(name As String, ppCode As String, dialCode As Integer, Optional isUK As Boolean = False, Optional isEuro As Boolean = False)
        _name = name
        _ppCode = ppCode
        ' The integer dialling code is converted to a string when it is stored.
        _dialCode = dialCode
        _isUK = isUK
        _isEuro = isEuro
    End Sub
    Function CompareTo(other As clsCountry) As Integer Implements IComparable(Of clsCountry).CompareTo
        ' Option Compare Text makes both the equality test and the ordering on name
        ' case-insensitive.
        Return If(_name = other.name, 0, IIf(other.name > _name, -1, 1))
    End Function
End Class

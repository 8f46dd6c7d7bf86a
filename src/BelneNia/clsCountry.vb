' Describes a country by name, ppCode, dial code and whether it is UK or euro, and derives a
' currency symbol from those flags. Option Compare Text makes every string test here
' case-insensitive, so the "Turkey" check and the name ordering used by sorting ignore case.
Option Compare Text

Public Class clsCountry
    Implements IComparable(Of clsCountry)

    Public ReadOnly Property name As String = ""
    Public ReadOnly Property ppCode As String = ""
    Public ReadOnly Property dialCode As String = ""
    Public ReadOnly Property isUK As Boolean = False
    Public ReadOnly Property isEuro As Boolean = False

    ' Country bool - return String
    Public ReadOnly Property ccy As String
        Get
            ' UK is tested before euro, so a country flagged as both gets "£"; "TKL" is chosen by
            ' name only when neither flag is set.
            If isUK Then
                Return "£"
            ElseIf isEuro Then
                Return "€"
            ElseIf name = "Turkey" Then
                Return "TKL"
            Else
                Return "$"
            End If
        End Get
    End Property

    ' Constructor
    Public Sub New(name As String, ppCode As String, dialCode As Integer, Optional isUK As Boolean = False, Optional isEuro As Boolean = False)
        _name = name
        _ppCode = ppCode
        ' The integer dial code is stored in a string property, so 44 is held as "44".
        _dialCode = dialCode
        _isUK = isUK
        _isEuro = isEuro
    End Sub

    Public Function CompareTo(other As clsCountry) As Integer Implements IComparable(Of clsCountry).CompareTo
        If _name = other.name Then
            Return 0
        Else
            ' -1 = less
            ' 0 = equal
            '1 = greater
            Return IIf(other.name > _name, -1, 1)
        End If

    End Function
End Class

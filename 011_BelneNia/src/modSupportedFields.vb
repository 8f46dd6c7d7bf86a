Option Compare Text
Option Explicit On

Imports System.Windows.Forms

Partial Module modSupportedFields
    Private Const addressPlaceholder As String = "Line 1, Line 2, Line 3, Line 4, Line 5, Country"
    ''' <summary>
    ''' Keys ignore case, so a field name is found whatever its capitalisation.
    ''' </summary>
    Friend competitionFields As Dictionary(Of String, locateField) = New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend clubFields As Dictionary(Of String, locateField) = New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend packageFields As Dictionary(Of String, locateField) = New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend groupFields As Dictionary(Of String, locateField) = New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend entrantFields As Dictionary(Of String, locateField) = New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend mediumFields As Dictionary(Of String, locateField) = New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend classFields As Dictionary(Of String, locateField) = New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend entryFields As Dictionary(Of String, locateField) = New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)

    Private _forPrint As Boolean = False
    Private _addressSep As String = ","
    Private _trueValue As String = "True"
    Private _falseValue As String = "False"

    Public WriteOnly Property trueValue() As String
        Set(ByVal value As String)
            _trueValue = value
        End Set
    End Property

    Public WriteOnly Property falseValue() As String
        Set(ByVal value As String)
            _falseValue = value
        End Set
    End Property

    Friend Function getElemDictionary(ByVal type As String) As Dictionary(Of String, locateField)

        ' Option Compare Text makes these matches case-insensitive. "Competition" has no
        ' one-letter code. An unknown type returns Nothing, so check for Nothing before passing
        ' the result to fieldExists.
        Select Case type
            Case "Competition"
                Return competitionFields
            Case "Club/School", "S"
                Return clubFields
            Case "Package", "P"
                Return packageFields
            Case "Group", "G"
                Return groupFields
            Case "Entrant", "E"
                Return entrantFields
            Case "Medium", "M"
                Return mediumFields
            Case "Class", "C"
                Return classFields
            Case "Entry", "Y"
                Return entryFields
        End Select
        Return Nothing
	End Function

    Friend Function fieldExists(ByVal fld As String, dict As Dictionary(Of String, locateField)) As Boolean
        Return dict.ContainsKey(fld)
    End Function
    Friend Function toShow(ByVal lf As locateField, Optional ByVal flag As String = "A") As Boolean
        flag.Substring(0, 1)
        ' The second character of this string marks a field as printable. When printing, "XP" is
        ' shown, while "X" and "XS" are hidden.
        Dim frm As String = lf.Invoke("T"c, Nothing)
        ' Outside print mode every field is shown.
        If _forPrint Then
            If frm.Length = 1 OrElse frm.Substring(1, 1) <> "P" Then
                Return False
            End If
        End If
        frm.Substring(0, 1)
        Return True
    End Function

    Friend Sub SetFieldDictionary(ByVal forPrint As Boolean)
        ' The address separator becomes a carriage return for print, so each address part prints
        ' on its own line.
        _forPrint = forPrint
        If _forPrint Then
            _addressSep = vbCr
        End If
        ' All lists are emptied before setFields so they are rebuilt from nothing.
        competitionFields.Clear()
        clubFields.Clear()
        packageFields.Clear()
        groupFields.Clear()
        entrantFields.Clear()
        mediumFields.Clear()
        classFields.Clear()
        entryFields.Clear()
        setFields()
    End Sub

    Private Function getFieldValue(ByVal v As Object, ByVal type As String) As String

        Select Case type
            Case "DA"
                ' A date of 1/1/1900 means no date and shows as blank.
                Return IIf(v = #1/1/1900#, "", Format(v, "d"))
            Case "IN"
                ' Zero falls through to the blank return.
                If v <> CInt(0) Then Return v.ToString
            Case "SI"
                ' For example, 3.5 shows as "3.50".
                If v <> CInt(0) Then Return Format(v, "0.00")
            Case "BO"
                Return IIf(CBool(v), _trueValue, _falseValue)
            Case Else
                Return v.ToString
        End Select
        Return ""

    End Function
End Module

Option Compare Text

Partial Module modSupportedFields

    Private Const addressPlaceholder As String = "Line 1, Line 2, Line 3, Line 4, Line 5, Country"

    ' define the dictionaries being used to identify properties in the currently opened database
    Friend competitionFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend clubFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend packageFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend groupFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend entrantFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend mediumFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend classFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend entryFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)

    Private _forPrint As Boolean = False
    Private _addressSep As String = ","
    Public WriteOnly Property trueValue As String
        Set(value As String)
            _trueValue = value
        End Set
    End Property

    Public WriteOnly Property falseValue As String
        Set(value As String)
            _falseValue = value
        End Set
    End Property

    Private _trueValue As String = "True"
    Private _falseValue As String = "False"

    Friend Function getElemDictionary(type As String) As Dictionary(Of String, locateField)
        ' Option Compare Text makes these matches case-insensitive. Full names and one-letter
        ' codes are both accepted, and any other type gives Nothing, which callers must check
        ' before use.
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
            Case Else
                Return Nothing
        End Select
    End Function

    Friend Function fieldExists(fld As String, dict As Dictionary(Of String, locateField)) As Boolean
        Return dict.ContainsKey(fld)
    End Function

    Friend Function toShow(lf As locateField, Optional flag As String = "A") As Boolean
        Dim type As String = flag.Substring(0, 1)
        Dim show As String = lf("T")
        If _forPrint Then
            ' In print mode a field shows only when its "T" code has "P" as its second character;
            ' the length test keeps Substring from throwing on one-character codes.
            If show.Length = 1 OrElse show.Substring(1, 1) <> "P" Then
                Return False
            End If
        End If
        Dim showFlag As String = show.Substring(0, 1)
        Return True
    End Function

    Friend Sub SetFieldDictionary(forPrint As Boolean)
        _forPrint = forPrint
#Disable Warning BC42016 ' Conversion from 'String' to 'Char' is not allowed. Did you intend to use "c"?
        ' Printed addresses put each part on its own line.
        If _forPrint Then _addressSep = vbCr

#Enable Warning BC42016 ' Conversion from 'String' to 'Char' is not allowed. Did you intend to use "c"?

        ' Clearing first keeps entries from an earlier call out of the rebuilt lists.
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

    Private Function getFieldValue(v As Object, type As String) As String
        Select Case type
            Case "DA"
                ' 1/1/1900 stands for no date and exports as empty text; other dates use the
                ' current culture's short date pattern.
                Return CStr(IIf(v = #1/1/1900#, "", Format(v, "d")))

            Case "IN"
                ' Zero exports as empty text rather than "0".
                If v <> 0 Then
                    Return v.ToString
                Else
                    Return ""
                End If

            Case "SI"
                If v = 0 Then
                    Return ""
                End If
                ' Zero exports as empty text; other values get two decimals, e.g. 3.5 becomes
                ' "3.50".
                Return Format(v, "0.00")
            Case "BO"
                Return CStr(IIf(CBool(v), _trueValue, _falseValue))

            Case Else
                Return v.ToString
        End Select

    End Function
End Module

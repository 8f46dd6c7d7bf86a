' Holds one selection criterion: a named field, a comparison chosen by the IsEQ, IsLT and IsGT
' flags, a Negate flag and a text Value. isSelected fetches the element's value and the field's
' format code through currUPEselType.dict and sends it to the date, integer, single, string or
' boolean comparison, while criterion renders the same settings as readable text. setXMLTag,
' endXMLsection and writeData read and write the criterion as XML, and clone and updateFrom copy
' it. Option Compare Text makes the plain =, < and > string comparisons here case-insensitive.
Option Compare Text


Public Class clsUPESelection
    Inherits clsUPESelectionBase
    Implements IComparable(Of clsUPESelection)

    Public Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent) ' call common selection class constructor
    End Sub
    ''' <summary>
    ''' Selections sort by Name alone; ToString and CompareTo both go through this key.
    ''' </summary>
    Public Function SortKey() As Object
        Return Name
    End Function
    Public Overrides Function ToString() As String
        Return CStr(SortKey())
    End Function
    ''' <summary>
    ''' Returns -1 when this Name sorts before the other's. For example, "alpha" against "Beta"
    ''' gives -1, because the comparison ignores case.
    ''' </summary>
    Public Function CompareTo(other As clsUPESelection) As Integer Implements IComparable(Of clsUPESelection).CompareTo
        If SortKey() = other.SortKey() Then Return 0
        Return CInt(IIf(other.SortKey() > SortKey(), -1, 1))
    End Function
End Class
Public Class clsUPESelectionBase
    Public Overridable Property Name As String = ""
    Public Overridable Property IsOr As Boolean = False
    Public Overridable Property Negate As Boolean = False
    Public Overridable Property IsTF As Boolean = False
    Public Overridable Property IsEQ As Boolean = True
    Public Overridable Property IsLT As Boolean = False
    Public Overridable Property IsGT As Boolean = False
    Public Overridable Property Value As String = ""
    Public Property parent As Object = Nothing
    Public ReadOnly Property criterion As Object
        Get
            ' Builds text such as "and Age is not <= 5" for IsOr False, Name "Age", Negate True,
            ' format IN, IsLT and IsEQ True and Value "5". The connective, name and "not " come
            ' first, and the format code chooses the rest.
            Dim returnValue As String = CStr(IIf(_IsOr, "or ", "and ") & _Name & " is " & IIf(_Negate, "not ", ""))
            Select Case currUPEselType.dict(_Name)("F"c, Nothing)
                Case "DA"
                    ' The date flags can combine, so EQ together with LT or GT inserts " or "
                    ' before the before/after word.
                    If _IsEQ Then returnValue &= "on " & IIf(_IsLT Or _IsGT, " or ", "")
                    If _IsLT Then returnValue &= "before "
                    If _IsGT Then returnValue &= "after "
                    returnValue &= _Value
                Case "IN", "SI"
                    If _IsLT Then returnValue &= "<"
                    If _IsGT Then returnValue &= ">"
                    If _IsEQ Then returnValue &= "="
                    returnValue &= " " & _Value
                Case "BO"
                    returnValue &= IIf(_IsEQ, "true", "false")
                Case Else
                    returnValue &= _Value
            End Select
            Return returnValue
        End Get
    End Property

    ''' <summary>
    ''' The element's value and the format code both come from the currUPEselType entry for this
    ''' Name, so that entry must exist. Negate inverts the result after the comparison.
    ''' </summary>
    Friend Function isSelected(elem As Object) As Boolean
        Dim val As Object = currUPEselType.dict(_Name)("V"c, elem)
        Dim r As Boolean = False
        Select Case currUPEselType.dict(_Name)("F"c, Nothing)
            Case "DA" : r = compDate(CStr(val))
            Case "IN" : r = compInt(CStr(val))
            Case "SI" : r = compSng(CStr(val))
            ' The boolean case compares the stored Value text with the fetched value and ignores
            ' the three comparison flags.
            Case "BO" : r = (_Value = val)
            Case Else : r = compStr(CStr(val))
        End Select
        If _Negate Then r = Not r
        Return r
    End Function
    ''' <summary>
    ''' The flags act as alternatives: IsEQ with IsLT matches on-or-before. compInt and compSng
    ''' follow the same pattern, and all three return False when no flag is set.
    ''' </summary>
    Private Function compDate(val As String) As Boolean
        If _IsEQ AndAlso parseDate(val, False) = parseDate(_Value, False) Then Return True
        If _IsLT AndAlso parseDate(val, False) < parseDate(_Value, False) Then Return True
        If _IsGT AndAlso parseDate(val, False) > parseDate(_Value, False) Then Return True
        Return False
    End Function
    Private Function compInt(val As String) As Boolean
        If _IsEQ AndAlso parseInt(val) = parseInt(_Value) Then Return True
        If _IsLT AndAlso parseInt(val) < parseInt(_Value) Then Return True
        If _IsGT AndAlso parseInt(val) > parseInt(_Value) Then Return True
        Return False
    End Function
    Private Function compSng(val As String) As Boolean
        If _IsEQ AndAlso parseSng(val) = parseSng(_Value) Then Return True
        If _IsLT AndAlso parseSng(val) < parseSng(_Value) Then Return True
        If _IsGT AndAlso parseSng(val) > parseSng(_Value) Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Unlike the numeric comparisons, the flags here are exclusive in priority order. IsEQ is an
    ''' exact case-insensitive match and wins outright. Otherwise IsLT means starts-with and IsGT
    ''' means contains, both lower-cased first.
    ''' </summary>
    Private Function compStr(val As String) As Boolean
        If _IsEQ Then Return (val = _Value)
        If _IsLT Then Return val.ToLower.StartsWith(_Value.ToLower)
        If _IsGT Then Return val.ToLower.Contains(_Value.ToLower)
        Return False
    End Function
    Public Sub New(Optional parent As Object = Nothing)
        Me.parent = parent
    End Sub
    ''' <summary>
    ''' Returns a new clsUPESelection under the given parent, filled from this object's eight
    ''' criterion properties.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsUPESelection
        Dim retval As New clsUPESelection(parent)
        retval.updateFrom(Me, children)
        Return retval
    End Function
    ''' <summary>
    ''' obj is read late-bound, so it only needs members with these eight names. parent and
    ''' writeDataCallback are not copied.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            _Name = .Name
            _IsOr = .IsOr
            _Negate = .Negate
            _IsTF = .IsTF
            _IsEQ = .IsEQ
            _IsLT = .IsLT
            _IsGT = .IsGT
            _Value = .Value
        End With
    End Sub
    ''' <summary>
    ''' Sets one flag or the Value from a child element. Tags not listed, including Name, are
    ''' ignored here; Name is written as an attribute.
    ''' </summary>
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim inputValue As Object = xmlPropertyValue(tag, value)
        Select Case tag
            Case "IsOr" : _IsOr = parseTF(CStr(inputValue))
            Case "Negate" : _Negate = parseTF(CStr(inputValue))
            Case "IsTF" : _IsTF = parseTF(CStr(inputValue))
            Case "IsEQ" : _IsEQ = parseTF(CStr(inputValue))
            Case "IsLT" : _IsLT = parseTF(CStr(inputValue))
            Case "IsGT" : _IsGT = parseTF(CStr(inputValue))
            Case "Value" : _Value = CStr(inputValue)
        End Select
    End Sub
    Public Overridable Sub newXMLsection(cls As Object, parent As Object)
    End Sub
    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        ' On closing a section, the finished selection is appended to the parent's
        ' UPESelectionList, which is reached late-bound.
        parent.UPESelectionList.add(cls)
    End Sub
    Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function
    ''' <summary>
    ''' Writes a complete document to fPath, with this selection as its only element.
    ''' </summary>
    Public Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub
    Public Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("UPESelection")
            .WriteAttributeString("Name", CStr(xmlExportObject("Name", _Name)))

            ' Only values that differ from the property defaults are written, so reading an
            ' element back relies on those defaults. IsEQ is written only when False because it
            ' defaults to True.
            If _IsOr Then .WriteElementString("IsOr", "True")
            If _Negate Then .WriteElementString("Negate", "True")
            If _IsTF Then .WriteElementString("IsTF", "True")
            If Not _IsEQ Then .WriteElementString("IsEQ", "False")
            If _IsLT Then .WriteElementString("IsLT", "True")
            If _IsGT Then .WriteElementString("IsGT", "True")

            .WriteElementString("Value", CStr(xmlExportObject("Value", _Value)))

            ' The callback can add extra child elements before the UPESelection element is closed.
            If writeDataCallback IsNot Nothing Then
                writeDataCallback(xmlwriter)
            End If

            .WriteEndElement()
        End With
    End Sub
    Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    Public writeDataCallback As writeDataCallbackDelegate
    ''' <summary>
    ''' Identity hook that subclasses can override to transform values on export; xmlPropertyValue
    ''' plays the same part on import.
    ''' </summary>
    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        Return obj
    End Function

End Class

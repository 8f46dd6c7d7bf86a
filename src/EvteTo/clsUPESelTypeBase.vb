Option Compare Text
''' <summary>
''' Holds a named set of selection settings plus a list of child selections, and copies them, reads
''' them from XML tags, and writes them back to XML.
''' </summary>
Public Class clsUPESelTypeBase
    Public Overridable Property Name As String = ""
    Public Overridable Property Type As String = ""
    Public Overridable Property SortKeys As String = ""
    'Selections
    Public Overridable Property SelMedium As String = ""
    Public Overridable Property SelClass As String = ""
    ''' <summary>
    ''' Under Option Compare Text, the "A" default checks in writeData ignore case, so a stored "a"
    ''' is treated as the default and is not written out.
    ''' </summary>
    Public Overridable Property SelAcc As Char = "A"
    Public Overridable Property SelAward As Char = "A"
    Public Overridable Property SelAwardCommended As Boolean = True
    Public Overridable Property SelEntAward As Char = "A"
    Public Overridable Property SelMember As Char = "A"
    Public Overridable Property SelAge As Char = "A"
    Public Overridable Property SelFwd As Char = "A"
    Public Overridable Property SelScore As Char = "A"
    Public Overridable Property SelHeld As Char = "A"
    Public Overridable Property SelQual As Char = "A"
    ''' <summary>
    ''' The defaults 0 and 9999 are also the values writeData compares against to leave these
    ''' elements out, so changing a default here means changing that check too.
    ''' </summary>
    Public Overridable Property SelScoreMin As Single = 0
    Public Overridable Property SelScoreMax As Single = 9999

    ''' <summary>
    ''' The list is created once and never replaced; updateFrom only appends to it, so copying
    ''' children twice into the same object duplicates the entries.
    ''' </summary>
    ReadOnly Property UPESelectionList As New List(Of clsUPESelection)

    'parent object for callback functionality
    Property parent As Object

    Sub New(Optional parent As Object = Nothing)
        Me.parent = parent
    End Sub

    ''' <summary>
    ''' Always builds a clsUPESelType, even when called on a derived type. The new object gets the
    ''' given parent and shares this type's field dictionary.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsUPESelType
        clone = New clsUPESelType(parent)
        ' Children are cloned with the new object as their parent, so every copied selection
        ' points at the copy and not at this instance.
        clone.updateFrom(Me, children)
        clone.dict = CType(Me, clsUPESelType).dict
    End Function

    ''' <summary>
    ''' obj is late-bound, so any object exposing these member names can be copied from, and a
    ''' missing member fails at run time. Values go straight into the backing fields, which skips
    ''' any overridden property setters.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            _Name = .Name
            _Type = .Type

            _SortKeys = .SortKeys
            _SelMedium = .SelMedium
            _SelClass = .SelClass
            _SelAcc = .SelAcc
            _SelAward = .SelAward
            _SelAwardCommended = .SelAwardCommended
            _SelEntAward = .SelEntAward
            _SelMember = .SelMember
            _SelAge = .SelAge
            _SelFwd = .SelFwd
            _SelScore = .SelScore
            _SelHeld = .SelHeld
            _SelQual = .SelQual
            _SelScoreMin = .SelScoreMin
            _SelScoreMax = .SelScoreMax

            ' When children is False only the scalar settings are copied, and whatever the list
            ' already holds is left in place.
            If children Then
                For Each c As clsUPESelectionBase In .UPESelectionList
                    Me.UPESelectionList.Add(c.clone(Me, children))
                Next

            End If
        End With
    End Sub


    ''' <summary>
    ''' Each value first passes through xmlPropertyValue so a derived type can transform it. Tags
    ''' not matched below, including Name and Type, are ignored. Char fields take only the first
    ''' character of a longer string.
    ''' </summary>
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim v As Object = xmlPropertyValue(tag, value)

        Select Case tag
            Case "SortKeys" : _SortKeys = v
            Case "SelMedium" : _SelMedium = v
            Case "SelClass" : _SelClass = v
            Case "SelAcc" : _SelAcc = v
            Case "SelAward" : _SelAward = v
            Case "SelAwardCommended" : _SelAwardCommended = parseTF(v)
            Case "SelEntAward" : _SelEntAward = v
            Case "SelMember" : _SelMember = v
            Case "SelAge" : _SelAge = v
            Case "SelFwd" : _SelFwd = v
            Case "SelScore" : _SelScore = v
            Case "SelHeld" : _SelHeld = v
            Case "SelQual" : _SelQual = v
            Case "SelScoreMin" : _SelScoreMin = parseSng(v)
            Case "SelScoreMax" : _SelScoreMax = parseSng(v)
        End Select
    End Sub

    ''' <summary>
    ''' This is an empty hook that derived types can override to act when a section starts.
    ''' </summary>
    Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    Overridable Sub endXMLsection(cls As Object, parent As Object)
        ' The finished object is added to the parent's UPESelTypeList through a late-bound call,
        ' so the parent must expose a list with that name.
        parent.UPESelTypeList.add(cls)
    End Sub

    ''' <summary>
    ''' By default the value is returned unchanged.
    ''' </summary>
    Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object

        Return value
    End Function

    ''' <summary>
    ''' The callback runs just before the closing tag, so whatever it writes is nested inside this
    ''' UPESelType element after the selections.
    ''' </summary>
    Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    Public writeDataCallback As writeDataCallbackDelegate

    ''' <summary>
    ''' A writer is built for the path, this element is written, and then the document is ended.
    ''' </summary>
    Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    ''' <summary>
    ''' Name is always written as an attribute and Type only when it is non-empty. Each setting
    ''' becomes a child element only when it differs from its default, so a reader that skips
    ''' missing tags keeps the defaults. For example, SelScoreMax 9999 writes nothing, while 50
    ''' writes a SelScoreMax element.
    ''' </summary>
    Overridable Sub writeData(xmlwriter As clsXMLwriter)


        With xmlwriter

            .WriteStartElement("UPESelType")
            .WriteAttributeString("Name", CStr(xmlExportObject("Name", _Name)))
            If _Type <> "" Then .WriteAttributeString("Type", CStr(xmlExportObject("Type", _Type)))


            If _SortKeys <> "" Then
                .WriteElementString("SortKeys", CStr(xmlExportObject("SortKeys", _SortKeys)))
            End If

            If _SelMedium <> "" Then
                .WriteElementString("SelMedium", CStr(xmlExportObject("SelMedium", _SelMedium)))
            End If
            If _SelClass <> "" Then
                .WriteElementString("SelClass", CStr(xmlExportObject("SelClass", _SelClass)))
            End If
            If _SelAcc <> "A" Then
                .WriteElementString("SelAcc", CStr(xmlExportObject("SelAcc", _SelAcc)))
            End If
            If _SelAward <> "A" Then
                .WriteElementString("SelAward", CStr(xmlExportObject("SelAward", _SelAward)))
            End If
            ' The literal text "False" is written here without passing through xmlExportObject,
            ' and only the non-default case is ever stored.
            If _SelAwardCommended <> True Then
                .WriteElementString("SelAwardCommended", "False")
            End If
            If _SelEntAward <> "A" Then
                .WriteElementString("SelEntAward", CStr(xmlExportObject("SelEntAward", _SelEntAward)))
            End If
            If _SelMember <> "A" Then
                .WriteElementString("SelMember", CStr(xmlExportObject("SelMember", _SelMember)))
            End If
            If _SelAge <> "A" Then
                .WriteElementString("SelAge", CStr(xmlExportObject("SelAge", _SelAge)))
            End If
            If _SelFwd <> "A" Then
                .WriteElementString("SelFwd", CStr(xmlExportObject("SelFwd", _SelFwd)))
            End If
            If _SelScore <> "A" Then
                .WriteElementString("SelScore", CStr(xmlExportObject("SelScore", _SelScore)))
            End If
            If _SelHeld <> "A" Then
                .WriteElementString("SelHeld", CStr(xmlExportObject("SelHeld", _SelHeld)))
            End If
            If _SelQual <> "A" Then
                .WriteElementString("SelQual", CStr(xmlExportObject("SelQual", _SelQual)))
            End If
            If _SelScoreMin <> 0 Then
                .WriteElementString("SelScoreMin", CStr(xmlExportObject("SelScoreMin", _SelScoreMin)))
            End If
            If _SelScoreMax <> 9999 Then
                .WriteElementString("SelScoreMax", CStr(xmlExportObject("SelScoreMax", _SelScoreMax)))
            End If

            ' Selections are written after the settings, so each one appears as a nested element
            ' inside this one.
            For Each sel As clsUPESelection In _UPESelectionList
                sel.writeData(xmlwriter)
            Next


            'note that writing of children and classes is done by wrapper
            'callback to manage child writes here
            If writeDataCallback IsNot Nothing Then
                writeDataCallback(xmlwriter)
            End If

            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Overrides can reformat a value per tag before it is written, and the caller turns the result
    ''' into a string with CStr.
    ''' </summary>
    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        Return obj
    End Function

End Class

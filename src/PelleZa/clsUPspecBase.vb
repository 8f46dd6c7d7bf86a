' Holds one spec's settings (units, paper, yes/no literals, zero suppression, linked spec names
' and competition path) and its selection-type children, and moves them between memory and XML.
' Loading feeds each child element through setXMLTag, which runs the text through the overridable
' xmlPropertyValue hook before storing it, and endXMLsection then adds the finished object to
' UPSpecList. Saving goes through writeData, which writes the settings, then each child, then an
' optional callback, all inside one UPSpec element. clone and updateFrom copy the settings and can
' deep-copy the children. Option Compare Text makes tag matching and default checks
' case-insensitive.
Option Compare Text

Public Class clsUPspecBase
    Public Overridable Property Name As String = ""
    Public Overridable Property DataType As String = ""
    Public Overridable Property IsCurrent As Boolean = False
    Public Overridable Property Units As String = "mm"
    Public Overridable Property Paper As String = "A series"
    Public Overridable Property TrueLit As String = "Yes"
    Public Overridable Property FalseLit As String = "No"
    Public Overridable Property ZeroSupp As Boolean = True
    Public Overridable Property ShowExtended As Boolean = False
    Public Overridable Property CellSpecName As String = ""
    Public Overridable Property OutputSpecName As String = ""
    Public Overridable Property SelectionTypeName As String = ""
    Public Overridable Property CompetitionPath As String = ""

    Public ReadOnly Property UPESelTypeList As New List(Of clsUPESelType)
    Public Property parent As Object = Nothing
    Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    ''' <summary>
    ''' If set, writeData invokes this after the children and before closing the UPSpec element, so
    ''' a caller can add its own elements there.
    ''' </summary>
    Public writeDataCallback As writeDataCallbackDelegate
    Public Sub New(Optional parent As Object = Nothing)
        Me.parent = parent
    End Sub

    ''' <summary>
    ''' Passing children as False gives a copy with the settings only and an empty UPESelTypeList.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsUPspec
        Dim UPSpecNew As clsUPspec = New clsUPspec(parent)
        UPSpecNew.updateFrom(Me, children)
        Return UPSpecNew
    End Function
    ''' <summary>
    ''' obj is late-bound, so any object exposing these members works, and a missing member fails
    ''' only at run time. Assigning the backing fields skips any overridden property setters.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            _Name = .Name
            _DataType = .DataType
            _IsCurrent = .IsCurrent
            _Units = .Units
            _Paper = .Paper
            _TrueLit = .TrueLit
            _FalseLit = .FalseLit
            _ZeroSupp = .ZeroSupp
            _ShowExtended = .ShowExtended
            _CellSpecName = .CellSpecName
            _OutputSpecName = .OutputSpecName
            _SelectionTypeName = .SelectionTypeName
            _CompetitionPath = .CompetitionPath

            ' Clones are appended without clearing, so entries already in the list stay, and each
            ' clone gets this object as its parent.
            If children Then
                For Each UPESelType As clsUPESelTypeBase In .UPESelTypeList
                    UPESelTypeList.Add(UPESelType.clone(Me, children))
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Tags not listed are ignored, including Name and DataType. For example, tag "zerosupp" with
    ''' value "False" still matches "ZeroSupp" because of Option Compare Text, and the value goes
    ''' through parseTF.
    ''' </summary>
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim val As Object = xmlPropertyValue(tag, value)
        Select Case tag
            Case "Units"
                _Units = val
            Case "Paper"
                _Paper = val
            Case "TrueLit"
                _TrueLit = val
            Case "FalseLit"
                _FalseLit = val
            Case "ZeroSupp"
                _ZeroSupp = parseTF(val)
            Case "ShowExtended"
                _ShowExtended = parseTF(val)
            Case "CellSpecName"
                _CellSpecName = val
            Case "OutputSpecName"
                _OutputSpecName = val
            Case "SelectionTypeName"
                _SelectionTypeName = val
            Case "CompetitionPath"
                _CompetitionPath = val
        End Select
    End Sub

    Public Overridable Sub newXMLsection(cls As Object, parent As Object)
    End Sub

    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        UPSpecList.Add(cls)
    End Sub

    ''' <summary>
    ''' By default the text is returned unchanged; subclasses can override this to convert it per
    ''' tag.
    ''' </summary>
    Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    ''' <summary>
    ''' The document is ended only after the whole UPSpec element has been written.
    ''' </summary>
    Public Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
        Dim xmlwriter As clsXMLwriter = New clsXMLwriter(fPath, append)

        writeData(xmlwriter)

        xmlwriter.WriteEndDocument()
    End Sub

    Public Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("UPSpec")
            .WriteAttributeString("Name", xmlExportObject("Name", _Name))
            .WriteAttributeString("DataType", xmlExportObject("DataType", _DataType))

            ' IsCurrent is written only when it is True.
            If _IsCurrent Then .WriteAttributeString("IsCurrent", "True")

            ' A setting equal to its default is omitted. Because of Option Compare Text, Units
            ' "MM" counts as the default "mm" and is not written.
            If _Units <> "mm" Then .WriteElementString("Units", xmlExportObject("Units", _Units))
            If _Paper <> "A series" Then .WriteElementString("Paper", xmlExportObject("Paper", _Paper))
            If _TrueLit <> "Yes" Then .WriteElementString("TrueLit", xmlExportObject("TrueLit", _TrueLit))
            If _FalseLit <> "No" Then .WriteElementString("FalseLit", xmlExportObject("FalseLit", _FalseLit))
            If _ZeroSupp = False Then .WriteElementString("ZeroSupp", "False")
            If _ShowExtended Then .WriteElementString("ShowExtended", "True")

            If _CellSpecName <> "" Then .WriteElementString("CellSpecName", xmlExportObject("CellSpecName", _CellSpecName))
            If _OutputSpecName <> "" Then .WriteElementString("OutputSpecName", xmlExportObject("OutputSpecName", _OutputSpecName))
            If _SelectionTypeName <> "" Then .WriteElementString("SelectionTypeName", xmlExportObject("SelectionTypeName", _SelectionTypeName))
            ' Unlike the other names, CompetitionPath is always written, even when it is empty.
            .WriteElementString("CompetitionPath", xmlExportObject("CompetitionPath", _CompetitionPath))

            For Each UPESelType In _UPESelTypeList
                UPESelType.writeData(xmlwriter)
            Next

            If writeDataCallback IsNot Nothing Then writeDataCallback(xmlwriter)

            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' This is the export counterpart of xmlPropertyValue. By default it returns the value as
    ''' given.
    ''' </summary>
    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        Return obj
    End Function

End Class

' Holds a label printer's page size, units, printer and paper choice, default font, logo and
' orientation, and owns a list of label specifications. updateFrom copies the settings. When
' children is True, it also rebuilds the list from clones of the source's entries, so clone gives
' a deep copy. setXMLTag stores element values read from XML. writeData emits a LabelPrinterSpec
' element containing the settings, then each label specification's own element, then any
' writeDataCallback output, before closing it.
Option Compare Text

Public Class clsLabelPrinterSpecBase

    Public Overridable Property Width As Single = 393.75
    Public Overridable Property Height As Single = 229.1667
    Public Overridable Property Units As String = "m"
    Public Overridable Property PrinterName As String = ""
    Public Overridable Property PaperIndex As Integer = -1
    Public Overridable Property FontFamily As String = "Arial"
    Public Overridable Property FontSize As Integer = 11
    Public Overridable Property Logo As String = ""
    Public Overridable Property Portrait As Boolean = False

    ''' <summary>
    ''' The list object itself is fixed; only its contents are replaced.
    ''' </summary>
    Public ReadOnly Property LabelSpecList As New List(Of clsLabelSpec)

    Public Property parent As Object

    Public Sub New(Optional parent As Object = Nothing)
        Me.parent = parent
    End Sub

    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsLabelPrinterSpec
        Dim retval As New clsLabelPrinterSpec(parent)
        retval.updateFrom(Me, children)
        Return retval
    End Function

    ''' <summary>
    ''' With children False the existing LabelSpecList is left as it is. With True it is cleared
    ''' first so entries are not duplicated, and each source entry is cloned with this object as its
    ''' parent.
    ''' </summary>
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        With obj
            _Width = .Width
            _Height = .Height
            _Units = .Units
            _PrinterName = .PrinterName
            _PaperIndex = .PaperIndex
            _FontFamily = .FontFamily
            _FontSize = .FontSize
            _Logo = .Logo
            _Portrait = .Portrait
            If children Then
                Me.LabelSpecList.Clear()
                For Each labelSpec As clsLabelSpecBase In .LabelSpecList
                    Me.LabelSpecList.Add(labelSpec.clone(Me, children))
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Width, Height and Units are not matched here, so those attributes written by writeData do
    ''' not pass through this method. parms and debug are unused.
    ''' </summary>
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        Dim obj = Me.xmlPropertyValue(tag, value)
        Select Case tag
            Case "PrinterName" : _PrinterName = obj
            Case "PaperIndex" : _PaperIndex = parseInt(obj)
            Case "FontFamily" : _FontFamily = obj
            Case "FontSize" : _FontSize = parseInt(obj)
            Case "Logo" : _Logo = obj
            Case "Portrait" : _Portrait = parseTF(obj)
        End Select
    End Sub

    Public Event writeDataCallback(xmlwriter As clsXMLwriter)

    Public Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    ''' <summary>
    ''' Adds to LabelPrinterSpecList rather than to a member of parent, which is not used here.
    ''' </summary>
    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        LabelPrinterSpecList.Add(cls)
    End Sub

    Public Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Return value
    End Function

    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        Me.writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("LabelPrinterSpec")
            ' Width, Height and Units are always written as attributes, ahead of any child
            ' element.
            .WriteAttributeString("Width", xmlExportObject("Width", _Width))
            .WriteAttributeString("Height", xmlExportObject("Height", _Height))
            .WriteAttributeString("Units", xmlExportObject("Units", _Units))
            .WriteElementString("PrinterName", xmlExportObject("PrinterName", _PrinterName))
            If _PaperIndex <> -1 Then .WriteElementString("PaperIndex", xmlExportObject("PaperIndex", _PaperIndex))
            ' Under Option Compare Text a FontFamily of "ARIAL" equals "Arial" and is omitted, so
            ' reading the file back yields the initializer's "Arial".
            If _FontFamily <> "Arial" Then .WriteElementString("FontFamily", xmlExportObject("FontFamily", _FontFamily))
            If _FontSize <> 11 Then .WriteElementString("FontSize", xmlExportObject("FontSize", _FontSize))
            If _Logo <> "" Then .WriteElementString("Logo", xmlExportObject("Logo", _Logo))
            If _Portrait = True Then .WriteElementString("Portrait", "True")
            ' Child specs are written after this object's own settings, so they nest inside the
            ' LabelPrinterSpec element.
            For Each labelSpec In _LabelSpecList
                labelSpec.writeData(xmlwriter)
            Next
            RaiseEvent writeDataCallback(xmlwriter)
            .WriteEndElement()
        End With
    End Sub

    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function
End Class

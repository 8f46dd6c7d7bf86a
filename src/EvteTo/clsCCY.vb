' Defines a currency record with Symbol and Code that can be cloned, sorted and written to XML.
' clsCCYBase holds the data and XML hooks, and clsCCY adds ordering by Symbol. writeData emits a
' CCY element with both values as attributes, then lets an optional callback add content before
' the element closes. endXMLsection adds a finished object to the parent's CCYList.
Option Compare Text
Public Class clsCCY
    Inherits clsCCYBase
    Implements IComparable(Of clsCCY)
#Region "Class Methods"
    Public Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
#End Region
#Region "Compartion Method"
    Public Function SortKey()
        Return Symbol
    End Function
    Public Overrides Function toString() As String
        Return CStr(SortKey())
    End Function
    Public Function CompareTo(other As clsCCY) As Integer Implements IComparable(Of clsCCY).CompareTo
        ' Option Compare Text makes this comparison case-insensitive, so "usd" and "USD" compare
        ' equal and share one sort position.
        If SortKey() = other.SortKey() Then
            Return 0
        Else
            Return IIf(other.SortKey > SortKey(), -1, 1)
        End If
    End Function
#End Region

End Class
Public Class clsCCYBase
    Public Overridable Property Symbol As String = ""
    Public Overridable Property Code As String = ""
    Public Property parent As Object
    Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)
    Public writeDataCallback As writeDataCallbackDelegate
    Public Sub New(Optional parent As Object = Nothing)
        Me.parent = parent
    End Sub
    ''' <summary>
    ''' The copy is always a clsCCY attached to the given parent. updateFrom copies Symbol and Code
    ''' through late binding, so any object exposing those members can be the source.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsCCY
        Dim newClass As New clsCCY(parent)
        newClass.updateFrom(Me, children)
        Return newClass
    End Function

    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            Me.Symbol = .Symbol
            Me.Code = .Code
        End With
    End Sub
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim xmlValue As Object
        xmlValue = xmlPropertyValue(tag, value)
    End Sub
    Public Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        ' parent is late-bound and must expose a CCYList with an add method.
        parent.CCYList.add(cls)
    End Sub
    Public Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Return value
    End Function

    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub
    Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        xmlwriter.WriteStartElement("CCY")
        ' Both attributes are written even when empty, and each passes through xmlExportObject,
        ' which returns the value unchanged unless overridden.
        xmlwriter.WriteAttributeString("Symbol", xmlExportObject("Symbol", Me.Symbol))
        xmlwriter.WriteAttributeString("Code", xmlExportObject("Code", Me.Code))
        With xmlwriter
            If writeDataCallback IsNot Nothing Then writeDataCallback(xmlwriter)
            .WriteEndElement()
        End With
    End Sub
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function
End Class

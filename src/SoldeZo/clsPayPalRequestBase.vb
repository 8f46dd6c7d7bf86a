' Holds a request record (time, amount, transaction id, and pending and accepted flags) and writes
' it as a PayPalRequest element whose values are all attributes. Option Compare Text makes the
' string tests below case-insensitive. clone and updateFrom copy the five values into a new
' clsPayPalRequest. endXMLsection appends an object that has been read to the parent's
' PayPalRequestList.
Option Compare Text

Imports SoldeZo.modConstants
Imports SoldeZo.modCommon
Imports System.Globalization

Public Class clsPayPalRequestBase
    ''' <summary>
    ''' #1/1/1900# marks an unset time; writeData skips the At attribute while At holds that value.
    ''' </summary>
    Public Overridable Property At As Date = #1/1/1900#
    Public Overridable Property Amount As Single = 0
    Public Overridable Property TXID As String = ""
    Public Overridable Property Pending As Boolean = False
    Public Overridable Property Accepted As Boolean = False
    Public Property parent As Object

    Public Sub New(Optional ByVal parent As Object = Nothing)
        Me.parent = parent
    End Sub

    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsPayPalRequest
        clone = New clsPayPalRequest(parent)
        clone.updateFrom(Me, children)
    End Function

    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            _At = .At
            _Amount = .Amount
            _TXID = .TXID
            _Pending = .Pending
            _Accepted = .Accepted
        End With
    End Sub

    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim val As Object = xmlPropertyValue(tag, value)

        Select Case tag
        End Select
    End Sub

    Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    Overridable Sub endXMLsection(cls As Object, parent As Object)
        parent.PayPalRequestList.add(cls)
    End Sub

    Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    Overridable Sub writeData(fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("PayPalRequest")
            ' The time is written day-month-year, with the day unpadded and the month two-digit:
            ' day 5 of month 3 gives 5-03 followed by the year. It is formatted before
            ' xmlExportObject is called, so an override receives a string, not a Date.
            If _At <> #1/1/1900# Then .WriteAttributeString("At", xmlExportObject("At", _At.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            .WriteAttributeString("Amount", xmlExportObject("Amount", _Amount))
            If _TXID <> "" Then .WriteAttributeString("TXID", xmlExportObject("TXID", _TXID))
            ' Flags are written only when true, so a false flag leaves no attribute at all.
            If _Pending Then .WriteAttributeString("Pending", "True")
            If _Accepted Then .WriteAttributeString("Accepted", "True")
            If writeDataCallback IsNot Nothing Then writeDataCallback.Invoke(xmlwriter)
            .WriteEndElement()

        End With
    End Sub

    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function

    Public writeDataCallback As writeDataCallbackDelegate

    Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)

End Class

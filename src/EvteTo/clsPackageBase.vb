' Holds one package record's contact details, counts, entrant IDs and dates, and moves it to and
' from a "Package" XML element. On reading, setXMLTag routes each child tag's text through the
' xmlPropertyValue hook into a field, and endXMLsection adds the finished object to PackageList.
' On writing, writeData puts each value through the xmlExportObject hook and leaves out any value
' still at its default. Option Compare Text makes string comparisons here, including the tag names
' in setXMLTag, case-insensitive.
Option Compare Text
Imports System.Globalization

Public Class clsPackageBase
   Public Overridable Property ID As Integer = 0
   Public Overridable Property LastName As String = ""
   Public Overridable Property FirstName As String = ""
   Public Overridable Property Post As String = ""
   Public Overridable Property Country As String = ""
   Public Overridable Property Email As String = ""
   Public Overridable Property Suffix As String = ""
   Public Overridable Property Phone As String = ""
   Public Overridable Property Honours As String = ""
   Public Overridable Property Packets As Integer = 1
   Public Overridable Property IsGroup As Boolean = False
   Public Overridable Property EntrantIDs As New List(Of Integer)
   Public Overridable Property Notes As String = ""
   ''' <summary>
   ''' 1 January 1900 serves as "no date": writeData skips any date still equal to it, so a date
   ''' that is never set makes no XML element.
   ''' </summary>
   Public Overridable Property DateReceived As Date = #1/1/1900#
   Public Overridable Property DateReturned As Date = #1/1/1900#
   Public Overridable Property DateLastUpdated As Date = #1/1/1900#

   Public Property parent As Object
   Public ReadOnly Property ShortName()
      Get
         ' Trim drops the joining space when either part is empty; for example, an empty FirstName
         ' with LastName "Smith" gives "Smith".
         Return (_FirstName & " " & _LastName).Trim
      End Get
   End Property
   Public ReadOnly Property FullName()
      Get
         Return (ShortName & " " & _Honours).Trim
      End Get
   End Property
   Public ReadOnly Property SortName As String
      Get
         ' The two names are joined with no separator, so the sort key orders by surname first and
         ' then by first name.
         Return _LastName & _FirstName
      End Get
   End Property

   Public Sub New(Optional parent As Object = Nothing)
      _Parent = parent
   End Sub

   ''' <summary>
   ''' The copy is built with the given parent rather than this object's parent.
   ''' </summary>
   Friend Function clone(parent As Object, Optional children As Boolean = True) As clsPackage
      Dim result As New clsPackage(parent)
      result.updateFrom(Me, children)
      Return result
   End Function
   Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
      ' The With block uses late binding on obj, so any object with same-named members supplies
      ' the scalar values.
      With obj
         _ID = .ID
         _LastName = .LastName
         _FirstName = .FirstName
         _Post = .Post
         _Country = .Country
         _Email = .Email
         _Suffix = .Suffix
         _Phone = .Phone
         _Honours = .Honours
         _Packets = .Packets
         _IsGroup = .IsGroup
         ' The DirectCast means obj must be a clsPackage, or this line throws
         ' InvalidCastException. The list is rebuilt so the copy and the source never share one
         ' EntrantIDs list.
         _EntrantIDs = New List(Of Integer)(DirectCast(obj, clsPackage).EntrantIDs)
         _Notes = .Notes
         _DateReceived = .DateReceived
         _DateReturned = .DateReturned
         _DateLastUpdated = .DateLastUpdated
      End With
   End Sub

   Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, parms As Dictionary(Of String, String), debug As Boolean)
      ' Each value goes through the overridable hook before it is stored. ID is not matched here
      ' because writeData saves it as an attribute, and tags with no matching case are ignored.
      Dim useValue = xmlPropertyValue(tag, value)
      Select Case tag
         Case "LastName" : _LastName = CStr(useValue)
         Case "FirstName" : _FirstName = CStr(useValue)
         Case "Post" : _Post = CStr(useValue)
         Case "Country" : _Country = CStr(useValue)
         Case "Email" : _Email = CStr(useValue)
         Case "Suffix" : _Suffix = CStr(useValue)
         Case "Phone" : _Phone = CStr(useValue)
         Case "Honours" : _Honours = CStr(useValue)
         Case "Packets" : _Packets = parseInt(CStr(useValue))
         Case "IsGroup" : _IsGroup = parseTF(CStr(useValue))
         ' EntrantIDs appears once per ID in the XML, so each occurrence adds to the list instead
         ' of replacing it.
         Case "EntrantIDs" : _EntrantIDs.Add(CInt(useValue))
         Case "Notes" : _Notes = CStr(useValue)
         Case "DateReceived" : _DateReceived = parseDateEx(CStr(useValue), False)
         Case "DateReturned" : _DateReturned = parseDateEx(CStr(useValue), False)
         Case "DateLastUpdated" : _DateLastUpdated = parseDateEx(CStr(useValue), False)
      End Select
   End Sub

   Public Overridable Sub newXMLsection(cls As Object, parent As Object)
   End Sub
   Public Overridable Sub endXMLsection(cls As Object, parent As Object)
      ' Each package is added to the shared PackageList only when its XML section ends, after all
      ' its tags have been applied.
      PackageList.Add(cls)
   End Sub
   Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
      Return value
   End Function

   Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
   Public writeDataCallback As writeDataCallbackDelegate

   Public Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
      Dim xmlwriter As New clsXMLwriter(fPath, append)
      writeData(xmlwriter)
      ' WriteEndDocument is called only after the Package element has been written through the
      ' writer overload.
      xmlwriter.WriteEndDocument()
   End Sub
   Public Overridable Sub writeData(xmlwriter As clsXMLwriter)
      With xmlwriter
         .WriteStartElement("Package")
         .WriteAttributeString("ID", xmlExportObject("ID", _ID))
         .WriteElementString("LastName", xmlExportObject("LastName", _LastName))
         .WriteElementString("FirstName", xmlExportObject("FirstName", _FirstName))
         .WriteElementString("Post", xmlExportObject("Post", _Post))
         .WriteElementString("Country", xmlExportObject("Country", _Country))
         If _Email <> "" Then .WriteElementString("Email", xmlExportObject("Email", _Email))
         If _Suffix <> "" Then .WriteElementString("Suffix", xmlExportObject("Suffix", _Suffix))
         If _Phone <> "" Then .WriteElementString("Phone", xmlExportObject("Phone", _Phone))
         If _Honours <> "" Then .WriteElementString("Honours", xmlExportObject("Honours", _Honours))
         ' Defaults are left out, so a Packets value of 1 writes nothing while 3 writes an
         ' element, and reading falls back to the same defaults.
         If _Packets <> 1 Then .WriteElementString("Packets", xmlExportObject("Packets", _Packets))
         If _IsGroup Then .WriteElementString("IsGroup", "True")
         For Each entrantID As Object In _EntrantIDs
            .WriteElementString("EntrantIDs", xmlExportObject("EntrantIDs", entrantID))
         Next
         If _Notes <> "" Then .WriteElementString("Notes", xmlExportObject("Notes", _Notes))
         ' The dates use a fixed day-month-year pattern in the invariant culture, so the output
         ' does not depend on local settings.
         If _DateReceived <> #1/1/1900# Then .WriteElementString("DateReceived", xmlExportObject("DateReceived", _DateReceived.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
         If _DateReturned <> #1/1/1900# Then .WriteElementString("DateReturned", xmlExportObject("DateReturned", _DateReturned.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
         If _DateLastUpdated <> #1/1/1900# Then .WriteElementString("DateLastUpdated", xmlExportObject("DateLastUpdated", _DateLastUpdated.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))

         If writeDataCallback IsNot Nothing Then
            ' The callback runs before WriteEndElement, so anything it writes lands inside this
            ' Package element.
            writeDataCallback(xmlwriter)
         End If

         .WriteEndElement()
      End With
   End Sub
   ''' <summary>
   ''' This overridable hook is the write-side counterpart of xmlPropertyValue, and by default it
   ''' passes values through unchanged.
   ''' </summary>
   Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
      Return obj
   End Function

End Class

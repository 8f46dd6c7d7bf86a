' Holds a fee group's lists of fee values, one VB Collection per fee kind, filled from XML and
' written back to XML. While reading, setXMLTag passes each element's text through
' xmlPropertyValue and appends it to the collection whose tag matches, and endXMLsection hands the
' finished object to its parent's FeeGroupList. The currency-indexed read-only properties look up
' one value in a collection through feeValue and feeIndex. writeData emits one FeeGroup element
' holding every collection's items in a fixed order, passing each through xmlExportObject, and
' lets writeDataCallback add content before the element closes. Option Compare Text makes the tag
' matching in setXMLTag case-insensitive.
Option Compare Text

Public Class clsFeeGroupBase
    Public Overridable Property Name As String = ""
    Public Overridable Property FeeComp As Collection = New Collection

    ''' <summary>
    ''' Default property, so an instance can be indexed directly by a currency string; it reads
    ''' FeeComp through the same feeIndex and feeValue lookup that the other indexed properties use.
    ''' </summary>
    Default ReadOnly Property FeeCompCurrency(ccy As String) As Single
        Get
            Return feeValue(_FeeComp, feeIndex(ccy))
        End Get
    End Property

    Overridable Property FeeOffer1 As Collection = New Collection

    ''' <summary>
    ''' Visual Basic names are not case-sensitive, so this and the parameterless FeeOffer1 are
    ''' overloads of one property, told apart by the ccy argument; the same pattern repeats for each
    ''' fee collection below.
    ''' </summary>
    ReadOnly Property feeOffer1(ccy As String) As Single
        Get
            Return feeValue(_FeeOffer1, feeIndex(ccy))
        End Get
    End Property

    Overridable Property FeeOffer2 As Collection = New Collection

    ReadOnly Property feeOffer2(ccy As String) As Single
        Get
            Return feeValue(_FeeOffer2, feeIndex(ccy))
        End Get
    End Property

    Overridable Property FeeOffer3 As Collection = New Collection
    ReadOnly Property feeOffer3(ccy As String) As Single
        Get
            Return feeValue(_FeeOffer3, feeIndex(ccy))
        End Get
    End Property

    Overridable Property FeeAllP As Collection = New Collection
    ReadOnly Property feeAllP(ccy As String) As Single
        Get
            Return feeValue(_FeeAllP, feeIndex(ccy))
        End Get
    End Property

    Overridable Property FeeOneP As Collection = New Collection

    ReadOnly Property feeOneP(ccy As String) As Single
        Get
            Return feeValue(_FeeOneP, feeIndex(ccy))
        End Get
    End Property

    Overridable Property FeeAllClasses As Collection = New Collection
    ReadOnly Property feeAllClasses(ccy As String) As Single
        Get
            Return feeValue(_FeeAllClasses, feeIndex(ccy))
        End Get
    End Property

    Overridable Property FeeOneClass As Collection = New Collection
    ReadOnly Property feeOneClass(ccy As String) As Single
        Get
            Return feeValue(_FeeOneClass, feeIndex(ccy))
        End Get
    End Property

    Overridable Property FeeMinimum As Collection = New Collection
    ReadOnly Property feeMinimum(ccy As String) As Single
        Get
            Return feeValue(_FeeMinimum, feeIndex(ccy))
        End Get
    End Property

    Overridable Property FeeMedium As Collection = New Collection
    ReadOnly Property feeMedium(ccy As String) As Single
        Get
            Return feeValue(_FeeMedium, feeIndex(ccy))
        End Get
    End Property

    Overridable Property FeeClass As Collection = New Collection
    ReadOnly Property feeClass(ccy As String) As Single
        Get
            Return feeValue(_FeeClass, feeIndex(ccy))
        End Get
    End Property

    Overridable Property FeeEntry As Collection = New Collection
    ReadOnly Property feeEntry(ccy As String) As Single
        Get
            Return feeValue(_FeeEntry, feeIndex(ccy))
        End Get
    End Property

    ''' <summary>
    ''' EBFeeUnit has no currency-indexed reader, unlike the other collections, but it is still
    ''' filled by setXMLTag and written by writeData.
    ''' </summary>
    Overridable Property EBFeeUnit As Collection = New Collection


    Overridable Property GroupFeeGroup As Collection = New Collection
    ReadOnly Property groupFeeGroup(ccy As String) As Single
        Get
            Return feeValue(_GroupFeeGroup, feeIndex(ccy))
        End Get
    End Property

    Overridable Property GroupFeeEntrant As Collection = New Collection
    ReadOnly Property groupFeeEntrant(ccy As String) As Single
        Get
            Return feeValue(_GroupFeeEntrant, feeIndex(ccy))
        End Get
    End Property

    Overridable Property GroupFeeEntryPrint As Collection = New Collection
    ReadOnly Property groupFeeEntryPDI(ccy As String) As Single
        Get
            Return feeValue(_GroupFeeEntryPDI, feeIndex(ccy))
        End Get
    End Property

    Overridable Property GroupFeeEntryPDI As Collection = New Collection
    ReadOnly Property groupFeeEntryPrint(ccy As String) As Single
        Get
            Return feeValue(_GroupFeeEntryPrint, feeIndex(ccy))
        End Get
    End Property

    Overridable Property GroupFeeMinimum As Collection = New Collection
    ReadOnly Property groupFeeMinimum(ccy As String) As Single
        Get
            Return feeValue(_GroupFeeMinimum, feeIndex(ccy))
        End Get
    End Property

    ''' <summary>
    ''' Set by the constructor, because the backing field _parent and the _Parent it assigns are the
    ''' same identifier regardless of case.
    ''' </summary>
    Property parent As Object

    ''' <summary>
    ''' When not Nothing, writeData invokes it after all fee elements and before the closing tag, so
    ''' whatever it writes nests inside the FeeGroup element.
    ''' </summary>
    Public writeDataCallback As writeDataCallbackDelegate

    Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)

    Sub New(Optional parent As Object = Nothing)
        _Parent = parent
    End Sub


    ''' <summary>
    ''' Builds a clsFeeGroup owned by the given parent and copies this object's fields into it;
    ''' because updateFrom assigns Collection references, the clone shares its fee collections with
    ''' the source, so an item added to one shows up in the other.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsFeeGroup
        Dim obj As New clsFeeGroup(parent)
        obj.updateFrom(Me, children)
        Return obj
    End Function

    ''' <summary>
    ''' obj is late-bound, so any object exposing these property names works and a missing one fails
    ''' only at run time. Each assignment copies a reference, not the collection contents; parent
    ''' and writeDataCallback are left as they were.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj

            _Name = .Name
            _FeeComp = .FeeComp
            _FeeOffer1 = .FeeOffer1
            _FeeOffer2 = .FeeOffer2
            _FeeOffer3 = .FeeOffer3
            _FeeAllP = .FeeAllP
            _FeeOneP = .FeeOneP
            _FeeAllClasses = .FeeAllClasses
            _FeeOneClass = .FeeOneClass
            _FeeMinimum = .FeeMinimum
            _FeeMedium = .FeeMedium
            _FeeClass = .FeeClass
            _FeeEntry = .FeeEntry
            _EBFeeUnit = .EBFeeUnit
            _GroupFeeGroup = .GroupFeeGroup
            _GroupFeeEntrant = .GroupFeeEntrant
            _GroupFeeEntryPrint = .GroupFeeEntryPrint
            _GroupFeeEntryPDI = .GroupFeeEntryPDI
            _GroupFeeMinimum = .GroupFeeMinimum


        End With
    End Sub

    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        ' The value is converted before the tag is matched, so a derived type can parse it into
        ' another kind of object; the base version keeps the string.
        Dim obj As Object = xmlPropertyValue(tag, value)
        ' Each repeat of a tag appends, so a collection keeps element values in document order;
        ' for example, two FeeComp elements "10" then "12" become FeeComp items 1 and 2 in that
        ' order. Tags not listed, Name included, are ignored here.
        Select Case tag
            Case "FeeComp" : _FeeComp.Add(obj)
            Case "FeeOffer1" : _FeeOffer1.Add(obj)
            Case "FeeOffer2" : _FeeOffer2.Add(obj)
            Case "FeeOffer3" : _FeeOffer3.Add(obj)
            Case "FeeAllP" : _FeeAllP.Add(obj)
            Case "FeeOneP" : _FeeOneP.Add(obj)
            Case "FeeAllClasses" : _FeeAllClasses.Add(obj)
            Case "FeeOneClass" : _FeeOneClass.Add(obj)
            Case "FeeMinimum" : _FeeMinimum.Add(obj)
            Case "FeeMedium" : _FeeMedium.Add(obj)
            Case "FeeClass" : _FeeClass.Add(obj)
            Case "FeeEntry" : _FeeEntry.Add(obj)
            Case "EBFeeUnit" : _EBFeeUnit.Add(obj)
            Case "GroupFeeGroup" : _GroupFeeGroup.Add(obj)
            Case "GroupFeeEntrant" : _GroupFeeEntrant.Add(obj)
            Case "GroupFeeEntryPrint" : _GroupFeeEntryPrint.Add(obj)
            Case "GroupFeeEntryPDI" : _GroupFeeEntryPDI.Add(obj)
            Case "GroupFeeMinimum" : _GroupFeeMinimum.Add(obj)
        End Select
    End Sub

    ''' <summary>
    ''' Hook called when a section opens; the base class does nothing with it.
    ''' </summary>
    Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    Overridable Sub endXMLsection(cls As Object, parent As Object)

        ' parent is late-bound and must expose a FeeGroupList with an add method; the group is
        ' registered only here, once its section has ended.
        parent.FeeGroupList.add(cls)
    End Sub


    ''' <summary>
    ''' Identity conversion in the base class; overrides decide what type is stored. ByRef also lets
    ''' an override change the caller's string.
    ''' </summary>
    Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    ''' <summary>
    ''' Writes this group as a whole document; WriteEndDocument is called only in this overload, so
    ''' the clsXMLwriter overload can be used to put several groups into one shared document.
    ''' </summary>
    Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)

        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    Overridable Sub writeData(xmlwriter As clsXMLwriter)

        With xmlwriter

            .WriteStartElement("FeeGroup")

            ' Name goes out as an attribute rather than a child element, which matches setXMLTag
            ' having no case for it.
            .WriteAttributeString("Name", xmlExportObject("Name", _Name))

            ' Collections are written in this fixed order, each item as its own element, so with
            ' the base hooks, reading the output back through setXMLTag rebuilds each collection
            ' with the same items in the same order.
            For Each obj In _FeeComp
                .WriteElementString("FeeComp", xmlExportObject("FeeComp", obj))
            Next
            For Each obj In _FeeOffer1
                .WriteElementString("FeeOffer1", xmlExportObject("FeeOffer1", obj))
            Next
            For Each obj In _FeeOffer2
                .WriteElementString("FeeOffer2", xmlExportObject("FeeOffer2", obj))
            Next
            For Each obj In _FeeOffer3
                .WriteElementString("FeeOffer3", xmlExportObject("FeeOffer3", obj))
            Next
            For Each obj In _FeeAllP
                .WriteElementString("FeeAllP", xmlExportObject("FeeAllP", obj))
            Next
            For Each obj In _FeeOneP
                .WriteElementString("FeeOneP", xmlExportObject("FeeOneP", obj))
            Next
            For Each obj In _FeeAllClasses
                .WriteElementString("FeeAllClasses", xmlExportObject("FeeAllClasses", obj))
            Next
            For Each obj In _FeeOneClass
                .WriteElementString("FeeOneClass", xmlExportObject("FeeOneClass", obj))
            Next
            For Each obj In _FeeMinimum
                .WriteElementString("FeeMinimum", xmlExportObject("FeeMinimum", obj))
            Next
            For Each obj In _FeeMedium
                .WriteElementString("FeeMedium", xmlExportObject("FeeMedium", obj))
            Next
            For Each obj In _FeeClass
                .WriteElementString("FeeClass", xmlExportObject("FeeClass", obj))
            Next
            For Each obj In _FeeEntry
                .WriteElementString("FeeEntry", xmlExportObject("FeeEntry", obj))
            Next
            For Each obj In _EBFeeUnit
                .WriteElementString("EBFeeUnit", xmlExportObject("EBFeeUnit", obj))
            Next
            For Each obj In _GroupFeeGroup
                .WriteElementString("GroupFeeGroup", xmlExportObject("GroupFeeGroup", obj))
            Next
            For Each obj In _GroupFeeEntrant
                .WriteElementString("GroupFeeEntrant", xmlExportObject("GroupFeeEntrant", obj))
            Next
            For Each obj In _GroupFeeEntryPrint
                .WriteElementString("GroupFeeEntryPrint", xmlExportObject("GroupFeeEntryPrint", obj))
            Next
            For Each obj In _GroupFeeEntryPDI
                .WriteElementString("GroupFeeEntryPDI", xmlExportObject("GroupFeeEntryPDI", obj))
            Next
            For Each obj In _GroupFeeMinimum
                .WriteElementString("GroupFeeMinimum", xmlExportObject("GroupFeeMinimum", obj))
            Next
            If writeDataCallback IsNot Nothing Then
                writeDataCallback.Invoke(xmlwriter)
            End If
            .WriteEndElement()
        End With

    End Sub

    ''' <summary>
    ''' Identity in the base class; an override can format an item, or the Name, before it is
    ''' written as text.
    ''' </summary>
    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        Return obj
    End Function
End Class

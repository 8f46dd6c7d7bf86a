' Holds one medium's settings (print and image flags, localized names and descriptions, limits)
' with its classes and fee groups, and moves them to and from XML. The parent is either a
' competition or an entrant; when it is not the one asked for, the same-named medium in
' currComp.MediumList is used as the link. Loading feeds child elements through setXMLTag, and
' endXMLsection then adds the finished object to its parent's MediumList. Saving runs writeData,
' which writes this medium's own values, then each class, then each fee group, then an optional
' callback. clone and updateFrom deep-copy the settings and, optionally, the children.
Option Compare Text

Public Class clsMediumBase
    Public Overridable Property Name As String = ""
    Public Overridable Property IsPrint As Boolean = False
    Public Overridable Property IsBoth As Boolean = False
    Public Overridable Property PDIreqd As Boolean = False
    Public Overridable Property ViewAsPDI As Boolean = False
    Public Overridable Property IsPortfolio As Boolean = False
    Public Overridable Property IsSlide As Boolean = False
    Public Overridable Property IsAV As Boolean = False
    Public Overridable Property NameLit As String = ""
    Public Overridable Property NameLit_de As String = ""
    Public Overridable Property NameLit_fr As String = ""
    Public Overridable Property NameLit_es As String = ""
    Public Overridable Property NameLit_it As String = ""
    Public Overridable Property NameLit_tr As String = ""
    Public Overridable Property Description As String = ""
    Public Overridable Property Description_de As String = ""
    Public Overridable Property Description_es As String = ""
    Public Overridable Property Description_fr As String = ""
    Public Overridable Property Description_it As String = ""
    Public Overridable Property Description_tr As String = ""
    Public Overridable Property SFNspec As String = ""
    Public Overridable Property MaxClasses As Integer = 0
    Public Overridable Property MaxEntries As Integer = 0
    Public Overridable Property EntryForwarding As String = ""
    Public Overridable Property ByCD As Boolean = False
    ''' <summary>
    ''' Portfolio titles in order. setXMLTag appends one per PFTitle element, writeData emits one
    ''' element per item, and updateFrom rebuilds a fresh Collection instead of sharing the
    ''' source's.
    ''' </summary>
    Public Overridable Property PFTitle As New Collection

    ''' <summary>
    ''' The lists are read-only references whose contents are replaced in place with Clear and Add,
    ''' so the same list objects live for the whole life of the medium.
    ''' </summary>
    Public ReadOnly Property ClassList As New List(Of clsClass)
    Public ReadOnly Property FeeGroupList As New List(Of clsFeeGroup)

    Public Property parent As Object
    ''' <summary>
    ''' Setting lastEntryID restarts the sequence that nextEntryID hands out.
    ''' </summary>
    Public Property lastEntryID As Integer = 0
    ''' <summary>
    ''' Each read increments the counter, so every read yields a new ID. For example, with
    ''' lastEntryID at 5 the first read gives 6 and the next gives 7.
    ''' </summary>
    Public ReadOnly Property nextEntryID As Integer
        Get
            _lastEntryID += 1
            Return _lastEntryID
        End Get
    End Property

    ''' <summary>
    ''' Anything that is not print counts as PDI, whatever IsBoth says.
    ''' </summary>
    Public ReadOnly Property isPDI As Boolean
        Get
            Return Not IsPrint
        End Get
    End Property

    ''' <summary>
    ''' This is true for non-print media, or for print media flagged both IsBoth and ViewAsPDI. For
    ''' example, IsPrint, IsBoth and ViewAsPDI all True give asPDI True while isPDI is False.
    ''' </summary>
    Public ReadOnly Property asPDI As Boolean
        Get
            Return isPDI Or (_IsBoth And _ViewAsPDI)
        End Get
    End Property

    Public ReadOnly Property isPDIOnly As Boolean
        Get
            Return isPDI And Not _IsBoth
        End Get
    End Property

    ''' <summary>
    ''' This is false only for print-only media: IsPrint True and IsBoth False give False.
    ''' </summary>
    Public ReadOnly Property hasImages As Boolean
        Get
            Return isPDI Or _IsBoth
        End Get
    End Property

    Public ReadOnly Property competition As clsCompetition
        Get
            ' A medium owned directly by a competition returns it. Otherwise the same-named medium
            ' in currComp supplies the parent, or Nothing is returned when no name matches.
            If TypeOf parent Is clsCompetition Then
                Return parent
            Else
                Dim cm As clsMedium = compMedium
                If cm Is Nothing Then Return Nothing Else Return cm.parent
            End If
        End Get
    End Property

    Public ReadOnly Property entrant As clsEntrant
        Get
            ' An entrant parent is returned directly. Otherwise the result is the parent of the
            ' same-named medium in currComp.MediumList, or Nothing when no name matches.
            If TypeOf parent Is clsEntrant Then
                Return parent
            Else
                Dim cm As clsMedium = currComp.MediumList.Find(Function(m) m.Name = Name)
                If cm Is Nothing Then Return Nothing Else Return cm.parent
            End If
        End Get
    End Property

    Public ReadOnly Property compMedium As clsMedium
        Get
            ' Names are compared case-insensitively under Option Compare Text, and the first match
            ' wins if names repeat.
            Return currComp.MediumList.Find(Function(m) m.Name = Name)
        End Get
    End Property

    Public ReadOnly Property hasEntry As Boolean
        Get
            ' Returns True at the first class that has an entry, so an empty ClassList gives
            ' False.
            For Each clsCls As clsClass In ClassList
                If clsCls.hasEntry Then Return True
            Next
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The parent may stay Nothing. competition and entrant then rely entirely on the currComp
    ''' lookup.
    ''' </summary>
    Public Sub New(Optional ByVal parent As Object = Nothing)
        Me.parent = parent
    End Sub

    ''' <summary>
    ''' The result is always a clsMedium owned by the given parent. With children False its class
    ''' and fee group lists start empty.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsMedium
        clone = New clsMedium(parent)
        clone.updateFrom(Me, children)
    End Function

    ''' <summary>
    ''' obj is late-bound, so any object exposing these member names can be copied. Backing fields
    ''' are written directly, which bypasses any overridden property setters.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            _Name = .Name
            _IsPrint = .IsPrint
            _IsBoth = .IsBoth
            _PDIreqd = .PDIreqd
            _ViewAsPDI = .ViewAsPDI
            _IsPortfolio = .IsPortfolio
            _IsSlide = .IsSlide
            _IsAV = .IsAV
            _NameLit = .NameLit
            _NameLit_de = .NameLit_de
            _NameLit_fr = .NameLit_fr
            _NameLit_es = .NameLit_es
            _NameLit_it = .NameLit_it
            _NameLit_tr = .NameLit_tr
            _Description = .Description
            _Description_de = .Description_de
            _Description_es = .Description_es
            _Description_fr = .Description_fr
            _Description_it = .Description_it
            _Description_tr = .Description_tr
            _SFNspec = .SFNspec
            _MaxClasses = .MaxClasses
            _MaxEntries = .MaxEntries
            _EntryForwarding = .EntryForwarding
            _ByCD = .ByCD
            ' A new Collection keeps later title changes on either medium from affecting the
            ' other. The title items themselves are added as they are.
            _PFTitle = New Collection
            For Each t As Object In .PFTitle
                _PFTitle.Add(t)
            Next

            ' With children True, existing lists are cleared, then each child is cloned with Me as
            ' its new parent and the same flag passed down. With False, the current classes and
            ' fee groups are left untouched.
            If children Then
                ClassList.Clear()
                For Each ccb As clsClassBase In .ClassList
                    ClassList.Add(ccb.clone(Me, children))
                Next

                FeeGroupList.Clear()
                For Each fgb As clsFeeGroupBase In .FeeGroupList
                    FeeGroupList.Add(fgb.clone(Me, children))
                Next
            End If
        End With
    End Sub

    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        ' Every value passes through xmlPropertyValue first so subclasses can convert it. Name and
        ' the Boolean flags are not set here, and unmatched tags are ignored.
        Dim obj As Object = xmlPropertyValue(tag, value)

        ' Tag matching is case-insensitive because of Option Compare Text.
        Select Case tag
            Case "NameLit" : _NameLit = obj
            Case "NameLit_de" : _NameLit_de = obj
            Case "NameLit_fr" : _NameLit_fr = obj
            Case "NameLit_es" : _NameLit_es = obj
            Case "NameLit_it" : _NameLit_it = obj
            Case "NameLit_tr" : _NameLit_tr = obj

            Case "Description" : _Description = obj
            Case "Description_de" : _Description_de = obj
            Case "Description_es" : _Description_es = obj
            Case "Description_fr" : _Description_fr = obj
            Case "Description_it" : _Description_it = obj
            Case "Description_tr" : _Description_tr = obj

            Case "SFNspec" : _SFNspec = obj
            Case "MaxClasses" : _MaxClasses = parseInt(obj)
            Case "MaxEntries" : _MaxEntries = parseInt(obj)
            Case "EntryForwarding" : _EntryForwarding = obj
            Case "ByCD" : _ByCD = parseTF(obj)
            ' Appends rather than replaces, so each repeated PFTitle element adds another title.
            Case "PFTitle" : _PFTitle.Add(obj)
        End Select
    End Sub

    Public Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        ' parent is late-bound and must expose a MediumList, or this call fails at run time.
        parent.MediumList.add(cls)
    End Sub

    ''' <summary>
    ''' The default passes the raw text through. ByRef lets an override also change the caller's
    ''' string.
    ''' </summary>
    Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    ''' <summary>
    ''' Invoked after classes and fee groups but before the Medium element closes, so a caller can
    ''' add extra content inside it.
    ''' </summary>
    Public writeDataCallback As writeDataCallbackDelegate

    Public Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
        ' append is passed straight to clsXMLwriter, and the document is ended once this medium is
        ' written.
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    Public Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            ' Attributes must be written before any child element, which is why every flag comes
            ' first. A flag appears only when True, a string only when non-empty and a number only
            ' when non-zero, so default values are omitted and stay default on reload.
            .WriteStartElement("Medium")
            .WriteAttributeString("Name", xmlExportObject("Name", _Name))
            If _IsPrint Then .WriteAttributeString("IsPrint", "True")
            If _IsBoth Then .WriteAttributeString("IsBoth", "True")
            If _PDIreqd Then .WriteAttributeString("PDIreqd", "True")
            If _ViewAsPDI Then .WriteAttributeString("ViewAsPDI", "True")
            If _IsPortfolio Then .WriteAttributeString("IsPortfolio", "True")
            If _IsSlide Then .WriteAttributeString("IsSlide", "True")
            If _IsAV Then .WriteAttributeString("IsAV", "True")
            If _NameLit <> "" Then .WriteElementString("NameLit", xmlExportObject("NameLit", _NameLit))
            If _NameLit_de <> "" Then .WriteElementString("NameLit_de", xmlExportObject("NameLit_de", _NameLit_de))
            If _NameLit_fr <> "" Then .WriteElementString("NameLit_fr", xmlExportObject("NameLit_fr", _NameLit_fr))
            If _NameLit_es <> "" Then .WriteElementString("NameLit_es", xmlExportObject("NameLit_es", _NameLit_es))
            If _NameLit_it <> "" Then .WriteElementString("NameLit_it", xmlExportObject("NameLit_it", _NameLit_it))
            If _NameLit_tr <> "" Then .WriteElementString("NameLit_tr", xmlExportObject("NameLit_tr", _NameLit_tr))
            If _Description <> "" Then .WriteElementString("Description", xmlExportObject("Description", _Description))
            If _Description_de <> "" Then .WriteElementString("Description_de", xmlExportObject("Description_de", _Description_de))
            If _Description_es <> "" Then .WriteElementString("Description_es", xmlExportObject("Description_es", _Description_es))
            If _Description_fr <> "" Then .WriteElementString("Description_fr", xmlExportObject("Description_fr", _Description_fr))
            If _Description_it <> "" Then .WriteElementString("Description_it", xmlExportObject("Description_it", _Description_it))
            If _Description_tr <> "" Then .WriteElementString("Description_tr", xmlExportObject("Description_tr", _Description_tr))
            If _SFNspec <> "" Then .WriteElementString("SFNspec", xmlExportObject("SFNspec", _SFNspec))
            If _MaxClasses <> 0 Then .WriteElementString("MaxClasses", xmlExportObject("MaxClasses", _MaxClasses))
            If _MaxEntries <> 0 Then .WriteElementString("MaxEntries", xmlExportObject("MaxEntries", _MaxEntries))
            If _EntryForwarding <> "" Then .WriteElementString("EntryForwarding", xmlExportObject("EntryForwarding", _EntryForwarding))
            If _ByCD Then .WriteElementString("ByCD", "True")

            ' One element per title, matching the append in setXMLTag.
            For Each obj As Object In _PFTitle
                .WriteElementString("PFTitle", xmlExportObject("PFTitle", obj))
            Next

            For Each cls As clsClass In _ClassList
                cls.writeData(xmlwriter)
            Next

            For Each fg As clsFeeGroup In _FeeGroupList
                fg.writeData(xmlwriter)
            Next

            If Not writeDataCallback Is Nothing Then
                writeDataCallback.Invoke(xmlwriter)
            End If

            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' The default exports each value unchanged. Overrides can transform a value per tag.
    ''' </summary>
    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        Return obj
    End Function

    Friend Function findClass(cName As String) As clsClass
        ' Returns Nothing when no class has that name. The comparison is case-insensitive.
        findClass = ClassList.Find(Function(c) c.Name = cName)
    End Function

    ''' <summary>
    ''' Get-or-create: a missing name yields a new class owned by this medium, appended to
    ''' ClassList.
    ''' </summary>
    Friend Function getClass(cName As String) As clsClass
        getClass = findClass(cName)
        If getClass Is Nothing Then
            getClass = New clsClass(Me) With {.Name = cName}
            ClassList.Add(getClass)
        End If
    End Function

    Friend Sub removeClass(cls As clsClass)
        ' List.Remove finds the class by Equals and does nothing if it is absent.
        ClassList.Remove(cls)
    End Sub

    ''' <summary>
    ''' Replaces only the fee groups, with deep clones of med's groups reparented to Me. Classes are
    ''' not touched.
    ''' </summary>
    Friend Sub copyFeeGroupFrom(med As clsMedium)
        FeeGroupList.Clear()
        For Each med_fg As clsFeeGroup In med.FeeGroupList
            FeeGroupList.Add(med_fg.clone(Me, True))
        Next
    End Sub
End Class

' Holds the settings of one competition class (localized names, descriptions and qualifier texts,
' entry and file limits, scoring and club rules) together with its lists of awards, entries and
' fee groups, and moves them to and from XML. When loading, each child element goes to setXMLTag,
' which passes the raw text through the overridable xmlPropertyValue hook and converts numbers and
' flags with parse helpers; endXMLsection then adds the finished object to its parent's ClassList.
' writeData emits a "Class" element that leaves out values equal to the field initialisers, so a
' freshly built object reading the file gets them back from those initialisers, then writes the
' children and an optional callback. clone and updateFrom copy every setting and can deep-clone
' the child lists with this object as their new owner. Option Compare Text makes every string
' comparison in this class case-insensitive, including tag matching, name lookup and file type
' checks.
Option Compare Text
''' <summary>
''' Base for class settings; clone always builds a clsClass whatever the runtime type of the object
''' being cloned, so any extra state of a derived type is not carried over.
''' </summary>
Public Class clsClassBase
    Private _Name As String = ""
    Private _IsPortfolio As Boolean = False
    Private _NameLit As String = ""
    Private _NameLit_de As String = ""
    Private _NameLit_es As String = ""
    Private _NameLit_fr As String = ""
    Private _NameLit_it As String = ""
    Private _NameLit_tr As String = ""
    Private _NameLit_id As String = ""
    Private _Description As String = ""
    Private _Description_de As String = ""
    Private _Description_es As String = ""
    Private _Description_fr As String = ""
    Private _Description_it As String = ""
    Private _Description_tr As String = ""
    Private _Description_id As String = ""
    Private _QualifierText As String = ""
    Private _QualifierText_de As String = ""
    Private _QualifierText_es As String = ""
    Private _QualifierText_fr As String = ""
    Private _QualifierText_it As String = ""
    Private _QualifierText_tr As String = ""
    Private _QualifierText_id As String = ""
    ''' <summary>
    ''' The initialisers of the scalar fields double as the values writeData leaves out, for example
    ''' writeData skips MaxEntries only when it is 3; changing a default here without changing the
    ''' matching test in writeData would alter how existing saved files load.
    ''' </summary>
    Private _MaxEntries As Integer = 3
    Private _MaxFileSize As Single = 0F
    Private _ClassOversizeAction As String = ""
    ''' <summary>
    ''' Extension list separated by dots, such as ".jpg.tif"; getValidFileTypes splits on the dots,
    ''' and writeData always writes this value even when it equals the default.
    ''' </summary>
    Private _ValidFileTypes As String = ".jpg.tif"
    ''' <summary>
    ''' Stored without a leading dot; writeData compares it with "jpg" case-insensitively, so "JPG"
    ''' is also treated as the default and is not written.
    ''' </summary>
    Private _PreferredFileType As String = "jpg"
    Private _TitlesPermitted As Boolean = True
    Private _TitlesRequired As Boolean = False
    Private _TitleNotNumber As Boolean = False
    Private _MaxScore As Single = 20.0
    Private _UseHalfMarks As Boolean = False
    Private _AcceptedPointsValue As Single = 0.0
    Private _MinClubEntries As Integer = 0
    Private _MaxClubEntries As Integer = 0
    Private _MinClubEntrants As Integer = 0
    Private _MaxClubEntrants As Integer = 0
    Private _DefaultSequence As String = ""
    Private _SplitShowAfter As Integer = 0
    Private _DisplaySequenceSet As Boolean = False
    Private _ScoreBackupCompleted As Boolean = False
    Private _ScoresFinalised As Boolean = False
    Private _AcceptanceThreshold As Integer = 0
    Private _ExhibitionSeqRandom As Boolean = False
    Private _Judges As String = ""
    Private _AcceptancePoints As Integer = 1
    Private _ReviewBand As Integer = 0
    ''' <summary>
    ''' writeData leaves this out when it is "S" in any letter case.
    ''' </summary>
    Private _ReviewIntent As String = "S"
    Private _ReviewMaxScore As Integer = 5
    ''' <summary>
    ''' The three lists are created once and exposed through read-only properties that hand out this
    ''' same instance, so callers change them in place; only replaceAwardList swaps in a new award
    ''' list instance.
    ''' </summary>
    Private _AwardList As New List(Of clsAward)
    Private _EntryList As New List(Of clsEntry)
    Private _FeeGroupList As New List(Of clsFeeGroup)
    ''' <summary>
    ''' Typed as Object so any owner can be stored; the medium property converts it to clsMedium at
    ''' runtime, and endXMLsection calls ClassList on the parent it is given through late binding.
    ''' </summary>
    Private _Parent As Object
    ''' <summary>
    ''' Neither written by writeData nor copied by updateFrom, so it lasts only as long as this
    ''' instance.
    ''' </summary>
    Private _SeqNo As Integer = 0

    ''' <summary>
    ''' compClass matches on this overridable property, while writeData and updateFrom use the
    ''' backing field, so an override changes the lookup but not what is saved or copied.
    ''' </summary>
    Overridable Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property
    Overridable Property isPortfolio() As Boolean
        Get
            Return _IsPortfolio
        End Get
        Set(ByVal value As Boolean)
            _IsPortfolio = value
        End Set
    End Property
    Overridable Property NameLit() As String
        Get
            Return _NameLit
        End Get
        Set(ByVal value As String)
            _NameLit = value
        End Set
    End Property
    Overridable Property NameLit_de() As String
        Get
            Return _NameLit_de
        End Get
        Set(ByVal value As String)
            _NameLit_de = value
        End Set
    End Property
    Overridable Property NameLit_es() As String
        Get
            Return _NameLit_es
        End Get
        Set(ByVal value As String)
            _NameLit_es = value
        End Set
    End Property
    Overridable Property NameLit_fr() As String
        Get
            Return _NameLit_fr
        End Get
        Set(ByVal value As String)
            _NameLit_fr = value
        End Set
    End Property
    Overridable Property NameLit_it() As String
        Get
            Return _NameLit_it
        End Get
        Set(ByVal value As String)
            _NameLit_it = value
        End Set
    End Property
    Overridable Property NameLit_tr() As String
        Get
            Return _NameLit_tr
        End Get
        Set(ByVal value As String)
            _NameLit_tr = value
        End Set
    End Property
    Overridable Property NameLit_id() As String
        Get
            Return _NameLit_id
        End Get
        Set(ByVal value As String)
            _NameLit_id = value
        End Set
    End Property
    Overridable Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property
    Overridable Property Description_de() As String
        Get
            Return _Description_de
        End Get
        Set(ByVal value As String)
            _Description_de = value
        End Set
    End Property
    Overridable Property Description_es() As String
        Get
            Return _Description_es
        End Get
        Set(ByVal value As String)
            _Description_es = value
        End Set
    End Property
    Overridable Property Description_fr() As String
        Get
            Return _Description_fr
        End Get
        Set(ByVal value As String)
            _Description_fr = value
        End Set
    End Property
    Overridable Property Description_it() As String
        Get
            Return _Description_it
        End Get
        Set(ByVal value As String)
            _Description_it = value
        End Set
    End Property
    Overridable Property Description_tr() As String
        Get
            Return _Description_tr
        End Get
        Set(ByVal value As String)
            _Description_tr = value
        End Set
    End Property
    Overridable Property Description_id() As String
        Get
            Return _Description_id
        End Get
        Set(ByVal value As String)
            _Description_id = value
        End Set
    End Property
    Overridable Property QualifierText() As String
        Get
            Return _QualifierText
        End Get
        Set(ByVal value As String)
            _QualifierText = value
        End Set
    End Property
    Overridable Property QualifierText_de() As String
        Get
            Return _QualifierText_de
        End Get
        Set(ByVal value As String)
            _QualifierText_de = value
        End Set
    End Property
    Overridable Property QualifierText_es() As String
        Get
            Return _QualifierText_es
        End Get
        Set(ByVal value As String)
            _QualifierText_es = value
        End Set
    End Property
    Overridable Property QualifierText_fr() As String
        Get
            Return _QualifierText_fr
        End Get
        Set(ByVal value As String)
            _QualifierText_fr = value
        End Set
    End Property
    Overridable Property QualifierText_it() As String
        Get
            Return _QualifierText_it
        End Get
        Set(ByVal value As String)
            _QualifierText_it = value
        End Set
    End Property
    Overridable Property QualifierText_tr() As String
        Get
            Return _QualifierText_tr
        End Get
        Set(ByVal value As String)
            _QualifierText_tr = value
        End Set
    End Property
    Overridable Property QualifierText_id() As String
        Get
            Return _QualifierText_id
        End Get
        Set(ByVal value As String)
            _QualifierText_id = value
        End Set
    End Property
    Overridable Property MaxEntries() As Integer
        Get
            Return _MaxEntries
        End Get
        Set(ByVal value As Integer)
            _MaxEntries = value
        End Set
    End Property
    Overridable Property MaxFileSize() As Single
        Get
            Return _MaxFileSize
        End Get
        Set(ByVal value As Single)
            _MaxFileSize = value
        End Set
    End Property
    Overridable Property ClassOversizeAction() As String
        Get
            Return _ClassOversizeAction
        End Get
        Set(ByVal value As String)
            _ClassOversizeAction = value
        End Set
    End Property
    Overridable Property ValidFileTypes() As String
        Get
            Return _ValidFileTypes
        End Get
        Set(ByVal value As String)
            _ValidFileTypes = value
        End Set
    End Property
    Overridable Property PreferredFileType() As String
        Get
            Return _PreferredFileType
        End Get
        Set(ByVal value As String)
            _PreferredFileType = value
        End Set
    End Property
    Overridable Property TitlesPermitted() As Boolean
        Get
            Return _TitlesPermitted
        End Get
        Set(ByVal value As Boolean)
            _TitlesPermitted = value
        End Set
    End Property
    Overridable Property TitlesRequired() As Boolean
        Get
            Return _TitlesRequired
        End Get
        Set(ByVal value As Boolean)
            _TitlesRequired = value
        End Set
    End Property
    Overridable Property TitleNotNumber() As Boolean
        Get
            Return _TitleNotNumber
        End Get
        Set(ByVal value As Boolean)
            _TitleNotNumber = value
        End Set
    End Property
    Overridable Property MaxScore() As Single
        Get
            Return _MaxScore
        End Get
        Set(ByVal value As Single)
            _MaxScore = value
        End Set
    End Property
    Overridable Property UseHalfMarks() As Boolean
        Get
            Return _UseHalfMarks
        End Get
        Set(ByVal value As Boolean)
            _UseHalfMarks = value
        End Set
    End Property
    Overridable Property AcceptedPointsValue() As Single
        Get
            Return _AcceptedPointsValue
        End Get
        Set(ByVal value As Single)
            _AcceptedPointsValue = value
        End Set
    End Property
    Overridable Property MinClubEntries() As Integer
        Get
            Return _MinClubEntries
        End Get
        Set(ByVal value As Integer)
            _MinClubEntries = value
        End Set
    End Property
    Overridable Property MaxClubEntries() As Integer
        Get
            Return _MaxClubEntries
        End Get
        Set(ByVal value As Integer)
            _MaxClubEntries = value
        End Set
    End Property
    Overridable Property MinClubEntrants() As Integer
        Get
            Return _MinClubEntrants
        End Get
        Set(ByVal value As Integer)
            _MinClubEntrants = value
        End Set
    End Property
    Overridable Property MaxClubEntrants() As Integer
        Get
            Return _MaxClubEntrants
        End Get
        Set(ByVal value As Integer)
            _MaxClubEntrants = value
        End Set
    End Property
    Overridable Property DefaultSequence() As String
        Get
            Return _DefaultSequence
        End Get
        Set(ByVal value As String)
            _DefaultSequence = value
        End Set
    End Property
    Overridable Property SplitShowAfter() As Integer
        Get
            Return _SplitShowAfter
        End Get
        Set(ByVal value As Integer)
            _SplitShowAfter = value
        End Set
    End Property
    Overridable Property DisplaySequenceSet() As Boolean
        Get
            Return _DisplaySequenceSet
        End Get
        Set(ByVal value As Boolean)
            _DisplaySequenceSet = value
        End Set
    End Property
    Overridable Property ScoreBackupCompleted() As Boolean
        Get
            Return _ScoreBackupCompleted
        End Get
        Set(ByVal value As Boolean)
            _ScoreBackupCompleted = value
        End Set
    End Property
    Overridable Property ScoresFinalised() As Boolean
        Get
            Return _ScoresFinalised
        End Get
        Set(ByVal value As Boolean)
            _ScoresFinalised = value
        End Set
    End Property
    Overridable Property AcceptanceThreshold() As Integer
        Get
            Return _AcceptanceThreshold
        End Get
        Set(ByVal value As Integer)
            _AcceptanceThreshold = value
        End Set
    End Property
    Overridable Property ExhibitionSeqRandom() As Boolean
        Get
            Return _ExhibitionSeqRandom
        End Get
        Set(ByVal value As Boolean)
            _ExhibitionSeqRandom = value
        End Set
    End Property
    Overridable Property Judges() As String
        Get
            Return _Judges
        End Get
        Set(ByVal value As String)
            _Judges = value
        End Set
    End Property
    Overridable Property AcceptancePoints() As Integer
        Get
            Return _AcceptancePoints
        End Get
        Set(ByVal value As Integer)
            _AcceptancePoints = value
        End Set
    End Property
    Overridable Property ReviewBand() As Integer
        Get
            Return _ReviewBand
        End Get
        Set(ByVal value As Integer)
            _ReviewBand = value
        End Set
    End Property
    Overridable Property ReviewIntent() As String
        Get
            Return _ReviewIntent
        End Get
        Set(ByVal value As String)
            _ReviewIntent = value
        End Set
    End Property
    Overridable Property ReviewMaxScore() As Integer
        Get
            Return _ReviewMaxScore
        End Get
        Set(ByVal value As Integer)
            _ReviewMaxScore = value
        End Set
    End Property
    ReadOnly Property AwardList() As List(Of clsAward)
        Get
            Return _AwardList
        End Get
    End Property
    ReadOnly Property EntryList() As List(Of clsEntry)
        Get
            Return _EntryList
        End Get
    End Property
    ReadOnly Property FeeGroupList() As List(Of clsFeeGroup)
        Get
            Return _FeeGroupList
        End Get
    End Property
    ''' <summary>
    ''' Set by the constructor and by clone; updateFrom leaves it alone, so an object refreshed from
    ''' another one keeps its own owner.
    ''' </summary>
    Property parent() As Object
        Get
            Return _Parent
        End Get
        Set(value As Object)
            _Parent = value
        End Set
    End Property
    Overridable Property SeqNo() As Integer
        Get
            Return _SeqNo
        End Get
        Set(value As Integer)
            _SeqNo = value
        End Set
    End Property

    ''' <summary>
    ''' Converts the stored parent to clsMedium at runtime; it gives Nothing when no parent was
    ''' supplied, and the conversion fails if the parent is some other type.
    ''' </summary>
    ReadOnly Property medium() As clsMedium
        Get
            Return _Parent
        End Get
    End Property
    ''' <summary>
    ''' Finds the first class in the medium's compMedium.ClassList whose name matches this one,
    ''' ignoring case because of Option Compare Text; it gives Nothing when compMedium is Nothing or
    ''' when no name matches. A parent medium must be set, because medium is read before the test.
    ''' </summary>
    ReadOnly Property compClass() As clsClass
        Get
            If Not medium.compMedium Is Nothing Then
                Return medium.compMedium.ClassList.Find(Function(c) c.Name = Name)
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' True once at least one award is held; it reads the backing field, so it tracks whatever list
    ''' replaceAwardList last installed.
    ''' </summary>
    ReadOnly Property hasAward() As Boolean
        Get
            Return _AwardList.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' Parent may be left out, but medium and compClass need it before they can be used.
    ''' </summary>
    Public Sub New(Optional parent As Object = Nothing)
        _Parent = parent
    End Sub
    ''' <summary>
    ''' Builds a new clsClass owned by the given parent and fills it through updateFrom; with
    ''' children False only the scalar settings are copied, and the new object's lists stay empty.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsClass
        Dim newObject As New clsClass(parent)
        newObject.updateFrom(Me, children)
        Return newObject
    End Function
    ''' <summary>
    ''' Reads obj through late binding inside With, so any object exposing these member names works
    ''' and a missing member fails at runtime. Every scalar setting is overwritten, but _Parent,
    ''' _SeqNo and writeDataCallback are kept. When children is True, each list is cleared and
    ''' refilled with clones owned by Me, and the flag is passed on so grandchildren are cloned too;
    ''' when it is False, the existing lists are left as they were.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            _Name = .Name
            _IsPortfolio = .isPortfolio
            _NameLit = .NameLit
            _NameLit_de = .NameLit_de
            _NameLit_es = .NameLit_es
            _NameLit_fr = .NameLit_fr
            _NameLit_it = .NameLit_it
            _NameLit_tr = .NameLit_tr
            _NameLit_id = .NameLit_id
            _Description = .Description
            _Description_de = .Description_de
            _Description_es = .Description_es
            _Description_fr = .Description_fr
            _Description_it = .Description_it
            _Description_tr = .Description_tr
            _Description_id = .Description_id
            _QualifierText = .QualifierText
            _QualifierText_de = .QualifierText_de
            _QualifierText_es = .QualifierText_es
            _QualifierText_fr = .QualifierText_fr
            _QualifierText_it = .QualifierText_it
            _QualifierText_tr = .QualifierText_tr
            _QualifierText_id = .QualifierText_id
            _MaxEntries = .MaxEntries
            _MaxFileSize = .MaxFileSize
            _ClassOversizeAction = .ClassOversizeAction
            _ValidFileTypes = .ValidFileTypes
            _PreferredFileType = .PreferredFileType
            _TitlesPermitted = .TitlesPermitted
            _TitlesRequired = .TitlesRequired
            _TitleNotNumber = .TitleNotNumber
            _MaxScore = .MaxScore
            _UseHalfMarks = .UseHalfMarks
            _AcceptedPointsValue = .AcceptedPointsValue
            _MinClubEntries = .MinClubEntries
            _MaxClubEntries = .MaxClubEntries
            _MinClubEntrants = .MinClubEntrants
            _MaxClubEntrants = .MaxClubEntrants
            _DefaultSequence = .DefaultSequence
            _SplitShowAfter = .SplitShowAfter
            _DisplaySequenceSet = .DisplaySequenceSet
            _ScoreBackupCompleted = .ScoreBackupCompleted
            _ScoresFinalised = .ScoresFinalised
            _AcceptanceThreshold = .AcceptanceThreshold
            _ExhibitionSeqRandom = .ExhibitionSeqRandom
            _Judges = .Judges
            _AcceptancePoints = .AcceptancePoints
            _ReviewBand = .ReviewBand
            _ReviewIntent = .ReviewIntent
            _ReviewMaxScore = .ReviewMaxScore
            ' Clearing first means a second updateFrom on the same object replaces the children
            ' rather than adding duplicates.
            If children Then
                AwardList.Clear()
                ' Items are read as clsAwardBase but stored in a List(Of clsAward), so the clone
                ' each one returns has to convert to clsAward; the entry and fee group loops below
                ' follow the same pattern.
                For Each award As clsAwardBase In .AwardList
                    AwardList.Add(award.clone(Me, children))
                Next
                EntryList.Clear()
                For Each entry As clsEntryBase In .EntryList
                    EntryList.Add(entry.clone(Me, children))
                Next
                FeeGroupList.Clear()
                For Each feeGroup As clsFeeGroupBase In .FeeGroupList
                    FeeGroupList.Add(feeGroup.clone(Me, children))
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Applies one child element read from XML. The tag is matched case-insensitively, so
    ''' "maxentries" reaches the MaxEntries branch. Tags with no case, including Name and
    ''' isPortfolio, which writeData saves as attributes, are ignored here, and parms and debug are
    ''' not used. String settings take the hook's result directly, while numbers go through parseInt
    ''' or parseSng and flags through parseTF.
    ''' </summary>
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        ' Every value first passes through the overridable hook, so a derived class can transform
        ' text before it is stored or parsed.
        Dim obj As Object = xmlPropertyValue(tag, value)
        Select Case tag
            Case "NameLit"
                _NameLit = obj
            Case "NameLit_de"
                _NameLit_de = obj
            Case "NameLit_es"
                _NameLit_es = obj
            Case "NameLit_fr"
                _NameLit_fr = obj
            Case "NameLit_it"
                _NameLit_it = obj
            Case "NameLit_tr"
                _NameLit_tr = obj
            Case "NameLit_id"
                _NameLit_id = obj
            Case "Description"
                _Description = obj
            Case "Description_de"
                _Description_de = obj
            Case "Description_es"
                _Description_es = obj
            Case "Description_fr"
                _Description_fr = obj
            Case "Description_it"
                _Description_it = obj
            Case "Description_tr"
                _Description_tr = obj
            Case "Description_id"
                _Description_id = obj
            Case "QualifierText"
                _QualifierText = obj
            Case "QualifierText_de"
                _QualifierText_de = obj
            Case "QualifierText_es"
                _QualifierText_es = obj
            Case "QualifierText_fr"
                _QualifierText_fr = obj
            Case "QualifierText_it"
                _QualifierText_it = obj
            Case "QualifierText_tr"
                _QualifierText_tr = obj
            Case "QualifierText_id"
                _QualifierText_id = obj
            Case "MaxEntries"
                _MaxEntries = parseInt(obj)
            Case "MaxFileSize"
                _MaxFileSize = parseSng(obj)
            Case "ClassOversizeAction"
                _ClassOversizeAction = obj
            Case "ValidFileTypes"
                _ValidFileTypes = obj
            Case "PreferredFileType"
                _PreferredFileType = obj
            Case "TitlesPermitted"
                _TitlesPermitted = parseTF(obj)
            Case "TitlesRequired"
                _TitlesRequired = parseTF(obj)
            Case "TitleNotNumber"
                _TitleNotNumber = parseTF(obj)
            Case "MaxScore"
                _MaxScore = parseSng(obj)
            Case "UseHalfMarks"
                _UseHalfMarks = parseTF(obj)
            Case "AcceptedPointsValue"
                _AcceptedPointsValue = parseSng(obj)
            Case "MinClubEntries"
                _MinClubEntries = parseInt(obj)
            Case "MaxClubEntries"
                _MaxClubEntries = parseInt(obj)
            Case "MinClubEntrants"
                _MinClubEntrants = parseInt(obj)
            Case "MaxClubEntrants"
                _MaxClubEntrants = parseInt(obj)
            Case "DefaultSequence"
                _DefaultSequence = obj
            Case "SplitShowAfter"
                _SplitShowAfter = parseInt(obj)
            Case "DisplaySequenceSet"
                _DisplaySequenceSet = parseTF(obj)
            Case "ScoreBackupCompleted"
                _ScoreBackupCompleted = parseTF(obj)
            Case "ScoresFinalised"
                _ScoresFinalised = parseTF(obj)
            Case "AcceptanceThreshold"
                _AcceptanceThreshold = parseInt(obj)
            Case "ExhibitionSeqRandom"
                _ExhibitionSeqRandom = parseTF(obj)
            Case "Judges"
                _Judges = obj
            Case "AcceptancePoints"
                _AcceptancePoints = parseInt(obj)
            Case "ReviewBand"
                _ReviewBand = parseInt(obj)
            Case "ReviewIntent"
                _ReviewIntent = obj
            Case "ReviewMaxScore"
                _ReviewMaxScore = parseInt(obj)
        End Select
    End Sub
    ''' <summary>
    ''' Empty hook that a derived class can override to prepare when a Class section begins.
    ''' </summary>
    Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub
    ''' <summary>
    ''' Adds the completed object to the parent's ClassList through late binding; calling it twice
    ''' for one section adds the object twice.
    ''' </summary>
    Overridable Sub endXMLsection(cls As Object, parent As Object)
        parent.ClassList.add(cls)
    End Sub
    ''' <summary>
    ''' By default returns the text unchanged; value is ByRef, so an override could also change the
    ''' caller's string.
    ''' </summary>
    Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function
    ''' <summary>
    ''' Creates a writer for the path, passing the append flag on, writes this class as the single
    ''' top-level element, and then closes the document.
    ''' </summary>
    Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub
    ''' <summary>
    ''' Writes the element in a fixed order: the attributes come first, because they must be written
    ''' before any child element, then the scalar settings, then awards, entries and fee groups,
    ''' then the callback, and finally the end tag.
    ''' </summary>
    Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("Class")
            ' Name is always written, even when empty, and isPortfolio is written only when True,
            ' so a file without it loads as False.
            .WriteAttributeString("Name", xmlExportObject("Name", _Name))
            If _IsPortfolio Then .WriteAttributeString("isPortfolio", "True")
            ' Empty strings are skipped for every text setting, so reading the file leaves those
            ' fields at "".
            If _NameLit <> "" Then .WriteElementString("NameLit", xmlExportObject("NameLit", _NameLit))
            If _NameLit_de <> "" Then .WriteElementString("NameLit_de", xmlExportObject("NameLit_de", _NameLit_de))
            If _NameLit_es <> "" Then .WriteElementString("NameLit_es", xmlExportObject("NameLit_es", _NameLit_es))
            If _NameLit_fr <> "" Then .WriteElementString("NameLit_fr", xmlExportObject("NameLit_fr", _NameLit_fr))
            If _NameLit_it <> "" Then .WriteElementString("NameLit_it", xmlExportObject("NameLit_it", _NameLit_it))
            If _NameLit_tr <> "" Then .WriteElementString("NameLit_tr", xmlExportObject("NameLit_tr", _NameLit_tr))
            If _NameLit_id <> "" Then .WriteElementString("NameLit_id", xmlExportObject("NameLit_id", _NameLit_id))
            If _Description <> "" Then .WriteElementString("Description", xmlExportObject("Description", _Description))
            If _Description_de <> "" Then .WriteElementString("Description_de", xmlExportObject("Description_de", _Description_de))
            If _Description_es <> "" Then .WriteElementString("Description_es", xmlExportObject("Description_es", _Description_es))
            If _Description_fr <> "" Then .WriteElementString("Description_fr", xmlExportObject("Description_fr", _Description_fr))
            If _Description_it <> "" Then .WriteElementString("Description_it", xmlExportObject("Description_it", _Description_it))
            If _Description_tr <> "" Then .WriteElementString("Description_tr", xmlExportObject("Description_tr", _Description_tr))
            If _Description_id <> "" Then .WriteElementString("Description_id", xmlExportObject("Description_id", _Description_id))
            If _QualifierText <> "" Then .WriteElementString("QualifierText", xmlExportObject("QualifierText", _QualifierText))
            If _QualifierText_de <> "" Then .WriteElementString("QualifierText_de", xmlExportObject("QualifierText_de", _QualifierText_de))
            If _QualifierText_es <> "" Then .WriteElementString("QualifierText_es", xmlExportObject("QualifierText_es", _QualifierText_es))
            If _QualifierText_fr <> "" Then .WriteElementString("QualifierText_fr", xmlExportObject("QualifierText_fr", _QualifierText_fr))
            If _QualifierText_it <> "" Then .WriteElementString("QualifierText_it", xmlExportObject("QualifierText_it", _QualifierText_it))
            If _QualifierText_tr <> "" Then .WriteElementString("QualifierText_tr", xmlExportObject("QualifierText_tr", _QualifierText_tr))
            If _QualifierText_id <> "" Then .WriteElementString("QualifierText_id", xmlExportObject("QualifierText_id", _QualifierText_id))
            ' Numeric settings are written only when they differ from their initialiser; for
            ' example MaxEntries 5 writes an element, while 3 writes nothing and a reload keeps
            ' the default 3.
            If _MaxEntries <> 3 Then .WriteElementString("MaxEntries", xmlExportObject("MaxEntries", _MaxEntries))
            If _MaxFileSize <> 0F Then .WriteElementString("MaxFileSize", xmlExportObject("MaxFileSize", _MaxFileSize))
            If _ClassOversizeAction <> "" Then .WriteElementString("ClassOversizeAction", xmlExportObject("ClassOversizeAction", _ClassOversizeAction))
            ' The only setting written unconditionally, so an empty list is also saved and then
            ' read back as empty rather than as ".jpg.tif".
            .WriteElementString("ValidFileTypes", xmlExportObject("ValidFileTypes", _ValidFileTypes))
            If _PreferredFileType <> "jpg" Then .WriteElementString("PreferredFileType", xmlExportObject("PreferredFileType", _PreferredFileType))
            ' Flags are written as literal text, and only in the direction that differs from the
            ' initialiser: TitlesPermitted defaults to True, so only False is written, while the
            ' other flags are written only when True.
            If Not _TitlesPermitted Then .WriteElementString("TitlesPermitted", "False")
            If _TitlesRequired Then .WriteElementString("TitlesRequired", "True")
            If _TitleNotNumber Then .WriteElementString("TitleNotNumber", "True")
            ' Single comparison with 20.0; 20 is exact in floating point, so the default is
            ' reliably left out.
            If _MaxScore <> 20.0 Then .WriteElementString("MaxScore", xmlExportObject("MaxScore", _MaxScore))
            If _UseHalfMarks Then .WriteElementString("UseHalfMarks", "True")
            If _AcceptedPointsValue <> 0.0 Then .WriteElementString("AcceptedPointsValue", xmlExportObject("AcceptedPointsValue", _AcceptedPointsValue))
            If _MinClubEntries <> 0 Then .WriteElementString("MinClubEntries", xmlExportObject("MinClubEntries", _MinClubEntries))
            If _MaxClubEntries <> 0 Then .WriteElementString("MaxClubEntries", xmlExportObject("MaxClubEntries", _MaxClubEntries))
            If _MinClubEntrants <> 0 Then .WriteElementString("MinClubEntrants", xmlExportObject("MinClubEntrants", _MinClubEntrants))
            If _MaxClubEntrants <> 0 Then .WriteElementString("MaxClubEntrants", xmlExportObject("MaxClubEntrants", _MaxClubEntrants))
            If _DefaultSequence <> "" Then .WriteElementString("DefaultSequence", xmlExportObject("DefaultSequence", _DefaultSequence))
            If _SplitShowAfter <> 0 Then .WriteElementString("SplitShowAfter", xmlExportObject("SplitShowAfter", _SplitShowAfter))
            If _DisplaySequenceSet Then .WriteElementString("DisplaySequenceSet", "True")
            If _ScoreBackupCompleted Then .WriteElementString("ScoreBackupCompleted", "True")
            If _ScoresFinalised Then .WriteElementString("ScoresFinalised", "True")
            If _AcceptanceThreshold <> 0 Then .WriteElementString("AcceptanceThreshold", xmlExportObject("AcceptanceThreshold", _AcceptanceThreshold))
            If _ExhibitionSeqRandom Then .WriteElementString("ExhibitionSeqRandom", "True")
            If _Judges <> "" Then .WriteElementString("Judges", xmlExportObject("Judges", _Judges))
            If _AcceptancePoints <> 1 Then .WriteElementString("AcceptancePoints", xmlExportObject("AcceptancePoints", _AcceptancePoints))
            If _ReviewBand <> 0 Then .WriteElementString("ReviewBand", xmlExportObject("ReviewBand", _ReviewBand))
            If _ReviewIntent <> "S" Then .WriteElementString("ReviewIntent", xmlExportObject("ReviewIntent", _ReviewIntent))
            If _ReviewMaxScore <> 5 Then .WriteElementString("ReviewMaxScore", xmlExportObject("ReviewMaxScore", _ReviewMaxScore))
            ' Each child writes its own elements while the Class element is still open, so they
            ' nest inside it.
            For Each award As clsAward In _AwardList
                award.writeData(xmlwriter)
            Next
            For Each entry As clsEntry In _EntryList
                entry.writeData(xmlwriter)
            Next
            For Each feeGroup In _FeeGroupList
                feeGroup.writeData(xmlwriter)
            Next
            ' Runs after the children and before the end tag, so anything the callback writes
            ' lands inside this Class element.
            If writeDataCallback IsNot Nothing Then writeDataCallback(xmlwriter)
            .WriteEndElement()
        End With
    End Sub
    ''' <summary>
    ''' Export hook that writeData calls for each value it saves; by default the value is returned
    ''' unchanged.
    ''' </summary>
    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        Return obj
    End Function
    ''' <summary>
    ''' scorePass counts from 1, and each entry resets the pass at index scorePass - 1. Entries with
    ''' fewer passes are skipped; for example, with scorePass 2, an entry with one pass is left
    ''' alone and an entry with three passes resets its second pass. Values below 1 are not checked
    ''' for.
    ''' </summary>
    Friend Sub resetScores(scorePass As Integer)
        For Each entry In EntryList
            If scorePass <= entry.ScorePassList.Count Then
                entry.ScorePassList(scorePass - 1).reset()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Turns the dotted extension list into a semicolon-separated pattern string and adds the other
    ''' spelling of jpg/jpeg and tif/tiff. For example ".JPG.tif" becomes "*.JPG;*.tif", then
    ''' ";*.jpeg" and ";*.tiff" are added, and lowercasing gives "*.jpg;*.tif;*.jpeg;*.tiff;". An
    ''' empty list gives just ";", and repeated extensions are not removed.
    ''' </summary>
    Friend Function getValidFileTypes() As String
        Dim validFileTypes As String = ""
        ' RemoveEmptyEntries drops the empty piece before the leading dot and any pieces from
        ' doubled dots, so no bare "*." pattern is produced.
        Dim ftList() As String = _ValidFileTypes.Split(New Char() {"."c}, StringSplitOptions.RemoveEmptyEntries)
        Dim hasTif As Boolean = False
        Dim hasTiff As Boolean = False
        Dim hasJpg As Boolean = False
        Dim hasJpeg As Boolean = False
        For Each ft As String In ftList
            ' The comparisons ignore case under Option Compare Text, so "JPG" sets hasJpg even
            ' though it has not been lowercased yet.
            If ft.Trim = "jpg" Then hasJpg = True
            If ft.Trim = "jpeg" Then hasJpeg = True
            If ft.Trim = "tif" Then hasTif = True
            If ft.Trim = "tiff" Then hasTiff = True
            ' Only the first pattern has no semicolon in front; each later one is joined with ";".
            validFileTypes &= IIf(validFileTypes = "", "*.", ";*.") & ft.Trim
        Next
        ' Each alternate spelling is added only when its partner is missing, so a list that
        ' already has both spellings gets no extra patterns.
        If hasJpg And Not hasJpeg Then validFileTypes &= ";*.jpeg"
        If hasJpeg And Not hasJpg Then validFileTypes &= ";*.jpg"
        If hasTif And Not hasTiff Then validFileTypes &= ";*.tiff"
        If hasTiff And Not hasTif Then validFileTypes &= ";*.tif"
        ' Lowercases the whole result and always ends it with a semicolon.
        Return validFileTypes.ToLower & ";"
    End Function
    ''' <summary>
    ''' Installs a new list holding the same award objects. Later changes to newList do not reach
    ''' this class, the awards are not cloned or re-parented, and a list obtained earlier from
    ''' AwardList keeps pointing at the old instance.
    ''' </summary>
    Friend Sub replaceAwardList(newList As List(Of clsAward))
        _AwardList = New List(Of clsAward)(newList)
    End Sub
    ''' <summary>
    ''' Replaces only the fee groups, with clones owned by Me, and leaves awards and entries
    ''' untouched. Passing this same object leaves the fee group list empty, because it is cleared
    ''' before it is read.
    ''' </summary>
    Friend Sub copyFeeGroupFrom(cls As clsClass)
        _FeeGroupList.Clear()
        For Each feeGroup In cls.FeeGroupList
            _FeeGroupList.Add(feeGroup.clone(Me, True))
        Next
    End Sub
    ''' <summary>
    ''' Signature for extra XML content that writeData adds just before closing the Class element.
    ''' </summary>
    Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    ''' <summary>
    ''' Public field that callers set directly; Nothing skips the step, and updateFrom does not copy
    ''' it, so a clone starts without a callback.
    ''' </summary>
    Public writeDataCallback As writeDataCallbackDelegate
End Class

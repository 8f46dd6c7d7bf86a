' Holds one TALVALIXEntry record, an ID plus a set of string, whole-number, single, flag and date
' fields, and moves it to and from XML. Reading goes through setXMLTag, which sends each tag's
' text through the overridable xmlPropertyValue hook and then converts it by field type. Writing
' goes through writeData, which emits a TALVALIXEntry element with ID as an attribute, leaves out
' fields still at their empty, zero, False or 1900 value, and runs each written value through
' xmlExportObject. clone and updateFrom copy scalar values between instances, and the two section
' hooks do nothing here.
Option Compare Text

Public Class clsTALVALIXEntryBase

    ' local variable(s) to hold property value(s)
    Private _ID As String = ""
    Private _Round As Integer = 0
    Private _Title As String = ""
    Private _Description As String = ""
    Private _Download As Boolean = False
    Private _SeqNo As Integer = 0
    Private _Score As Single = 0
    Private _Rank As Integer = 0
    Private _UserRank As Integer = 0
    Private _ImageFile As String = ""
    Private _HomePath As String = ""
    ''' <summary>
    ''' #1/1/1900# stands for no date; writeData omits it, so a reload leaves the field at this
    ''' value.
    ''' </summary>
    Private _ImageReceivedDate As Date = #1/1/1900#
    Private _HasQualifier As Boolean = False
    Private _IsAccepted As Boolean = False
    Private _PhotographerName As String = ""
    Private _PhotographerHonours As String = ""
    Private _PhotographerMembershipNo As String = ""
    Private _PhotographerClub As String = ""
    Private _PhotographerFederation As String = ""
    Private _PhotographerCountry As String = ""
    Private _PhotographerEmail As String = ""
    ''' <summary>
    ''' The property hands out this same instance, so callers add to it directly, and the setter
    ''' swaps in another; setXMLTag, writeData and updateFrom do not touch it.
    ''' </summary>
    Private _ClassAwardCollection As New Collection

    Public Overridable Property ID As String
        Get
            ID = _ID
        End Get
        Set(value As String)
            _ID = value
        End Set
    End Property

    Public Overridable Property Round As Integer
        Get
            Round = _Round
        End Get
        Set(value As Integer)
            _Round = value
        End Set
    End Property

    Public Overridable Property Title As String
        Get
            Title = _Title
        End Get
        Set(value As String)
            _Title = value
        End Set
    End Property

    Public Overridable Property Description As String
        Get
            Description = _Description
        End Get
        Set(value As String)
            _Description = value
        End Set
    End Property

    Public Overridable Property Download As Boolean
        Get
            Download = _Download
        End Get
        Set(value As Boolean)
            _Download = value
        End Set
    End Property

    Public Overridable Property SeqNo As Integer
        Get
            SeqNo = _SeqNo
        End Get
        Set(value As Integer)
            _SeqNo = value
        End Set
    End Property

    Public Overridable Property Score As Single
        Get
            Score = _Score
        End Get
        Set(value As Single)
            _Score = value
        End Set
    End Property

    Public Overridable Property Rank As Integer
        Get
            Rank = _Rank
        End Get
        Set(value As Integer)
            _Rank = value
        End Set
    End Property

    Public Overridable Property UserRank As Integer
        Get
            UserRank = _UserRank
        End Get
        Set(value As Integer)
            _UserRank = value
        End Set
    End Property

    Public Overridable Property ImageFile As String
        Get
            ImageFile = _ImageFile
        End Get
        Set(value As String)
            _ImageFile = value
        End Set
    End Property

    Public Overridable Property HomePath As String
        Get
            HomePath = _HomePath
        End Get
        Set(value As String)
            _HomePath = value
        End Set
    End Property

    Public Overridable Property ImageReceivedDate As Date
        Get
            ImageReceivedDate = _ImageReceivedDate
        End Get
        Set(value As Date)
            _ImageReceivedDate = value
        End Set
    End Property

    Public Overridable Property HasQualifier As Boolean
        Get
            HasQualifier = _HasQualifier
        End Get
        Set(value As Boolean)
            _HasQualifier = value
        End Set
    End Property

    Public Overridable Property IsAccepted As Boolean
        Get
            IsAccepted = _IsAccepted
        End Get
        Set(value As Boolean)
            _IsAccepted = value
        End Set
    End Property

    Public Overridable Property PhotographerName As String
        Get
            PhotographerName = _PhotographerName
        End Get
        Set(value As String)
            _PhotographerName = value
        End Set
    End Property

    Public Overridable Property PhotographerHonours As String
        Get
            PhotographerHonours = _PhotographerHonours
        End Get
        Set(value As String)
            _PhotographerHonours = value
        End Set
    End Property

    Public Overridable Property PhotographerMembershipNo As String
        Get
            PhotographerMembershipNo = _PhotographerMembershipNo
        End Get
        Set(value As String)
            _PhotographerMembershipNo = value
        End Set
    End Property

    Public Overridable Property PhotographerClub As String
        Get
            PhotographerClub = _PhotographerClub
        End Get
        Set(value As String)
            _PhotographerClub = value
        End Set
    End Property

    Public Overridable Property PhotographerFederation As String
        Get
            PhotographerFederation = _PhotographerFederation
        End Get
        Set(value As String)
            _PhotographerFederation = value
        End Set
    End Property

    Public Overridable Property PhotographerCountry As String
        Get
            PhotographerCountry = _PhotographerCountry
        End Get
        Set(value As String)
            _PhotographerCountry = value
        End Set
    End Property

    Public Overridable Property PhotographerEmail As String
        Get
            PhotographerEmail = _PhotographerEmail
        End Get
        Set(value As String)
            _PhotographerEmail = value
        End Set
    End Property

    Public Property ClassAwardCollection As Collection
        Get
            ClassAwardCollection = _ClassAwardCollection
        End Get
        Set(value As Collection)
            _ClassAwardCollection = value
        End Set
    End Property

    ''' <summary>
    ''' Set only by the constructor or the property; updateFrom leaves it alone, so an object keeps
    ''' its own parent when values are copied in.
    ''' </summary>
    Private _Parent As Object
    Public Property parent As Object
        Get
            parent = _Parent
        End Get
        Set(value As Object)
            _Parent = value
        End Set
    End Property

    Sub New(Optional parent As Object = Nothing)
        _Parent = parent
    End Sub

    ''' <summary>
    ''' Builds the derived clsTALVALIXEntry under the given parent and copies every scalar field into
    ''' it. ClassAwardCollection and parent are not copied.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsTALVALIXEntry

        clone = New clsTALVALIXEntry(parent)
        clone.updateFrom(Me, children)

    End Function

    ''' <summary>
    ''' obj is late-bound, so any object exposing these twenty-one members can be the source, and a
    ''' missing member throws at run time. The order of assignments does not matter because each one
    ''' reads only from obj.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)

        With obj
            _ID = .ID
            _Round = .Round
            _Title = .Title
            _Description = .Description
            _Download = .Download
            _SeqNo = .SeqNo
            _Score = .Score
            _Rank = .Rank
            _UserRank = .UserRank
            _ImageFile = .ImageFile
            _HomePath = .HomePath
            _ImageReceivedDate = .ImageReceivedDate
            _HasQualifier = .HasQualifier
            _IsAccepted = .IsAccepted
            _PhotographerName = .PhotographerName
            _PhotographerHonours = .PhotographerHonours
            _PhotographerMembershipNo = .PhotographerMembershipNo
            _PhotographerClub = .PhotographerClub
            _PhotographerFederation = .PhotographerFederation
            _PhotographerCountry = .PhotographerCountry
            _PhotographerEmail = .PhotographerEmail
        End With

    End Sub

    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        With Me
            ' Every tag goes through xmlPropertyValue before conversion, so an override can
            ' rewrite the text for all fields in one place.
            Dim v As Object = xmlPropertyValue(tag, value)
            ' Option Compare Text makes these cases match without regard to case, so a tag "seqno"
            ' sets SeqNo. ID has no case because it is written as an attribute, and unknown tags
            ' fall through with no effect.
            Select Case tag
                ' Number, flag and date tags go through the parse helpers; string tags take v as
                ' it is, by late-bound conversion.
                Case NameOf(Round) : _Round = parseInt(v)
                Case NameOf(Title) : _Title = v
                Case NameOf(Description) : _Description = v
                Case NameOf(Download) : _Download = parseTF(v)
                Case NameOf(SeqNo) : _SeqNo = parseInt(v)
                Case NameOf(Score) : _Score = parseSng(v)
                Case NameOf(Rank) : _Rank = parseInt(v)
                Case NameOf(UserRank) : _UserRank = parseInt(v)
                Case NameOf(ImageFile) : _ImageFile = v
                Case NameOf(HomePath) : _HomePath = v
                Case NameOf(ImageReceivedDate) : _ImageReceivedDate = parseDate(v, False)
                Case NameOf(HasQualifier) : _HasQualifier = parseTF(v)
                Case NameOf(IsAccepted) : _IsAccepted = parseTF(v)
                Case NameOf(PhotographerName) : _PhotographerName = v
                Case NameOf(PhotographerHonours) : _PhotographerHonours = v
                Case NameOf(PhotographerMembershipNo) : _PhotographerMembershipNo = v
                Case NameOf(PhotographerClub) : _PhotographerClub = v
                Case NameOf(PhotographerFederation) : _PhotographerFederation = v
                Case NameOf(PhotographerCountry) : _PhotographerCountry = v
                Case NameOf(PhotographerEmail) : _PhotographerEmail = v
            End Select
        End With
    End Sub

    Overridable Sub newXMLsection(cls As Object, parent As Object)
    End Sub

    ''' <summary>
    ''' Does nothing here, so this class puts finished entries in no list, unlike the RecentComp
    ''' version; any collecting has to come from an override or the caller.
    ''' </summary>
    Overridable Sub endXMLsection(cls As Object, parent As Object)
    End Sub

    ''' <summary>
    ''' ByRef lets an override change the caller's string as well as return a converted object; the
    ''' default returns the text unchanged.
    ''' </summary>
    Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        xmlPropertyValue = value
    End Function

    ''' <summary>
    ''' Creates a writer on fPath, writes this single entry, then ends the document; append is
    ''' handed straight to clsXMLwriter.
    ''' </summary>
    Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
        Dim xw As New clsXMLwriter(fPath, append)
        Me.writeData(xw)
        xw.WriteEndDocument()
    End Sub

    Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("TALVALIXEntry")
            ' ID goes out as an attribute right after the start tag, before any child element, and
            ' is written even when it is empty.
            .WriteAttributeString(NameOf(ID), xmlExportObject(NameOf(ID), _ID))
            ' Comparing with Nothing means 0 for numbers and "" for strings, so zero or empty
            ' values are skipped. Round 0 writes no element, while Round 3 writes a Round element
            ' with the text 3. On reload a skipped field keeps its default, so the value survives
            ' the round trip.
            If _Round <> Nothing Then .WriteElementString(NameOf(Round), xmlExportObject(NameOf(Round), _Round))
            If _Title <> Nothing Then .WriteElementString(NameOf(Title), xmlExportObject(NameOf(Title), _Title))
            If _Description <> Nothing Then .WriteElementString(NameOf(Description), xmlExportObject(NameOf(Description), _Description))
            ' Flags are written only when True, as the literal text True; False leaves no element
            ' and comes back as the default False.
            If _Download = True Then .WriteElementString(NameOf(Download), "True")
            If _SeqNo <> Nothing Then .WriteElementString(NameOf(SeqNo), xmlExportObject(NameOf(SeqNo), _SeqNo))
            ' Score is a Single, so any nonzero value such as 0.5 is written and exactly 0 is left
            ' out.
            If _Score <> Nothing Then .WriteElementString(NameOf(Score), xmlExportObject(NameOf(Score), _Score))
            If _Rank <> Nothing Then .WriteElementString(NameOf(Rank), xmlExportObject(NameOf(Rank), _Rank))
            If _UserRank <> Nothing Then .WriteElementString(NameOf(UserRank), xmlExportObject(NameOf(UserRank), _UserRank))
            If _ImageFile <> Nothing Then .WriteElementString(NameOf(ImageFile), xmlExportObject(NameOf(ImageFile), _ImageFile))
            If _HomePath <> Nothing Then .WriteElementString(NameOf(HomePath), xmlExportObject(NameOf(HomePath), _HomePath))
            ' Unlike the RecentComp dates, the Date itself is passed on without an invariant
            ' format string, so xmlExportObject and clsXMLwriter decide its text form.
            If _ImageReceivedDate <> #1/1/1900# Then .WriteElementString(NameOf(ImageReceivedDate), xmlExportObject(NameOf(ImageReceivedDate), _ImageReceivedDate))
            If _HasQualifier = True Then .WriteElementString(NameOf(HasQualifier), "True")
            If _IsAccepted = True Then .WriteElementString(NameOf(IsAccepted), "True")
            If _PhotographerName <> Nothing Then .WriteElementString(NameOf(PhotographerName), xmlExportObject(NameOf(PhotographerName), _PhotographerName))
            If _PhotographerHonours <> Nothing Then .WriteElementString(NameOf(PhotographerHonours), xmlExportObject(NameOf(PhotographerHonours), _PhotographerHonours))
            If _PhotographerMembershipNo <> Nothing Then .WriteElementString(NameOf(PhotographerMembershipNo), xmlExportObject(NameOf(PhotographerMembershipNo), _PhotographerMembershipNo))
            If _PhotographerClub <> Nothing Then .WriteElementString(NameOf(PhotographerClub), xmlExportObject(NameOf(PhotographerClub), _PhotographerClub))
            If _PhotographerFederation <> Nothing Then .WriteElementString(NameOf(PhotographerFederation), xmlExportObject(NameOf(PhotographerFederation), _PhotographerFederation))
            If _PhotographerCountry <> Nothing Then .WriteElementString(NameOf(PhotographerCountry), xmlExportObject(NameOf(PhotographerCountry), _PhotographerCountry))
            If _PhotographerEmail <> Nothing Then .WriteElementString(NameOf(PhotographerEmail), xmlExportObject(NameOf(PhotographerEmail), _PhotographerEmail))
            ' Lets the owner add extra child elements inside TALVALIXEntry. Each must be complete,
            ' because WriteEndElement below closes TALVALIXEntry.
            If writeDataCallback IsNot Nothing Then Me.writeDataCallback(xmlwriter)

            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' The default passes the value through unchanged; an override can convert a value per tag
    ''' before it is written.
    ''' </summary>
    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        xmlExportObject = obj
    End Function

    ''' <summary>
    ''' writeDataCallback is a public field; assign a delegate to add content on every later
    ''' writeData call for this object, or set it to Nothing to stop.
    ''' </summary>
    Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    Public writeDataCallback As writeDataCallbackDelegate

End Class

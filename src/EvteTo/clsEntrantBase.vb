' Holds one competition entrant's personal, fee, payment and status fields, plus lists of media,
' awards and payment requests, and moves them between XML, copies and the current competition's
' rules. Reading goes through setXMLTag, which passes each element value through the overridable
' xmlPropertyValue before parsing it. writeData emits the same element names, skips values still
' at their defaults, and passes values through xmlExportObject. updateFrom and clone copy every
' field and can deep-copy the child lists, re-parenting the copies. Membership, age and
' qualified-name properties are worked out on demand from the global currComp, so they change
' whenever that competition changes.
Option Compare Text
''' <summary>
''' clone and updateFrom cast to clsEntrant, so instances and sources are expected to be of that
''' derived type; a plain clsEntrantBase makes those casts throw InvalidCastException.
''' </summary>
Public Class clsEntrantBase

    ''' <summary>
    ''' These are auto-properties, and the methods below read and assign their backing fields (_ID,
    ''' _LastName and so on) directly. A subclass override of a property is therefore bypassed by
    ''' setXMLTag, writeData and the assignments in updateFrom. Each initial value also serves as
    ''' the "not set" value that writeData compares against.
    ''' </summary>
    Public Overridable Property ID As Int32 = 0
    Public Overridable Property LastName As String = ""
    Public Overridable Property FirstName As String = ""
    Public Overridable Property Title As String = ""
    Public Overridable Property Honours As String = ""
    Public Overridable Property DateOfBirth As Date = #1/1/1900#
    Public Overridable Property Language As String = "EN"
    Public Overridable Property Email As String = ""
    Public Overridable Property Suffix As String = ""
    Public Overridable Property Post As String = ""
    Public Overridable Property Country As String = ""
    Public Overridable Property Phone As String = ""
    Public Overridable Property PSAXnum As String = ""
    Public Overridable Property ResultsEmail As String = ""
    Public Overridable Property ResultsEmailSfx As String = ""
    Public Overridable Property MemberAlias As String = ""
    Public Overridable Property ClubName As String = cLitClubUnknown
    Public Overridable Property IsLocalMember As Boolean = False
    Public Overridable Property MembershipNumber As String = ""
    Public Overridable Property IsPaidUp As Boolean = False
    ''' <summary>
    ''' Filled one entry per DefaultClasses element on reading, and written back as one repeated
    ''' element per entry.
    ''' </summary>
    Public Overridable Property DefaultClasses As New List(Of String)
    Public Overridable Property IsGroupOwner As Boolean = False
    Public Overridable Property IsGroupMember As Boolean = False
    Public Overridable Property RulesCompliance As Boolean = False
    Public Overridable Property FeeCcy As String = ""
    Public Overridable Property Fee As Single = 0
    Public Overridable Property FeePaid As Single = 0
    Public Overridable Property EBUnits As Int32 = 0
    Public Overridable Property FeeFixed As Boolean = False
    Public Overridable Property PaymentMethod As String = "PP"
    Public Overridable Property PPPayment As Single = 0
    Public Overridable Property PPReference As String = ""
    Public Overridable Property PPAccepted As Boolean = False
    Public Overridable Property PPPending As Boolean = False
    Public Overridable Property PaymentRef As String = ""
    Public Overridable Property PrintDisposal As String = "M"
    Public Overridable Property PDIDisposal As String = "D"
    Public Overridable Property IsPackageOwner As Boolean = False
    Public Overridable Property PackageID As Int32 = 0
    Public Overridable Property PackageBC As Int32 = 0
    Public Overridable Property Notes As String = ""
    Public Overridable Property EntrantCreatedBy As String = ""
    Public Overridable Property EntrantCreatedOn As Date = #1/1/1900#
    Public Overridable Property EntrantLastUpdated As Date = #1/1/1900#
    Public Overridable Property EntrantDownloadedOn As Date = #1/1/1900#
    Public Overridable Property CashPaymentDate As Date = #1/1/1900#
    Public Overridable Property AcknowledgedOn As Date = #1/1/1900#
    Public Overridable Property ReminderMessageSentOn As Date = #1/1/1900#
    Public Overridable Property ResultsSentOn As Date = #1/1/1900#
    Public Overridable Property ImageFolderIndex As Int32 = 0
    Public Overridable Property BuysOffer1 As Boolean = False
    Public Overridable Property BuysOffer2 As Boolean = False
    Public Overridable Property BuysOffer3 As Boolean = False
    Public Overridable Property IsInterested As Boolean = False
    Public Overridable Property Website As String = ""
    Public Overridable Property Affiliation As String = ""
    Public Overridable Property ProcessPrints As Boolean = False
    Public Overridable Property Unsubscribe As Boolean = False

    ''' <summary>
    ''' Only the list references are read-only; the contents are mutable, and updateFrom clears and
    ''' refills these same list instances rather than replacing them.
    ''' </summary>
    Public ReadOnly Property MediumList As New List(Of clsMedium)
    Public ReadOnly Property AwardList As New List(Of clsAward)
    Public ReadOnly Property PayPalRequestList As New List(Of clsPayPalRequest)

    ''' <summary>
    ''' Owner object given to the constructor or to clone; it is stored untyped and is not used
    ''' elsewhere in this class.
    ''' </summary>
    Public Property parent As Object


    ''' <summary>
    ''' Optional hook run by writeData just before the Entrant element is closed, so anything it
    ''' writes is nested inside that element after the child records.
    ''' </summary>
    Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)
    Public writeDataCallback As writeDataCallbackDelegate

    ''' <summary>
    ''' Returns Object because no type is declared. Trim drops the separator when a part is empty:
    ''' FirstName "" and LastName "Lee" gives "Lee", not " Lee".
    ''' </summary>
    Public ReadOnly Property ShortName()
        Get
            Return (_FirstName & " " & _LastName).Trim
        End Get
    End Property

    ''' <summary>
    ''' Appends Honours to ShortName and trims again, so an empty Honours adds nothing: "Ann Lee"
    ''' with Honours "" stays "Ann Lee".
    ''' </summary>
    Public ReadOnly Property FullName()
        Get
            Return (ShortName & " " & _Honours).Trim
        End Get
    End Property

    ''' <summary>
    ''' Not trimmed, unlike ShortName: LastName "Lee" with FirstName "" gives "Lee " with a trailing
    ''' space, which still sorts by surname first.
    ''' </summary>
    Public ReadOnly Property SortName As String
        Get
            Return _LastName & " " & _FirstName
        End Get
    End Property

    '-----------------------------------------------------------------------------------------------
    ' add (M) if a Member to a name
    '-----------------------------------------------------------------------------------------------
    Private Function qual() As String
        ' Depends on isMember, and therefore on whichever competition currComp refers to when this
        ' is read.
        Return IIf(isMember, " (M)", "")

    End Function
    Public ReadOnly Property QualFullName As String
        Get
            Return FullName & qual()
        End Get
    End Property
    Public ReadOnly Property QualShortName() As String
        Get
            Return ShortName & qual()
        End Get
    End Property
    Public ReadOnly Property QualSortName() As String
        Get
            Return SortName & qual()
        End Get
    End Property

    '-----------------------------------------------------------------------------------------------
    ' return if entrant is Member
    ' False - is Member if
    '         -> Memebership Number is required (asked) (i.e clsUser has a Memb No) and it is provided
    '         -> membership is provided and verfied i.e. clsUser.IsLocalMember is True
    '         -> membership not asked but detected and confirmed valid
    '         -> is (eligible to be) Members only competition
    ' 25 May 2016
    ' 2 Oct 2019
    '       no one asked whether entrant IsLocalMember
    '       for comp where DetectLocalMember is used
    '       IsLocalMember will be false for all Entrants
    '       for comps where members only is offered
    '       at the moment we can't tell whether they are or not 
    '-----------------------------------------------------------------------------------------------
    Public ReadOnly Property isMember() As Boolean
        Get
            ' Branches are tried in order. With AskMembershipNumber set, a non-empty
            ' MembershipNumber or IsLocalMember is enough. Otherwise IsLocalMember counts if any
            ' of AskMembership, AutoDetectMember or MemberThroughClub is set. Failing both, the
            ' result is the competition's IsMembersOnly flag, so in a members-only competition
            ' every entrant reports as a member.
            With currComp
                Dim ok As Boolean
                If .AskMembershipNumber And
                   (_MembershipNumber <> "" Or _IsLocalMember) Then
                    ok = True
                ElseIf (.AskMembership Or .AutoDetectMember Or .MemberThroughClub) And
                    _IsLocalMember Then
                    ok = True
                Else
                    ok = (currComp.IsMembersOnly)
                End If
                Return ok

            End With

        End Get
    End Property

    ' 20 Mar 2021
    Public ReadOnly Property OverAgeLimit() As Boolean
        Get
            With currComp
                ' An AskAge of 0 means no age limit, so every entrant passes.
                If .AskAge = 0 Then Return True
                ' The cut-off is the date exactly AskAge years before entries close, and <= makes
                ' an entrant born on that very day qualify; one born a day later does not. An
                ' entrant whose date of birth was never set keeps the declared default and passes
                ' unless AskAge is larger than the years since that default.
                Return _DateOfBirth <= .EntriesClose.AddYears(.AskAge * -1)
            End With
        End Get
    End Property

    Public ReadOnly Property getAge() As Integer
        Get
            With currComp
                ' Age in whole years on the entries-close date: one year is taken off when the
                ' birthday has not yet been reached in that year. For example, born on the 15th of
                ' a month, with entries closing on the 14th of the same month thirty years later,
                ' gives 29; closing on the 15th gives 30. And binds tighter than Or, so the day
                ' test applies only when the months are equal.
                If Month(.EntriesClose) < Month(_DateOfBirth) Or
                    Month(.EntriesClose) = Month(_DateOfBirth) And .EntriesClose.Day < _DateOfBirth.Day Then
                    Return Year(.EntriesClose) - Year(_DateOfBirth) - 1
                Else
                    Return Year(.EntriesClose) - Year(_DateOfBirth)
                End If
            End With
        End Get
    End Property

    ' provide string containing all award names
    ' 17 Nov 2015
    Public ReadOnly Property awardString() As String
        Get
            ' Names are joined by single spaces and the trailing space is trimmed; an empty
            ' AwardList gives "".
            Dim result As String = ""
            For Each awd In AwardList
                result &= awd.Name & " "
            Next
            Return result.Trim
        End Get
    End Property
    
    Public Sub New(Optional ByVal parent As Object = Nothing)
        Me.parent = parent
    End Sub

    ' clone this Entrant
    ' 9 Aug 2020
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsEntrant
        ' The copy gets the given parent, and with children True its media, awards and payment
        ' requests are cloned too, each pointing back to the new entrant.
        Dim result As New clsEntrant(parent)
        result.updateFrom(CType(Me, clsEntrant), children)
        Return result
    End Function
    ' update fields from the specified Entrant
    ' required for ADO Entant to PCS_Common Entrant (vice versa) conversion
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        ' Held as Object, so with late binding every property below is read by name at run time;
        ' this includes any overridden getters on the source, while the assignments go straight to
        ' this object's backing fields.
        Dim entrantobj = obj ' for convenience

        _ID = entrantobj.ID
        _LastName = entrantobj.LastName
        _FirstName = entrantobj.FirstName
        _Title = entrantobj.Title
        _Honours = entrantobj.Honours
        _DateOfBirth = entrantobj.DateOfBirth
        _Language = entrantobj.Language
        _Email = entrantobj.Email
        _Suffix = entrantobj.Suffix
        _Post = entrantobj.Post
        _Country = entrantobj.Country
        _Phone = entrantobj.Phone
        _PSAXnum = entrantobj.PSAXnum
        _ResultsEmail = entrantobj.ResultsEmail
        _ResultsEmailSfx = entrantobj.ResultsEmailSfx
        _MemberAlias = entrantobj.MemberAlias
        _ClubName = entrantobj.ClubName
        _IsLocalMember = entrantobj.IsLocalMember
        _MembershipNumber = entrantobj.MembershipNumber
        _IsPaidUp = entrantobj.IsPaidUp
        ' Needs obj to be a clsEntrant, or DirectCast throws. A new list is built so the two
        ' entrants never share one DefaultClasses list.
        _DefaultClasses = New List(Of String)(DirectCast(obj, clsEntrant).DefaultClasses)
        _IsGroupOwner = entrantobj.IsGroupOwner
        _IsGroupMember = entrantobj.IsGroupMember
        _RulesCompliance = entrantobj.RulesCompliance
        _FeeCcy = entrantobj.FeeCcy
        _Fee = entrantobj.Fee
        _FeePaid = entrantobj.FeePaid
        _EBUnits = entrantobj.EBUnits
        _FeeFixed = entrantobj.FeeFixed
        _PaymentMethod = entrantobj.PaymentMethod
        _PPPayment = entrantobj.PPPayment
        _PPReference = entrantobj.PPReference
        _PPAccepted = entrantobj.PPAccepted
        _PPPending = entrantobj.PPPending
        _PaymentRef = entrantobj.PaymentRef
        _PrintDisposal = entrantobj.PrintDisposal
        _PDIDisposal = entrantobj.PDIDisposal
        _IsPackageOwner = entrantobj.IsPackageOwner
        _PackageID = entrantobj.PackageID
        _PackageBC = entrantobj.PackageBC
        _Notes = entrantobj.Notes
        _EntrantCreatedBy = entrantobj.EntrantCreatedBy
        _EntrantCreatedOn = entrantobj.EntrantCreatedOn
        _EntrantLastUpdated = entrantobj.EntrantLastUpdated
        _EntrantDownloadedOn = entrantobj.EntrantDownloadedOn
        _CashPaymentDate = entrantobj.CashPaymentDate
        _AcknowledgedOn = entrantobj.AcknowledgedOn
        _ReminderMessageSentOn = entrantobj.ReminderMessageSentOn
        _ResultsSentOn = entrantobj.ResultsSentOn
        _ImageFolderIndex = entrantobj.ImageFolderIndex
        _BuysOffer1 = entrantobj.BuysOffer1
        _BuysOffer2 = entrantobj.BuysOffer2
        _BuysOffer3 = entrantobj.BuysOffer3
        _IsInterested = entrantobj.IsInterested
        _Website = entrantobj.Website
        _Affiliation = entrantobj.Affiliation
        _ProcessPrints = entrantobj.ProcessPrints
        _Unsubscribe = entrantobj.Unsubscribe

        ' When children is False the existing child lists are left exactly as they were, not
        ' cleared. When True, each list is emptied and refilled with clones parented to this
        ' entrant, and the children flag is passed down so the copy goes as deep as the caller
        ' asked.
        If children Then
            MediumList.Clear()
            For Each mdm As clsMediumBase In entrantobj.MediumList
                MediumList.Add(mdm.clone(Me, children))
            Next
            AwardList.Clear()
            For Each awd As clsAwardBase In entrantobj.AwardList
                AwardList.Add(awd.clone(Me, children))
            Next
            PayPalRequestList.Clear()
            For Each ppr As clsPayPalRequestBase In entrantobj.PayPalRequestList
                PayPalRequestList.Add(ppr.clone(Me, children))
            Next
        End If
        entrantobj = Nothing

    End Sub

    'set entrant properties from XML
    Friend Sub setXMLTag(ByVal tag As String,
                         ByVal value As String,
                         ByVal parms As Dictionary(Of String, String),
                         ByVal debug As Boolean)
        ' The override hook runs before any parsing, so a subclass can rewrite a raw value, for
        ' example reformat a date, before parseDateEx or parseTF sees it.
        Dim obj = xmlPropertyValue(tag, value)
        ' Under Option Compare Text tag matching ignores case, so "title" sets Title. Tags with no
        ' Case, including ID, LastName and FirstName, which writeData puts out as attributes, fall
        ' through and are silently ignored.
        Select Case tag

            Case "Title" : _Title = obj
            Case "Honours" : _Honours = obj
            Case "DateOfBirth" : _DateOfBirth = parseDateEx(obj, False)
            Case "Language" : _Language = obj
            Case "Email" : _Email = obj
            Case "Suffix" : _Suffix = obj
            Case "Post" : _Post = obj
            Case "Country" : _Country = obj
            Case "Phone" : _Phone = obj
            Case "PSAXnum" : _PSAXnum = obj
            Case "ResultsEmail" : _ResultsEmail = obj
            Case "ResultsEmailSfx" : _ResultsEmailSfx = obj
            Case "MemberAlias" : _MemberAlias = obj
            Case "ClubName" : _ClubName = obj
            Case "IsLocalMember" : _IsLocalMember = parseTF(obj)
            Case "MembershipNumber" : _MembershipNumber = obj
            Case "IsPaidUp" : _IsPaidUp = parseTF(obj)
            ' Appends rather than assigns, so reading XML into an entrant that already has default
            ' classes adds to them; each repeated element adds one entry, and duplicates are kept.
            Case "DefaultClasses" : _DefaultClasses.Add(obj)
            Case "IsGroupOwner" : _IsGroupOwner = parseTF(obj)
            Case "IsGroupMember" : _IsGroupMember = parseTF(obj)
            Case "RulesCompliance" : _RulesCompliance = parseTF(obj)
            Case "FeeCcy" : _FeeCcy = obj
            Case "Fee" : _Fee = parseSng(obj)
            Case "FeePaid" : _FeePaid = parseSng(obj)
            Case "EBUnits" : _EBUnits = parseInt(obj)
            Case "FeeFixed" : _FeeFixed = parseTF(obj)
            Case "PaymentMethod" : _PaymentMethod = obj
            Case "PPPayment" : _PPPayment = parseSng(obj)
            Case "PPReference" : _PPReference = obj
            Case "PPAccepted" : _PPAccepted = parseTF(obj)
            Case "PPPending" : _PPPending = parseTF(obj)
            Case "PaymentRef" : _PaymentRef = obj
            Case "PrintDisposal" : _PrintDisposal = obj
            Case "PDIDisposal" : _PDIDisposal = obj
            Case "IsPackageOwner" : _IsPackageOwner = parseTF(obj)
            Case "PackageID" : _PackageID = parseInt(obj)
            Case "PackageBC" : _PackageBC = parseInt(obj)
            Case "Notes" : _Notes = obj
            Case "EntrantCreatedBy" : _EntrantCreatedBy = obj
            Case "EntrantCreatedOn" : _EntrantCreatedOn = parseDateEx(obj, False)
            Case "EntrantLastUpdated" : _EntrantLastUpdated = parseDateEx(obj, False)
            Case "EntrantDownloadedOn" : _EntrantDownloadedOn = parseDateEx(obj, False)
            Case "CashPaymentDate" : _CashPaymentDate = parseDateEx(obj, False)
            Case "AcknowledgedOn" : _AcknowledgedOn = parseDateEx(obj, False)
            Case "ReminderMessageSentOn" : _ReminderMessageSentOn = parseDateEx(obj, False)
            Case "ResultsSentOn" : _ResultsSentOn = parseDateEx(obj, False)
            Case "ImageFolderIndex" : _ImageFolderIndex = parseInt(obj)
            Case "BuysOffer1" : _BuysOffer1 = parseTF(obj)
            Case "BuysOffer2" : _BuysOffer2 = parseTF(obj)
            Case "BuysOffer3" : _BuysOffer3 = parseTF(obj)
            Case "IsInterested" : _IsInterested = parseTF(obj)
            Case "Website" : _Website = obj
            Case "Affiliation" : _Affiliation = obj
            Case "ProcessPrints" : _ProcessPrints = parseTF(obj)
            Case "Unsubscribe" : _Unsubscribe = parseTF(obj)
        End Select
    End Sub
    ' callback when new entrant session started
    Public Overridable Sub newXMLsection(ByVal cls As Object, ByVal parent As Object)
        ' nothing is required here, available to Developer

    End Sub
    ' callback when new entrant session ended
    Public Overridable Sub endXMLsection(ByVal cls As Object, ByVal parent As Object)
        ' Every entrant section that finishes reading is added to the global EntrantList; reading
        ' the same data twice adds the entrant twice.
        EntrantList.Add(cls)
    End Sub

    ' interpret property value for an entrant
    ' returns modified value if required, sub-classes can override
    Public Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        ' Default returns the value unchanged; value is ByRef, so an override can also change the
        ' caller's string.
        Return value

    End Function
    ' write entrant to database as a single record
    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        ' Each call writes a single Entrant element and ends the document, so one call per file,
        ' or per append, is expected.
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub
    ' write entrant data to database using passed xml writer object
    Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        ' start of entrant
        With xmlwriter
            ' Attributes must be written right after WriteStartElement and before any child
            ' element, which is why ID, LastName and FirstName come first.
            .WriteStartElement("Entrant")

            ' entrant mainline data
            If _ID <> 0 Then .WriteAttributeString("ID", xmlExportObject("ID", _ID))
            ' LastName and FirstName are always written, even when empty, unlike the optional
            ' elements that follow.
            .WriteAttributeString("LastName", xmlExportObject("LastName", _LastName))
            .WriteAttributeString("FirstName", xmlExportObject("FirstName", _FirstName))
            If _Title <> "" Then .WriteElementString("Title", xmlExportObject("Title", _Title))
            If _Honours <> "" Then .WriteElementString("Honours", xmlExportObject("Honours", _Honours))
            ' Defaults are never written, and a missing element leaves the property at its
            ' declared default on reading. Each skip value here (1/1/1900, "EN", "PP", "M", "D",
            ' cLitClubUnknown, 0, False) must stay equal to its property's initial value, or the
            ' value read back will change. Under Option Compare Text these tests ignore case, so
            ' "en" is not written and reads back as "EN".
            If _DateOfBirth <> #1/1/1900# Then .WriteElementString("DateOfBirth", xmlExportObject("DateOfBirth", _DateOfBirth.ToString("d-MM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)))
            If _Language <> "EN" Then .WriteElementString("Language", xmlExportObject("Language", _Language))
            If _Email <> "" Then .WriteElementString("Email", xmlExportObject("Email", _Email))
            If _Suffix <> "" Then .WriteElementString("Suffix", xmlExportObject("Suffix", _Suffix))
            If _Post <> "" Then .WriteElementString("Post", xmlExportObject("Post", _Post))
            If _Country <> "" Then .WriteElementString("Country", xmlExportObject("Country", _Country))
            If _Phone <> "" Then .WriteElementString("Phone", xmlExportObject("Phone", _Phone))
            If _PSAXnum <> "" Then .WriteElementString("PSAXnum", xmlExportObject("PSAXnum", _PSAXnum))
            If _ResultsEmail <> "" Then .WriteElementString("ResultsEmail", xmlExportObject("ResultsEmail", _ResultsEmail))
            If _ResultsEmailSfx <> "" Then .WriteElementString("ResultsEmailSfx", xmlExportObject("ResultsEmailSfx", _ResultsEmailSfx))
            If _MemberAlias <> "" Then .WriteElementString("MemberAlias", xmlExportObject("MemberAlias", _MemberAlias))
            If _ClubName <> cLitClubUnknown Then .WriteElementString("ClubName", xmlExportObject("ClubName", _ClubName))
            ' True booleans are written as the literal "True" without going through
            ' xmlExportObject, and False ones are left out, so reading falls back to the declared
            ' False.
            If _IsLocalMember Then .WriteElementString("IsLocalMember", "True")
            If _MembershipNumber <> "" Then .WriteElementString("MembershipNumber", xmlExportObject("MembershipNumber", _MembershipNumber))
            If _IsPaidUp Then .WriteElementString("IsPaidUp", "True")
            ' One element per class, each with the same tag, matching the append in setXMLTag.
            For Each dc In _DefaultClasses
                .WriteElementString("DefaultClasses", xmlExportObject("DefaultClasses", dc))
            Next
            If _IsGroupOwner Then .WriteElementString("IsGroupOwner", "True")
            If _IsGroupMember Then .WriteElementString("IsGroupMember", "True")
            If _RulesCompliance Then .WriteElementString("RulesCompliance", "True")
            If _FeeCcy <> "" Then .WriteElementString("FeeCcy", xmlExportObject("FeeCcy", _FeeCcy))
            ' Numbers are compared with 0, the declared default, so a zero fee is omitted and
            ' reads back as 0.
            If _Fee <> 0 Then .WriteElementString("Fee", xmlExportObject("Fee", _Fee))
            If _FeePaid <> 0 Then .WriteElementString("FeePaid", xmlExportObject("FeePaid", _FeePaid))
            If _EBUnits <> 0 Then .WriteElementString("EBUnits", xmlExportObject("EBUnits", _EBUnits))
            If _FeeFixed Then .WriteElementString("FeeFixed", "True")
            If _PaymentMethod <> "PP" Then .WriteElementString("PaymentMethod", xmlExportObject("PaymentMethod", _PaymentMethod))
            If _PPPayment <> 0 Then .WriteElementString("PPPayment", xmlExportObject("PPPayment", _PPPayment))
            If _PPReference <> "" Then .WriteElementString("PPReference", xmlExportObject("PPReference", _PPReference))
            If _PPAccepted Then .WriteElementString("PPAccepted", "True")
            If _PPPending Then .WriteElementString("PPPending", "True")
            If _PaymentRef <> "" Then .WriteElementString("PaymentRef", xmlExportObject("PaymentRef", _PaymentRef))
            If _PrintDisposal <> "M" Then .WriteElementString("PrintDisposal", xmlExportObject("PrintDisposal", _PrintDisposal))
            If _PDIDisposal <> "D" Then .WriteElementString("PDIDisposal", xmlExportObject("PDIDisposal", _PDIDisposal))
            If _IsPackageOwner Then .WriteElementString("IsPackageOwner", "True")
            If _PackageID <> 0 Then .WriteElementString("PackageID", xmlExportObject("PackageID", _PackageID))
            If _PackageBC <> 0 Then .WriteElementString("PackageBC", xmlExportObject("PackageBC", _PackageBC))
            If _Notes <> "" Then .WriteElementString("Notes", xmlExportObject("Notes", _Notes))
            If _EntrantCreatedBy <> "" Then .WriteElementString("EntrantCreatedBy", xmlExportObject("EntrantCreatedBy", _EntrantCreatedBy))
            ' Dates use the invariant culture with an unpadded day, so the fifth of March begins
            ' "5-03-", and the text does not depend on the machine's regional settings.
            If _EntrantCreatedOn <> #1/1/1900# Then .WriteElementString("EntrantCreatedOn", xmlExportObject("EntrantCreatedOn", _EntrantCreatedOn.ToString("d-MM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)))
            If _EntrantLastUpdated <> #1/1/1900# Then .WriteElementString("EntrantLastUpdated", xmlExportObject("EntrantLastUpdated", _EntrantLastUpdated.ToString("d-MM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)))
            If _EntrantDownloadedOn <> #1/1/1900# Then .WriteElementString("EntrantDownloadedOn", xmlExportObject("EntrantDownloadedOn", _EntrantDownloadedOn.ToString("d-MM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)))
            If _CashPaymentDate <> #1/1/1900# Then .WriteElementString("CashPaymentDate", xmlExportObject("CashPaymentDate", _CashPaymentDate.ToString("d-MM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)))
            If _AcknowledgedOn <> #1/1/1900# Then .WriteElementString("AcknowledgedOn", xmlExportObject("AcknowledgedOn", _AcknowledgedOn.ToString("d-MM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)))
            If _ReminderMessageSentOn <> #1/1/1900# Then .WriteElementString("ReminderMessageSentOn", xmlExportObject("ReminderMessageSentOn", _ReminderMessageSentOn.ToString("d-MM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)))
            If _ResultsSentOn <> #1/1/1900# Then .WriteElementString("ResultsSentOn", xmlExportObject("ResultsSentOn", _ResultsSentOn.ToString("d-MM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)))
            If _ImageFolderIndex <> 0 Then .WriteElementString("ImageFolderIndex", xmlExportObject("ImageFolderIndex", _ImageFolderIndex))
            If _BuysOffer1 Then .WriteElementString("BuysOffer1", "True")
            If _BuysOffer2 Then .WriteElementString("BuysOffer2", "True")
            If _BuysOffer3 Then .WriteElementString("BuysOffer3", "True")
            If _IsInterested Then .WriteElementString("IsInterested", "True")
            If _Website <> "" Then .WriteElementString("Website", xmlExportObject("Website", _Website))
            If _Affiliation <> "" Then .WriteElementString("Affiliation", xmlExportObject("Affiliation", _Affiliation))
            If _ProcessPrints Then .WriteElementString("ProcessPrints", "True")
            If _Unsubscribe Then .WriteElementString("Unsubscribe", "True")

            ' entrant media data
            For Each mdm In _MediumList
                ' Children are written after all scalar elements, each as its own nested record
                ' inside this Entrant.
                mdm.writeData(xmlwriter)
            Next

            ' entrant awards data
            For Each awd In _AwardList
                awd.writeData(xmlwriter)

            Next

            ' entrant PayPal Requests data
            For Each ppr In _PayPalRequestList
                ppr.writeData(xmlwriter)
            Next

            ' The callback is a public field and may be left unset, hence the Nothing check.
            If writeDataCallback IsNot Nothing Then
                ' allow developer opportunity to write out
                ' custom properties etc
                writeDataCallback(xmlwriter)
            End If

            ' Closes the element opened at the top of this method; anything written after this
            ' goes outside the Entrant record.
            .WriteEndElement() ' entrant

        End With

    End Sub
    ' convert Entrant object to correct form for export
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        ' Default passes values through unchanged; a subclass can override it to transform output
        ' for a given tag.
        Return obj
    End Function

    '-----------------------------------------------------------------------------------------------
    ' find medium entry content EntrantEntry for a medium
    ' 1. find existing content for a medium
    ' 2. create new content for medium
    '-----------------------------------------------------------------------------------------------
    Friend Function findMedium(ByVal mName As String) As clsMedium
        ' Returns the first medium whose name matches, ignoring case under Option Compare Text, or
        ' Nothing when there is none; it never creates one.
        Return MediumList.Find(Function(m) m.Name = mName)
    End Function
    ''' <summary>
    ''' Find-or-create. sComp defaults to currComp and is used only when a new medium has to be
    ''' created.
    ''' </summary>
    Friend Function getMedium(ByVal mName As String, Optional ByVal sComp As clsCompetition = Nothing) As clsMedium
        If sComp Is Nothing Then sComp = currComp

        Dim mdm = findMedium(mName)
        If mdm Is Nothing Then
            ' create new
            mdm = New clsMedium(Me)
            mdm.Name = mName
            ' The competition must define a medium with this name, because its IsPrint, IsBoth and
            ' PDIreqd flags are copied into the new entry. A medium that already exists is
            ' returned as it is, and its flags are not refreshed.
            Dim scompMedium = sComp.findMedium(mName)
            mdm.IsPrint = scompMedium.IsPrint
            mdm.IsBoth = scompMedium.IsBoth
            mdm.PDIreqd = scompMedium.PDIreqd
            MediumList.Add(mdm)
        End If

        Return mdm
    End Function

    Friend Sub removeMedium(ByVal med As clsMedium)
        ' List.Remove drops the first matching instance and does nothing if the medium is not in
        ' the list.
        MediumList.Remove(med)
    End Sub

    '-----------------------------------------------------------------------------------------------
    ' find entry class to which class and medium (name) resolves
    '-----------------------------------------------------------------------------------------------
    Friend Function findEntryClass(ByVal compClass As clsClass) As clsClass
        ' Lookup only: returns Nothing when the entrant has no medium of that name, and creates
        ' nothing.
        Dim mdm = findMedium(compClass.medium.Name)
        If mdm Is Nothing Then Return Nothing
        Return mdm.findClass(compClass.Name)
    End Function

    Friend Function getEntryClass(ByVal compClass As clsClass) As clsClass
        ' Unlike findEntryClass, this creates the entrant's medium when it is missing, always from
        ' currComp. It then copies IsPrint from the class's own medium on every call, overwriting
        ' whatever the medium had before.
        Dim mdm = getMedium(compClass.medium.Name)
        mdm.IsPrint = compClass.medium.IsPrint
        Return mdm.getClass(compClass.Name)
    End Function

End Class

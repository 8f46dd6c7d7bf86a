' Catalogues every exportable field of the open competition by table, and answers every question
' about a field through one getter per field, chosen by a one-letter code. SetFieldDictionary
' records print mode, empties the nine dictionaries and calls setFields, which registers each
' field key with its getter as a locateField delegate. getElemDictionary then finds a table's
' dictionary, fieldExists and toShow test a field, and callers invoke the delegate with N for
' name, V for value, F for storage format, P for placeholder, T for show code, H for header and,
' in some getters, X for a sample or description. Getters that read currComp or currClass ignore
' source; the others read members of the source object by late binding, and switch a clsEntry to
' its entrant for entrant data. Most V answers pass through getFieldValue, which blanks zero
' numbers and a sentinel date and writes booleans with the texts last set through trueValue and
' falseValue.
Option Compare Text
Imports EvteTo.XMLDefinitions
Imports EvteTo.modMain
Imports EvteTo.modUniversalExport

Partial Module modSupportedFields

    ''' <summary>
    ''' Six comma-separated dummy parts, five address lines then a country, returned as the "P"
    ''' placeholder by the address getters. getAddress replaces each ", " with a carriage return in
    ''' print mode, which yields six separate lines instead of one.
    ''' </summary>
    Private Const addressPlaceholder As String = "Line 1, Line 2, Line 3, Line 4, Line 5, Country"

    ' define the dictionaries being used to identify properties in the currently opened database
    Friend competitionFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Club/School table, reached through getElemDictionary with "Club/School" or "S". Like every
    ''' dictionary in this group, it compares keys with OrdinalIgnoreCase, so "clubname" finds
    ''' "ClubName". It stays empty until SetFieldDictionary runs setFields.
    ''' </summary>
    Friend clubFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Package table, reached with "Package" or "P". It shares most personal-detail getters with
    ''' the group and entrant tables.
    ''' </summary>
    Friend packageFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Group table, reached with "Group" or "G". Its getters read the group object passed as
    ''' source.
    ''' </summary>
    Friend groupFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Entrant table, reached with "Entrant" or "E". This is the largest dictionary after the
    ''' competition one.
    ''' </summary>
    Friend entrantFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Medium table, reached with "Medium" or "M". It holds the medium name and per-medium counts
    ''' only.
    ''' </summary>
    Friend mediumFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Class table, reached with "Class" or "C". It holds the class name and per-class counts.
    ''' </summary>
    Friend classFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Entry table, reached with "Entry" or "Y". Many of its keys reuse entrant getters, which
    ''' redirect a clsEntry source to its entrant.
    ''' </summary>
    Friend entryFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Awarded table, reached with "Awarded" or "A". Note that "A" here is a table code, unrelated
    ''' to the "A" show flag that toShow accepts.
    ''' </summary>
    Friend awardedFields As New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' Print mode, written only by SetFieldDictionary. toShow and getAddress read it at call time,
    ''' so changing mode needs a new SetFieldDictionary call rather than a rebuild of the getters.
    ''' </summary>
    Private _forPrint As Boolean = False
    ''' <summary>
    ''' Line separator picked by SetFieldDictionary: a carriage return when printing, a comma
    ''' otherwise.
    ''' </summary>
    Private _addressSep As String = ","
    ''' <summary>
    ''' Write-only. It sets the text that getFieldValue writes for a true "BO" value, and the text
    ''' that boolean getters return as a true placeholder. Getters read the field when called, so
    ''' assign it before producing output; SetFieldDictionary does not reset it.
    ''' </summary>
    Public WriteOnly Property trueValue As String
        Set(value As String)
            _trueValue = value
        End Set
    End Property

    ''' <summary>
    ''' Counterpart of trueValue for false booleans and for false placeholders. It is also never
    ''' reset by SetFieldDictionary.
    ''' </summary>
    Public WriteOnly Property falseValue As String
        Set(value As String)
            _falseValue = value
        End Set
    End Property

    ''' <summary>
    ''' Default texts used until the write-only properties are assigned. With these defaults, a true
    ''' IsExhibition exports as "True" and a false one as "False".
    ''' </summary>
    Private _trueValue As String = "True"
    Private _falseValue As String = "False"

    ''' <summary>
    ''' Resolves a table name or its one-letter code to the matching dictionary. Option Compare Text
    ''' lets "entrant" or "e" match as well. The competition table has only its full name, with no
    ''' letter.
    ''' </summary>
    Friend Function getElemDictionary(type As String) As Dictionary(Of String, locateField)
        Select Case type
            Case "Competition"
                Return competitionFields
            ' "S" is the Club/School code; the "C" code belongs to the class table, not the club
            ' table.
            Case "Club/School", "S"
                Return clubFields
            Case "Package", "P"
                Return packageFields
            Case "Group", "G"
                Return groupFields
            Case "Entrant", "E"
                Return entrantFields
            Case "Medium", "M"
                Return mediumFields
            Case "Class", "C"
                Return classFields
            Case "Entry", "Y"
                Return entryFields
            Case "Awarded", "A"
                Return awardedFields
            ' Unknown names return Nothing. fieldExists dereferences the dictionary, so passing it
            ' this Nothing throws NullReferenceException.
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' True only for keys added by setFields. The dictionary's OrdinalIgnoreCase comparer makes the
    ''' test case-insensitive. Keys are the registration names, which for a few fields differ from
    ''' the getter's "N" answer, so always test with the key.
    ''' </summary>
    Friend Function fieldExists(fld As String, dict As Dictionary(Of String, locateField)) As Boolean
        Return dict.ContainsKey(fld)
    End Function

    ''' <summary>
    ''' Decides whether a field belongs in the current output from its "T" show code. The first
    ''' letter of the code is a group, and a second letter "P" marks it as printable. The default
    ''' flag "A" accepts every group.
    ''' </summary>
    Friend Function toShow(lf As locateField, Optional flag As String = "A") As Boolean
        ' Only the first character of flag counts, so "Entrant" behaves as "E". An empty flag
        ' makes Substring throw ArgumentOutOfRangeException.
        Dim type As String = flag.Substring(0, 1)
        ' Invokes the getter through the delegate with "T" and no source. Every getter's "T"
        ' branch returns a constant, so no record is needed. The answer converts implicitly to a
        ' one- or two-letter code such as "X", "E", "EP" or "AP".
        Dim show As String = lf("T", Nothing)
        ' In print mode only two-letter codes ending in "P" pass: "EP" goes on, while "E" or "X"
        ' returns False at once. The Length test comes first so that Substring(1, 1) never runs on
        ' a one-letter code.
        If _forPrint Then
            If show.Length = 1 OrElse show.Substring(1, 1) <> "P" Then
                Return False
            End If
        End If
        ' Trace: code "EP" with flag "E" is True, with flag "C" is False, and with flag "A" is
        ' True. Code "AP" is True only under a flag starting with "A". Code "X" is True under "X"
        ' or "A", but never in print mode.
        Dim showFlag As String = show.Substring(0, 1)
        Return type = "A" OrElse showFlag = type
    End Function

    ''' <summary>
    ''' Prepares the catalogues for one output mode. Call it before any lookup, and again whenever
    ''' print mode changes. Clearing comes before refilling because Dictionary.Add throws
    ''' ArgumentException on an existing key, so a second setFields on filled dictionaries would
    ''' fail at its first Add.
    ''' </summary>
    Friend Sub SetFieldDictionary(forPrint As Boolean)
        ' Stored before refilling, but the getters never see it during registration; toShow and
        ' getAddress consult it later, when they are called.
        _forPrint = forPrint
#Disable Warning BC42016 ' Conversion from 'String' to 'Char' is not allowed. Did you intend to use "c"?
        ' A carriage return when printing, a comma otherwise.
        If _forPrint Then _addressSep = vbCr Else _addressSep = ","

#Enable Warning BC42016 ' Conversion from 'String' to 'Char' is not allowed. Did you intend to use "c"?

        ' All nine dictionaries are emptied, even those a caller may not use, so none keeps
        ' entries from an earlier mode.
        competitionFields.Clear()
        clubFields.Clear()
        packageFields.Clear()
        groupFields.Clear()
        entrantFields.Clear()
        mediumFields.Clear()
        classFields.Clear()
        entryFields.Clear()
        awardedFields.Clear()

        ' Refills every dictionary in the fixed order written in setFields.
        setFields()

    End Sub

    ''' <summary>
    ''' Turns a raw member value into export text according to a two-letter format code. v is an
    ''' Object, so the comparisons below are late-bound and work for any type that supports them.
    ''' Codes without a branch, such as "ST", "EM", "CO" and "LI", fall through to ToString.
    ''' </summary>
    Private Function getFieldValue(v As Object, type As String) As String
        Select Case type
            ' Dates compare against a sentinel date, which stands for "no date" and exports as "".
            ' Any other date exports in the current culture's short-date form, for example
            ' day/month/year under a UK culture.
            Case "DA"
                ' IIf evaluates both arguments, so Format runs even for the sentinel date; only
                ' the result is discarded.
                Return CStr(IIf(v = #1/1/1900#, "", Format(v, "d")))

            ' Zero is exported as empty: 0 gives "", 42 gives "42" and -3 gives "-3".
            Case "IN"
                If v <> 0 Then
                    Return v.ToString
                Else
                    Return ""
                End If

            ' Decimal values also blank at zero.
            Case "SI"
                If v = 0 Then
                    Return ""
                End If
                ' Any other number gets two decimals: 12.5 gives "12.50" and 7 gives "7.00", with
                ' the culture's decimal separator.
                Return Format(v, "0.00")
            ' CBool accepts a Boolean, a number (any non-zero is true) or boolean text. The output
            ' is whichever of _trueValue or _falseValue is current, which is "True" or "False" by
            ' default.
            Case "BO"
                Return CStr(IIf(CBool(v), _trueValue, _falseValue))

            ' ToString on a Nothing value throws NullReferenceException, so members routed here
            ' must be set.
            Case Else
                Return v.ToString
        End Select

    End Function

  ''' <summary>
  ''' Registers every field key with its getter. Each key must be unique within its dictionary,
  ''' because Add throws on a duplicate. The same getter may sit in several dictionaries, as
  ''' getEntrantCount does in four, which is why most getters read a late-bound source instead of a
  ''' fixed object. Keys usually equal the getter's "N" answer, with the exceptions noted below.
  ''' </summary>
  Private Sub setFields()
    ' The competition group: almost all of these read currComp and ignore source, so the open
    ' competition must be set before any "V" call.
    competitionFields.Add("CompName", AddressOf getCompName)
    competitionFields.Add("CompDisplayName", AddressOf getCompDisplayName)
    competitionFields.Add("CompTitle", AddressOf getCompTitle)
    competitionFields.Add("IsExhibition", AddressOf getIsExhibition)
    competitionFields.Add("Settings", AddressOf getSettings)
    competitionFields.Add("CompFilePath", AddressOf getCompFilePath)
    competitionFields.Add("ImageFolder", AddressOf getImageFolder)
    competitionFields.Add("Organiser", AddressOf getOrganiser)
    ' This key contains a space. The getter answers "Address" for "N", so code that rebuilds keys
    ' from "N" answers will not find this entry.
    competitionFields.Add("Organiser Address", AddressOf getCompAddress)
    competitionFields.Add("HomeCountry", AddressOf getHomeCountry)
    competitionFields.Add("QueryEmail", AddressOf getQueryEmail)
    competitionFields.Add("Judge", AddressOf getJudge)
    competitionFields.Add("CompDate", AddressOf getCompDate)
    competitionFields.Add("Year", AddressOf getYear)
    competitionFields.Add("EntriesOpen", AddressOf getEntriesOpen)
    competitionFields.Add("EntriesClose", AddressOf getEntriesClose)
    competitionFields.Add("TimeZone", AddressOf getTimeZone)
    competitionFields.Add("ClubWebLogo", AddressOf getClubWebLogo)
    competitionFields.Add("ShowLogo", AddressOf getShowLogo)
    competitionFields.Add("Description", AddressOf getDescription)
    competitionFields.Add("Description_de", AddressOf getDescription_de)
    competitionFields.Add("Description_es", AddressOf getDescription_es)
    competitionFields.Add("Description_fr", AddressOf getDescription_fr)
    competitionFields.Add("Description_it", AddressOf getDescription_it)
    competitionFields.Add("IsMembersOnly", AddressOf getIsMembersOnly)
    competitionFields.Add("IsInterclub", AddressOf getIsInterclub)
    competitionFields.Add("InterclubMinPgrs", AddressOf getInterclubMinPgrs)
    competitionFields.Add("InterclubMaxPgrs", AddressOf getInterclubMaxPgrs)
    competitionFields.Add("InterclubEntries", AddressOf getInterclubEntries)
    competitionFields.Add("InterclubCanSetSeq", AddressOf getInterclubCanSetSeq)
    competitionFields.Add("IgnoreClub", AddressOf getIgnoreClub)
    competitionFields.Add("ProjectorResolutionX", AddressOf getProjectorResolutionX)
    competitionFields.Add("ProjectorResolutionY", AddressOf getProjectorResolutionY)
    competitionFields.Add("DefaultOversizeAction", AddressOf getDefaultOversizeAction)
    competitionFields.Add("IDSequence", AddressOf getIDSequence)
    competitionFields.Add("MaxClasses", AddressOf getMaxClasses)
    competitionFields.Add("MaxEntries", AddressOf getMaxEntries)
    ' The PCS entries hold account details of the entry service. Their "V" values come from
    ' currComp, except the URL, which is computed.
    competitionFields.Add("PCSEntryFTPUserID", AddressOf getPCSEntryFTPUserID)
    competitionFields.Add("PCSEntryFTPPassword", AddressOf getPCSEntryFTPPassword)
    competitionFields.Add("PCSEntryURL", AddressOf getPCSEntryURL)
    competitionFields.Add("PCSEntryDirectory", AddressOf getPCSEntryDirectory)
    competitionFields.Add("PCSEntryResizePage", AddressOf getPCSEntryResizePage)
    competitionFields.Add("WebTestMode", AddressOf getWebTestMode)
    competitionFields.Add("ClubFTPAddress", AddressOf getClubFTPAddress)
    competitionFields.Add("ClubFTPUserID", AddressOf getClubFTPUserID)
    competitionFields.Add("ClubFTPPassword", AddressOf getClubFTPPassword)
    competitionFields.Add("AskAddress", AddressOf getAskAddress)
    competitionFields.Add("AskMembership", AddressOf getAskMembership)
    competitionFields.Add("AutoDetectMember", AddressOf getAutoDetectMember)
    competitionFields.Add("AskMembershipNumber", AddressOf getAskMembershipNumber)
    competitionFields.Add("MemberNoNumeric", AddressOf getMemberNoNumeric)
    competitionFields.Add("AskAge", AddressOf getAskAge)
    competitionFields.Add("AskClub", AddressOf getAskClub)
    competitionFields.Add("ClubListOnly", AddressOf getClubListOnly)
    competitionFields.Add("MemberThroughClub", AddressOf getMemberThroughClub)
    competitionFields.Add("AllowOnCD", AddressOf getAllowOnCD)
    competitionFields.Add("HoldPrints", AddressOf getHoldPrints)
    competitionFields.Add("DestroyPrints", AddressOf getDestroyPrints)
    competitionFields.Add("InterestText", AddressOf getInterestText)
    competitionFields.Add("InterestText_de", AddressOf getInterestText_de)
    competitionFields.Add("InterestText_fr", AddressOf getInterestText_fr)
    competitionFields.Add("InterestText_it", AddressOf getInterestText_it)
    competitionFields.Add("InterestText_es", AddressOf getInterestText_es)
    competitionFields.Add("Offer1Text", AddressOf getOffer1Text)
    competitionFields.Add("Offer1Text_de", AddressOf getOffer1Text_de)
    competitionFields.Add("Offer1Text_fr", AddressOf getOffer1Text_fr)
    competitionFields.Add("Offer1Text_it", AddressOf getOffer1Text_it)
    competitionFields.Add("Offer1Text_es", AddressOf getOffer1Text_es)
    competitionFields.Add("Offer2Text", AddressOf getOffer2Text)
    competitionFields.Add("Offer2Text_de", AddressOf getOffer2Text_de)
    competitionFields.Add("Offer2Text_fr", AddressOf getOffer2Text_fr)
    competitionFields.Add("Offer2Text_it", AddressOf getOffer2Text_it)
    competitionFields.Add("Offer2Text_es", AddressOf getOffer2Text_es)
    competitionFields.Add("Offer3Text", AddressOf getOffer3Text)
    competitionFields.Add("Offer3Text_de", AddressOf getOffer3Text_de)
    competitionFields.Add("Offer3Text_fr", AddressOf getOffer3Text_fr)
    competitionFields.Add("Offer3Text_it", AddressOf getOffer3Text_it)
    competitionFields.Add("Offer3Text_es", AddressOf getOffer3Text_es)
    competitionFields.Add("GroupFeeThreshold", AddressOf getGroupFeeThreshold)
    competitionFields.Add("GroupFeeDiscount", AddressOf getGroupFeeDiscount)
    competitionFields.Add("GroupExcludeMember", AddressOf getGroupExcludeMember)
    competitionFields.Add("Theme", AddressOf getTheme)
    competitionFields.Add("MaxHonours", AddressOf getMaxHonours)
    competitionFields.Add("MaxTextLength", AddressOf getMaxTextLength)
    competitionFields.Add("PayByPayPal", AddressOf getPayByPayPal)
    competitionFields.Add("PayByCash", AddressOf getPayByCash)
    competitionFields.Add("PayByOther", AddressOf getPayByOther)
    competitionFields.Add("PPAccount", AddressOf getPPAccount)
    competitionFields.Add("PPReceiver", AddressOf getPPReceiver)
    ' LastWritten to ListSinceLast form a block of competition-state flags and dates.
    competitionFields.Add("LastWritten", AddressOf getLastWritten)
    competitionFields.Add("EntriesFinalised", AddressOf getEntriesFinalised)
    competitionFields.Add("ScoresFinalised", AddressOf getScoresFinalised)
    competitionFields.Add("CCYSymbols", AddressOf getCCYSymbols)
    competitionFields.Add("CCYCodes", AddressOf getCCYCodes)
    ' Among the review fields, ReviewIntent, ReviewComments and ReviewMaxScore read currClass
    ' rather than currComp, so a class must be current when their values are read.
    competitionFields.Add("ReviewInstructions", AddressOf getReviewInstructions)
    competitionFields.Add("ReviewIntent", AddressOf getReviewIntent)
    competitionFields.Add("ReviewComments", AddressOf getReviewComments)
    competitionFields.Add("ReviewDynamic", AddressOf getReviewDynamic)
    competitionFields.Add("ReviewMaxScore", AddressOf getReviewMaxScore)
    competitionFields.Add("UKasRegions", AddressOf getUKasRegions)
    competitionFields.Add("HomeCountryFirst", AddressOf getHomeCountryFirst)
    competitionFields.Add("LastCashReport", AddressOf getLastCashReport)
    competitionFields.Add("PrevCashReport", AddressOf getPrevCashReport)
    competitionFields.Add("MemberWebService", AddressOf getMemberWebService)
    competitionFields.Add("MaxFileNameLength", AddressOf getMaxFileNameLength)
    competitionFields.Add("IsSchool", AddressOf getIsSchool)
    competitionFields.Add("LastDownload", AddressOf getLastDownload)
    competitionFields.Add("ThisDownload", AddressOf getThisDownload)
    competitionFields.Add("LastEntrantSummary", AddressOf getLastEntrantSummary)
    competitionFields.Add("ListSinceLast", AddressOf getListSinceLast)
    ' The chairman and contact fields all slice the single "|"-delimited text held in
    ' currComp.Chairman or currComp.Contact.
    competitionFields.Add("ChairmanSalut", AddressOf getChairmanSalut)
    competitionFields.Add("ChairmanFirstName", AddressOf getChairmanFirstName)
    competitionFields.Add("ChairmanLastName", AddressOf getChairmanLastName)
    competitionFields.Add("ContactSalut", AddressOf getContactSalut)
    competitionFields.Add("ContactFirstName", AddressOf getContactFirstName)
    competitionFields.Add("ContactLastName", AddressOf getContactLastName)
    ' The key "ContactLastPhone" is served by getContactPhone, whose "N" answer is "ContactPhone".
    competitionFields.Add("ContactLastPhone", AddressOf getContactPhone)
    competitionFields.Add("ExpirationWarningSent", AddressOf getExpirationWarningSent)
    ' Unlike the settings above, these counts read members of the source object, so a competition
    ' lookup of them needs a source that has those members.
    competitionFields.Add("EntrantCount", AddressOf getEntrantCount)
    competitionFields.Add("AcceptanceCount", AddressOf getAcceptanceCount)
    competitionFields.Add("EntryCount", AddressOf getEntryCount)
    competitionFields.Add("MailBackCount", AddressOf getMailBackCount)
    competitionFields.Add("DestroyCount", AddressOf getDestroyCount)
    competitionFields.Add("HoldCount", AddressOf getHoldCount)
    competitionFields.Add("ForwardCount", AddressOf getForwardCount)
    ' Today and Now read neither currComp nor source; they report the clock at the moment of the
    ' call.
    competitionFields.Add("Today", AddressOf getToday)
    competitionFields.Add("Now", AddressOf getNow)

    ' Club/School fields, read from the club object passed as source. The count and total getters
    ' are shared with the entrant, medium and class tables.
    clubFields.Add("ClubName", AddressOf getClubName)
    ' getClubCode answers "Code" for "N" and reads source.Code.
    clubFields.Add("ClubCode", AddressOf getClubCode)
    clubFields.Add("Country", AddressOf getCountry)
    ' getEntrantCount is the same getter used in the competition table; here it reads the club's
    ' own EntrantCount.
    clubFields.Add("EntrantCount", AddressOf getEntrantCount)
    ' MediaCount is served by getMediaCount, which answers "MedalCount" for "N" and reads the
    ' MedalCount member.
    clubFields.Add("MediaCount", AddressOf getMediaCount)
    clubFields.Add("ClassCount", AddressOf getClassCount)
    clubFields.Add("EntryCount", AddressOf getEntryCount)
    clubFields.Add("AcceptanceCount", AddressOf getAcceptanceCount)
    clubFields.Add("MedalCount", AddressOf getMedalCount)
    clubFields.Add("CommendedCount", AddressOf getCommendedCount)
    clubFields.Add("AwardCount", AddressOf getAwardCount)
    clubFields.Add("TotalScore", AddressOf getTotalScore)
    clubFields.Add("TotalPoints", AddressOf getTotalPoints)

    ' Package fields. Personal details use the shared name and address getters; package-only data
    ' comes from getPackets, getIsGroup and the package date and disposal-count getters.
    packageFields.Add("ID", AddressOf getID)
    packageFields.Add("LastName", AddressOf getLastName)
    packageFields.Add("FirstName", AddressOf getFirstName)
    ' Post is the raw "|"-delimited address text; Address and Address1 to Address5 below are
    ' derived from it.
    packageFields.Add("Post", AddressOf getPost)
    packageFields.Add("Country", AddressOf getCountry)
    packageFields.Add("Email", AddressOf getEmail)
    packageFields.Add("Suffix", AddressOf getSuffix)
    packageFields.Add("Phone", AddressOf getPhone)
    packageFields.Add("Honours", AddressOf getHonours)
    packageFields.Add("Packets", AddressOf getPackets)
    packageFields.Add("IsGroup", AddressOf getIsGroup)
    packageFields.Add("Notes", AddressOf getNotes)
    packageFields.Add("DateReceived", AddressOf getDateReceived)
    packageFields.Add("DateReturned", AddressOf getDateReturned)
    packageFields.Add("DateLastUpdated", AddressOf getDateLastUpdated)
    packageFields.Add("ShortName", AddressOf getShortName)
    packageFields.Add("FullName", AddressOf getFullName)
    ' Address gives the whole formatted address from post and country; Address1 to Address5 split
    ' single lines out of post.
    packageFields.Add("Address", AddressOf getAddress)
    packageFields.Add("Address1", AddressOf getAddress1)
    packageFields.Add("Address2", AddressOf getAddress2)
    packageFields.Add("Address3", AddressOf getAddress3)
    packageFields.Add("Address4", AddressOf getAddress4)
    packageFields.Add("Address5", AddressOf getAddress5)
    ' Club reads the club name of the package's owner, or "" when the package has no owner.
    packageFields.Add("Club", AddressOf getPackageClub)
    packageFields.Add("AcceptanceCount", AddressOf getAcceptanceCount)
    packageFields.Add("EntryCount", AddressOf getEntryCount)
    packageFields.Add("EntrantCount", AddressOf getEntrantCount)
    packageFields.Add("MailBackCount", AddressOf getMailBackCount)
    packageFields.Add("DestroyCount", AddressOf getDestroyCount)
    packageFields.Add("HoldCount", AddressOf getHoldCount)
    packageFields.Add("ForwardCount", AddressOf getForwardCount)

    ' Group fields: the same personal-detail getters as packages, plus fee and payment getters
    ' shared with entrants.
    groupFields.Add("LastName", AddressOf getLastName)
    groupFields.Add("FirstName", AddressOf getFirstName)
    groupFields.Add("Post", AddressOf getPost)
    groupFields.Add("Country", AddressOf getCountry)
    groupFields.Add("Email", AddressOf getEmail)
    groupFields.Add("Suffix", AddressOf getSuffix)
    groupFields.Add("Phone", AddressOf getPhone)
    groupFields.Add("Honours", AddressOf getHonours)
    groupFields.Add("ShortName", AddressOf getShortName)
    groupFields.Add("FullName", AddressOf getFullName)
    groupFields.Add("Address", AddressOf getAddress)
    groupFields.Add("Address1", AddressOf getAddress1)
    groupFields.Add("Address2", AddressOf getAddress2)
    groupFields.Add("Address3", AddressOf getAddress3)
    groupFields.Add("Address4", AddressOf getAddress4)
    groupFields.Add("Address5", AddressOf getAddress5)
    groupFields.Add("AcceptanceCount", AddressOf getAcceptanceCount)
    groupFields.Add("EntryCount", AddressOf getEntryCount)
    groupFields.Add("EntrantCount", AddressOf getEntrantCount)
    ' The fee block reads fee and payment members directly from the group object.
    groupFields.Add("FeeCcy", AddressOf getFeeCcy)
    groupFields.Add("Fee", AddressOf getFee)
    groupFields.Add("FeePaid", AddressOf getFeePaid)
    groupFields.Add("FeeFixed", AddressOf getFeeFixed)
    groupFields.Add("PaymentMethod", AddressOf getPaymentMethod)
    groupFields.Add("PPPayment", AddressOf getPPPayment)
    groupFields.Add("PPReference", AddressOf getPPReference)
    groupFields.Add("PPAccepted", AddressOf getPPAccepted)
    groupFields.Add("PPPending", AddressOf getPPPending)
    groupFields.Add("PrintDisposal", AddressOf getPrintDisposal)
    groupFields.Add("PDIDisposal", AddressOf getPDIDisposal)

    ' Entrant fields. When a clsEntry is passed, the shared getters switch to its entrant, so the
    ' same keys also serve the entry table.
    entrantFields.Add("ID", AddressOf getID)
    entrantFields.Add("LastName", AddressOf getLastName)
    entrantFields.Add("FirstName", AddressOf getFirstName)
    ' ShortName, FullName and SortName are read from the object as stored; nothing here builds
    ' them from FirstName and LastName.
    entrantFields.Add("ShortName", AddressOf getShortName)
    entrantFields.Add("FullName", AddressOf getFullName)
    entrantFields.Add("SortName", AddressOf getSortName)
    entrantFields.Add("Honours", AddressOf getHonours)
    entrantFields.Add("DateOfBirth", AddressOf getDateOfBirth)
    entrantFields.Add("Language", AddressOf getLanguage)
    entrantFields.Add("Email", AddressOf getEmail)
    entrantFields.Add("Suffix", AddressOf getSuffix)
    entrantFields.Add("Post", AddressOf getPost)
    entrantFields.Add("Country", AddressOf getCountry)
    entrantFields.Add("Address", AddressOf getAddress)
    entrantFields.Add("Address1", AddressOf getAddress1)
    entrantFields.Add("Address2", AddressOf getAddress2)
    entrantFields.Add("Address3", AddressOf getAddress3)
    entrantFields.Add("Address4", AddressOf getAddress4)
    entrantFields.Add("Address5", AddressOf getAddress5)
    entrantFields.Add("Phone", AddressOf getPhone)
    ' ResultsEmail and its suffix are plain text, unlike Email, whose format code is "EM".
    entrantFields.Add("ResultsEmail", AddressOf getResultsEmail)
    entrantFields.Add("ResultsEmailSfx", AddressOf getResultsEmailSfx)
    entrantFields.Add("MemberAlias", AddressOf getMemberAlias)
    ' ClubName blanks the stored club name "None".
    entrantFields.Add("ClubName", AddressOf getClubName)
    entrantFields.Add("IsLocalMember", AddressOf getIsLocalMember)
    entrantFields.Add("MembershipNumber", AddressOf getMembershipNumber)
    entrantFields.Add("IsPaidUp", AddressOf getIsPaidUp)
    ' DefaultClasses uses the "LI" format, which getFieldValue turns into text with ToString.
    entrantFields.Add("DefaultClasses", AddressOf getDefaultClasses)
    entrantFields.Add("IsGroupOwner", AddressOf getIsGroupOwner)
    entrantFields.Add("IsGroupMember", AddressOf getIsGroupMember)
    entrantFields.Add("FeeCcy", AddressOf getFeeCcy)
    entrantFields.Add("Fee", AddressOf getFee)
    entrantFields.Add("FeePaid", AddressOf getFeePaid)
    entrantFields.Add("FeeFixed", AddressOf getFeeFixed)
    entrantFields.Add("PaymentMethod", AddressOf getPaymentMethod)
    entrantFields.Add("PPPayment", AddressOf getPPPayment)
    entrantFields.Add("PPReference", AddressOf getPPReference)
    entrantFields.Add("PPAccepted", AddressOf getPPAccepted)
    entrantFields.Add("PPPending", AddressOf getPPPending)
    entrantFields.Add("PrintDisposal", AddressOf getPrintDisposal)
    entrantFields.Add("PDIDisposal", AddressOf getPDIDisposal)
    entrantFields.Add("IsPackageOwner", AddressOf getIsPackageOwner)
    entrantFields.Add("PackageID", AddressOf getPackageID)
    entrantFields.Add("Notes", AddressOf getNotes)
    entrantFields.Add("EntrantCreatedBy", AddressOf getEntrantCreatedBy)
    entrantFields.Add("EntrantCreatedOn", AddressOf getEntrantCreatedOn)
    entrantFields.Add("EntrantLastUpdated", AddressOf getEntrantLastUpdated)
    entrantFields.Add("EntrantDownloadedOn", AddressOf getEntrantDownloadedOn)
    entrantFields.Add("InLastDownload", AddressOf getInLastDownload)
    entrantFields.Add("CashPaymentDate", AddressOf getCashPaymentDate)
    entrantFields.Add("AcknowledgedOn", AddressOf getAcknowledgedOn)
    entrantFields.Add("ReminderMessageSentOn", AddressOf getReminderMessageSentOn)
    entrantFields.Add("ResultsSentOn", AddressOf getResultsSentOn)
    ' ImageFolderIndex is an integer, so an index of 0 exports as "".
    entrantFields.Add("ImageFolderIndex", AddressOf getImageFolderIndex)
    entrantFields.Add("BuysOffer1", AddressOf getBuysOffer1)
    entrantFields.Add("BuysOffer2", AddressOf getBuysOffer2)
    entrantFields.Add("BuysOffer3", AddressOf getBuysOffer3)
    entrantFields.Add("IsInterested", AddressOf getIsInterested)
    entrantFields.Add("Website", AddressOf getWebsite)
    entrantFields.Add("Affiliation", AddressOf getAffiliation)
    entrantFields.Add("ProcessPrints", AddressOf getProcessPrints)
    ' MediaCount again maps to getMediaCount, which reads MedalCount.
    entrantFields.Add("MediaCount", AddressOf getMediaCount)
    entrantFields.Add("ClassCount", AddressOf getClassCount)
    entrantFields.Add("EntryCount", AddressOf getEntryCount)
    entrantFields.Add("AcceptanceCount", AddressOf getAcceptanceCount)
    entrantFields.Add("MedalCount", AddressOf getMedalCount)
    entrantFields.Add("CommendedCount", AddressOf getCommendedCount)
    ' EntrantAwards returns awardstring without getFieldValue; EntrantAwardsList further down
    ' reads the same member through getFieldValue.
    entrantFields.Add("EntrantAwards", AddressOf getEntrantAwards)
    entrantFields.Add("AwardCount", AddressOf getAwardCount)
    entrantFields.Add("TotalScore", AddressOf getTotalScore)
    entrantFields.Add("TotalPoints", AddressOf getTotalPoints)
    ' The Has flags are booleans exported through trueValue and falseValue.
    entrantFields.Add("HasPrints", AddressOf getHasPrints)
    entrantFields.Add("HasPDI", AddressOf getHasPDI)
    entrantFields.Add("HasAcceptance", AddressOf getHasAcceptance)
    entrantFields.Add("HasAward", AddressOf getHasAward)
    entrantFields.Add("HasMedal", AddressOf getHasMedal)
    entrantFields.Add("HasRibbon", AddressOf getHasRibbon)
    entrantFields.Add("HasCommended", AddressOf getHasCommended)
    ' EntrantAwardsList reads the awardstring member as "ST".
    entrantFields.Add("EntrantAwardsList", AddressOf getEntrantAwardsList)

    ' Medium fields: the name plus counts read from the medium object.
    mediumFields.Add("MediumName", AddressOf getMediumName)
    mediumFields.Add("ClassCount", AddressOf getClassCount)
    mediumFields.Add("EntryCount", AddressOf getEntryCount)
    mediumFields.Add("AcceptanceCount", AddressOf getAcceptanceCount)
    mediumFields.Add("MedalCount", AddressOf getMedalCount)
    mediumFields.Add("CommendedCount", AddressOf getCommendedCount)
    mediumFields.Add("AwardCount", AddressOf getAwardCount)
    mediumFields.Add("TotalScore", AddressOf getTotalScore)
    mediumFields.Add("TotalPoints", AddressOf getTotalPoints)

    ' Class fields: the name plus counts read from the class object.
    classFields.Add("ClassName", AddressOf getClassName)
    classFields.Add("EntryCount", AddressOf getEntryCount)
    classFields.Add("AcceptanceCount", AddressOf getAcceptanceCount)
    classFields.Add("MedalCount", AddressOf getMedalCount)
    classFields.Add("CommendedCount", AddressOf getCommendedCount)
    classFields.Add("AwardCount", AddressOf getAwardCount)
    classFields.Add("TotalScore", AddressOf getTotalScore)
    classFields.Add("TotalPoints", AddressOf getTotalPoints)

    ' Entry fields. EntryID reads the entry's own ID, while ID in the package and entrant tables
    ' comes from getID.
    entryFields.Add("EntryID", AddressOf getEntryID)
    ' EntrantID reads source.EntrantID directly, with no redirect.
    entryFields.Add("EntrantID", AddressOf getEntrantID)
    entryFields.Add("LastName", AddressOf getLastName)
    entryFields.Add("FirstName", AddressOf getFirstName)
    entryFields.Add("ShortName", AddressOf getShortName)
    entryFields.Add("FullName", AddressOf getFullName)
    entryFields.Add("Honours", AddressOf getHonours)
    ' Round to SeqNo are the entry's own members, read without a redirect.
    entryFields.Add("Round", AddressOf getRound)
    entryFields.Add("MediumName", AddressOf getMediumName)
    entryFields.Add("ClassName", AddressOf getClassName)
    ' ImageTitle and Text both read source.Text.
    entryFields.Add("ImageTitle", AddressOf getImageTitle)
    entryFields.Add("Text", AddressOf getText)
    entryFields.Add("TextIsTitle", AddressOf getTextIsTitle)
    ' SeqNo is an integer field, so a sequence number of 0 exports as "".
    entryFields.Add("SeqNo", AddressOf getSeqNo)
    entryFields.Add("HasQualifier", AddressOf getHasQualifier)
    entryFields.Add("ImageFileName", AddressOf getImageFileName)
    entryFields.Add("ImageHomePath", AddressOf getImageHomePath)
    entryFields.Add("Fingerprint", AddressOf getFingerprint)
    entryFields.Add("ImageReceivedDate", AddressOf getImageReceivedDate)
    entryFields.Add("IsAccepted", AddressOf getIsAccepted)
    entryFields.Add("PreSelected", AddressOf getPreSelected)
    entryFields.Add("InterclubEntrant", AddressOf getInterclubEntrant)
    entryFields.Add("Technique", AddressOf getTechnique)
    entryFields.Add("Narrative", AddressOf getNarrative)
    entryFields.Add("Genre", AddressOf getGenre)
    entryFields.Add("NewImage", AddressOf getNewImage)
    entryFields.Add("UpdatedOn", AddressOf getUpdatedOn)
    ' Score uses the "SI" format: two decimals, and "" for zero.
    entryFields.Add("Score", AddressOf getScore)
    entryFields.Add("Awards", AddressOf getAwards)
    ' The HasAwards key is served by getHasAwards, which answers "HasAward" for "N".
    entryFields.Add("HasAwards", AddressOf getHasAwards)
    entryFields.Add("Points", AddressOf getPoints)
    entryFields.Add("Rank", AddressOf getRank)
    ' The JudgesScores key maps to getJScoreStr, which reads jscorestr.
    entryFields.Add("JudgesScores", AddressOf getJScoreStr)
    entryFields.Add("WasHeldBack", AddressOf getWasHeldBack)
    ' From here on, the entry table reuses entrant getters, so for a clsEntry source they report
    ' the linked entrant's data.
    entryFields.Add("DateOfBirth", AddressOf getDateOfBirth)
    entryFields.Add("PackageID", AddressOf getPackageID)
    entryFields.Add("Email", AddressOf getEmail)
    entryFields.Add("Post", AddressOf getPost)
    entryFields.Add("Country", AddressOf getCountry)
    entryFields.Add("Address", AddressOf getAddress)
    entryFields.Add("Phone", AddressOf getPhone)
    entryFields.Add("ClubName", AddressOf getClubName)
    entryFields.Add("IsLocalMember", AddressOf getIsLocalMember)
    entryFields.Add("MembershipNumber", AddressOf getMembershipNumber)
    entryFields.Add("IsPaidUp", AddressOf getIsPaidUp)

    ' Awarded table: one row per award (clsAwarded), with the winner's names and, for an entry's
    ' award, its medium, class and title.
    awardedFields.Add("Awards", AddressOf getAwards)
    ' Name getters redirect only clsEntry sources, so an awarded object is read directly.
    awardedFields.Add("LastName", AddressOf getLastName)
    awardedFields.Add("FirstName", AddressOf getFirstName)
    awardedFields.Add("ShortName", AddressOf getShortName)
    awardedFields.Add("FullName", AddressOf getFullName)
    awardedFields.Add("SortName", AddressOf getSortName)
    awardedFields.Add("Honours", AddressOf getHonours)
    awardedFields.Add("MediumName", AddressOf getMediumName)
    awardedFields.Add("ClassName", AddressOf getClassName)
    awardedFields.Add("ImageTitle", AddressOf getImageTitle)

  End Sub

#Region "Private methods - CompetitionDataFields_array"
    ''' <summary>
    ''' Only the "V" branch reads live data, and it returns currComp.Name without getFieldValue, so
    ''' the name is exported exactly as stored, with no formatting.
    ''' </summary>
    Private Function getCompName(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getCompName = "CompName"
            Case "V" : getCompName = currComp.Name
            Case "F" : getCompName = "ST"
            Case "P" : getCompName = "Comp Name"
            ' "AP": accepted only under a flag starting with "A", and kept in print mode.
            Case "T" : getCompName = "AP"
            Case "H" : getCompName = "Name"
            Case Else : getCompName = ""
        End Select
    End Function
    ''' <summary>
    ''' The title's "V" passes through getFieldValue as "ST", so it is ToString of currComp.Title.
    ''' </summary>
    Private Function getCompTitle(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getCompTitle = "CompTitle"
            Case "V" : getCompTitle = getFieldValue(currComp.Title, "ST")
            Case "F" : getCompTitle = "ST"
            Case "P" : getCompTitle = "Title"
            Case "T" : getCompTitle = "AP"
            Case "H" : getCompTitle = "Title"
            Case Else : getCompTitle = ""
        End Select
    End Function
    ''' <summary>
    ''' Delegates every code to getCompTitle, and falls back to getCompName only when the title
    ''' getter returns "". For "V" this gives the title, or the name when the title is blank. For
    ''' "N" it gives "CompTitle", and for "H" it gives "Title", because the title getter is never
    ''' empty for those codes.
    ''' </summary>
    Private Function getCompDisplayName(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' getCompTitle has no "X" branch, so for "X" sTitle is "" and getCompName's own "" is
        ' returned.
        Dim sTitle As String = getCompTitle(type, source)
        If sTitle = "" Then
            getCompDisplayName = getCompName(type, source)
        Else
            getCompDisplayName = sTitle
        End If
    End Function
    ''' <summary>
    ''' Boolean setting, exported as the current true or false text.
    ''' </summary>
    Private Function getIsExhibition(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getIsExhibition = "IsExhibition"
            Case "V" : getIsExhibition = getFieldValue(currComp.IsExhibition, "BO")
            Case "F" : getIsExhibition = "BO"
            ' The placeholder is read from _trueValue at call time, so it follows the last
            ' trueValue assignment.
            Case "P" : getIsExhibition = _trueValue
            ' "X": accepted only under flag "X" or "A", and never in print mode.
            Case "T" : getIsExhibition = "X"
            Case "H" : getIsExhibition = "Is Exhibition"
            Case Else : getIsExhibition = ""
        End Select
    End Function
    ''' <summary>
    ''' Settings is exported as ToString of currComp.Settings, whatever type that member has.
    ''' </summary>
    Private Function getSettings(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getSettings = "Settings"
            Case "V" : getSettings = getFieldValue(currComp.Settings, "ST")
            Case "F" : getSettings = "ST"
            Case "P" : getSettings = "Settings"
            Case "T" : getSettings = "X"
            Case "H" : getSettings = "Settings"
            Case Else : getSettings = ""
        End Select
    End Function
    ''' <summary>
    ''' Exported as stored text through the "ST" branch of getFieldValue.
    ''' </summary>
    Private Function getCompFilePath(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getCompFilePath = "CompFilePath"
            Case "V" : getCompFilePath = getFieldValue(currComp.CompFilePath, "ST")
            Case "F" : getCompFilePath = "ST"
            Case "P" : getCompFilePath = "CompFilePath"
            Case "T" : getCompFilePath = "X"
            Case "H" : getCompFilePath = "Comp File Path"
            Case Else : getCompFilePath = ""
        End Select
    End Function
    ''' <summary>
    ''' Exported as stored text, with header "Image Folder".
    ''' </summary>
    Private Function getImageFolder(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getImageFolder = "ImageFolder"
            Case "V" : getImageFolder = getFieldValue(currComp.ImageFolder, "ST")
            Case "F" : getImageFolder = "ST"
            Case "P" : getImageFolder = "ImageFolder"
            Case "T" : getImageFolder = "X"
            Case "H" : getImageFolder = "Image Folder"
            Case Else : getImageFolder = ""
        End Select
    End Function
    ''' <summary>
    ''' Alongside the usual codes, this getter answers "X" with the live organiser text, not a fixed
    ''' sample.
    ''' </summary>
    Private Function getOrganiser(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getOrganiser = "Organiser"
            Case "V" : getOrganiser = getFieldValue(currComp.Organiser, "ST")
            Case "F" : getOrganiser = "ST"
            Case "P" : getOrganiser = "Organiser"
            ' "E": accepted under flags starting with "E" or "A", and dropped in print mode.
            Case "T" : getOrganiser = "E"
            Case "X" : getOrganiser = currComp.Organiser
            Case "H" : getOrganiser = "Organiser"
            Case Else : getOrganiser = ""
        End Select
    End Function
    ''' <summary>
    ''' For "V", this builds a formatted address from the competition's address and home country,
    ''' not the raw Address member.
    ''' </summary>
    Private Function getCompAddress(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getCompAddress = "Address"
            ' Both parts are first turned to text with "ST", then passed to makeFullAddress with
            ' 5, vbCrLf and True; the result of makeFullAddress is what gets exported.
            Case "V" : getCompAddress = makeFullAddress(getFieldValue(currComp.Address, "ST"), getFieldValue(currComp.HomeCountry, "ST"), 5, vbCrLf, True)
            Case "F" : getCompAddress = "ST"
            ' Unlike getAddress, this placeholder keeps its commas in print mode.
            Case "P" : getCompAddress = addressPlaceholder
            Case "T" : getCompAddress = "AP"
            ' "X" gives a description of the columns, not a value.
            Case "X" : getCompAddress = "Columns with address lines"
            Case "H" : getCompAddress = "Address"
            Case Else : getCompAddress = ""
        End Select
    End Function
    ''' <summary>
    ''' Home country as stored text; "X" returns the live currComp.HomeCountry as well.
    ''' </summary>
    Private Function getHomeCountry(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getHomeCountry = "HomeCountry"
            Case "V" : getHomeCountry = getFieldValue(currComp.HomeCountry, "ST")
            Case "F" : getHomeCountry = "ST"
            Case "P" : getHomeCountry = "HomeCountry"
            Case "T" : getHomeCountry = "E"
            Case "X" : getHomeCountry = currComp.HomeCountry
            Case "H" : getHomeCountry = "Home Country"
            Case Else : getHomeCountry = ""
        End Select
    End Function
    ''' <summary>
    ''' "EM" has no branch in getFieldValue, so the address is exported via ToString.
    ''' </summary>
    Private Function getQueryEmail(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getQueryEmail = "QueryEmail"
            Case "V" : getQueryEmail = getFieldValue(currComp.QueryEmail, "EM")
            Case "F" : getQueryEmail = "EM"
            Case "P" : getQueryEmail = "QueryEmail"
            ' "A": accepted only under a flag starting with "A", and never printed.
            Case "T" : getQueryEmail = "A"
            Case "H" : getQueryEmail = "Query Email"
            Case Else : getQueryEmail = ""
        End Select
    End Function
    ''' <summary>
    ''' The key is "Judge", but the value comes from currComp.JudgeName.
    ''' </summary>
    Private Function getJudge(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getJudge = "Judge"
            Case "V" : getJudge = getFieldValue(currComp.JudgeName, "ST")
            Case "F" : getJudge = "ST"
            Case "P" : getJudge = "Judge"
            ' "C": accepted under flags starting with "C" or "A", and not printed.
            Case "T" : getJudge = "C"
            Case "H" : getJudge = "Judge"
            Case Else : getJudge = ""
        End Select
    End Function
    ''' <summary>
    ''' A date field: getFieldValue blanks the sentinel date and otherwise gives the culture's short
    ''' date.
    ''' </summary>
    Private Function getCompDate(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getCompDate = "CompDate"
            Case "V" : getCompDate = getFieldValue(currComp.CompDate, "DA")
            Case "F" : getCompDate = "DA"
            Case "P" : getCompDate = "17-Jun-2014"
            Case "T" : getCompDate = "AP"
            ' "X" gives today's date via Today.ToString, which includes a midnight time part.
            Case "X" : getCompDate = Today.ToString
            Case "H" : getCompDate = "Comp Date"
            Case Else : getCompDate = ""
        End Select
    End Function
    ''' <summary>
    ''' Opening date of entries, formatted like CompDate.
    ''' </summary>
    Private Function getEntriesOpen(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getEntriesOpen = "EntriesOpen"
            Case "V" : getEntriesOpen = getFieldValue(currComp.EntriesOpen, "DA")
            Case "F" : getEntriesOpen = "DA"
            Case "P" : getEntriesOpen = "17-Jun-2014"
            Case "T" : getEntriesOpen = "AP"
            Case "X" : getEntriesOpen = Today.ToString
            Case "H" : getEntriesOpen = "Entries Open"
            Case Else : getEntriesOpen = ""
        End Select
    End Function
    ''' <summary>
    ''' Closing date of entries; "X" returns the current date and time from Now.
    ''' </summary>
    Private Function getEntriesClose(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getEntriesClose = "EntriesClose"
            Case "V" : getEntriesClose = getFieldValue(currComp.EntriesClose, "DA")
            Case "F" : getEntriesClose = "DA"
            Case "P" : getEntriesClose = "17-Jun-2014"
            Case "T" : getEntriesClose = "AP"
            Case "X" : getEntriesClose = Now.ToString
            Case "X" : getEntriesClose = currComp.EntriesClose.ToString
            Case "H" : getEntriesClose = "Entries Close"
            Case Else : getEntriesClose = ""
        End Select
    End Function
    ''' <summary>
    ''' "V" returns currComp.Year without getFieldValue, so no zero blanking or formatting applies.
    ''' </summary>
    Private Function getYear(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getYear = "Year"
            Case "V" : getYear = currComp.Year
            Case "F" : getYear = "ST"
            ' The placeholder is the current calendar year as text.
            Case "P" : getYear = CStr(Now.Year)
            Case "T" : getYear = "AP"
            Case "X" : getYear = Now.Year.ToString
            Case "H" : getYear = "Year"
            Case Else : getYear = ""
        End Select
    End Function
    ''' <summary>
    ''' Time zone text from currComp.TimeZone, exported through the "ST" format.
    ''' </summary>
    Private Function getTimeZone(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getTimeZone = "TimeZone"
            Case "V" : getTimeZone = getFieldValue(currComp.TimeZone, "ST")
            Case "F" : getTimeZone = "ST"
            Case "P" : getTimeZone = getTimeZone(System.TimeZoneInfo.Local.Id, Nothing)
            Case "T" : getTimeZone = "A"
            Case "H" : getTimeZone = "Time Zone"
            Case Else : getTimeZone = ""
        End Select
    End Function
    ''' <summary>
    ''' The logo entries hold file paths as text, and "X" gives a sample path.
    ''' </summary>
    Private Function getClubWebLogo(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getClubWebLogo = "ClubWebLogo"
            Case "V" : getClubWebLogo = getFieldValue(currComp.ClubWebLogo, "ST")
            Case "F" : getClubWebLogo = "ST"
            Case "P" : getClubWebLogo = "ClubWebLogo"
            Case "T" : getClubWebLogo = "X"
            Case "X" : getClubWebLogo = "C:\documents\100pxlogo.png"
            Case "H" : getClubWebLogo = "Club Web Logo"
            Case Else : getClubWebLogo = ""
        End Select
    End Function
    ''' <summary>
    ''' Same pattern as ClubWebLogo, reading currComp.ShowLogo.
    ''' </summary>
    Private Function getShowLogo(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getShowLogo = "ShowLogo"
            Case "V" : getShowLogo = getFieldValue(currComp.ShowLogo, "ST")
            Case "F" : getShowLogo = "ST"
            Case "P" : getShowLogo = "ShowLogo"
            Case "T" : getShowLogo = "X"
            Case "X" : getShowLogo = "C:\documents\300pxlogo.png"
            Case "H" : getShowLogo = "Show Logo"
            Case Else : getShowLogo = ""
        End Select
    End Function
    ''' <summary>
    ''' "X" explains that the value may be either text or a file name.
    ''' </summary>
    Private Function getDescription(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getDescription = "Description"
            Case "V" : getDescription = getFieldValue(currComp.Description, "ST")
            Case "F" : getDescription = "ST"
            Case "P" : getDescription = "Description"
            Case "T" : getDescription = "A"
            Case "X" : getDescription = "English description or html file name"
            Case "H" : getDescription = "Description"
            Case Else : getDescription = ""
        End Select
    End Function
    ''' <summary>
    ''' The four language variants of the description differ from the base field in their "T" code,
    ''' "X" here against "A" on the base.
    ''' </summary>
    Private Function getDescription_de(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getDescription_de = "Description_de"
            Case "V" : getDescription_de = getFieldValue(currComp.Description_de, "ST")
            Case "F" : getDescription_de = "ST"
            Case "P" : getDescription_de = "Description_de"
            Case "T" : getDescription_de = "X"
            Case "X" : getDescription_de = "German description or html file name"
            Case "H" : getDescription_de = "Description _de"
            Case Else : getDescription_de = ""
        End Select
    End Function
    ''' <summary>
    ''' Spanish variant, same pattern as the German one.
    ''' </summary>
    Private Function getDescription_es(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getDescription_es = "Description_es"
            Case "V" : getDescription_es = getFieldValue(currComp.Description_es, "ST")
            Case "F" : getDescription_es = "ST"
            Case "P" : getDescription_es = "Description_es"
            Case "T" : getDescription_es = "X"
            Case "X" : getDescription_es = "Spanish description or html file name"
            Case "H" : getDescription_es = "Description _es"
            Case Else : getDescription_es = ""
        End Select
    End Function
    ''' <summary>
    ''' French variant.
    ''' </summary>
    Private Function getDescription_fr(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getDescription_fr = "Description_fr"
            Case "V" : getDescription_fr = getFieldValue(currComp.Description_fr, "ST")
            Case "F" : getDescription_fr = "ST"
            Case "P" : getDescription_fr = "Description_fr"
            Case "T" : getDescription_fr = "X"
            Case "X" : getDescription_fr = "French description or html file name"
            Case "H" : getDescription_fr = "Description _fr"
            Case Else : getDescription_fr = ""
        End Select
    End Function
    ''' <summary>
    ''' Italian variant.
    ''' </summary>
    Private Function getDescription_it(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getDescription_it = "Description_it"
            Case "V" : getDescription_it = getFieldValue(currComp.Description_it, "ST")
            Case "F" : getDescription_it = "ST"
            Case "P" : getDescription_it = "Description_it"
            Case "T" : getDescription_it = "X"
            Case "X" : getDescription_it = "Italian description or html file name"
            Case "H" : getDescription_it = "Description _it"
            Case Else : getDescription_it = ""
        End Select
    End Function
    ''' <summary>
    ''' "A" code: shown only for flags starting with "A", and never printed.
    ''' </summary>
    Private Function getIsMembersOnly(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getIsMembersOnly = "IsMembersOnly"
            Case "V" : getIsMembersOnly = getFieldValue(currComp.IsMembersOnly, "BO")
            Case "F" : getIsMembersOnly = "BO"
            Case "P" : getIsMembersOnly = _falseValue
            Case "T" : getIsMembersOnly = "A"
            Case "H" : getIsMembersOnly = "Is Members Only"
            Case Else : getIsMembersOnly = ""
        End Select
    End Function
    ''' <summary>
    ''' "C" code places this flag in the "C" group for toShow.
    ''' </summary>
    Private Function getIsInterclub(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getIsInterclub = "IsInterclub"
            Case "V" : getIsInterclub = getFieldValue(currComp.IsInterclub, "BO")
            Case "F" : getIsInterclub = "BO"
            Case "P" : getIsInterclub = _trueValue
            Case "T" : getIsInterclub = "C"
            Case "H" : getIsInterclub = "Is Interclub"
            Case Else : getIsInterclub = ""
        End Select
    End Function
    ''' <summary>
    ''' Integer count, so a minimum of 0 exports as "".
    ''' </summary>
    Private Function getInterclubMinPgrs(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getInterclubMinPgrs = "InterclubMinPgrs"
            Case "V" : getInterclubMinPgrs = getFieldValue(currComp.InterclubMinPgrs, "IN")
            Case "F" : getInterclubMinPgrs = "IN"
            ' The placeholder for integer fields is the fixed text "9999", used across this
            ' module.
            Case "P" : getInterclubMinPgrs = "9999"
            Case "T" : getInterclubMinPgrs = "C"
            Case "X" : getInterclubMinPgrs = "Minimum number of photographers in an interclub competition"
            Case "H" : getInterclubMinPgrs = "Interclub Min Pgrs"
            Case Else : getInterclubMinPgrs = ""
        End Select
    End Function
    ''' <summary>
    ''' Same pattern as the minimum, reading InterclubMaxPgrs.
    ''' </summary>
    Private Function getInterclubMaxPgrs(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getInterclubMaxPgrs = "InterclubMaxPgrs"
            Case "V" : getInterclubMaxPgrs = getFieldValue(currComp.InterclubMaxPgrs, "IN")
            Case "F" : getInterclubMaxPgrs = "IN"
            Case "P" : getInterclubMaxPgrs = "9999"
            Case "T" : getInterclubMaxPgrs = "C"
            Case "X" : getInterclubMaxPgrs = "Maximum number of photographers in an interclub competition"
            Case "H" : getInterclubMaxPgrs = "Interclub Max Pgrs"
            Case Else : getInterclubMaxPgrs = ""
        End Select
    End Function
    ''' <summary>
    ''' Integer entry allowance for interclub competitions; 0 exports as "".
    ''' </summary>
    Private Function getInterclubEntries(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getInterclubEntries = "InterclubEntries"
            Case "V" : getInterclubEntries = getFieldValue(currComp.InterclubEntries, "IN")
            Case "F" : getInterclubEntries = "IN"
            Case "P" : getInterclubEntries = "9999"
            Case "T" : getInterclubEntries = "C"
            Case "X" : getInterclubEntries = "Number of entries in an interclub competition"
            Case "H" : getInterclubEntries = "Interclub Entries"
            Case Else : getInterclubEntries = ""
        End Select
    End Function
#End Region  '#Private methods - CompetitionDataFields_array

#Region "Private Fields"
#End Region


    '*************************************************************************************************************
    '   Add Interclub Can Set Seq
    '*************************************************************************************************************
    Private Function getInterclubCanSetSeq(type As String, Optional source As Object = Nothing) As String

        ' Boolean interclub option read from currComp; each branch returns at once.
        Select Case type
            Case "N"   'To return the field name
                Return "InterclubCanSetSeq"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.InterclubCanSetSeq, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                Return _falseValue       'Note: This needs to be quoted in the createRecord function

            ' "X": accepted under flag "X" or "A", and never in print mode.
            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Interclub Can Set Seq"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Ignore Club
    '*************************************************************************************************************
    Private Function getIgnoreClub(type As String, Optional source As Object = Nothing) As String

        ' Boolean option, but its placeholder is the true text, unlike InterclubCanSetSeq.
        Select Case type
            Case "N"   'To return the field name
                Return "IgnoreClub"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.IgnoreClub, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                Return _trueValue       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Ignore Club"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Projector Resolution X
    '*************************************************************************************************************
    Private Function getProjectorResolutionX(type As String, Optional source As Object = Nothing) As String

        ' Integer resolution; a width of 1920 exports as "1920", and 0 exports as "".
        Select Case type
            Case "N"   'To return the field name
                Return "ProjectorResolutionX"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.ProjectorResolutionX, "IN")

            Case "F"   'To return the field format when saving a record
                Return "IN"

            Case "P"   'To return what to initialise a field to when you add a record
                Return "9999"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Projector Resolution X"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Projector Resolution Y
    '*************************************************************************************************************
    Private Function getProjectorResolutionY(type As String, Optional source As Object = Nothing) As String

        ' Height counterpart of ProjectorResolutionX.
        Select Case type
            Case "N"   'To return the field name
                Return "ProjectorResolutionY"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.ProjectorResolutionY, "IN")

            Case "F"   'To return the field format when saving a record
                Return "IN"

            Case "P"   'To return what to initialise a field to when you add a record
                Return "9999"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Projector Resolution Y"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Default Oversize Action
    '*************************************************************************************************************
    Private Function getDefaultOversizeAction(type As String, Optional source As Object = Nothing) As String

        ' Text setting. Its "X" answer describes the field rather than giving a sample value.
        Select Case type
            Case "N"   'To return the field name
                Return "DefaultOversizeAction"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.DefaultOversizeAction, "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                Return "DefaultOversizeAction"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "X"   'Excel name
                Return "Default action if web image is too large"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Default Oversize Action"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add ID Sequence
    '*************************************************************************************************************
    Private Function getIDSequence(type As String, Optional source As Object = Nothing) As String

        ' Integer sequence setting; 0 exports as "".
        Select Case type
            Case "N"   'To return the field name
                Return "IDSequence"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.IDSequence, "IN")

            Case "F"   'To return the field format when saving a record
                Return "IN"

            Case "P"   'To return what to initialise a field to when you add a record
                Return "9999"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "I D SequencEnd Select "

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Max Classes
    '*************************************************************************************************************
    Private Function getMaxClasses(type As String, Optional source As Object = Nothing) As String

        ' Integer limit; 0 exports as "".
        Select Case type
            Case "N"   'To return the field name
                Return "MaxClasses"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.MaxClasses, "IN")

            Case "F"   'To return the field format when saving a record
                Return "IN"

            Case "P"   'To return what to initialise a field to when you add a record
                Return "9999"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Max Classes"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Max Entries
    '*************************************************************************************************************
    Private Function getMaxEntries(type As String, Optional source As Object = Nothing) As String

        ' Integer limit on entries, same pattern as MaxClasses.
        Select Case type
            Case "N"   'To return the field name
                Return "MaxEntries"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.MaxEntries, "IN")

            Case "F"   'To return the field format when saving a record
                Return "IN"

            Case "P"   'To return what to initialise a field to when you add a record
                Return "9999"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Max Entries"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add IXRORIO Entry FTP User ID
    '*************************************************************************************************************
    Private Function getPCSEntryFTPUserID(type As String, Optional source As Object = Nothing) As String

        ' Text read from currComp.PCSEntryFTPUserID and exported as stored.
        Select Case type
            Case "N"   'To return the field name
                Return "PCSEntryFTPUserID"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.PCSEntryFTPUserID, "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                ' A new record's user ID starts as the text "PCSEntryFTPUserID", the same as
                ' its "N" name.
                Return "PCSEntryFTPUserID"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "P C S Entry F T P User I D"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add IXRORIO Entry FTP Password
    '*************************************************************************************************************
    Private Function getPCSEntryFTPPassword(type As String, Optional source As Object = Nothing) As String

        ' Exported as the stored text through ToString, like any "ST" field.
        Select Case type
            Case "N"   'To return the field name
                Return "PCSEntryFTPPassword"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.PCSEntryFTPPassword, "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                Return "PCSEntryFTPPassword"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "P C S Entry F T P Password"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add IXRORIO Entry URL
    '*************************************************************************************************************
    Private Function getPCSEntryURL(type As String, Optional source As Object = Nothing) As String

        ' Its value is computed at call time by pcsEntryUrl().
        Select Case type
            Case "N"   'To return the field name
                Return "PCSEntryURL"

            Case "V"   'To return the field value on the inpu file for conversion
                ' This is the only "V" branch that does not read a currComp member. It calls
                ' pcsEntryUrl() on every "V" lookup and passes the result straight to
                ' getFieldValue without storing it.
                Return getFieldValue(pcsEntryUrl(), "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                ' The default still equals the "N" name, even though "V" takes its value from
                ' pcsEntryUrl() rather than from a stored currComp member.
                Return "PCSEntryURL"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "P C S Entry U R L"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add IXRORIO Entry Directory
    '*************************************************************************************************************
    Private Function getPCSEntryDirectory(type As String, Optional source As Object = Nothing) As String

        ' Stored directory text from currComp.
        Select Case type
            Case "N"   'To return the field name
                Return "PCSEntryDirectory"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.PCSEntryDirectory, "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                Return "PCSEntryDirectory"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "IXRORIO Entry Directory"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add IXRORIO Entry Resize Page
    '*************************************************************************************************************
    Private Function getPCSEntryResizePage(type As String, Optional source As Object = Nothing) As String

        ' Boolean with a false placeholder.
        Select Case type
            Case "N"   'To return the field name
                Return "PCSEntryResizePage"

            Case "V"   'To return the field value on the inpu file for conversion
                ' PCSEntryResizePage is a "BO" field, so its value goes through getFieldValue
                ' with "BO".
                Return getFieldValue(currComp.PCSEntryResizePage, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                Return _falseValue       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "IXRORIO Entry Resize Page"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Web Test Mode
    '*************************************************************************************************************
    Private Function getWebTestMode(type As String, Optional source As Object = Nothing) As String

        ' Boolean; both the value and the placeholder use the configurable true and false texts.
        Select Case type
            Case "N"   'To return the field name
                Return "WebTestMode"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.WebTestMode, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                Return _trueValue       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Web Test Mode"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Club FTP Address
    '*************************************************************************************************************
    Private Function getClubFTPAddress(type As String, Optional source As Object = Nothing) As String

        ' Stored text, placeholder equal to the key.
        Select Case type
            Case "N"   'To return the field name
                Return "ClubFTPAddress"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.ClubFTPAddress, "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                Return "ClubFTPAddress"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Club F T P Address"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Club FTP User ID
    '*************************************************************************************************************
    Private Function getClubFTPUserID(type As String, Optional source As Object = Nothing) As String

        ' Stored text from currComp.ClubFTPUserID.
        Select Case type
            Case "N"   'To return the field name
                Return "ClubFTPUserID"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.ClubFTPUserID, "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                Return "ClubFTPUserID"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Club F T P User I D"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Club FTP Password
    '*************************************************************************************************************
    Private Function getClubFTPPassword(type As String, Optional source As Object = Nothing) As String

        ' Stored text from currComp.ClubFTPPassword, exported as it is.
        Select Case type
            Case "N"   'To return the field name
                Return "ClubFTPPassword"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.ClubFTPPassword, "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                Return "ClubFTPPassword"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Club F T P Password"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Ask Address
    '*************************************************************************************************************
    Private Function getAskAddress(type As String, Optional source As Object = Nothing) As String

        ' Boolean option with a false placeholder.
        Select Case type
            Case "N"   'To return the field name
                Return "AskAddress"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.AskAddress, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                Return _falseValue       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Ask Address"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Ask Membership
    '*************************************************************************************************************
    Private Function getAskMembership(type As String, Optional source As Object = Nothing) As String

        ' Boolean option with a true placeholder.
        Select Case type
            Case "N"   'To return the field name
                Return "AskMembership"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.AskMembership, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                Return _trueValue       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Ask Membership"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Auto Detect Member
    '*************************************************************************************************************
    Private Function getAutoDetectMember(type As String, Optional source As Object = Nothing) As String

        ' Boolean option with a false placeholder.
        Select Case type
            Case "N"   'To return the field name
                Return "AutoDetectMember"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.AutoDetectMember, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                Return _falseValue       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Auto Detect Member"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Ask Member Number
    '*************************************************************************************************************
    Private Function getAskMembershipNumber(type As String, Optional source As Object = Nothing) As String

        ' Boolean option, despite the "Number" in the name.
        Select Case type
            Case "N"   'To return the field name
                Return "AskMembershipNumber"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.AskMembershipNumber, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                Return _trueValue       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Ask Membership Number"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Member No Numeric
    '*************************************************************************************************************
    Private Function getMemberNoNumeric(type As String, Optional source As Object = Nothing) As String

        ' Boolean option with a false placeholder.
        Select Case type
            Case "N"   'To return the field name
                Return "MemberNoNumeric"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.MemberNoNumeric, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                Return _falseValue       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Member No Numeric"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Ask Age
    '*************************************************************************************************************
    Private Function getAskAge(type As String, Optional source As Object = Nothing) As String

        ' Unlike the other Ask options, this one is an integer: a stored 0 exports as "", and 18
        ' exports as "18".
        Select Case type
            Case "N"   'To return the field name
                Return "AskAge"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.AskAge, "IN")

            Case "F"   'To return the field format when saving a record
                Return "IN"

            Case "P"   'To return what to initialise a field to when you add a record
                Return "9999"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Ask Age"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Ask Club
    '*************************************************************************************************************
    Private Function getAskClub(type As String, Optional source As Object = Nothing) As String

        ' Boolean option with a true placeholder.
        Select Case type
            Case "N"   'To return the field name
                Return "AskClub"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.AskClub, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                Return _trueValue       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Ask Club"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Club List Only
    '*************************************************************************************************************
    Private Function getClubListOnly(type As String, Optional source As Object = Nothing) As String

        ' Boolean option with a false placeholder.
        Select Case type
            Case "N"   'To return the field name
                Return "ClubListOnly"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.ClubListOnly, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                Return _falseValue       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Club List Only"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Member Through Club
    '*************************************************************************************************************
    Private Function getMemberThroughClub(type As String, Optional source As Object = Nothing) As String

        ' Boolean option with a true placeholder.
        Select Case type
            Case "N"   'To return the field name
                Return "MemberThroughClub"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.MemberThroughClub, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                Return _trueValue       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Member Through Club"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Allow On C D
    '*************************************************************************************************************
    Private Function getAllowOnCD(type As String, Optional source As Object = Nothing) As String

        ' Boolean option with a false placeholder.
        Select Case type
            Case "N"   'To return the field name
                Return "AllowOnCD"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.AllowOnCD, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                Return _falseValue       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Allow On C D"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Hold Prints
    '*************************************************************************************************************
    Private Function getHoldPrints(type As String, Optional source As Object = Nothing) As String

        ' Boolean option with a true placeholder.
        Select Case type
            Case "N"   'To return the field name
                Return "HoldPrints"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.HoldPrints, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                Return _trueValue       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Hold Prints"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Destroy Prints
    '*************************************************************************************************************
    Private Function getDestroyPrints(type As String, Optional source As Object = Nothing) As String

        ' Boolean option with a false placeholder.
        Select Case type
            Case "N"   'To return the field name
                Return "DestroyPrints"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.DestroyPrints, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                Return _falseValue       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Destroy Prints"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Interest Text
    '*************************************************************************************************************
    Private Function getInterestText(type As String, Optional source As Object = Nothing) As String

        ' Text option; the language variants follow.
        Select Case type
            Case "N"   'To return the field name
                Return "InterestText"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.InterestText, "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                Return "InterestText"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Interest Text"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' German variant of InterestText; every branch returns directly.
    ''' </summary>
    Private Function getInterestText_de(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "InterestText_de"
            Case "V"
                Return getFieldValue(currComp.InterestText_de, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "InterestText_de"
            Case "T"
                Return "X"
            Case "H"
                Return "Interest Text _de"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' French variant.
    ''' </summary>
    Private Function getInterestText_fr(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "InterestText_fr"
            Case "V"
                Return getFieldValue(currComp.InterestText_fr, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "InterestText_fr"
            Case "T"
                Return "X"
            Case "H"
                Return "Interest Text _fr"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Italian variant.
    ''' </summary>
    Private Function getInterestText_it(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "InterestText_it"
            Case "V"
                Return getFieldValue(currComp.InterestText_it, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "InterestText_it"
            Case "T"
                Return "X"
            Case "H"
                Return "Interest Text _it"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Spanish variant.
    ''' </summary>
    Private Function getInterestText_es(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "InterestText_es"
            Case "V"
                Return getFieldValue(currComp.InterestText_es, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "InterestText_es"
            Case "T"
                Return "X"
            Case "H"
                Return "Interest Text _es"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Base offer text, in the "E" group: shown under flags "E" and "A", and not printed.
    ''' </summary>
    Private Function getOffer1Text(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer1Text"
            Case "V"
                Return getFieldValue(currComp.Offer1Text, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer1Text"
            Case "T"
                Return "E"
            Case "H"
                Return "Offer 1 Text"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' German variant, kept in the "X" group.
    ''' </summary>
    Private Function getOffer1Text_de(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer1Text_de"
            Case "V"
                Return getFieldValue(currComp.Offer1Text_de, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer1Text_de"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 1 Text _de"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' French variant.
    ''' </summary>
    Private Function getOffer1Text_fr(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer1Text_fr"
            Case "V"
                Return getFieldValue(currComp.Offer1Text_fr, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer1Text_fr"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 1 Text _fr"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Italian variant.
    ''' </summary>
    Private Function getOffer1Text_it(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer1Text_it"
            Case "V"
                Return getFieldValue(currComp.Offer1Text_it, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer1Text_it"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 1 Text _it"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Spanish variant.
    ''' </summary>
    Private Function getOffer1Text_es(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer1Text_es"
            Case "V"
                Return getFieldValue(currComp.Offer1Text_es, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer1Text_es"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 1 Text _es"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Second offer's base text, also in the "E" group.
    ''' </summary>
    Private Function getOffer2Text(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer2Text"
            Case "V"
                Return getFieldValue(currComp.Offer2Text, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer2Text"
            Case "T"
                Return "E"
            Case "H"
                Return "Offer 2 Text"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' German variant of the second offer.
    ''' </summary>
    Private Function getOffer2Text_de(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer2Text_de"
            Case "V"
                Return getFieldValue(currComp.Offer2Text_de, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer2Text_de"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 2 Text _de"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' French variant of the second offer.
    ''' </summary>
    Private Function getOffer2Text_fr(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer2Text_fr"
            Case "V"
                Return getFieldValue(currComp.Offer2Text_fr, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer2Text_fr"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 2 Text _fr"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Italian variant of the second offer.
    ''' </summary>
    Private Function getOffer2Text_it(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer2Text_it"
            Case "V"
                Return getFieldValue(currComp.Offer2Text_it, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer2Text_it"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 2 Text _it"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Spanish variant of the second offer.
    ''' </summary>
    Private Function getOffer2Text_es(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer2Text_es"
            Case "V"
                Return getFieldValue(currComp.Offer2Text_es, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer2Text_es"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 2 Text _es"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Third offer's base text, in the "X" group, unlike the first two base texts.
    ''' </summary>
    Private Function getOffer3Text(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer3Text"
            Case "V"
                Return getFieldValue(currComp.Offer3Text, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer3Text"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 3 Text"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' German variant of the third offer, in the "E" group.
    ''' </summary>
    Private Function getOffer3Text_de(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer3Text_de"
            Case "V"
                Return getFieldValue(currComp.Offer3Text_de, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer3Text_de"
            Case "T"
                Return "E"
            Case "H"
                Return "Offer 3 Text _de"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' French variant of the third offer.
    ''' </summary>
    Private Function getOffer3Text_fr(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer3Text_fr"
            Case "V"
                Return getFieldValue(currComp.Offer3Text_fr, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer3Text_fr"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 3 Text _fr"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Italian variant of the third offer.
    ''' </summary>
    Private Function getOffer3Text_it(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer3Text_it"
            Case "V"
                Return getFieldValue(currComp.Offer3Text_it, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer3Text_it"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 3 Text _it"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Spanish variant of the third offer.
    ''' </summary>
    Private Function getOffer3Text_es(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer3Text_es"
            Case "V"
                Return getFieldValue(currComp.Offer3Text_es, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer3Text_es"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 3 Text _es"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Integer threshold; 0 exports as "".
    ''' </summary>
    Private Function getGroupFeeThreshold(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "GroupFeeThreshold"
            Case "V"
                Return getFieldValue(currComp.GroupFeeThreshold, "IN")
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "E"
            Case "H"
                Return "Group Fee Threshold"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Uses "SI": a discount of 2.5 exports as "2.50", and 0 as "".
    ''' </summary>
    Private Function getGroupFeeDiscount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "GroupFeeDiscount"
            Case "V"
                Return getFieldValue(currComp.GroupFeeDiscount, "SI")
            Case "F"
                Return "SI"
            Case "P"
                ' The decimal placeholder "99.99" matches the "SI" two-decimal form.
                Return "99.99"
            Case "T"
                Return "E"
            Case "H"
                Return "Group Fee Discount"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Boolean with a true placeholder.
    ''' </summary>
    Private Function getGroupExcludeMember(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "GroupExcludeMember"
            Case "V"
                Return getFieldValue(currComp.GroupExcludeMember, "BO")
            Case "F"
                Return "BO"
            Case "P"
                Return _trueValue
            Case "T"
                Return "X"
            Case "H"
                Return "Group Exclude Member"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Theme text exported as stored.
    ''' </summary>
    Private Function getTheme(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Theme"
            Case "V"
                Return getFieldValue(currComp.Theme, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Theme"
            Case "T"
                Return "X"
            Case "H"
                Return "Theme"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Integer limit.
    ''' </summary>
    Private Function getMaxHonours(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "MaxHonours"
            Case "V"
                Return getFieldValue(currComp.MaxHonours, "IN")
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "X"
            Case "H"
                Return "Max Honours"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Integer limit on text length; 0 exports as "".
    ''' </summary>
    Private Function getMaxTextLength(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "MaxTextLength"
            Case "V"
                Return getFieldValue(currComp.MaxTextLength, "IN")
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "X"
            Case "H"
                Return "Max Text Length"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Payment option flags are in the "E" group.
    ''' </summary>
    Private Function getPayByPayPal(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PayByPayPal"
            Case "V"
                Return getFieldValue(currComp.PayByPayPal, "BO")
            Case "F"
                Return "BO"
            Case "P"
                Return _falseValue
            Case "T"
                Return "E"
            Case "H"
                Return "Pay By Pay Pal"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Boolean with a true placeholder.
    ''' </summary>
    Private Function getPayByCash(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PayByCash"
            Case "V"
                Return getFieldValue(currComp.PayByCash, "BO")
            Case "F"
                Return "BO"
            Case "P"
                Return _trueValue
            Case "T"
                Return "E"
            Case "H"
                Return "Pay By Cash"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Boolean with a false placeholder.
    ''' </summary>
    Private Function getPayByOther(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PayByOther"
            Case "V"
                Return getFieldValue(currComp.PayByOther, "BO")
            Case "F"
                Return "BO"
            Case "P"
                Return _falseValue
            Case "T"
                Return "E"
            Case "H"
                Return "Pay By Other"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Account text read from currComp.PPAccount.
    ''' </summary>
    Private Function getPPAccount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PPAccount"
            Case "V"
                Return getFieldValue(currComp.PPAccount, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "PPAccount"
            Case "T"
                Return "X"
            Case "H"
                Return "P P Account"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Receiver text read from currComp.PPReceiver.
    ''' </summary>
    Private Function getPPReceiver(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PPReceiver"
            Case "V"
                Return getFieldValue(currComp.PPReceiver, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "PPReceiver"
            Case "T"
                Return "X"
            Case "H"
                Return "P P Receiver"
            Case Else
                Return ""
        End Select
    End Function

#Region "Common Fields"
    ''' <summary>
    ''' Date of the last write, blanked when it holds the sentinel date.
    ''' </summary>
    Private Function getLastWritten(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getLastWritten = "LastWritten"
            Case "V"
                getLastWritten = getFieldValue(currComp.LastWritten, "DA")
            Case "F"
                getLastWritten = "DA"
            Case "P"
                getLastWritten = "17-Jun-2014"
            Case "T"
                getLastWritten = "X"
            Case "H"
                getLastWritten = "Last Written"
            Case Else
                getLastWritten = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean state flag with a true placeholder.
    ''' </summary>
    Private Function getEntriesFinalised(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getEntriesFinalised = "EntriesFinalised"
            Case "V"
                getEntriesFinalised = getFieldValue(currComp.EntriesFinalised, "BO")
            Case "F"
                getEntriesFinalised = "BO"
            Case "P"
                getEntriesFinalised = _trueValue
            Case "T"
                getEntriesFinalised = "X"
            Case "H"
                getEntriesFinalised = "Entries Finalised"
            Case Else
                getEntriesFinalised = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean state flag with a false placeholder.
    ''' </summary>
    Private Function getScoresFinalised(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getScoresFinalised = "ScoresFinalised"
            Case "V"
                getScoresFinalised = getFieldValue(currComp.ScoresFinalised, "BO")
            Case "F"
                getScoresFinalised = "BO"
            Case "P"
                getScoresFinalised = _falseValue
            Case "T"
                getScoresFinalised = "X"
            Case "H"
                getScoresFinalised = "Scores Finalised"
            Case Else
                getScoresFinalised = ""
        End Select
    End Function

    ''' <summary>
    ''' "CO" has no branch in getFieldValue, so the value is exported via ToString of the stored
    ''' member.
    ''' </summary>
    Private Function getCCYSymbols(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getCCYSymbols = "CCYSymbols"
            Case "V"
                getCCYSymbols = getFieldValue(currComp.CCYSymbols, "CO")
            Case "F"
                getCCYSymbols = "CO"
            Case "P"
                getCCYSymbols = "CCYSymbols"
            Case "T"
                getCCYSymbols = "X"
            Case "H"
                getCCYSymbols = "C C Y Symbols"
            Case Else
                getCCYSymbols = ""
        End Select
    End Function

    ''' <summary>
    ''' Same "CO" handling, for the currency codes.
    ''' </summary>
    Private Function getCCYCodes(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getCCYCodes = "CCYCodes"
            Case "V"
                getCCYCodes = getFieldValue(currComp.CCYCodes, "CO")
            Case "F"
                getCCYCodes = "CO"
            Case "P"
                getCCYCodes = "CCYCodes"
            Case "T"
                getCCYCodes = "X"
            Case "H"
                getCCYCodes = "C C Y Codes"
            Case Else
                getCCYCodes = ""
        End Select
    End Function

    ''' <summary>
    ''' Stored instruction text from currComp.
    ''' </summary>
    Private Function getReviewInstructions(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getReviewInstructions = "ReviewInstructions"
            Case "V"
                getReviewInstructions = getFieldValue(currComp.ReviewInstructions, "ST")
            Case "F"
                getReviewInstructions = "ST"
            Case "P"
                getReviewInstructions = "ReviewInstructions"
            Case "T"
                getReviewInstructions = "X"
            Case "H"
                getReviewInstructions = "Review Instructions"
            Case Else
                getReviewInstructions = ""
        End Select
    End Function

    ''' <summary>
    ''' Reads currClass, not currComp, so it reports the class that is current at call time.
    ''' </summary>
    Private Function getReviewIntent(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getReviewIntent = "ReviewIntent"
            Case "V"
                getReviewIntent = getFieldValue(currClass.ReviewIntent, "ST")
            Case "F"
                getReviewIntent = "ST"
            Case "P"
                getReviewIntent = "ReviewIntent"
            Case "T"
                getReviewIntent = "X"
            Case "H"
                getReviewIntent = "Review Intent"
            Case Else
                getReviewIntent = ""
        End Select
    End Function

    ''' <summary>
    ''' Also reads currClass. Its value comes from the hasReviewComments member, as a boolean.
    ''' </summary>
    Private Function getReviewComments(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getReviewComments = "ReviewComments"
            Case "V"
                getReviewComments = getFieldValue(currClass.hasReviewComments, "BO")
            Case "F"
                getReviewComments = "BO"
            Case "P"
                getReviewComments = _trueValue
            Case "T"
                getReviewComments = "X"
            Case "H"
                getReviewComments = "Review Comments"
            Case Else
                getReviewComments = ""
        End Select
    End Function

    ''' <summary>
    ''' Reads currComp, unlike its review neighbours.
    ''' </summary>
    Private Function getReviewDynamic(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getReviewDynamic = "ReviewDynamic"
            Case "V"
                getReviewDynamic = getFieldValue(currComp.ReviewDynamic, "BO")
            Case "F"
                getReviewDynamic = "BO"
            Case "P"
                getReviewDynamic = _falseValue
            Case "T"
                getReviewDynamic = "X"
            Case "H"
                getReviewDynamic = "Review Dynamic"
            Case Else
                getReviewDynamic = ""
        End Select
    End Function

    ''' <summary>
    ''' Integer from currClass.ReviewMaxScore; 0 exports as "".
    ''' </summary>
    Private Function getReviewMaxScore(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getReviewMaxScore = "ReviewMaxScore"
            Case "V"
                getReviewMaxScore = getFieldValue(currClass.ReviewMaxScore, "IN")
            Case "F"
                getReviewMaxScore = "IN"
            Case "P"
                getReviewMaxScore = "9999"
            Case "T"
                getReviewMaxScore = "X"
            Case "H"
                getReviewMaxScore = "Review Max Score"
            Case Else
                getReviewMaxScore = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean option with a true placeholder.
    ''' </summary>
    Private Function getUKasRegions(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getUKasRegions = "UKasRegions"
            Case "V"
                getUKasRegions = getFieldValue(currComp.UKasRegions, "BO")
            Case "F"
                getUKasRegions = "BO"
            Case "P"
                getUKasRegions = _trueValue
            Case "T"
                getUKasRegions = "X"
            Case "H"
                getUKasRegions = "U Kas Regions"
            Case Else
                getUKasRegions = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean option with a false placeholder.
    ''' </summary>
    Private Function getHomeCountryFirst(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getHomeCountryFirst = "HomeCountryFirst"
            Case "V"
                getHomeCountryFirst = getFieldValue(currComp.HomeCountryFirst, "BO")
            Case "F"
                getHomeCountryFirst = "BO"
            Case "P"
                getHomeCountryFirst = _falseValue
            Case "T"
                getHomeCountryFirst = "X"
            Case "H"
                getHomeCountryFirst = "Home Country First"
            Case Else
                getHomeCountryFirst = ""
        End Select
    End Function

    ''' <summary>
    ''' Date of the last cash report; "E" group.
    ''' </summary>
    Private Function getLastCashReport(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getLastCashReport = "LastCashReport"
            Case "V"
                getLastCashReport = getFieldValue(currComp.LastCashReport, "DA")
            Case "F"
                getLastCashReport = "DA"
            Case "P"
                getLastCashReport = "17-Jun-2014"
            Case "T"
                getLastCashReport = "E"
            Case "H"
                getLastCashReport = "Last Cash Report"
            Case Else
                getLastCashReport = ""
        End Select
    End Function

    ''' <summary>
    ''' Date of the previous cash report, formatted like LastCashReport.
    ''' </summary>
    Private Function getPrevCashReport(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getPrevCashReport = "PrevCashReport"
            Case "V"
                getPrevCashReport = getFieldValue(currComp.PrevCashReport, "DA")
            Case "F"
                getPrevCashReport = "DA"
            Case "P"
                getPrevCashReport = "17-Jun-2014"
            Case "T"
                getPrevCashReport = "E"
            Case "H"
                getPrevCashReport = "Prev Cash Report"
            Case Else
                getPrevCashReport = ""
        End Select
    End Function

    ''' <summary>
    ''' Stored text from currComp.MemberWebService.
    ''' </summary>
    Private Function getMemberWebService(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getMemberWebService = "MemberWebService"
            Case "V"
                getMemberWebService = getFieldValue(currComp.MemberWebService, "ST")
            Case "F"
                getMemberWebService = "ST"
            Case "P"
                getMemberWebService = "MemberWebService"
            Case "T"
                getMemberWebService = "X"
            Case "H"
                getMemberWebService = "Member Web Service"
            Case Else
                getMemberWebService = ""
        End Select
    End Function

    ''' <summary>
    ''' Integer limit; 0 exports as "".
    ''' </summary>
    Private Function getMaxFileNameLength(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getMaxFileNameLength = "MaxFileNameLength"
            Case "V"
                getMaxFileNameLength = getFieldValue(currComp.MaxFileNameLength, "IN")
            Case "F"
                getMaxFileNameLength = "IN"
            Case "P"
                getMaxFileNameLength = "9999"
            Case "T"
                getMaxFileNameLength = "X"
            Case "H"
                getMaxFileNameLength = "Max File Name Length"
            Case Else
                getMaxFileNameLength = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean option with a true placeholder.
    ''' </summary>
    Private Function getIsSchool(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getIsSchool = "IsSchool"
            Case "V"
                getIsSchool = getFieldValue(currComp.IsSchool, "BO")
            Case "F"
                getIsSchool = "BO"
            Case "P"
                getIsSchool = _trueValue
            Case "T"
                getIsSchool = "X"
            Case "H"
                getIsSchool = "Is School"
            Case Else
                getIsSchool = ""
        End Select
    End Function

    ''' <summary>
    ''' Date in the "AP" group, so it appears under flag "A" and in print mode.
    ''' </summary>
    Private Function getLastDownload(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getLastDownload = "LastDownload"
            Case "V"
                getLastDownload = getFieldValue(currComp.LastDownload, "DA")
            Case "F"
                getLastDownload = "DA"
            Case "P"
                getLastDownload = "17-Jun-2014"
            Case "T"
                getLastDownload = "AP"
            Case "H"
                getLastDownload = "Last Download"
            Case Else
                getLastDownload = ""
        End Select
    End Function

    ''' <summary>
    ''' Date in the "X" group.
    ''' </summary>
    Private Function getThisDownload(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getThisDownload = "ThisDownload"
            Case "V"
                getThisDownload = getFieldValue(currComp.ThisDownload, "DA")
            Case "F"
                getThisDownload = "DA"
            Case "P"
                getThisDownload = "17-Jun-2014"
            Case "T"
                getThisDownload = "X"
            Case "H"
                getThisDownload = "This Download"
            Case Else
                getThisDownload = ""
        End Select
    End Function

    ''' <summary>
    ''' Date of the last entrant summary.
    ''' </summary>
    Private Function getLastEntrantSummary(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getLastEntrantSummary = "LastEntrantSummary"
            Case "V"
                getLastEntrantSummary = getFieldValue(currComp.LastEntrantSummary, "DA")
            Case "F"
                getLastEntrantSummary = "DA"
            Case "P"
                getLastEntrantSummary = "17-Jun-2014"
            Case "T"
                getLastEntrantSummary = "X"
            Case "H"
                getLastEntrantSummary = "Last Entrant Summary"
            Case Else
                getLastEntrantSummary = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean with a false placeholder.
    ''' </summary>
    Private Function getListSinceLast(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getListSinceLast = "ListSinceLast"
            Case "V"
                getListSinceLast = getFieldValue(currComp.ListSinceLast, "BO")
            Case "F"
                getListSinceLast = "BO"
            Case "P"
                getListSinceLast = _falseValue
            Case "T"
                getListSinceLast = "X"
            Case "H"
                getListSinceLast = "List Since Last"
            Case Else
                getListSinceLast = ""
        End Select
    End Function
#End Region


#Region "Contacts - Chair"
    ''' <summary>
    ''' Reads element 0 of the "|"-delimited Chairman text via getContactElem, without
    ''' getFieldValue.
    ''' </summary>
    Private Function getChairmanSalut(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getChairmanSalut = "ChairmanSalut"
            Case "V"
                getChairmanSalut = getContactElem(currComp.Chairman, ContactDetail.Salut)
            Case "F"
                getChairmanSalut = "ST"
            Case "P"
                getChairmanSalut = "Mr"
            Case "T"
                getChairmanSalut = "X"
            Case "H"
                ' Only the salutation carries the header "Chairman"; the first-name and last-name
                ' headers below are "".
                getChairmanSalut = "Chairman"
            Case Else
                getChairmanSalut = ""
        End Select
    End Function

    ''' <summary>
    ''' Element 1 of the Chairman text.
    ''' </summary>
    Private Function getChairmanFirstName(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getChairmanFirstName = "ChairmanFirstName"
            Case "V"
                getChairmanFirstName = getContactElem(currComp.Chairman, ContactDetail.FirstName)
            Case "F"
                getChairmanFirstName = "ST"
            Case "P"
                getChairmanFirstName = "ChairF"
            Case "T"
                getChairmanFirstName = "X"
            Case "H"
                getChairmanFirstName = ""
            Case Else
                getChairmanFirstName = ""
        End Select
    End Function

    ''' <summary>
    ''' Element 2 of the Chairman text.
    ''' </summary>
    Private Function getChairmanLastName(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getChairmanLastName = "ChairmanLastName"
            Case "V"
                getChairmanLastName = getContactElem(currComp.Chairman, ContactDetail.LastName)
            Case "F"
                getChairmanLastName = "ST"
            Case "P"
                getChairmanLastName = "ChairL"
            Case "T"
                getChairmanLastName = "X"
            Case "H"
                getChairmanLastName = ""
            Case Else
                getChairmanLastName = ""
        End Select
    End Function
#End Region

#Region "Contacts - Contact"
    ''' <summary>
    ''' Element 0 of the Contact text; its header is "Contact".
    ''' </summary>
    Private Function getContactSalut(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getContactSalut = "ContactSalut"
            Case "V"
                getContactSalut = getContactElem(currComp.Contact, ContactDetail.Salut)
            Case "F"
                getContactSalut = "ST"
            Case "P"
                getContactSalut = "Mr"
            Case "T"
                getContactSalut = "X"
            Case "H"
                getContactSalut = "Contact"
            Case Else
                getContactSalut = ""
        End Select
    End Function

    ''' <summary>
    ''' Element 1 of the Contact text; the header is empty.
    ''' </summary>
    Private Function getContactFirstName(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getContactFirstName = "ContactFirstName"
            Case "V"
                getContactFirstName = getContactElem(currComp.Contact, ContactDetail.FirstName)
            Case "F"
                getContactFirstName = "ST"
            Case "P"
                getContactFirstName = "ContactF"
            Case "T"
                getContactFirstName = "X"
            Case "H"
                getContactFirstName = ""
            Case Else
                getContactFirstName = ""
        End Select
    End Function

    ''' <summary>
    ''' Element 2 of the Contact text.
    ''' </summary>
    Private Function getContactLastName(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getContactLastName = "ContactLastName"
            Case "V"
                getContactLastName = getContactElem(currComp.Contact, ContactDetail.LastName)
            Case "F"
                getContactLastName = "ST"
            Case "P"
                getContactLastName = "ContactL"
            Case "T"
                getContactLastName = "X"
            Case "H"
                getContactLastName = ""
            Case Else
                getContactLastName = ""
        End Select
    End Function

    ''' <summary>
    ''' Element 3 of the Contact text. This getter is registered under the key "ContactLastPhone".
    ''' </summary>
    Private Function getContactPhone(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getContactPhone = "ContactPhone"
            Case "V"
                getContactPhone = getContactElem(currComp.Contact, ContactDetail.Phone)
            Case "F"
                getContactPhone = "ST"
            Case "P"
                getContactPhone = "0101 999888"
            Case "T"
                getContactPhone = "X"
            Case "H"
                getContactPhone = ""
            Case Else
                getContactPhone = ""
        End Select
    End Function

    ''' <summary>
    ''' The position of each detail in a "|"-delimited contact field (Chairman, Contact).
    ''' </summary>
    Friend Enum ContactDetail
        ''' <summary>
        ''' Positions in the delimited text, so "Mr|A|B|123" holds the salutation at 0 and the phone
        ''' at 3.
        ''' </summary>
        Salut = 0
        FirstName = 1
        LastName = 2
        Phone = 3
    End Enum

    ''' <summary>
    ''' Returns one part of a "|"-delimited contact text. The text is split again on every call, and
    ''' nothing is cached.
    ''' </summary>
    Private Function getContactElem(fld As String, ndx As String) As String
        Dim wrk As String()
        ' Splitting keeps empty parts, so "Mr||Doe|" gives four parts, with "" at positions 1 and
        ' 3.
        wrk = fld.Split("|"c)
        ' The enum reaches ndx as its number text, such as "2", and CInt turns it back. Text with
        ' fewer parts than ndx + 1 throws IndexOutOfRangeException; Nothing text throws
        ' NullReferenceException at Split.
        getContactElem = wrk(CInt(ndx))
    End Function
#End Region

#Region "Phase 4 Additions"

    ''' <summary>
    ''' Boolean competition flag with a true placeholder.
    ''' </summary>
    Private Function getExpirationWarningSent(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getExpirationWarningSent = "ExpirationWarningSent"
            Case "V"
                getExpirationWarningSent = getFieldValue(currComp.ExpirationWarningSent, "BO")
            Case "F"
                getExpirationWarningSent = "BO"
            Case "P"
                getExpirationWarningSent = _trueValue
            Case "T"
                getExpirationWarningSent = "X"
            Case "H"
                getExpirationWarningSent = "Expiration Warning Sent"
            Case Else
                getExpirationWarningSent = ""
        End Select
    End Function

    ''' <summary>
    ''' Shared by the competition, club, package and group tables, so it always reads
    ''' source.EntrantCount. The caller must pass an object with that member, even for the
    ''' competition table.
    ''' </summary>
    Private Function getEntrantCount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getEntrantCount = "EntrantCount"
            Case "V"
                getEntrantCount = getFieldValue(source.EntrantCount, "IN")
            Case "F"
                getEntrantCount = "IN"
            Case "P"
                getEntrantCount = "9999"
            Case "T"
                getEntrantCount = "AP"
            Case "H"
                getEntrantCount = "Entrant Count"
            Case Else
                getEntrantCount = ""
        End Select
    End Function
#End Region


    ''' <summary>
    ''' Computed from the clock: "V" and "P" give today's short date, and "X" gives the date with
    ''' its midnight time.
    ''' </summary>
    Private Function getToday(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Today"
            Case "V"
                Return Today.ToString("d")
            Case "F"
                Return "DA"
            Case "P"
                Return Today.ToString("d")
            Case "T"
                Return "AP"
            Case "X"
                Return Today.ToString
            Case "H"
                Return "Today (date)"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' "V", "P" and "X" all give Now.ToString, the current date and time in the current culture.
    ''' </summary>
    Private Function getNow(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Now"
            Case "V"
                Return Now.ToString
            Case "F"
                Return "DA"
            Case "P"
                Return Now.ToString
            Case "T"
                Return "AP"
            Case "X"
                Return Now.ToString
            Case "H"
                Return "Now (date and time)"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' ID of the source object, or of the entrant behind a clsEntry.
    ''' </summary>
    Private Function getID(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "ID"
            Case "V"
                ' Only an object whose exact type is clsEntry is redirected, and only when
                ' clsEntry has no public method named ID. GetMethod looks up methods
                ' case-sensitively, so a property named ID does not stop the redirect. A Nothing
                ' source throws at GetType.
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("ID") Is Nothing Then
                    Return getFieldValue(source.entrant.ID, "IN")
                Else
                    Return getFieldValue(source.ID, "IN")
                End If
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "AP"
            Case "H"
                Return "ID"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Name getters follow the same redirect as getID; the value is exported as stored text.
    ''' </summary>
    Private Function getLastName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "LastName"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("LastName") Is Nothing Then
                    Return getFieldValue(source.entrant.LastName, "ST")
                Else
                    Return getFieldValue(source.LastName, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "LastName"
            Case "T"
                Return "AP"
            Case "X"
                Return "Doe"
            Case "H"
                Return "Last Name"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' First name with the same redirect rule.
    ''' </summary>
    Private Function getFirstName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "FirstName"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("FirstName") Is Nothing Then
                    Return getFieldValue(source.entrant.FirstName, "ST")
                Else
                    Return getFieldValue(source.FirstName, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "FirstName"
            Case "T"
                Return "AP"
            Case "X"
                Return "Jane"
            Case "H"
                Return "First Name"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Honours text with the same redirect rule.
    ''' </summary>
    Private Function getHonours(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Honours"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Honours") Is Nothing Then
                    Return getFieldValue(source.entrant.Honours, "ST")
                Else
                    Return getFieldValue(source.Honours, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Honours"
            Case "T"
                Return "AP"
            Case "X"
                Return "LRPS"
            Case "H"
                Return "Honours"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Date of birth; the sentinel date exports as "".
    ''' </summary>
    Private Function getDateOfBirth(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "DateOfBirth"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("DateOfBirth") Is Nothing Then
                    Return getFieldValue(source.entrant.DateOfBirth, "DA")
                Else
                    Return getFieldValue(source.DateOfBirth, "DA")
                End If
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "AP"
            Case "H"
                Return "Date Of Birth"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Full address built from the Post text and the country of the source, or of its entrant.
    ''' </summary>
    Private Function getAddress(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Address"
            Case "V"
                Dim post As String = ""
                Dim country As String = ""
                ' The redirect test looks for a method named "Address", even though the members
                ' read are post and country.
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Address") Is Nothing Then
                    post = getFieldValue(source.entrant.post, "ST")
                    country = getFieldValue(source.entrant.country, "ST")
                Else
                    post = getFieldValue(source.post, "ST")
                    country = getFieldValue(source.country, "ST")
                End If
                ' makeFullAddress receives post, country, 5, "|" and True, and its result is
                ' returned as is.
                Return makeFullAddress(post, country, 5, "|", True)
            Case "F"
                Return "ST"
            Case "P"
                If _forPrint Then
                    Return addressPlaceholder.Replace(", ", vbCr)
                Else
                    Return addressPlaceholder
                End If
            Case "T"
                Return "AP"
            Case "X"
                Return "Columns with address lines"
            Case "H"
                Return "Address"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Each numbered wrapper fixes the line number and defers to getAddressLine, converting its
    ''' Object result to String.
    ''' </summary>
    Private Function getAddress1(type As String, Optional source As Object = Nothing) As String
        Return getAddressLine(1, type, source)
    End Function

    Private Function getAddress2(type As String, Optional source As Object = Nothing) As String
        Return getAddressLine(2, type, source)
    End Function
    Private Function getAddress3(type As String, Optional source As Object = Nothing) As String
        Return getAddressLine(3, type, source)
    End Function
    Private Function getAddress4(type As String, Optional source As Object = Nothing) As String
        Return getAddressLine(4, type, source)
    End Function
    Private Function getAddress5(type As String, Optional source As Object = Nothing) As String
        Return getAddressLine(5, type, source)
    End Function

    ''' <summary>
    ''' Answers for one numbered line of the Post text. ln is 1-based, and the wrappers pass 1 to 5.
    ''' </summary>
    Private Function getAddressLine(ln As Integer, type As String, source As Object) As Object
        Select Case type
            Case "N"
                Return "Address" & ln
            Case "V"
                Dim post As String = ""
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Address") Is Nothing Then
                    post = getFieldValue(source.entrant.post, "ST")
                Else
                    post = getFieldValue(source.post, "ST")
                End If
                ' Split keeps empty parts, so "12 High St||Town" has three parts, with the second
                ' one empty.
                Dim ln_s() As String = post.Split("|"c)
                ' Trace with post "12 High St|Town": ln 1 gives "12 High St", ln 2 gives "Town",
                ' and ln 3 to 5 give "". Empty post splits into one "" part, so every line is "".
                If ln <= ln_s.Length Then
                    Return ln_s(ln - 1)
                Else
                    Return ""
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Line " & ln
            Case "T"
                Return "AP"
            Case "X"
                Return "Address line " & ln
            Case "H"
                Return IIf(ln = 1, "Address ", "") & "Line " & ln
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Language text of the source, or of its entrant for a clsEntry.
    ''' </summary>
    Private Function getLanguage(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Language"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Language") Is Nothing Then
                    Return getFieldValue(source.entrant.Language, "ST")
                Else
                    Return getFieldValue(source.Language, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Language"
            Case "T"
                Return "X"
            Case "H"
                Return "Language"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Email, formatted as "EM", which getFieldValue exports via ToString.
    ''' </summary>
    Private Function getEmail(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Email"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Email") Is Nothing Then
                    Return getFieldValue(source.entrant.Email, "EM")
                Else
                    Return getFieldValue(source.Email, "EM")
                End If
            Case "F"
                Return "EM"
            Case "P"
                Return "Email"
            Case "T"
                Return "AP"
            Case "H"
                Return "Email"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Suffix text with the usual redirect.
    ''' </summary>
    Private Function getSuffix(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Suffix"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Suffix") Is Nothing Then
                    Return getFieldValue(source.entrant.Suffix, "ST")
                Else
                    Return getFieldValue(source.Suffix, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Suffix"
            Case "T"
                Return "X"
            Case "H"
                Return "Suffix"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Raw Post text, with lines joined by "|"; the Address getters parse this same text.
    ''' </summary>
    Private Function getPost(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Post"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Post") Is Nothing Then
                    Return getFieldValue(source.entrant.Post, "ST")
                Else
                    Return getFieldValue(source.Post, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Post"
            Case "T"
                Return "AP"
            Case "X"
                Return "address liness eparated by | in a single column"
            Case "H"
                Return "Post"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Country text with the usual redirect.
    ''' </summary>
    Private Function getCountry(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Country"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Country") Is Nothing Then
                    Return getFieldValue(source.entrant.Country, "ST")
                Else
                    Return getFieldValue(source.Country, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Country"
            Case "T"
                Return "AP"
            Case "X"
                Return "UN Country name"
            Case "H"
                Return "Country"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Phone text with the usual redirect.
    ''' </summary>
    Private Function getPhone(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Phone"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Phone") Is Nothing Then
                    Return getFieldValue(source.entrant.Phone, "ST")
                Else
                    Return getFieldValue(source.Phone, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Phone"
            Case "T"
                Return "AP"
            Case "H"
                Return "Phone"
            Case Else
                Return ""
        End Select
    End Function


#Region "Variables"

#End Region

#Region "Email"

    ''' <summary>
    ''' Returns 'ResultsEmail' if the parameter is found or otherwise. </summary> 
    Private Function getResultsEmail(type As String, Optional source As Object = Nothing) As String
        ' The redirect below uses GetMethod, so only a public method named ResultsEmail, not a
        ' property, keeps a clsEntry from being read through its entrant.
        Select Case type
            Case "N"
                Return "ResultsEmail"

            Case "V"
                ' is source.gettype Is type or does source have property ResultsEmail?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("ResultsEmail") Is Nothing Then
                    Return getFieldValue(source.entrant.ResultsEmail, "ST")
                Else
                    Return getFieldValue(source.ResultsEmail, "ST")
                End If

            Case "F"
                Return "ST"

            Case "P"
                Return "ResultsEmail"

            Case "T"
                Return "A"

            Case "H"
                Return "Results Email"

            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Returns 'ResultsEmailSfx' if the parameter is found or otherwise. </summary> 
    Private Function getResultsEmailSfx(type As String, Optional source As Object = Nothing) As String
        ' Suffix text for results email, with the same redirect rule.
        Select Case type
            Case "N"
                Return "ResultsEmailSfx"

            Case "V"
                ' is source.gettype Is type or does source have property ResultsEmailSfx?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("ResultsEmailSfx") Is Nothing Then
                    Return getFieldValue(source.entrant.ResultsEmailSfx, "ST")
                Else
                    Return getFieldValue(source.ResultsEmailSfx, "ST")
                End If

            Case "F"
                Return "ST"

            Case "P"
                Return "ResultsEmailSfx"

            Case "T"
                Return "X"

            Case "H"
                Return "Results Email Sfx"

            Case Else
                Return ""
        End Select

    End Function

#End Region

#Region "MemberAlias"

    ''' <summary>
    ''' Returns 'MemberAlias' if the parameter is found or otherwise. </summary> 
    Private Function getMemberAlias(type As String, Optional source As Object = Nothing) As String
        ' Alias text with the same redirect rule.
        Select Case type
            Case "N"
                Return "MemberAlias"

            Case "V"
                ' is source.gettype Is type or does source have property MemberAlias?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("MemberAlias") Is Nothing Then
                    Return getFieldValue(source.entrant.MemberAlias, "ST")
                Else
                    Return getFieldValue(source.MemberAlias, "ST")
                End If

            Case "F"
                Return "ST"

            Case "P"
                Return "MemberAlias"

            Case "T"
                Return "X"

            Case "H"
                Return "Member Alias"

            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Returns 'ClubName' if the parameter is found or otherwise. </summary> 
    Private Function getClubName(type As String, Optional source As Object = Nothing) As String
        ' Club name. The stored value "None" is exported as "".
        Select Case type
            Case "N"
                Return "ClubName"

            Case "V"
                Dim value As String = ""
                ' is source.gettype Is type or does source have property ClubName?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("ClubName") Is Nothing Then
                    value = getFieldValue(source.entrant.ClubName, "ST")
                Else
                    value = getFieldValue(source.ClubName, "ST")
                End If

                ' Option Compare Text makes "none" and "NONE" blank as well; any other name passes
                ' through unchanged.
                Return IIf(value = "None", "", value)

            Case "F"
                Return "ST"

            Case "P"
                Return "ClubName"

            Case "T"
                Return "AP"

            Case "H"
                Return "Club Name"

            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Returns 'IsLocalMember' if the parameter is found or otherwise. </summary> 
    Private Function getIsLocalMember(type As String, Optional source As Object = Nothing) As String
        ' Boolean; the export text follows trueValue and falseValue.
        Select Case type
            Case "N"
                Return "IsLocalMember"

            Case "V"
                ' is source.gettype Is type or does source have property IsLocalMember?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("IsLocalMember") Is Nothing Then
                    Return getFieldValue(source.entrant.IsLocalMember, "BO")
                Else
                    Return getFieldValue(source.IsLocalMember, "BO")
                End If

            Case "F"
                Return "BO"

            Case "P"
                Return _falseValue

            Case "T"
                Return "A"

            Case "H"
                Return "Is Local Member"

            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns 'MembershipNumber' if the parameter is found or otherwise. </summary> 
    Private Function getMembershipNumber(type As String, Optional source As Object = Nothing) As String
        ' Exported as text, so leading zeros survive.
        Select Case type
            Case "N"
                Return "MembershipNumber"

            Case "V"
                ' is source.gettype Is type or does source have property MembershipNumber?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("MembershipNumber") Is Nothing Then
                    Return getFieldValue(source.entrant.MembershipNumber, "ST")
                Else
                    Return getFieldValue(source.MembershipNumber, "ST")
                End If

            Case "F"
                Return "ST"

            Case "P"
                Return "MembershipNumber"

            Case "T"
                Return "A"

            Case "H"
                Return "Membership Number"

            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Returns 'IsPaidUp' if the parameter is found or otherwise. </summary> 
    Private Function getIsPaidUp(type As String, Optional source As Object = Nothing) As String
        ' Boolean with a true placeholder.
        Select Case type
            Case "N"
                Return "IsPaidUp"

            Case "V"
                ' is source.gettype Is type or does source have property IsPaidUp?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("IsPaidUp") Is Nothing Then
                    Return getFieldValue(source.entrant.IsPaidUp, "BO")
                Else
                    Return getFieldValue(source.IsPaidUp, "BO")
                End If

            Case "F"
                Return "BO"

            Case "P"
                Return _trueValue

            Case "T"
                Return "A"

            Case "H"
                Return "Is Paid Up"

            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Returns 'DefaultClasses' if the parameter is found or otherwise. </summary> 
    Private Function getDefaultClasses(type As String, Optional source As Object = Nothing) As String
        ' Exported through "LI", which getFieldValue handles with ToString, so the output is
        ' whatever the member's ToString gives.
        Select Case type
            Case "N"
                Return "DefaultClasses"

            Case "V"
                ' is source.gettype Is type or does source have property DefaultClasses?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("DefaultClasses") Is Nothing Then
                    Return getFieldValue(source.entrant.DefaultClasses, "LI")
                Else
                    Return getFieldValue(source.DefaultClasses, "LI")
                End If

            Case "F"
                Return "LI"

            Case "P"
                Return "DefaultClasses"

            Case "T"
                Return "X"

            Case "H"
                Return "Default Classes"

            Case Else
                Return ""
        End Select

    End Function

#End Region

#Region "CompGroup"

    ''' <summary>
    ''' Returns 'IsGroupOwner' if the parameter is found or otherwise. </summary> 
    Private Function getIsGroupOwner(type As String, Optional source As Object = Nothing) As String
        ' Boolean with a false placeholder.
        Select Case type
            Case "N"
                Return "IsGroupOwner"

            Case "V"
                ' is source.gettype Is type or does source have property IsGroupOwner?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("IsGroupOwner") Is Nothing Then
                    Return getFieldValue(source.entrant.IsGroupOwner, "BO")
                Else
                    Return getFieldValue(source.IsGroupOwner, "BO")
                End If

            Case "F"
                Return "BO"

            Case "P"
                Return _falseValue

            Case "T"
                Return "E"

            Case "H"
                Return "Is Group Owner"

            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns 'IsGroupMember' if the parameter is found or otherwise. </summary> 
    Private Function getIsGroupMember(type As String, Optional source As Object = Nothing) As String
        ' Boolean with a true placeholder.
        Select Case type
            Case "N"
                Return "IsGroupMember"

            Case "V"
                ' is source.gettype Is type or does source have property IsGroupMember?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("IsGroupMember") Is Nothing Then
                    Return getFieldValue(source.entrant.IsGroupMember, "BO")
                Else
                    Return getFieldValue(source.IsGroupMember, "BO")
                End If

            Case "F"
                Return "BO"

            Case "P"
                Return _trueValue

            Case "T"
                Return "E"

            Case "H"
                Return "Is Group Member"

            Case Else
                Return ""
        End Select
    End Function

#End Region

#Region "CompFee"

    ''' <summary>
    ''' Returns 'FeeCcy' if the parameter is found or otherwise. </summary> 
    Private Function getFeeCcy(type As String, Optional source As Object = Nothing) As String
        ' Currency text, in the "E" group.
        Select Case type
            Case "N"
                Return "FeeCcy"

            Case "V"
                ' is source.gettype Is type or does source have property FeeCcy?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("FeeCcy") Is Nothing Then
                    Return getFieldValue(source.entrant.FeeCcy, "ST")
                Else
                    Return getFieldValue(source.FeeCcy, "ST")
                End If

            Case "F"
                Return "ST"

            Case "P"
                Return "FeeCcy"

            Case "T"
                Return "E"

            Case "H"
                Return "Fee Ccy"

            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns 'Fee' if the parameter is found or otherwise. </summary> 
    Private Function getFee(type As String, Optional source As Object = Nothing) As String
        ' "SI": a fee of 15 exports as "15.00", and 0 as "".
        Select Case type
            Case "N"
                Return "Fee"

            Case "V"
                ' is source.gettype Is type or does source have property Fee?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("Fee") Is Nothing Then
                    Return getFieldValue(source.entrant.Fee, "SI")
                Else
                    Return getFieldValue(source.Fee, "SI")
                End If

            Case "F"
                Return "SI"

            Case "P"
                Return "99.99"

            Case "T"
                Return "E"

            Case "H"
                Return "Fee"

            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns 'FeePaid' if the parameter is found or otherwise. </summary> 
    Private Function getFeePaid(type As String, Optional source As Object = Nothing) As String
        ' Same "SI" rule for the amount paid.
        Select Case type
            Case "N"
                Return "FeePaid"

            Case "V"
                ' is source.gettype Is type or does source have property FeePaid?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("FeePaid") Is Nothing Then
                    Return getFieldValue(source.entrant.FeePaid, "SI")
                Else
                    Return getFieldValue(source.FeePaid, "SI")
                End If

            Case "F"
                Return "SI"

            Case "P"
                Return "99.99"

            Case "T"
                Return "E"

            Case "H"
                Return "Fee Paid"

            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Returns 'FeeFixed' if the parameter is found or otherwise. </summary> 
    Private Function getFeeFixed(type As String, Optional source As Object = Nothing) As String
        ' Boolean with a false placeholder.
        Select Case type
            Case "N"
                Return "FeeFixed"

            Case "V"
                ' is source.gettype Is type or does source have property FeeFixed?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("FeeFixed") Is Nothing Then
                    Return getFieldValue(source.entrant.FeeFixed, "BO")
                Else
                    Return getFieldValue(source.FeeFixed, "BO")
                End If

            Case "F"
                Return "BO"

            Case "P"
                Return _falseValue

            Case "T"
                Return "E"

            Case "H"
                Return "Fee Fixed"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Returns 'PaymentMethod' if the parameter is found or otherwise. </summary> 
    Private Function getPaymentMethod(type As String, Optional source As Object = Nothing) As String
        ' Payment method text.
        Select Case type
            Case "N"
                Return "PaymentMethod"

            Case "V"
                ' is source.gettype Is type or does source have property PaymentMethod?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("PaymentMethod") Is Nothing Then
                    Return getFieldValue(source.entrant.PaymentMethod, "ST")
                Else
                    Return getFieldValue(source.PaymentMethod, "ST")
                End If

            Case "F"
                Return "ST"

            Case "P"
                Return "PaymentMethod"

            Case "T"
                Return "E"

            Case "H"
                Return "Payment Method"

            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns 'PPPayment' if the parameter is found or otherwise. </summary> 
    Private Function getPPPayment(type As String, Optional source As Object = Nothing) As String
        ' "SI" amount; zero exports as "".
        Select Case type
            Case "N"
                Return "PPPayment"

            Case "V"
                ' is source.gettype Is type or does source have property PPPayment?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("PPPayment") Is Nothing Then
                    Return getFieldValue(source.entrant.PPPayment, "SI")
                Else
                    Return getFieldValue(source.PPPayment, "SI")
                End If

            Case "F"
                Return "SI"

            Case "P"
                Return "99.99"

            Case "T"
                Return "X"

            Case "H"
                Return "P P Payment"

            Case Else
                Return ""
        End Select
    End Function

#End Region


    ''' <summary>
    ''' Reference text through the usual redirect. Late binding resolves Entrant regardless of case.
    ''' </summary>
    Private Function getPPReference(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PPReference"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("PPReference") Is Nothing Then
                    Return getFieldValue(source.Entrant.PPReference, "ST")
                Else
                    Return getFieldValue(source.PPReference, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "PPReference"
            Case "T"
                Return "X"
            Case "H"
                Return "P P Reference"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean with a true placeholder.
    ''' </summary>
    Private Function getPPAccepted(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PPAccepted"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("PPAccepted") Is Nothing Then
                    Return getFieldValue(source.Entrant.PPAccepted, "BO")
                Else
                    Return getFieldValue(source.PPAccepted, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                Return _trueValue
            Case "T"
                Return "X"
            Case "H"
                Return "P P Accepted"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean with a false placeholder.
    ''' </summary>
    Private Function getPPPending(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PPPending"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("PPPending") Is Nothing Then
                    Return getFieldValue(source.Entrant.PPPending, "BO")
                Else
                    Return getFieldValue(source.PPPending, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                Return _falseValue
            Case "T"
                Return "X"
            Case "H"
                Return "P P Pending"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Disposal text, in the "A" group.
    ''' </summary>
    Private Function getPrintDisposal(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PrintDisposal"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("PrintDisposal") Is Nothing Then
                    Return getFieldValue(source.Entrant.PrintDisposal, "ST")
                Else
                    Return getFieldValue(source.PrintDisposal, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "PrintDisposal"
            Case "T"
                Return "A"
            Case "H"
                Return "Print Disposal"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Disposal text for projected images, same pattern as PrintDisposal.
    ''' </summary>
    Private Function getPDIDisposal(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PDIDisposal"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("PDIDisposal") Is Nothing Then
                    Return getFieldValue(source.Entrant.PDIDisposal, "ST")
                Else
                    Return getFieldValue(source.PDIDisposal, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "PDIDisposal"
            Case "T"
                Return "A"
            Case "H"
                Return "P D I Disposal"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean with a true placeholder.
    ''' </summary>
    Private Function getIsPackageOwner(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "IsPackageOwner"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("IsPackageOwner") Is Nothing Then
                    Return getFieldValue(source.Entrant.IsPackageOwner, "BO")
                Else
                    Return getFieldValue(source.IsPackageOwner, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                Return _trueValue
            Case "T"
                Return "E"
            Case "H"
                Return "Is Package Owner"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Integer package ID; 0 exports as "".
    ''' </summary>
    Private Function getPackageID(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PackageID"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("PackageID") Is Nothing Then
                    Return getFieldValue(source.Entrant.PackageID, "IN")
                Else
                    Return getFieldValue(source.PackageID, "IN")
                End If
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "E"
            Case "H"
                Return "Package I D"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Notes text, in the "E" group.
    ''' </summary>
    Private Function getNotes(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Notes"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("Notes") Is Nothing Then
                    Return getFieldValue(source.Entrant.Notes, "ST")
                Else
                    Return getFieldValue(source.Notes, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Notes"
            Case "T"
                Return "E"
            Case "H"
                Return "Notes"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Creator text.
    ''' </summary>
    Private Function getEntrantCreatedBy(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "EntrantCreatedBy"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("EntrantCreatedBy") Is Nothing Then
                    Return getFieldValue(source.Entrant.EntrantCreatedBy, "ST")
                Else
                    Return getFieldValue(source.EntrantCreatedBy, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "EntrantCreatedBy"
            Case "T"
                Return "X"
            Case "H"
                Return "Entrant Created By"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Date, exported blank for the sentinel date.
    ''' </summary>
    Private Function getEntrantCreatedOn(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "EntrantCreatedOn"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("EntrantCreatedOn") Is Nothing Then
                    Return getFieldValue(source.Entrant.EntrantCreatedOn, "DA")
                Else
                    Return getFieldValue(source.EntrantCreatedOn, "DA")
                End If
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "A"
            Case "H"
                Return "Entrant Created On"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Date of the last update.
    ''' </summary>
    Private Function getEntrantLastUpdated(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "EntrantLastUpdated"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("EntrantLastUpdated") Is Nothing Then
                    Return getFieldValue(source.Entrant.EntrantLastUpdated, "DA")
                Else
                    Return getFieldValue(source.EntrantLastUpdated, "DA")
                End If
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "A"
            Case "H"
                Return "Entrant Last Updated"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Date in the "AP" group, so it is kept in print mode.
    ''' </summary>
    Private Function getEntrantDownloadedOn(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "EntrantDownloadedOn"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("EntrantDownloadedOn") Is Nothing Then
                    Return getFieldValue(source.Entrant.EntrantDownloadedOn, "DA")
                Else
                    Return getFieldValue(source.EntrantDownloadedOn, "DA")
                End If
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "AP"
            Case "H"
                Return "Entrant Downloaded On"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean with a true placeholder.
    ''' </summary>
    Private Function getInLastDownload(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "InLastDownload"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("InLastDownload") Is Nothing Then
                    Return getFieldValue(source.Entrant.InLastDownload, "BO")
                Else
                    Return getFieldValue(source.InLastDownload, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                Return _trueValue
            Case "T"
                Return "A"
            Case "H"
                Return "In Last Download"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Cash payment date, in the "E" group.
    ''' </summary>
    Private Function getCashPaymentDate(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "CashPaymentDate"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("CashPaymentDate") Is Nothing Then
                    Return getFieldValue(source.Entrant.CashPaymentDate, "DA")
                Else
                    Return getFieldValue(source.CashPaymentDate, "DA")
                End If
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "E"
            Case "H"
                Return "Cash Payment Date"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Acknowledgement date, in the "A" group.
    ''' </summary>
    Private Function getAcknowledgedOn(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "AcknowledgedOn"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("AcknowledgedOn") Is Nothing Then
                    Return getFieldValue(source.Entrant.AcknowledgedOn, "DA")
                Else
                    Return getFieldValue(source.AcknowledgedOn, "DA")
                End If
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "A"
            Case "H"
                Return "Acknowledged On"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Reminder date, in the "A" group.
    ''' </summary>
    Private Function getReminderMessageSentOn(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "ReminderMessageSentOn"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("ReminderMessageSentOn") Is Nothing Then
                    Return getFieldValue(source.Entrant.ReminderMessageSentOn, "DA")
                Else
                    Return getFieldValue(source.ReminderMessageSentOn, "DA")
                End If
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "A"
            Case "H"
                Return "Reminder Message Sent On"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getResultsSentOn(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        'MM-dd-yyyy
        'MM-dd-yyyy HH:mm
        'H:mm tt
        'yyyy  
        'Dates are set to English for Competition.

        Select Case type
            ' Date sent, exported through "DA" like the other dates.
            Case "N"
                Return "ResultsSentOn"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("ResultsSentOn") Is Nothing Then
                    Return getFieldValue(source.entrant.ResultsSentOn, "DA")
                Else
                    Return getFieldValue(source.ResultsSentOn, "DA")
                End If
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "A"
            Case "H"
                Return "Results Sent On"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getImageFolderIndex(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Integer index; 0 exports as "".
        Select Case type
            Case "N"
                Return "ImageFolderIndex"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("ImageFolderIndex") Is Nothing Then
                    Return getFieldValue(source.entrant.ImageFolderIndex, "IN")
                Else
                    Return getFieldValue(source.ImageFolderIndex, "IN")
                End If
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "X"
            Case "H"
                Return "Image Folder Index"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getBuysOffer1(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        'Boolean Columns are set to English for competition.
        'F: Boolean Values must be supplied as True or False.
        'P: The preferred, normalized value for YES/NO is "True" and "False".
        'T: The Type of data is Boolean.

        Select Case type
            ' Boolean with a false placeholder.
            Case "N"
                Return "BuysOffer1"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("BuysOffer1") Is Nothing Then
                    Return getFieldValue(source.entrant.BuysOffer1, "BO")
                Else
                    Return getFieldValue(source.BuysOffer1, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                Return _falseValue
            Case "T"
                Return "E"
            Case "H"
                Return "Buys Offer 1"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getBuysOffer2(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        'Boolean Columns are set to English for competition.
        'F: Boolean Values must be supplied as True or False.
        'P: The preferred, normalized value for YES/NO is "True" and "False".
        'T: The Type of data is Boolean.

        Select Case type
            ' Boolean with a true placeholder.
            Case "N"
                Return "BuysOffer2"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("BuysOffer2") Is Nothing Then
                    Return getFieldValue(source.entrant.BuysOffer2, "BO")
                Else
                    Return getFieldValue(source.BuysOffer2, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                Return _trueValue
            Case "T"
                Return "E"
            Case "H"
                Return "Buys Offer 2"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getBuysOffer3(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        'Boolean Columns are set to English for competition.
        'F: Boolean Values must be supplied as True or False.
        'P: The preferred, normalized value for YES/NO is "True" and "False".
        'T: The Type of data is Boolean.

        Select Case type
            ' Boolean with a false placeholder.
            Case "N"
                Return "BuysOffer3"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("BuysOffer3") Is Nothing Then
                    Return getFieldValue(source.entrant.BuysOffer3, "BO")
                Else
                    Return getFieldValue(source.BuysOffer3, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                Return _falseValue
            Case "T"
                Return "E"
            Case "H"
                Return "Buys Offer 3"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getIsInterested(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        'Boolean Columns are set to English for competition.
        'F: Boolean Values must be supplied as True or False.
        'P: The preferred, normalized value for YES/NO is "True" and "False".
        'T: The Type of data is Boolean.

        Select Case type
            ' Boolean with a true placeholder.
            Case "N"
                Return "IsInterested"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("IsInterested") Is Nothing Then
                    Return getFieldValue(source.entrant.IsInterested, "BO")
                Else
                    Return getFieldValue(source.IsInterested, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                Return _trueValue
            Case "T"
                Return "E"
            Case "H"
                Return "Is Interested"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getWebsite(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Website text with the usual redirect.
        Select Case type
            Case "N"
                Return "Website"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("Website") Is Nothing Then
                    Return getFieldValue(source.entrant.Website, "ST")
                Else
                    Return getFieldValue(source.Website, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Website"
            Case "T"
                Return "X"
            Case "H"
                Return "Website"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getAffiliation(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Affiliation text with the usual redirect.
        Select Case type
            Case "N"
                Return "Affiliation"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("Affiliation") Is Nothing Then
                    Return getFieldValue(source.entrant.Affiliation, "ST")
                Else
                    Return getFieldValue(source.Affiliation, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Affiliation"
            Case "T"
                Return "X"
            Case "H"
                Return "Affiliation"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getProcessPrints(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        'Boolean Columns are set to English for competition.
        'F: Boolean Values must be supplied as True or False.
        'P: The preferred, normalized value for YES/NO is "True" and "False".
        'T: The Type of data is Boolean.

        Select Case type
            ' Boolean with a false placeholder, in the "X" group.
            Case "N"
                Return "ProcessPrints"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("ProcessPrints") Is Nothing Then
                    Return getFieldValue(source.entrant.ProcessPrints, "BO")
                Else
                    Return getFieldValue(source.ProcessPrints, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                Return _falseValue
            Case "T"
                Return "X"
            Case "H"
                Return "Process Prints"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getShortName(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Short name as stored; "X" gives a sample.
        Select Case type
            Case "N"
                Return "ShortName"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("ShortName") Is Nothing Then
                    Return getFieldValue(source.entrant.ShortName, "ST")
                Else
                    Return getFieldValue(source.ShortName, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "ShortName"
            Case "T"
                Return "AP"
            Case "X"
                Return "Chris Example"
            Case "H"
                Return "Short Name"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getSortName(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Sort name as stored.
        Select Case type
            Case "N"
                Return "SortName"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("SortName") Is Nothing Then
                    Return getFieldValue(source.entrant.SortName, "ST")
                Else
                    Return getFieldValue(source.SortName, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "SortName"
            Case "T"
                Return "AP"
            Case "X"
                Return "Example Chris"
            Case "H"
                Return "Sort Name"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getFullName(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Full name as stored; its placeholder has a space, "Full Name", unlike the key.
        Select Case type
            Case "N"
                Return "FullName"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("FullName") Is Nothing Then
                    Return getFieldValue(source.entrant.FullName, "ST")
                Else
                    Return getFieldValue(source.FullName, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Full Name"
            Case "T"
                Return "AP"
            Case "X"
                Return "Christopher Example LRPS"
            Case "H"
                Return "Full Name"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getTotalScore(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Integer total; 0 exports as "".
        Select Case type
            Case "N"
                Return "TotalScore"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("TotalScore") Is Nothing Then
                    Return getFieldValue(source.entrant.TotalScore, "IN")
                Else
                    Return getFieldValue(source.TotalScore, "IN")
                End If
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "AP"
            Case "H"
                Return "Total Score"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getTotalPoints(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Integer total of points.
        Select Case type
            Case "N"
                Return "TotalPoints"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("TotalPoints") Is Nothing Then
                    Return getFieldValue(source.entrant.TotalPoints, "IN")
                Else
                    Return getFieldValue(source.TotalPoints, "IN")
                End If
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "AP"
            Case "H"
                Return "Total Points"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getMediaCount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Answers "MedalCount" for "N", reads MedalCount, uses "9" as placeholder and "Medium
        ' Count" as header.
        Select Case type
            Case "N"
                Return "MedalCount"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("MedalCount") Is Nothing Then
                    Return getFieldValue(source.entrant.MedalCount, "IN")
                Else
                    Return getFieldValue(source.MedalCount, "IN")
                End If
            Case "F"
                Return "IN"
            Case "P"
                Return "9"
            Case "T"
                Return "AP"
            Case "H"
                Return "Medium Count"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getClassCount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Here the redirect applies to a clsClass source, which is read through its entrant's
        ' classCount; all other sources read classCount directly.
        Select Case type
            Case "N"
                Return "ClassCount"
            Case "V"
                If source.GetType Is GetType(clsClass) AndAlso source.GetType.GetMethod("ClassCount") Is Nothing Then
                    Return getFieldValue(source.entrant.classCount, "IN")
                Else
                    Return getFieldValue(source.classCount, "IN")
                End If
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "AP"
            Case "H"
                Return "Class Count"
            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Integer count with the usual clsEntry redirect; 0 exports as "".
    ''' </summary>
    Private Function getEntryCount(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getEntryCount = "EntryCount"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("EntryCount") Is Nothing Then
                    getEntryCount = getFieldValue(source.entrant.EntryCount, "IN")
                Else
                    getEntryCount = getFieldValue(source.EntryCount, "IN")
                End If

            Case "F"
                getEntryCount = "IN"
            Case "P"
                getEntryCount = "9999"
            Case "T"
                getEntryCount = "AP"
            Case "H"
                getEntryCount = "Entry Count"
            Case Else : getEntryCount = ""
        End Select
    End Function
    ''' <summary>
    ''' Count in the "EP" group: shown for flags "E" and "A", and kept in print mode.
    ''' </summary>
    Private Function getAcceptanceCount(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getAcceptanceCount = "AcceptanceCount"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("AcceptanceCount") Is Nothing Then
                    getAcceptanceCount = getFieldValue(source.entrant.AcceptanceCount, "IN")
                Else
                    getAcceptanceCount = getFieldValue(source.AcceptanceCount, "IN")
                End If

            Case "F"
                getAcceptanceCount = "IN"
            Case "P"
                getAcceptanceCount = "9999"
            Case "T"
                getAcceptanceCount = "EP"
            Case "H"
                getAcceptanceCount = "Acceptance Count"
            Case Else : getAcceptanceCount = ""
        End Select
    End Function

    ''' <summary>
    ''' Club name of the package owner.
    ''' </summary>
    Private Function getPackageClub(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getPackageClub = "Club"
            Case "V"
                ' A package with no owner exports ""; otherwise the owner's clubname goes through
                ' "ST".
                If source.owner Is Nothing Then
                    getPackageClub = ""
                Else
                    getPackageClub = getFieldValue(source.owner.clubname, "ST")
                End If
            Case "F"
                getPackageClub = "ST"
            Case "P"
                getPackageClub = "Clubname"
            Case "T"
                getPackageClub = "EP"
            Case "H"
                getPackageClub = "Club name"
            Case Else : getPackageClub = ""
        End Select
    End Function

    ''' <summary>
    ''' Integer count in the "EP" group.
    ''' </summary>
    Private Function getMedalCount(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getMedalCount = "MedalCount"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("MedalCount") Is Nothing Then
                    getMedalCount = getFieldValue(source.entrant.MedalCount, "IN")
                Else
                    getMedalCount = getFieldValue(source.MedalCount, "IN")
                End If

            Case "F"
                getMedalCount = "IN"
            Case "P"
                getMedalCount = "9999"
            Case "T"
                getMedalCount = "EP"
            Case "H"
                getMedalCount = "Medal Count"
            Case Else : getMedalCount = ""
        End Select
    End Function

    ''' <summary>
    ''' Integer count in the "EP" group.
    ''' </summary>
    Private Function getCommendedCount(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getCommendedCount = "CommendedCount"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("CommendedCount") Is Nothing Then
                    getCommendedCount = getFieldValue(source.entrant.CommendedCount, "IN")
                Else
                    getCommendedCount = getFieldValue(source.CommendedCount, "IN")
                End If

            Case "F"
                getCommendedCount = "IN"
            Case "P"
                getCommendedCount = "9999"
            Case "T"
                getCommendedCount = "EP"
            Case "H"
                getCommendedCount = "Commended Count"
            Case Else : getCommendedCount = ""
        End Select
    End Function

    ''' <summary>
    ''' Answers "AwardCount" for "N".
    ''' </summary>
    Private Function getEntrantAwards(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getEntrantAwards = "AwardCount"
            Case "V"
                ' Every clsEntry is redirected here, with no method check, and awardstring is
                ' returned without getFieldValue.
                If source.GetType() Is GetType(clsEntry) Then
                    getEntrantAwards = source.entrant.awardstring
                Else
                    getEntrantAwards = source.awardstring
                End If
            Case "F"
                getEntrantAwards = "ST"
            Case "P"
                getEntrantAwards = "Entrant awards"
            Case "T"
                getEntrantAwards = "EP"
            Case "H"
                getEntrantAwards = "Entrant awards"
            Case Else : getEntrantAwards = ""
        End Select
    End Function

    ''' <summary>
    ''' Integer count; 0 exports as "".
    ''' </summary>
    Private Function getAwardCount(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getAwardCount = "AwardCount"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("AwardCount") Is Nothing Then
                    getAwardCount = getFieldValue(source.entrant.AwardCount, "IN")
                Else
                    getAwardCount = getFieldValue(source.AwardCount, "IN")
                End If

            Case "F"
                getAwardCount = "IN"
            Case "P"
                getAwardCount = "9999"
            Case "T"
                getAwardCount = "EP"
            Case "H"
                getAwardCount = "Award Count"
            Case Else : getAwardCount = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean in the "AP" group.
    ''' </summary>
    Private Function getHasPrints(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getHasPrints = "HasPrints"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("HasPrints") Is Nothing Then
                    getHasPrints = getFieldValue(source.entrant.HasPrints, "BO")
                Else
                    getHasPrints = getFieldValue(source.HasPrints, "BO")
                End If

            Case "F"
                getHasPrints = "BO"
            Case "P"
                getHasPrints = _trueValue
            Case "T"
                getHasPrints = "AP"
            Case "H"
                getHasPrints = "Has Prints"
            Case Else : getHasPrints = ""
        End Select
    End Function

    ''' <summary>
    ''' The method check uses "HasPDI", but the value comes from the HasPDIs member.
    ''' </summary>
    Private Function getHasPDI(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getHasPDI = "HasPDI"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("HasPDI") Is Nothing Then
                    getHasPDI = getFieldValue(source.entrant.HasPDIs, "BO")
                Else
                    getHasPDI = getFieldValue(source.HasPDIs, "BO")
                End If

            Case "F"
                getHasPDI = "BO"
            Case "P"
                getHasPDI = _falseValue
            Case "T"
                getHasPDI = "AP"
            Case "H"
                getHasPDI = "Has P D I"
            Case Else : getHasPDI = ""
        End Select
    End Function

    Private Function getHasAcceptance(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getHasAcceptance = "HasAcceptance"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("HasAcceptance") Is Nothing Then
                    getHasAcceptance = getFieldValue(source.entrant.HasAcceptance, "BO")
                Else
                    getHasAcceptance = getFieldValue(source.HasAcceptance, "BO")
                End If

            Case "F"
                getHasAcceptance = "BO"
            Case "P"
                getHasAcceptance = _trueValue
            Case "T"
                getHasAcceptance = "EP"
            Case "H"
                getHasAcceptance = "Has Acceptance"
            Case Else : getHasAcceptance = ""
        End Select
    End Function

    ''' <summary>
    ''' Calls HasAward with True on the source or its entrant, and exports the boolean result.
    ''' </summary>
    Private Function getHasAward(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getHasAward = "HasAward"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("HasAward") Is Nothing Then
                    getHasAward = getFieldValue(source.entrant.HasAward(True), "BO")
                Else
                    getHasAward = getFieldValue(source.HasAward(True), "BO")
                End If

            Case "F"
                getHasAward = "BO"
            Case "P"
                getHasAward = _falseValue
            Case "T"
                getHasAward = "AP"
            Case "H"
                getHasAward = "Has Award"
            Case Else : getHasAward = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean with a true placeholder.
    ''' </summary>
    Private Function getHasMedal(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getHasMedal = "HasMedal"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("HasMedal") Is Nothing Then
                    getHasMedal = getFieldValue(source.entrant.HasMedal, "BO")
                Else
                    getHasMedal = getFieldValue(source.HasMedal, "BO")
                End If

            Case "F"
                getHasMedal = "BO"
            Case "P"
                getHasMedal = _trueValue
            Case "T"
                getHasMedal = "AP"
            Case "H"
                getHasMedal = "Has Medal"
            Case Else : getHasMedal = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean with a false placeholder.
    ''' </summary>
    Private Function getHasRibbon(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getHasRibbon = "HasRibbon"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("HasRibbon") Is Nothing Then
                    getHasRibbon = getFieldValue(source.entrant.HasRibbon, "BO")
                Else
                    getHasRibbon = getFieldValue(source.HasRibbon, "BO")
                End If

            Case "F"
                getHasRibbon = "BO"
            Case "P"
                getHasRibbon = _falseValue
            Case "T"
                getHasRibbon = "AP"
            Case "H"
                getHasRibbon = "Has Ribbon"
            Case Else : getHasRibbon = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean with a true placeholder.
    ''' </summary>
    Private Function getHasCommended(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getHasCommended = "HasCommended"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("HasCommended") Is Nothing Then
                    getHasCommended = getFieldValue(source.entrant.HasCommended, "BO")
                Else
                    getHasCommended = getFieldValue(source.HasCommended, "BO")
                End If

            Case "F"
                getHasCommended = "BO"
            Case "P"
                getHasCommended = _trueValue
            Case "T"
                getHasCommended = "AP"
            Case "H"
                getHasCommended = "Has Commended"
            Case Else : getHasCommended = ""
        End Select
    End Function

    ''' <summary>
    ''' Same awardstring member as EntrantAwards, but passed through "ST".
    ''' </summary>
    Private Function getEntrantAwardsList(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getEntrantAwardsList = "EntrantAwardsList"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("EntrantAwardsList") Is Nothing Then
                    getEntrantAwardsList = getFieldValue(source.entrant.awardstring, "ST")
                Else
                    getEntrantAwardsList = getFieldValue(source.awardstring, "ST")
                End If

            Case "F"
                getEntrantAwardsList = "ST"
            Case "P"
                getEntrantAwardsList = "Blue Badge"
            Case "T"
                getEntrantAwardsList = "AP"
            Case "H"
                getEntrantAwardsList = "Entrant Awards"
            Case Else : getEntrantAwardsList = ""
        End Select
    End Function

    ''' <summary>
    ''' Reads source.mediumName with no clsEntry redirect, so entries, media and awarded rows all
    ''' need that member.
    ''' </summary>
    Private Function getMediumName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getMediumName = "MediumName"
            Case "V"
                getMediumName = getFieldValue(source.mediumName, "ST")
            Case "F"
                getMediumName = "ST"
            Case "P"
                getMediumName = "Medium"
            Case "T"
                getMediumName = "AP"
            Case "H"
                getMediumName = "Medium Name"
            Case Else : getMediumName = ""
        End Select
    End Function

    ''' <summary>
    ''' Reads source.className directly, with no redirect.
    ''' </summary>
    Private Function getClassName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getClassName = "ClassName"
            Case "V"
                getClassName = getFieldValue(source.className, "ST")
            Case "F"
                getClassName = "ST"
            Case "P"
                getClassName = "Class"
            Case "T"
                getClassName = "AP"
            Case "H"
                getClassName = "Class Name"
            Case Else : getClassName = ""
        End Select
    End Function
    ''' <summary>
    ''' Reads the source's own ID, so for an entry it is the entry's ID, not its entrant's.
    ''' </summary>
    Private Function getEntryID(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getEntryID = "EntryID"
            Case "V"
                getEntryID = getFieldValue(source.ID, "IN")
            Case "F"
                getEntryID = "IN"
            Case "P"
                getEntryID = "9999"
            Case "T"
                getEntryID = "AP"
            Case "H"
                getEntryID = "Entry ID"
            Case Else : getEntryID = ""
        End Select
    End Function

#Region "Entrant Data"

    'Returns the table.field (or constant) of CEntries which contains the EntrantID
    Private Function getEntrantID(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Entrant ID stored on the entry; 0 exports as "".
        Select Case type
            Case "N" : Return "EntrantID"
            Case "V" : Return getFieldValue(source.EntrantID, "IN")
            Case "F" : Return "IN"
            Case "P" : Return "9999"
            Case "T" : Return "AP"
            Case "H" : Return "Entrant ID"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CEntries which contains the Round
    Private Function getRound(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Integer round; 0 exports as "".
        Select Case type
            Case "N" : Return "Round"
            Case "V" : Return getFieldValue(source.Round, "IN")
            Case "F" : Return "IN"
            Case "P" : Return "9999"
            Case "T" : Return "EP"
            Case "H" : Return "Round"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CEntries which contains the Title of a Talk or Image
    Private Function getImageTitle(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Reads source.Text, the same member as getText, so both keys export the same value.
        Select Case type
            Case "N" : Return "ImageTitle"
            Case "V" : Return getFieldValue(source.Text, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "ImageTitle"
            Case "T" : Return "AP"
            Case "H" : Return "Image Title"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CEntries which contains the Text of a projected image
    Private Function getText(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Plain text member of the entry.
        Select Case type
            Case "N" : Return "Text"
            Case "V" : Return getFieldValue(source.Text, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "Text"
            Case "T" : Return "AP"
            Case "H" : Return "Text"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CEntries which contains the Text Is Title flag
    Private Function getTextIsTitle(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Boolean with a false placeholder.
        Select Case type
            Case "N" : Return "TextIsTitle"
            Case "V" : Return getFieldValue(source.TextIsTitle, "BO")
            Case "F" : Return "BO"
            Case "P" : Return _falseValue
            Case "T" : Return "AP"
            Case "H" : Return "Text Is Title"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CEntries which contains the Sequence Number of an Image
    Private Function getSeqNo(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Integer sequence; 0 exports as "".
        Select Case type
            Case "N" : Return "SeqNo"
            Case "V" : Return getFieldValue(source.SeqNo, "IN")
            Case "F" : Return "IN"
            Case "P" : Return "9999"
            Case "T" : Return "AP"
            Case "H" : Return "Seq No"
            Case Else : Return ""
        End Select
    End Function

#End Region

#Region "Image data"

    'Returns the table.field (or constant) of CImages which contains the HasQualifier flag
    Private Function getHasQualifier(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Boolean with a true placeholder.
        Select Case type
            Case "N" : Return "HasQualifier"
            Case "V" : Return getFieldValue(source.HasQualifier, "BO")
            Case "F" : Return "BO"
            Case "P" : Return _trueValue
            Case "T" : Return "AP"
            Case "H" : Return "Has Qualifier"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the ImageFileName
    Private Function getImageFileName(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' File name as stored.
        Select Case type
            Case "N" : Return "ImageFileName"
            Case "V" : Return getFieldValue(source.ImageFileName, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "ImageFileName"
            Case "T" : Return "AP"
            Case "H" : Return "Image File Name"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the ImageHomePath
    Private Function getImageHomePath(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Path text as stored.
        Select Case type
            Case "N" : Return "ImageHomePath"
            Case "V" : Return getFieldValue(source.ImageHomePath, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "ImageHomePath"
            Case "T" : Return "AP"
            Case "H" : Return "Image Home Path"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the Fingerprint
    Private Function getFingerprint(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Stored text, in the "X" group.
        Select Case type
            Case "N" : Return "Fingerprint"
            Case "V" : Return getFieldValue(source.Fingerprint, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "Fingerprint"
            Case "T" : Return "X"
            Case "H" : Return "Fingerprint"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the ImageReceivedDate
    Private Function getImageReceivedDate(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Date the image was received, blanked for the sentinel date.
        Select Case type
            Case "N" : Return "ImageReceivedDate"
            Case "V" : Return getFieldValue(source.ImageReceivedDate, "DA")
            Case "F" : Return "DA"
            Case "P" : Return "17-Jun-2014"
            Case "T" : Return "AP"
            Case "H" : Return "Image Received Date"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the flag Is Accepted
    Private Function getIsAccepted(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Boolean with a false placeholder.
        Select Case type
            Case "N" : Return "IsAccepted"
            Case "V" : Return getFieldValue(source.IsAccepted, "BO")
            Case "F" : Return "BO"
            Case "P" : Return _falseValue
            Case "T" : Return "AP"
            Case "H" : Return "Is Accepted"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the flag Pre Selected
    Private Function getPreSelected(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Boolean in the "EP" group.
        Select Case type
            Case "N" : Return "PreSelected"
            Case "V" : Return getFieldValue(source.PreSelected, "BO")
            Case "F" : Return "BO"
            Case "P" : Return _trueValue
            Case "T" : Return "EP"
            Case "H" : Return "Pre Selected"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the Primary entrant ID of an Interclub image entry
    Private Function getInterclubEntrant(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Exported as text, through "ST".
        Select Case type
            Case "N" : Return "InterclubEntrant"
            Case "V" : Return getFieldValue(source.InterclubEntrant, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "InterclubEntrant"
            Case "T" : Return "AP"
            Case "H" : Return "Interclub Entrant"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the Technique code
    Private Function getTechnique(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Technique text as stored.
        Select Case type
            Case "N" : Return "Technique"
            Case "V" : Return getFieldValue(source.Technique, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "Technique"
            Case "T" : Return "X"
            Case "H" : Return "Technique"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains narrative information
    Private Function getNarrative(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Narrative text as stored.
        Select Case type
            Case "N" : Return "Narrative"
            Case "V" : Return getFieldValue(source.Narrative, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "Narrative"
            Case "T" : Return "X"
            Case "H" : Return "Narrative"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains Genre code (Colour or Mono)
    Private Function getGenre(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Genre text as stored.
        Select Case type
            Case "N" : Return "Genre"
            Case "V" : Return getFieldValue(source.Genre, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "Genre"
            Case "T" : Return "X"
            Case "H" : Return "Genre"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the flag New Image
    Private Function getNewImage(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Boolean with a false placeholder.
        Select Case type
            Case "N" : Return "NewImage"
            Case "V" : Return getFieldValue(source.NewImage, "BO")
            Case "F" : Return "BO"
            Case "P" : Return _falseValue
            Case "T" : Return "X"
            Case "H" : Return "New Image"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the ImageUpdatedOn date
    Private Function getUpdatedOn(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Date of the update.
        Select Case type
            Case "N" : Return "UpdatedOn"
            Case "V" : Return getFieldValue(source.UpdatedOn, "DA")
            Case "F" : Return "DA"
            Case "P" : Return "17-Jun-2014"
            Case "T" : Return "X"
            Case "H" : Return "Updated On"
            Case Else : Return ""
        End Select
    End Function

#End Region

#Region "Scores"


    'Returns the table.field (or constant) of CScores which contains the score
    Private Function getScore(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' "SI": 7.5 exports as "7.50", and 0 as "".
        Select Case type
            Case "N" : Return "Score"
            Case "V" : Return getFieldValue(source.Score, "SI")
            Case "F" : Return "SI"
            Case "P" : Return "Score"
            Case "T" : Return "AP"
            Case "H" : Return "Score"
            Case Else : Return ""
        End Select
    End Function


    'Returns a string value of awards placed on all scores
    Private Function getAwards(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Returns source.awardstring with no formatting.
        Select Case type
            Case "N" : Return "Awards"
            Case "V" : Return source.awardstring
            Case "F" : Return "ST"
            Case "P" : Return "Awards"
            Case "T" : Return "AP"
            Case "H" : Return "Awards"
            Case Else : Return ""
        End Select
    End Function

    'Returns a Boolean (TRUE, FALSE?) value as to whether or not thie Score has Awards 
    Private Function getHasAwards(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Answers "HasAward" for "N", and reads the hasAward member late-bound.
        Select Case type
            Case "N" : Return "HasAward"
            Case "V" : Return getFieldValue(source.hasAward, "BO")
            Case "F" : Return "BO"
            Case "P" : Return _falseValue
            Case "T" : Return "AP"
            Case "H" : Return "Has Award"
            Case Else : Return ""
        End Select
    End Function

    'Returns a Points value for the Score 
    Private Function getPoints(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Integer points; 0 exports as "".
        Select Case type
            Case "N" : Return "Points"
            Case "V" : Return getFieldValue(source.Points, "IN")
            Case "F" : Return "IN"
            Case "P" : Return "9999"
            Case "T" : Return "AP"
            Case "H" : Return "Points"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CScores which contains thie rank of the image
    Private Function getRank(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Integer rank in the "CP" group: shown for "C" and "A", and printed.
        Select Case type
            Case "N" : Return "Rank"
            Case "V" : Return getFieldValue(source.Rank, "IN")
            Case "F" : Return "IN"
            Case "P" : Return "9999"
            Case "T" : Return "CP"
            Case "H" : Return "Rank"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CScores which contains the Was Held Back flag of the image
    Private Function getWasHeldBack(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Boolean with a true placeholder.
        Select Case type
            Case "N" : Return "WasHeldBack"
            Case "V" : Return getFieldValue(source.WasHeldBack, "BO")
            Case "F" : Return "BO"
            Case "P" : Return _trueValue
            Case "T" : Return "AP"
            Case "H" : Return "Was Held Back"
            Case Else : Return ""
        End Select
    End Function

    'Returns the string value of all judges mark given to the Score
    Private Function getJScoreStr(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Text of the judges' marks; the placeholder shows a comma-separated sample.
        Select Case type
            Case "N" : Return "JudgesScores"
            Case "V" : Return getFieldValue(source.jscorestr, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "4,5,3"
            Case "T" : Return "AP"
            Case "H" : Return "Judges scores"
            Case Else : Return ""
        End Select
    End Function

#End Region


    ''' <summary>
    ''' Type of every registered getter. The getters declare a String type and return String or
    ''' Object, and AddressOf binds them through relaxed delegate conversion. Callers pass a single
    ''' code character, so every Select Case above matches one-letter codes.
    ''' </summary>
    Public Delegate Function locateField(ByVal type As Char, ByVal source As Object) As Object

    ''' <summary>
    ''' Club code; answers "Code" for "N".
    ''' </summary>
    Private Function getClubCode(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Code"
            Case "V"
                Return getFieldValue(source.Code, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Code"
            Case "T"
                Return "X"
            Case "H"
                Return "Code"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Integer packet count; 0 exports as "".
    ''' </summary>
    Private Function getPackets(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Packets"
            Case "V"
                Return getFieldValue(source.Packets, "IN")
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "EP"
            Case "H"
                Return "Packets"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Boolean with a false placeholder.
    ''' </summary>
    Private Function getIsGroup(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "IsGroup"
            Case "V"
                Return getFieldValue(source.IsGroup, "BO")
            Case "F"
                Return "BO"
            Case "P"
                Return _falseValue
            Case "T"
                Return "EP"
            Case "H"
                Return "Is Group"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Date the package was received.
    ''' </summary>
    Private Function getDateReceived(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "DateReceived"
            Case "V"
                Return getFieldValue(source.DateReceived, "DA")
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "EP"
            Case "H"
                Return "Date Received"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Date the package was returned.
    ''' </summary>
    Private Function getDateReturned(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "DateReturned"
            Case "V"
                Return getFieldValue(source.DateReturned, "DA")
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "EP"
            Case "H"
                Return "Date Returned"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Date of the last update.
    ''' </summary>
    Private Function getDateLastUpdated(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "DateLastUpdated"
            Case "V"
                Return getFieldValue(source.DateLastUpdated, "DA")
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "EP"
            Case "H"
                Return "Date Last Updated"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Integer count, in the "EP" group.
    ''' </summary>
    Private Function getMailBackCount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "MailBackCount"
            Case "V"
                Return getFieldValue(source.MailBackCount, "IN")
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "EP"
            Case "H"
                Return "Mail Back Count"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Integer count; 0 exports as "".
    ''' </summary>
    Private Function getDestroyCount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "DestroyCount"
            Case "V"
                Return getFieldValue(source.DestroyCount, "IN")
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "EP"
            Case "H"
                Return "Destroy Count"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Integer count; 0 exports as "".
    ''' </summary>
    Private Function getHoldCount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "HoldCount"
            Case "V"
                Return getFieldValue(source.HoldCount, "IN")
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "EP"
            Case "H"
                Return "Hold Count"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Integer count; 0 exports as "".
    ''' </summary>
    Private Function getForwardCount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "ForwardCount"
            Case "V"
                Return getFieldValue(source.ForwardCount, "IN")
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "EP"
            Case "H"
                Return "Forward Count"
            Case Else
                Return ""
        End Select
    End Function

End Module

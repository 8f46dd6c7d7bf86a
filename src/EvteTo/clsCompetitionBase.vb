' Holds one competition's settings and saves and loads them as a Competition XML element. Four
' places must agree for every setting: the field initialisers, the per-tag reader setXMLTag, the
' writer writeData, which leaves out values still at their default, and the copier updateFrom. A
' file that omits a value reloads it from the initialiser. Child objects (media, fee groups,
' reviewers, judges, currencies, offers, group fees) are kept in lists. clone and updateFrom can
' copy these lists, and writeData writes them after the scalar settings. The class also issues the
' package, entrant, entry, placeholder and judge numbers, and setLastIDs reseeds those counters
' from loaded data. Option Compare Text makes every string = and <> in the file case-insensitive,
' and that includes tag matching and medium-name lookups.
Option Compare Text

Imports System.Globalization
Imports System.IO

Public Class clsCompetitionBase

#Region "Properties"

    ''' <summary>
    ''' writeData saves _Name as the Name attribute of the Competition element rather than as a
    ''' child element, and setXMLTag has no case for it. webCompetitionFolder also builds a default
    ''' web directory from it.
    ''' </summary>
    Private _Name As String = ""
    Private _Title As String = ""
    ''' <summary>
    ''' Boolean fields that default to False are written only when True. Those that default to True
    ''' (such as _PCSEntryResizePage, _HoldPrints, _ReturnPrints) are written only when False. A
    ''' missing element on load therefore leaves the initialiser's value, so changing any default
    ''' here changes how existing files read.
    ''' </summary>
    Private _IsExhibition As Boolean = False
    Private _IsPSA As Boolean = False    'obsolete but left for back compatibility (see FIAP - Aug 2022)
    Private _IsFIAP As Boolean = False              'set for FIAP-compliant shows
    Private _Settings As String = ""
    Private _CompFilePath As String = ""
    Private _ImageFolder As String = ""
    Private _Organiser As String = ""
    Private _Address As String = ""
    ''' <summary>
    ''' writeData omits HomeCountry when it equals "England", and under Option Compare Text
    ''' "ENGLAND" also counts as equal. Such a value is not written and reloads as "England".
    ''' </summary>
    Private _HomeCountry As String = "England"
    ''' <summary>
    ''' writeData compares _Chairman and _Contact against this same four-bar initial string and
    ''' saves only a different value.
    ''' </summary>
    Private _Chairman As String = "||||"
    Private _Contact As String = "||||"
    Private _QueryEmail As String = ""
    Private _AdditionalEmails As String = ""
    Private _JudgeName As String = ""
    ''' <summary>
    ''' 1/1/1900 is the "not set" value for every Date field. writeData skips dates equal to it,
    ''' except LastWritten. isClosed treats an unset close date as never closing, and Year returns
    ''' an empty string for it.
    ''' </summary>
    Private _CompDate As Date = #1/1/1900#
    Private _EntriesOpen As Date = #1/1/1900#
    Private _EntriesClose As Date = #1/1/1900#
    ''' <summary>
    ''' isOpen and isClosed pass this ID to TimeZoneInfo.FindSystemTimeZoneById. An empty value
    ''' falls back to the local zone. An ID the system does not know makes both properties throw
    ''' TimeZoneNotFoundException.
    ''' </summary>
    Private _TimeZone As String = ""
    Private _ClubWebLogo As String = ""
    Private _ShowLogo As String = ""
    Private _Description As String = ""
    Private _Description_de As String = ""
    Private _Description_es As String = ""
    Private _Description_fr As String = ""
    Private _Description_it As String = ""
    Private _Description_tr As String = ""
    Private _IsMembersOnly As Boolean = False
    Private _IsInterclub As Boolean = False
    ''' <summary>
    ''' writeData repeats the interclub defaults 1, 6 and 15 as its omit-when-equal values, so the
    ''' two places must change together.
    ''' </summary>
    Private _InterclubMinPgrs As Integer = 1
    Private _InterclubMaxPgrs As Integer = 6
    Private _InterclubEntries As Integer = 15
    Private _InterclubCanSetSeq As Boolean = False     'Is the interclub co allowed to set the running order?
    Private _IgnoreClub As Boolean = False
    ''' <summary>
    ''' The projector resolutions default to 0 but, unlike most numeric settings, writeData always
    ''' writes them, even when zero.
    ''' </summary>
    Private _ProjectorResolutionX As Integer = 0
    Private _ProjectorResolutionY As Integer = 0
    ''' <summary>
    ''' writeData leaves out _DefaultOversizeAction while it still equals "R", compared
    ''' case-insensitively.
    ''' </summary>
    Private _DefaultOversizeAction As String = "R"
    ''' <summary>
    ''' The Integer holds a clsCompetition.idSequenceEnum value. writeData compares it with the same
    ''' enum member and saves it as a number, and setXMLTag reads it back through parseInt.
    ''' </summary>
    Private _IDSequence As Integer = clsCompetition.idSequenceEnum.BasedOnClass      'how entry IDs are numbered: across the competition, per medium or per class
    ''' <summary>
    ''' writeData omits _MaxClasses and _MaxEntries when 0, so a file without these elements reloads
    ''' with no limit.
    ''' </summary>
    Private _MaxClasses As Integer = 0                'default to no limit on number of classes
    Private _MaxEntries As Integer = 0                'default to no limit on number of entries
    ''' <summary>
    ''' orgID returns this field unchanged. writeData saves it only when non-empty.
    ''' </summary>
    Private _PCSEntryFTPUserID As String = ""  'FTP user ID for PCS members to upload to the web site
    Private _PCSEntryFTPPassword As String = "" 'Password for FTP user ID for PCS members to upload to the web site
    ''' <summary>
    ''' When empty, webCompetitionFolder fills this field in lazily from the name and the current
    ''' time. After that it is saved like any other non-empty string.
    ''' </summary>
    Private _PCSEntryDirectory As String = "" 'Name of FTP directory for PCS members to upload to the web site
    Private _PCSEntryResizePage As Boolean = True       'Resize pages to prevent FTP uploading from being checked by DiskGuard
    ''' <summary>
    ''' When True, isOpen returns True and isClosed returns False straight away, before any date or
    ''' time-zone work.
    ''' </summary>
    Private _WebTestMode As Boolean = False           'Run competition in test mode - during which entries can be submitted at any time, otherwise (default) entries can only be submitted when entries are open
    Private _ClubFTPAddress As String = "" 'FTP address on club FTP site to upload to the online entry system
    Private _ClubFTPUserID As String = ""  'FTP user ID to upload to the club's FTP site
    Private _ClubFTPPassword As String = "" 'Password for club FTP user
    Private _AskAddress As Boolean = False              'to indicate whether entrants have to be asked for an address
    Private _AskMembership As Boolean = False         'to indicate whether entrants have to be asked about their membership
    Private _AutoDetectMember As Boolean = False      'to indicate whether logged-in entrants can be assumed to be members
    Private _AskMembershipNumber As Boolean = False   'to indicate whether the entry form has a box for membership
    Private _MemberNoNumeric As Boolean = False       'Whether member number must be numeric or can be alphanumeric
    Private _AskAge As Integer = 0               '0 = don't ask, >0 gives the age below which parent/guardian confirmation is required.
    Private _AskClub As Boolean = False               'to indicate whether the institution box should be shown on the entry form
    Private _ClubListOnly As Boolean = False          'only allow entrant submission uder listed clubs - don't show alternatives
    Private _MemberThroughClub As Boolean = False         'for clubs who pay member fees themselves and don't let individual members enter through web (usually small clubs)
    Private _AllowOnCD As Boolean = False             'the club wants to use the PCS templates for the presented catalogue, which is never a good idea
    Private _RulesCompliance As Boolean = False       'print review must comply with rules
    Private _HoldPrints As Boolean = True   'whether entrants envelopes of prints will be held once acknowledged
    Private _ReturnPrints As Boolean = True 'whether entrants will be offered the return of unacknowledged prints
    Private _DestroyPrints As Boolean = False 'whether unacknowledged prints will be destroyed
    Private _PrintReturnHomeOnly As Boolean = False  'whether non-home entrants will be offered the option of receiving returned prints
    Private _InterestText As String = ""
    Private _InterestText_de As String = ""
    Private _InterestText_fr As String = ""
    Private _InterestText_it As String = ""
    Private _InterestText_es As String = ""
    Private _InterestText_tr As String = ""
    ''' <summary>
    ''' writeData omits _Theme, _MaxHonours and _MaxTextLength while they hold "Base", 4 and 100
    ''' respectively.
    ''' </summary>
    Private _Theme As String = "Base"       'name of CSS file used in the organiser's club web site
    Private _MaxHonours As Integer = 4      'default
    Private _MaxTextLength As Integer = 100 'default
    Private _PayByPayPal As Boolean = False             'whether the club has set up PayPal
    Private _PayByCash As Boolean = False               'whether entrants can a) pay on entry and b) pay cash at a pre-entry venue
    Private _PayByOther As Boolean = False         'whether club wants to accept any other form of input (chq, postal ord, electronic transfer etc)
    Private _PayByCC As Boolean = False               'whether Credit Card payment is available
    Private _CCLink As String = ""          'link to take entrant to CC payment site
    Private _PPAccount As String = ""       'PayPal account (e-mail address) to which the entrant should send the money
    Private _PPReceiver As String = ""      'whether to specify PPAccount as the receiver on the PayPal payment form
    Private _PayOtherLit As String = ""
    Private _PayOtherLit_de As String = ""
    Private _PayOtherLit_es As String = ""
    Private _PayOtherLit_fr As String = ""
    Private _PayOtherLit_it As String = ""
    Private _PayOtherLit_tr As String = ""
    Private _PayOtherCCY As String = ""     '3-letter ISO code for currency of payment other than in card form (i.e. cash, cheque, bank transfer etc)
    ''' <summary>
    ''' save sets this to Now just before exporting. writeData writes it unconditionally, so an
    ''' object that was never saved writes the sentinel as 1-01-1900 00:00:00.
    ''' </summary>
    Private _LastWritten As Date = #1/1/1900#        'when data was last written
    Private _EntriesFinalised As Boolean = False      'whether entries have been confirmed by organiser (exits from the interclub sub-process)
    Private _ScoresFinalised As Boolean = False        'whether print scores have been promulgated
    ''' <summary>
    ''' The Collection fields (currency symbols and codes, the fee lists and _FeeEB) are 1-based
    ''' Visual Basic Collections of untyped items. setXMLTag appends one item per repeated XML
    ''' element in file order, and writeData emits one element per item in the same order. Loading
    ''' into an object that already holds items adds to them rather than replacing them.
    ''' </summary>
    Private _CCYSymbols As New Collection       'String - currency symbol
    Private _CCYCodes As New Collection         'String - ISO currency code
    Private _ReviewInstructions As String = ""      'overall comment to entrants for selection of prints/PDIs for the exhibition
    Private _ReviewTitles As Boolean = True                                            'whether print titles are required for review
    Private _ReviewDynamic As Boolean = False       'for when interclub members are doing the selection
    Private _ReviewOwnImage As Boolean = False                                          'whether images submitted from interclub subscribers' own web site
    Private _ReviewUploaded As Boolean = False         'whether interclub subscribers have to upload their pics for review
    Private _UKasRegions As Boolean = True

    Private _HomeCountryFirst As Boolean = True      'when allocating medal ranks, whether or not home countries lie ahead of all others in the same region
    Private _LastCashReport As Date = #1/1/1900#
    Private _PrevCashReport As Date = #1/1/1900#
    Private _MemberWebService As String = ""        'membership web service ID
    Private _MaxFileNameLength As Integer = 0         '0 = No limit; if >0, specifies the max permitted number of characters in the file name of a print submission.
    Private _IsSchool As Boolean = False             'whether or not the subscriber is a school
    Private _LastDownload As Date = #1/1/1900#   'when they last downloaded the entry table
    Private _ThisDownload As Date = #1/1/1900#   'the date & time when they downloaded the entry table for this show
    Private _LastEntrantSummary As Date = #1/1/1900#   'When the most recent email message to the organiser of new or revised entries was sent (can't be > 1 per hour)
    Private _ListSinceLast As Boolean = True         'whether most recent email message to the organiser included all entrants or just those who have changed since the previous message
    Private _ExpirationWarningSent As Boolean = False  'whether e-mail has been issued warning of competition closing (can't be > once)
    Private _ViaLan As Integer = 0       'number of images requiring projection via a router on the organiser's LAN (including this laptop). If >0, use IP address for presenter
    Private _LastPresenterSave As Date = #1/1/1900#
    Private _TidyTitleText As Boolean = True        '(default) whether to try and adjust entry title text to a standard format (not supported in v4.1)
    Private _UseWebMenu As Boolean = False          'default
    Private _JudgeViaWeb As Boolean = False         'whether judging will be done by getting the marks over the web (so judging form is disabled)
    Private _RequirePwd As String = "N"     'administrative password required for change of entry or result (N = no; A = all users;
                                            'P require password at previous competitions stage)
    Private _RetainPwd As Boolean = False   're-use the competition administrator's password from the previous comp stage (default false)
    Private _StatusPage As Boolean = False  'create status pages in the web site for this comp. Default false - depends on AllowPwd (may be subset)
    Private _FeePerEntry As Boolean = False                             'get the Entry form to multiply fees per entry when calculating the total
    Private _FeeFirst As New Collection                 'String - fee for the first print
    Private _FeeClass As New Collection                 'String - fee for the first PDI
    Private _FeeMin As New Collection                   'String - fee for each subsequent print/PDI
    Private _FeeMax As New Collection                   'String - maximum fee for any number of prints/PDIs
    Private _FeeSupplement As New Collection            'String - extra charge for any print/PDI when paying on entry
    Private _FeePrintAny As New Collection              'String - fee to pay for any one print (free thereafter) returned to entrants in the home country
    Private _FeePrintOne As New Collection              'String - fee to pay for any one specific print (free thereafter) returned to entrants in the home country
    Private _FeePrintAnyHome As New Collection          'String - fee to pay for any one print (free thereafter) returned to entrants in the home country
    Private _FeePrintOneHome As New Collection              'String - fee to pay for any one specific print (free thereafter) returned to entrants in the home country
    ''' <summary>
    ''' _MemberDiscount, _AgeDiscount and _GroupFeeDiscount are Single values read through parseSng.
    ''' writeData compares them with Nothing, which for a Single is 0, so a zero discount is never
    ''' saved.
    ''' </summary>
    Private _MemberDiscount As Single = 0               'String - discount
    Private _AgeDiscount As Single = 0             'String - discount for all entries by entrants below set age
    Private _EBDate As Date = #1/1/1900#                'Date - last date for Early Bird offer (discount)
    Private _GroupFeeByEntrant As Boolean = True     'calculate group fee based on entrant when true, else on total entries
    Private _GroupExcludeMember As Boolean = True   'whether or not to exclude members from the entrant count
    Private _Offer1Text As String = ""      'Text of first bulk buy promotional offer
    Private _Offer1Text_de As String = ""      'German translation of bulk buy promo offer
    Private _Offer1Text_fr As String = ""      'French translation of bulk buy promo offer
    Private _Offer1Text_it As String = ""      'Italian translation of bulk buy promo offer
    Private _Offer1Text_es As String = ""      'Spanish translation of bulk buy promo offer
    Private _Offer1Text_tr As String = ""      'Turkish translation of bulk buy promo offer
    Private _Offer2Text As String = ""      'Text of first bulk buy promotional offer
    Private _Offer2Text_de As String = ""      'German translation of bulk buy promo offer
    Private _Offer2Text_fr As String = ""      'French translation of bulk buy promo offer
    Private _Offer2Text_it As String = ""      'Italian translation of bulk buy promo offer
    Private _Offer2Text_es As String = ""      'Spanish translation of bulk buy promo offer
    Private _Offer2Text_tr As String = ""      'Turkish translation of bulk buy promo offer
    Private _Offer3Text As String = ""      'Text of first bulk buy promotional offer
    Private _Offer3Text_de As String = ""      'German translation of bulk buy promo offer
    Private _Offer3Text_fr As String = ""      'French translation of bulk buy promo offer
    Private _Offer3Text_it As String = ""      'Italian translation of bulk buy promo offer
    Private _Offer3Text_es As String = ""      'Spanish translation of bulk buy promo offer
    Private _Offer3Text_tr As String = ""      'Turkish translation of bulk buy promo offer
    ''' <summary>
    ''' _GroupFeeThreshold and _GroupFeeLimit are treated the same way: comparing an Integer with
    ''' Nothing compares it with 0, so only non-zero values are written.
    ''' </summary>
    Private _GroupFeeThreshold As Integer = 0                         'Integer - no of members permitted for the group fee to kick in (>0 => do not apply regular fee rules)
    Private _GroupFeeLimit As Integer = 0                             'Maximum number of individuals covered by the group fee.
    Private _GroupFeeDiscount As Single = 0             'Amount that the group fee lies below the simple sum of the individual fees 
    Private _IsGroup As Boolean = False                                'whether the subscriber is a group
    Private _ForwardPin As String = ""                              'administrative password carried forward from previous competition
    Private _FeeEB As New Collection             'String - date for each Early Bird entry

#End Region 'Properties

#Region "Get/Set propertu routine"
    ''' <summary>
    ''' Every property below is Overridable. updateFrom reads its source through these properties
    ''' (late-bound), whereas setXMLTag and writeData go straight to the fields. An override of a
    ''' getter therefore changes what is copied, but not what is loaded or saved.
    ''' </summary>
    Public Overridable Property Name As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property
    Public Overridable Property Title As String
        Get
            Return _Title
        End Get
        Set(ByVal Value As String)
            _Title = Value
        End Set
    End Property
    Public Overridable Property IsExhibition As Boolean
        Get
            Return _IsExhibition
        End Get
        Set(ByVal Value As Boolean)
            _IsExhibition = Value
        End Set
    End Property
    Public Overridable Property IsPSA As Boolean
        'Retained for compatibility. Use IsFIAP instead
        Get
            Return _IsPSA
        End Get
        Set(ByVal Value As Boolean)
            _IsPSA = Value
        End Set
    End Property
    Public Overridable Property IsFIAP As Boolean
        Get
            Return _IsFIAP
        End Get
        Set(ByVal Value As Boolean)
            _IsFIAP = Value
        End Set
    End Property
    Public Overridable Property Settings As String
        Get
            Return _Settings
        End Get
        Set(ByVal Value As String)
            _Settings = Value
        End Set
    End Property
    Public Overridable Property CompFilePath As String
        Get
            Return _CompFilePath
        End Get
        Set(ByVal Value As String)
            _CompFilePath = Value
        End Set
    End Property
    Public Overridable Property ImageFolder As String
        Get
            Return _ImageFolder
        End Get
        Set(ByVal Value As String)
            _ImageFolder = Value
        End Set
    End Property
    Public Overridable Property Organiser As String
        Get
            Return _Organiser
        End Get
        Set(ByVal Value As String)
            _Organiser = Value
        End Set
    End Property
    Public Overridable Property Address As String
        Get
            Return _Address
        End Get
        Set(ByVal Value As String)
            _Address = Value
        End Set
    End Property
    Public Overridable Property HomeCountry As String
        Get
            Return _HomeCountry
        End Get
        Set(ByVal Value As String)
            _HomeCountry = Value
        End Set
    End Property
    Public Overridable Property Chairman As String
        Get
            Return _Chairman
        End Get
        Set(ByVal Value As String)
            _Chairman = Value
        End Set
    End Property
    Public Overridable Property Contact As String
        Get
            Return _Contact
        End Get
        Set(ByVal Value As String)
            _Contact = Value
        End Set
    End Property
    Public Overridable Property QueryEmail As String
        Get
            Return _QueryEmail
        End Get
        Set(ByVal Value As String)
            _QueryEmail = Value
        End Set
    End Property
    Public Overridable Property AdditionalEmails As String
        Get
            Return _AdditionalEmails
        End Get
        Set(ByVal Value As String)
            _AdditionalEmails = Value
        End Set
    End Property
    Public Overridable Property JudgeName As String
        Get
            Return _JudgeName
        End Get
        Set(ByVal Value As String)
            _JudgeName = Value
        End Set
    End Property
    Public Overridable Property CompDate As Date
        Get
            Return _CompDate
        End Get
        Set(ByVal Value As Date)
            _CompDate = Value
        End Set
    End Property
    ''' <summary>
    ''' EntriesOpen and EntriesClose are wall-clock times in the zone named by TimeZone. isOpen and
    ''' isClosed convert them to local time before comparing them with Now.
    ''' </summary>
    Public Overridable Property EntriesOpen As Date
        Get
            Return _EntriesOpen
        End Get
        Set(ByVal Value As Date)
            _EntriesOpen = Value
        End Set
    End Property
    Public Overridable Property EntriesClose As Date
        Get
            Return _EntriesClose
        End Get
        Set(ByVal Value As Date)
            _EntriesClose = Value
        End Set
    End Property
    Public Overridable Property TimeZone As String
        Get
            Return _TimeZone
        End Get
        Set(ByVal Value As String)
            _TimeZone = Value
        End Set
    End Property
    Public Overridable Property ClubWebLogo As String
        Get
            Return _ClubWebLogo
        End Get
        Set(ByVal Value As String)
            _ClubWebLogo = Value
        End Set
    End Property
    Public Overridable Property ShowLogo As String
        Get
            Return _ShowLogo
        End Get
        Set(ByVal Value As String)
            _ShowLogo = Value
        End Set
    End Property
    Public Overridable Property Description As String
        Get
            Return _Description
        End Get
        Set(ByVal Value As String)
            _Description = Value
        End Set
    End Property
    Public Overridable Property Description_de As String
        Get
            Return _Description_de
        End Get
        Set(ByVal Value As String)
            _Description_de = Value
        End Set
    End Property
    Public Overridable Property Description_es As String
        Get
            Return _Description_es
        End Get
        Set(ByVal Value As String)
            _Description_es = Value
        End Set
    End Property
    Public Overridable Property Description_fr As String
        Get
            Return _Description_fr
        End Get
        Set(ByVal Value As String)
            _Description_fr = Value
        End Set
    End Property
    Public Overridable Property Description_it As String
        Get
            Return _Description_it
        End Get
        Set(ByVal Value As String)
            _Description_it = Value
        End Set
    End Property
    Public Overridable Property Description_tr As String
        Get
            Return _Description_tr
        End Get
        Set(ByVal Value As String)
            _Description_tr = Value
        End Set
    End Property
    Public Overridable Property IsMembersOnly As Boolean
        Get
            Return _IsMembersOnly
        End Get
        Set(ByVal Value As Boolean)
            _IsMembersOnly = Value
        End Set
    End Property
    Public Overridable Property IsInterclub As Boolean
        Get
            Return _IsInterclub
        End Get
        Set(ByVal Value As Boolean)
            _IsInterclub = Value
        End Set
    End Property
    Public Overridable Property InterclubMinPgrs As Integer
        Get
            Return _InterclubMinPgrs
        End Get
        Set(ByVal Value As Integer)
            _InterclubMinPgrs = Value
        End Set
    End Property
    Public Overridable Property InterclubMaxPgrs As Integer
        Get
            Return _InterclubMaxPgrs
        End Get
        Set(ByVal Value As Integer)
            _InterclubMaxPgrs = Value
        End Set
    End Property
    Public Overridable Property InterclubEntries As Integer
        Get
            Return _InterclubEntries
        End Get
        Set(ByVal Value As Integer)
            _InterclubEntries = Value
        End Set
    End Property
    Public Overridable Property InterclubCanSetSeq As Boolean
        Get
            Return _InterclubCanSetSeq
        End Get
        Set(ByVal Value As Boolean)
            _InterclubCanSetSeq = Value
        End Set
    End Property
    Public Overridable Property IgnoreClub As Boolean
        Get
            Return _IgnoreClub
        End Get
        Set(ByVal Value As Boolean)
            _IgnoreClub = Value
        End Set
    End Property
    Public Overridable Property ProjectorResolutionX As Integer
        Get
            Return _ProjectorResolutionX
        End Get
        Set(ByVal Value As Integer)
            _ProjectorResolutionX = Value
        End Set
    End Property
    Public Overridable Property ProjectorResolutionY As Integer
        Get
            Return _ProjectorResolutionY
        End Get
        Set(ByVal Value As Integer)
            _ProjectorResolutionY = Value
        End Set
    End Property
    Public Overridable Property DefaultOversizeAction As String
        Get
            Return _DefaultOversizeAction
        End Get
        Set(ByVal Value As String)
            _DefaultOversizeAction = Value
        End Set
    End Property
    ''' <summary>
    ''' Because IDSequence is exposed as a plain Integer, any number can be assigned, not only
    ''' members of clsCompetition.idSequenceEnum.
    ''' </summary>
    Public Overridable Property IDSequence As Integer
        Get
            Return _IDSequence
        End Get
        Set(ByVal Value As Integer)
            _IDSequence = Value
        End Set
    End Property
    Public Overridable Property MaxClasses As Integer
        Get
            Return _MaxClasses
        End Get
        Set(ByVal Value As Integer)
            _MaxClasses = Value
        End Set
    End Property
    Public Overridable Property MaxEntries As Integer
        Get
            Return _MaxEntries
        End Get
        Set(ByVal Value As Integer)
            _MaxEntries = Value
        End Set
    End Property
    Public Overridable Property PCSEntryFTPUserID As String
        Get
            Return _PCSEntryFTPUserID
        End Get
        Set(ByVal Value As String)
            _PCSEntryFTPUserID = Value
        End Set
    End Property
    Public Overridable Property PCSEntryFTPPassword As String
        Get
            Return _PCSEntryFTPPassword
        End Get
        Set(ByVal Value As String)
            _PCSEntryFTPPassword = Value
        End Set
    End Property
    Public Overridable Property PCSEntryDirectory As String
        Get
            Return _PCSEntryDirectory
        End Get
        Set(ByVal Value As String)
            _PCSEntryDirectory = Value
        End Set
    End Property
    Public Overridable Property PCSEntryResizePage As Boolean
        Get
            Return _PCSEntryResizePage
        End Get
        Set(ByVal Value As Boolean)
            _PCSEntryResizePage = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting WebTestMode to True opens the competition at once through isOpen and stops isClosed
    ''' from ever reporting True.
    ''' </summary>
    Public Overridable Property WebTestMode As Boolean
        Get
            Return _WebTestMode
        End Get
        Set(ByVal Value As Boolean)
            _WebTestMode = Value
        End Set
    End Property
    Public Overridable Property ClubFTPAddress As String
        Get
            Return _ClubFTPAddress
        End Get
        Set(ByVal Value As String)
            _ClubFTPAddress = Value
        End Set
    End Property
    Public Overridable Property ClubFTPUserID As String
        Get
            Return _ClubFTPUserID
        End Get
        Set(ByVal Value As String)
            _ClubFTPUserID = Value
        End Set
    End Property
    Public Overridable Property ClubFTPPassword As String
        Get
            Return _ClubFTPPassword
        End Get
        Set(ByVal Value As String)
            _ClubFTPPassword = Value
        End Set
    End Property
    Public Overridable Property AskAddress As Boolean
        Get
            Return _AskAddress
        End Get
        Set(ByVal Value As Boolean)
            _AskAddress = Value
        End Set
    End Property
    Public Overridable Property AskMembership As Boolean
        Get
            Return _AskMembership
        End Get
        Set(ByVal Value As Boolean)
            _AskMembership = Value
        End Set
    End Property
    Public Overridable Property AutoDetectMember As Boolean
        Get
            Return _AutoDetectMember
        End Get
        Set(ByVal Value As Boolean)
            _AutoDetectMember = Value
        End Set
    End Property
    Public Overridable Property AskMembershipNumber As Boolean
        Get
            Return _AskMembershipNumber
        End Get
        Set(ByVal Value As Boolean)
            _AskMembershipNumber = Value
        End Set
    End Property
    Public Overridable Property MemberNoNumeric As Boolean
        Get
            Return _MemberNoNumeric
        End Get
        Set(ByVal Value As Boolean)
            _MemberNoNumeric = Value
        End Set
    End Property
    Public Overridable Property AskAge As Integer
        Get
            Return _AskAge
        End Get
        Set(ByVal Value As Integer)
            _AskAge = Value
        End Set
    End Property
    Public Overridable Property AskClub As Boolean
        Get
            Return _AskClub
        End Get
        Set(ByVal Value As Boolean)
            _AskClub = Value
        End Set
    End Property
    Public Overridable Property ClubListOnly As Boolean
        Get
            Return _ClubListOnly
        End Get
        Set(ByVal Value As Boolean)
            _ClubListOnly = Value
        End Set
    End Property
    Public Overridable Property MemberThroughClub As Boolean
        Get
            Return _MemberThroughClub
        End Get
        Set(ByVal Value As Boolean)
            _MemberThroughClub = Value
        End Set
    End Property
    Public Overridable Property AllowOnCD As Boolean
        Get
            Return _AllowOnCD
        End Get
        Set(ByVal Value As Boolean)
            _AllowOnCD = Value
        End Set
    End Property
    Public Overridable Property RulesCompliance As Boolean
        Get
            Return _RulesCompliance
        End Get
        Set(ByVal Value As Boolean)
            _RulesCompliance = Value
        End Set
    End Property
    Public Overridable Property HoldPrints As Boolean
        Get
            Return _HoldPrints
        End Get
        Set(ByVal Value As Boolean)
            _HoldPrints = Value
        End Set
    End Property
    Public Overridable Property ReturnPrints As Boolean
        Get
            Return _ReturnPrints
        End Get
        Set(ByVal Value As Boolean)
            _ReturnPrints = Value
        End Set
    End Property
    Public Overridable Property DestroyPrints As Boolean
        Get
            Return _DestroyPrints
        End Get
        Set(ByVal Value As Boolean)
            _DestroyPrints = Value
        End Set
    End Property
    Public Overridable Property PrintReturnHomeOnly As Boolean
        Get
            Return _PrintReturnHomeOnly
        End Get
        Set(ByVal Value As Boolean)
            _PrintReturnHomeOnly = Value
        End Set
    End Property
    Public Overridable Property InterestText As String
        Get
            Return _InterestText
        End Get
        Set(ByVal Value As String)
            _InterestText = Value
        End Set
    End Property
    Public Overridable Property InterestText_de As String
        Get
            Return _InterestText_de
        End Get
        Set(ByVal Value As String)
            _InterestText_de = Value
        End Set
    End Property
    Public Overridable Property InterestText_fr As String
        Get
            Return _InterestText_fr
        End Get
        Set(ByVal Value As String)
            _InterestText_fr = Value
        End Set
    End Property
    Public Overridable Property InterestText_it As String
        Get
            Return _InterestText_it
        End Get
        Set(ByVal Value As String)
            _InterestText_it = Value
        End Set
    End Property
    Public Overridable Property InterestText_es As String
        Get
            Return _InterestText_es
        End Get
        Set(ByVal Value As String)
            _InterestText_es = Value
        End Set
    End Property
    Public Overridable Property InterestText_tr As String
        Get
            Return _InterestText_tr
        End Get
        Set(ByVal Value As String)
            _InterestText_tr = Value
        End Set
    End Property
    Public Overridable Property Theme As String
        Get
            Return _Theme
        End Get
        Set(ByVal Value As String)
            _Theme = Value
        End Set
    End Property
    Public Overridable Property MaxHonours As Integer
        Get
            Return _MaxHonours
        End Get
        Set(ByVal Value As Integer)
            _MaxHonours = Value
        End Set
    End Property
    Public Overridable Property MaxTextLength As Integer
        Get
            Return _MaxTextLength
        End Get
        Set(ByVal Value As Integer)
            _MaxTextLength = Value
        End Set
    End Property
    Public Overridable Property PayByPayPal As Boolean
        Get
            Return _PayByPayPal
        End Get
        Set(ByVal Value As Boolean)
            _PayByPayPal = Value
        End Set
    End Property
    Public Overridable Property PayByCash As Boolean
        Get
            Return _PayByCash
        End Get
        Set(ByVal Value As Boolean)
            _PayByCash = Value
        End Set
    End Property
    Public Overridable Property PayByOther As Boolean
        Get
            Return _PayByOther
        End Get
        Set(ByVal Value As Boolean)
            _PayByOther = Value
        End Set
    End Property
    Public Overridable Property PayByCC As Boolean
        Get
            Return _PayByCC
        End Get
        Set(ByVal Value As Boolean)
            _PayByCC = Value
        End Set
    End Property
    Public Overridable Property CCLink As String
        Get
            Return _CCLink
        End Get
        Set(ByVal Value As String)
            _CCLink = Value
        End Set
    End Property
    Public Overridable Property PPAccount As String
        Get
            Return _PPAccount
        End Get
        Set(ByVal Value As String)
            _PPAccount = Value
        End Set
    End Property
    Public Overridable Property PPReceiver As String
        Get
            Return _PPReceiver
        End Get
        Set(ByVal Value As String)
            _PPReceiver = Value
        End Set
    End Property
    Public Overridable Property PayOtherLit As String
        Get
            Return _PayOtherLit
        End Get
        Set(ByVal Value As String)
            _PayOtherLit = Value
        End Set
    End Property
    Public Overridable Property PayOtherLit_de As String
        Get
            Return _PayOtherLit_de
        End Get
        Set(ByVal Value As String)
            _PayOtherLit_de = Value
        End Set
    End Property
    Public Overridable Property PayOtherLit_es As String
        Get
            Return _PayOtherLit_es
        End Get
        Set(ByVal Value As String)
            _PayOtherLit_es = Value
        End Set
    End Property
    Public Overridable Property PayOtherLit_fr As String
        Get
            Return _PayOtherLit_fr
        End Get
        Set(ByVal Value As String)
            _PayOtherLit_fr = Value
        End Set
    End Property
    Public Overridable Property PayOtherLit_it As String
        Get
            Return _PayOtherLit_it
        End Get
        Set(ByVal Value As String)
            _PayOtherLit_it = Value
        End Set
    End Property
    Public Overridable Property PayOtherLit_tr As String
        Get
            Return _PayOtherLit_tr
        End Get
        Set(ByVal Value As String)
            _PayOtherLit_tr = Value
        End Set
    End Property
    Public Overridable Property PayOtherCCY As String
        Get
            Return _PayOtherCCY
        End Get
        Set(ByVal Value As String)
            _PayOtherCCY = Value
        End Set
    End Property
    ''' <summary>
    ''' save overwrites whatever is assigned here with the current time before writing the file.
    ''' </summary>
    Public Overridable Property LastWritten As Date
        Get
            Return _LastWritten
        End Get
        Set(ByVal Value As Date)
            _LastWritten = Value
        End Set
    End Property
    Public Overridable Property EntriesFinalised As Boolean
        Get
            Return _EntriesFinalised
        End Get
        Set(ByVal Value As Boolean)
            _EntriesFinalised = Value
        End Set
    End Property
    Public Overridable Property ScoresFinalised As Boolean
        Get
            Return _ScoresFinalised
        End Get
        Set(ByVal Value As Boolean)
            _ScoresFinalised = Value
        End Set
    End Property
    ''' <summary>
    ''' Assigning CCYSymbols or CCYCodes replaces the Collection reference, and later setXMLTag
    ''' calls append to whichever Collection is current at that moment.
    ''' </summary>
    Public Overridable Property CCYSymbols As Collection
        Get
            Return _CCYSymbols
        End Get
        Set(ByVal Value As Collection)
            _CCYSymbols = Value
        End Set
    End Property
    Public Overridable Property CCYCodes As Collection
        Get
            Return _CCYCodes
        End Get
        Set(ByVal Value As Collection)
            _CCYCodes = Value
        End Set
    End Property
    Public Overridable Property ReviewInstructions As String
        Get
            Return _ReviewInstructions
        End Get
        Set(ByVal Value As String)
            _ReviewInstructions = Value
        End Set
    End Property
    Public Overridable Property ReviewTitles As Boolean
        Get
            Return _ReviewTitles
        End Get
        Set(ByVal Value As Boolean)
            _ReviewTitles = Value
        End Set
    End Property
    Public Overridable Property ReviewDynamic As Boolean
        Get
            Return _ReviewDynamic
        End Get
        Set(ByVal Value As Boolean)
            _ReviewDynamic = Value
        End Set
    End Property
    Public Overridable Property ReviewOwnImage As Boolean
        Get
            Return _ReviewOwnImage
        End Get
        Set(ByVal Value As Boolean)
            _ReviewOwnImage = Value
        End Set
    End Property
    Public Overridable Property ReviewUploaded As Boolean
        Get
            Return _ReviewUploaded
        End Get
        Set(ByVal Value As Boolean)
            _ReviewUploaded = Value
        End Set
    End Property
    Public Overridable Property UKasRegions As Boolean
        Get
            Return _UKasRegions
        End Get
        Set(ByVal Value As Boolean)
            _UKasRegions = Value
        End Set
    End Property
    Public Overridable Property HomeCountryFirst As Boolean
        Get
            Return _HomeCountryFirst
        End Get
        Set(ByVal Value As Boolean)
            _HomeCountryFirst = Value
        End Set
    End Property
    Public Overridable Property LastCashReport As Date
        Get
            Return _LastCashReport
        End Get
        Set(ByVal Value As Date)
            _LastCashReport = Value
        End Set
    End Property
    Public Overridable Property PrevCashReport As Date
        Get
            Return _PrevCashReport
        End Get
        Set(ByVal Value As Date)
            _PrevCashReport = Value
        End Set
    End Property
    Public Overridable Property MemberWebService As String
        Get
            Return _MemberWebService
        End Get
        Set(ByVal Value As String)
            _MemberWebService = Value
        End Set
    End Property
    Public Overridable Property MaxFileNameLength As Integer
        Get
            Return _MaxFileNameLength
        End Get
        Set(ByVal Value As Integer)
            _MaxFileNameLength = Value
        End Set
    End Property
    Public Overridable Property IsSchool As Boolean
        Get
            Return _IsSchool
        End Get
        Set(ByVal Value As Boolean)
            _IsSchool = Value
        End Set
    End Property
    Public Overridable Property LastDownload As Date
        Get
            Return _LastDownload
        End Get
        Set(ByVal Value As Date)
            _LastDownload = Value
        End Set
    End Property
    Public Overridable Property ThisDownload As Date
        Get
            Return _ThisDownload
        End Get
        Set(ByVal Value As Date)
            _ThisDownload = Value
        End Set
    End Property
    Public Overridable Property LastEntrantSummary As Date
        Get
            Return _LastEntrantSummary
        End Get
        Set(ByVal Value As Date)
            _LastEntrantSummary = Value
        End Set
    End Property
    Public Overridable Property ListSinceLast As Boolean
        Get
            Return _ListSinceLast
        End Get
        Set(ByVal Value As Boolean)
            _ListSinceLast = Value
        End Set
    End Property
    Public Overridable Property ExpirationWarningSent As Boolean
        Get
            Return _ExpirationWarningSent
        End Get
        Set(ByVal Value As Boolean)
            _ExpirationWarningSent = Value
        End Set
    End Property
    Public Overridable Property ViaLan As Integer
        Get
            Return _ViaLan
        End Get
        Set(ByVal Value As Integer)
            _ViaLan = Value
        End Set
    End Property
    Public Overridable Property LastPresenterSave As Date
        Get
            Return _LastPresenterSave
        End Get
        Set(ByVal Value As Date)
            _LastPresenterSave = Value
        End Set
    End Property
    Public Overridable Property TidyTitleText As Boolean
        Get
            Return _TidyTitleText
        End Get
        Set(ByVal Value As Boolean)
            _TidyTitleText = Value
        End Set
    End Property
    Public Overridable Property UseWebMenu As Boolean
        Get
            Return _UseWebMenu
        End Get
        Set(ByVal Value As Boolean)
            _UseWebMenu = Value
        End Set
    End Property
    Public Overridable Property JudgeViaWeb As Boolean
        Get
            Return _JudgeViaWeb
        End Get
        Set(ByVal Value As Boolean)
            _JudgeViaWeb = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored as free text. setXMLTag keeps whatever the file holds, and writeData omits "N" in any
    ''' letter case.
    ''' </summary>
    Public Overridable Property RequirePwd As String
        Get
            Return _RequirePwd
        End Get
        Set(ByVal Value As String)
            _RequirePwd = Value
        End Set
    End Property
    Public Overridable Property RetainPwd As Boolean
        Get
            Return _RetainPwd
        End Get
        Set(ByVal Value As Boolean)
            _RetainPwd = Value
        End Set
    End Property
    Public Overridable Property StatusPage As Boolean
        Get
            Return _StatusPage
        End Get
        Set(ByVal Value As Boolean)
            _StatusPage = Value
        End Set
    End Property
    Public Overridable Property FeePerEntry As Boolean
        Get
            Return _FeePerEntry
        End Get
        Set(ByVal Value As Boolean)
            _FeePerEntry = Value
        End Set
    End Property
    ''' <summary>
    ''' The fee Collections are handed out by reference, so a caller that adds or removes items
    ''' changes this competition's data directly. After updateFrom, two competitions can hold the
    ''' same Collection objects.
    ''' </summary>
    Public Overridable Property FeeFirst As Collection
        Get
            Return _FeeFirst
        End Get
        Set(ByVal Value As Collection)
            _FeeFirst = Value
        End Set
    End Property
    Public Overridable Property FeeClass As Collection
        Get
            Return _FeeClass
        End Get
        Set(ByVal Value As Collection)
            _FeeClass = Value
        End Set
    End Property
    Public Overridable Property FeeMin As Collection
        Get
            Return _FeeMin
        End Get
        Set(ByVal Value As Collection)
            _FeeMin = Value
        End Set
    End Property
    Public Overridable Property FeeMax As Collection
        Get
            Return _FeeMax
        End Get
        Set(ByVal Value As Collection)
            _FeeMax = Value
        End Set
    End Property
    Public Overridable Property FeeSupplement As Collection
        Get
            Return _FeeSupplement
        End Get
        Set(ByVal Value As Collection)
            _FeeSupplement = Value
        End Set
    End Property
    Public Overridable Property FeePrintAny As Collection
        Get
            Return _FeePrintAny
        End Get
        Set(ByVal Value As Collection)
            _FeePrintAny = Value
        End Set
    End Property
    Public Overridable Property FeePrintOne As Collection
        Get
            Return _FeePrintOne
        End Get
        Set(ByVal Value As Collection)
            _FeePrintOne = Value
        End Set
    End Property
    Public Overridable Property FeePrintAnyHome As Collection
        Get
            Return _FeePrintAnyHome
        End Get
        Set(ByVal Value As Collection)
            _FeePrintAnyHome = Value
        End Set
    End Property
    Public Overridable Property FeePrintOneHome As Collection
        Get
            Return _FeePrintOneHome
        End Get
        Set(ByVal Value As Collection)
            _FeePrintOneHome = Value
        End Set
    End Property
    Public Overridable Property MemberDiscount As Single
        Get
            Return _MemberDiscount
        End Get
        Set(ByVal Value As Single)
            _MemberDiscount = Value
        End Set
    End Property
    Public Overridable Property AgeDiscount As Single
        Get
            Return _AgeDiscount
        End Get
        Set(ByVal Value As Single)
            _AgeDiscount = Value
        End Set
    End Property
    Public Overridable Property EBDate As Date
        Get
            Return _EBDate
        End Get
        Set(ByVal Value As Date)
            _EBDate = Value
        End Set
    End Property
    Public Overridable Property GroupFeeByEntrant As Boolean
        Get
            Return _GroupFeeByEntrant
        End Get
        Set(ByVal Value As Boolean)
            _GroupFeeByEntrant = Value
        End Set
    End Property
    Public Overridable Property GroupExcludeMember As Boolean
        Get
            Return _GroupExcludeMember
        End Get
        Set(ByVal Value As Boolean)
            _GroupExcludeMember = Value
        End Set
    End Property
    Public Overridable Property Offer1Text As String
        Get
            Return _Offer1Text
        End Get
        Set(ByVal Value As String)
            _Offer1Text = Value
        End Set
    End Property
    Public Overridable Property Offer1Text_de As String
        Get
            Return _Offer1Text_de
        End Get
        Set(ByVal Value As String)
            _Offer1Text_de = Value
        End Set
    End Property
    Public Overridable Property Offer1Text_fr As String
        Get
            Return _Offer1Text_fr
        End Get
        Set(ByVal Value As String)
            _Offer1Text_fr = Value
        End Set
    End Property
    Public Overridable Property Offer1Text_it As String
        Get
            Return _Offer1Text_it
        End Get
        Set(ByVal Value As String)
            _Offer1Text_it = Value
        End Set
    End Property
    Public Overridable Property Offer1Text_es As String
        Get
            Return _Offer1Text_es
        End Get
        Set(ByVal Value As String)
            _Offer1Text_es = Value
        End Set
    End Property
    Public Overridable Property Offer1Text_tr As String
        Get
            Return _Offer1Text_tr
        End Get
        Set(ByVal Value As String)
            _Offer1Text_tr = Value
        End Set
    End Property
    Public Overridable Property Offer2Text As String
        Get
            Return _Offer2Text
        End Get
        Set(ByVal Value As String)
            _Offer2Text = Value
        End Set
    End Property
    Public Overridable Property Offer2Text_de As String
        Get
            Return _Offer2Text_de
        End Get
        Set(ByVal Value As String)
            _Offer2Text_de = Value
        End Set
    End Property
    Public Overridable Property Offer2Text_fr As String
        Get
            Return _Offer2Text_fr
        End Get
        Set(ByVal Value As String)
            _Offer2Text_fr = Value
        End Set
    End Property
    Public Overridable Property Offer2Text_it As String
        Get
            Return _Offer2Text_it
        End Get
        Set(ByVal Value As String)
            _Offer2Text_it = Value
        End Set
    End Property
    Public Overridable Property Offer2Text_es As String
        Get
            Return _Offer2Text_es
        End Get
        Set(ByVal Value As String)
            _Offer2Text_es = Value
        End Set
    End Property
    Public Overridable Property Offer2Text_tr As String
        Get
            Return _Offer2Text_tr
        End Get
        Set(ByVal Value As String)
            _Offer2Text_tr = Value
        End Set
    End Property
    Public Overridable Property Offer3Text As String
        Get
            Return _Offer3Text
        End Get
        Set(ByVal Value As String)
            _Offer3Text = Value
        End Set
    End Property
    Public Overridable Property Offer3Text_de As String
        Get
            Return _Offer3Text_de
        End Get
        Set(ByVal Value As String)
            _Offer3Text_de = Value
        End Set
    End Property
    Public Overridable Property Offer3Text_fr As String
        Get
            Return _Offer3Text_fr
        End Get
        Set(ByVal Value As String)
            _Offer3Text_fr = Value
        End Set
    End Property
    Public Overridable Property Offer3Text_it As String
        Get
            Return _Offer3Text_it
        End Get
        Set(ByVal Value As String)
            _Offer3Text_it = Value
        End Set
    End Property
    Public Overridable Property Offer3Text_es As String
        Get
            Return _Offer3Text_es
        End Get
        Set(ByVal Value As String)
            _Offer3Text_es = Value
        End Set
    End Property
    Public Overridable Property Offer3Text_tr As String
        Get
            Return _Offer3Text_tr
        End Get
        Set(ByVal Value As String)
            _Offer3Text_tr = Value
        End Set
    End Property
    Public Overridable Property GroupFeeThreshold As Integer
        Get
            Return _GroupFeeThreshold
        End Get
        Set(ByVal Value As Integer)
            _GroupFeeThreshold = Value
        End Set
    End Property
    Public Overridable Property GroupFeeLimit As Integer
        Get
            Return _GroupFeeLimit
        End Get
        Set(ByVal Value As Integer)
            _GroupFeeLimit = Value
        End Set
    End Property
    Public Overridable Property GroupFeeDiscount As Single
        Get
            Return _GroupFeeDiscount
        End Get
        Set(ByVal Value As Single)
            _GroupFeeDiscount = Value
        End Set
    End Property
    Public Overridable Property IsGroup As Boolean
        Get
            Return _IsGroup
        End Get
        Set(ByVal Value As Boolean)
            _IsGroup = Value
        End Set
    End Property
    Public Overridable Property ForwardPin As String
        Get
            Return _ForwardPin
        End Get
        Set(ByVal Value As String)
            _ForwardPin = Value
        End Set
    End Property
    Public Overridable Property FeeEB As Collection
        Get
            Return _FeeEB
        End Get
        Set(ByVal Value As Collection)
            _FeeEB = Value
        End Set
    End Property
#End Region 'Get/Set property routines

#Region "Public Lists"
    ''' <summary>
    ''' These list properties are ReadOnly only in the reference they return; callers add and remove
    ''' items directly. updateFrom clears and refills the same List objects, so references held
    ''' elsewhere stay current. The one exception is setReviewerList, which swaps in a new reviewer
    ''' list.
    ''' </summary>
    Private _MediumList As New List(Of clsMedium)
    Public ReadOnly Property MediumList As List(Of clsMedium)
        Get
            Return _MediumList
        End Get
    End Property

    Private _FeeGroupList As New List(Of clsFeeGroup)  'array holding the fee groups defined if any
    Public ReadOnly Property FeeGroupList As List(Of clsFeeGroup)
        Get
            Return _FeeGroupList
        End Get
    End Property

    ''' <summary>
    ''' After setReviewerList, a reference taken from ReviewerList before the call still points at
    ''' the old list.
    ''' </summary>
    Private _ReviewerList As New List(Of clsReviewer)
    Public ReadOnly Property ReviewerList As List(Of clsReviewer)
        Get
            Return _ReviewerList
        End Get
    End Property

    Private _JudgeList As New List(Of clsJudge)
    Public ReadOnly Property JudgeList As List(Of clsJudge)
        Get
            Return _JudgeList
        End Get
    End Property

    Private _CCYList As New List(Of clsCCY)   'list of Currencies when more than one is taken
    Public ReadOnly Property CCYList As List(Of clsCCY)
        Get
            Return _CCYList
        End Get
    End Property

    Private _OfferList As New List(Of clsOffer)   'list of Offers when more than one is taken
    Public ReadOnly Property OfferList As List(Of clsOffer)
        Get
            Return _OfferList
        End Get
    End Property
    Private _GroupFeeList As New List(Of clsGroupFee)   'list of Group Fees when more than one is taken
    Public ReadOnly Property GroupFeeList As List(Of clsGroupFee)
        Get
            Return _GroupFeeList
        End Get
    End Property
#End Region 'Public lists

#Region "Common routines"
    'The class usually has a parent, being the currently open competition
    Private _Parent As Object
    ''' <summary>
    ''' parent is typed Object and is set by the constructor or by clone. updateFrom does not change
    ''' it, and the child clones made there get this competition as their parent, not this
    ''' competition's parent.
    ''' </summary>
    Public Property parent As Object
        Get
            Return _Parent
        End Get
        Set(value As Object)
            _Parent = value
        End Set
    End Property

    ''' <summary>
    ''' Returns _PCSEntryFTPUserID as stored, so it is empty until that user ID has been set or
    ''' loaded.
    ''' </summary>
    Public ReadOnly Property orgID As String 'returns the organisation ID (possibly incorrectly stored as an FTP ID)
        Get
            Return _PCSEntryFTPUserID
        End Get
    End Property
    ''' <summary>
    ''' Strips both the folder and the extension from CompFilePath, so a path ending in \Show.xml
    ''' gives Show.
    ''' </summary>
    Public ReadOnly Property fileName As String
        Get
            fileName = Path.GetFileNameWithoutExtension(_CompFilePath)
        End Get
    End Property
    ''' <summary>
    ''' None of the last-ID counters is written by writeData or copied by updateFrom. setLastIDs
    ''' rebuilds them from the loaded packages, entrants, judges and entries.
    ''' </summary>
    Private _lastPackageID As Integer = 0
    ''' <summary>
    ''' Every read increments the counter, so merely inspecting NextPackageID consumes a number. The
    ''' increment and return happen inside SyncLock on IDlock, so concurrent readers each get a
    ''' different value. The first read after resetLastIDs returns 1.
    ''' </summary>
    Public ReadOnly Property NextPackageID As Integer
        Get
            SyncLock (IDlock)
                _lastPackageID += 1
                Return _lastPackageID
            End SyncLock
        End Get
    End Property
    'Entrant ID numbers are unique - no matter how many entries they have (or no.s going up 1,2,1 etc depends on whether multi-part entries are allowed)
    Private _lastEntrantID As Integer = 0
    ''' <summary>
    ''' Works like NextPackageID, under the same IDlock. setLastIDs seeds it from the highest ID in
    ''' currEntrantList, so with entrants 3 and 8 loaded the next read returns 9.
    ''' </summary>
    Public ReadOnly Property NextEntrantID As Integer
        Get
            SyncLock (IDlock)
                _lastEntrantID += 1
                Return _lastEntrantID
            End SyncLock
        End Get
    End Property
    'Entry ID numbers have been stored as being set at the competition level, depending on the level of flexibility on entry nos.
    'However, some competitions need unique entry ID nos. for print classes, others comparable entry ID nos. (each entry differing only in class), so the ID must be at the Medium level.
    Private _lastEntryID As Integer = 0
    ''' <summary>
    ''' The setter lets callers seed or rewind the competition-wide entry counter, and nextEntryID
    ''' continues from whatever value is stored here.
    ''' </summary>
    Public Property lastEntryID As Integer
        Get
            Return _lastEntryID
        End Get
        Set(value As Integer)
            _lastEntryID = value
        End Set
    End Property
    ''' <summary>
    ''' Each read adds one and returns the new value, without taking IDlock. This is only the
    ''' competition-level sequence: setLastIDs keeps separate per-medium and per-class lastEntryID
    ''' values as well.
    ''' </summary>
    Public ReadOnly Property nextEntryID As Integer
        Get
            _lastEntryID += 1
            Return _lastEntryID
        End Get
    End Property
    Private _lastPrintPlaceholderID As Integer = 0
    ''' <summary>
    ''' Placeholder IDs count down from 0, so the first read returns -1, then -2, and so on, which
    ''' keeps them apart from positive entry IDs. setLastIDs moves the starting point to the lowest
    ''' existing ID, so with an existing -3 the next read returns -4.
    ''' </summary>
    Public ReadOnly Property nextPrintPlaceholderID As Integer
        Get
            _lastPrintPlaceholderID -= 1
            Return _lastPrintPlaceholderID
        End Get
    End Property
    Private _lastJudgeID As Integer = 0
    ''' <summary>
    ''' Counts judges upwards from the value setLastIDs finds, without a lock; a fresh competition's
    ''' first judge gets 1.
    ''' </summary>
    Public ReadOnly Property nextJudgeID As Integer
        Get
            _lastJudgeID += 1
            Return _lastJudgeID
        End Get
    End Property

    ''' <summary>
    ''' Same value as directory, the folder that holds the competition file.
    ''' </summary>
    Public ReadOnly Property folder As String
        Get
            Return directory
        End Get
    End Property
    ''' <summary>
    ''' The entrant, past-entrant and package files sit beside the competition file under fixed
    ''' names, so changing CompFilePath moves all three paths together.
    ''' </summary>
    Public ReadOnly Property entrantsFilePath As String
        Get
            Return Path.Combine(directory, "Entrants.xml")
        End Get
    End Property
    Public ReadOnly Property pastEntrantsFilePath As String
        Get
            Return Path.Combine(directory, "PastEntrants.xml")
        End Get
    End Property
    Public ReadOnly Property packagesFilePath As String
        Get
            Return Path.Combine(directory, "Packages.xml")
        End Get
    End Property
    ''' <summary>
    ''' In test mode the competition is never closed. Otherwise an unset close date (the 1/1/1900
    ''' sentinel) also means never closed, and AndAlso skips the time-zone lookup in that case. A
    ''' set close date counts as closed only once Now is strictly after it.
    ''' </summary>
    Public ReadOnly Property isClosed As Boolean
        Get
            Dim tz As String

            If WebTestMode Then
                Return False
            Else
                tz = TimeZone
                ' An empty TimeZone becomes the machine's own zone ID, so the close time is read
                ' as local time.
                If tz = "" Then tz = TimeZoneInfo.Local.Id
                ' Example: EntriesClose 23:59 in a zone one hour ahead of this machine converts to
                ' 22:59 local, and isClosed turns True as soon as local time passes 22:59.
                Return _EntriesClose > #1/1/1900# _
                    AndAlso Now > TimeZoneInfo.ConvertTime(_EntriesClose, TimeZoneInfo.FindSystemTimeZoneById(tz), TimeZoneInfo.Local)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Open means Now is at or after EntriesOpen (converted from TimeZone to local time as in
    ''' isClosed) and the competition is not closed. The non-short-circuit And evaluates isClosed
    ''' even when the open time has not yet come. An unset EntriesOpen of 1/1/1900 is always in the
    ''' past, so the competition then counts as open from the start until it closes.
    ''' </summary>
    Public ReadOnly Property isOpen As Boolean
        Get
            Dim tz As String
            If WebTestMode Then
                Return True
            Else
                tz = TimeZone
                If tz = "" Then tz = TimeZoneInfo.Local.Id
                Return Now >= TimeZoneInfo.ConvertTime(_EntriesOpen, TimeZoneInfo.FindSystemTimeZoneById(tz), TimeZoneInfo.Local) And Not isClosed
            End If
        End Get
    End Property
    ''' <summary>
    ''' IIf evaluates both branches and returns Object, which the String return type converts. The
    ''' sentinel date gives "", and any other CompDate gives its year as text.
    ''' </summary>
    Public ReadOnly Property Year() As String
        Get
            Return IIf(CompDate = #1/1/1900#, "", CompDate.Year)
        End Get
    End Property
    ''' <summary>
    ''' hasPDIClass and hasPrintClass look only at each medium's flags, so a matching medium counts
    ''' even if it has no classes. Find stops at the first match.
    ''' </summary>
    Public ReadOnly Property hasPDIClass As Boolean
        Get
            Return MediumList.Find(Function(pMed As clsMedium) pMed.isPDI) IsNot Nothing
        End Get
    End Property
    Public ReadOnly Property hasPrintClass As Boolean
        Get
            Return MediumList.Find(Function(pMed As clsMedium) pMed.IsPrint) IsNot Nothing
        End Get
    End Property
    ''' <summary>
    ''' Requires at least one class in some medium, whatever that medium's kind.
    ''' </summary>
    Public ReadOnly Property hasClass As Boolean
        Get
            Return MediumList.Find(Function(pMed As clsMedium) pMed.ClassList.Count > 0) IsNot Nothing
        End Get
    End Property
    ''' <summary>
    ''' Delegates to each medium's hasEntry; removeEmptyClasses applies the same test when it
    ''' decides which media to drop.
    ''' </summary>
    Public ReadOnly Property hasEntry As Boolean
        Get
            Return MediumList.Find(Function(pMed As clsMedium) pMed.hasEntry) IsNot Nothing
        End Get
    End Property
    ''' <summary>
    ''' Filters the print media first and then looks for one with an entry. hasPDIEntry below does
    ''' the same with isPDI.
    ''' </summary>
    Public ReadOnly Property hasPrintEntry As Boolean
        Get
            Return MediumList.FindAll(Function(m As clsMedium) m.IsPrint).Find(Function(pMed As clsMedium) pMed.hasEntry) IsNot Nothing
        End Get
    End Property
    Public ReadOnly Property hasPDIEntry As Boolean
        Get
            Return MediumList.FindAll(Function(m As clsMedium) m.isPDI).Find(Function(pMed As clsMedium) pMed.hasEntry) IsNot Nothing
        End Get
    End Property


    ''' <summary>
    ''' Always returns an empty string, so webCompetitionFolder yields a path that begins with "/".
    ''' </summary>
    Public ReadOnly Property webOrganisationFolder As String
        Get
            webOrganisationFolder = ""
        End Get
    End Property
    ''' <summary>
    ''' Reading this property can change state. When PCSEntryDirectory is empty, it builds one from
    ''' the legal file-name form of Name, a hyphen and a 12-digit yyMMddHHmmss stamp, and stores it
    ''' in the field. Later reads and the next writeData then keep the same folder. The result is
    ''' "/" followed by that directory.
    ''' </summary>
    Public ReadOnly Property webCompetitionFolder As String
        Get
            If _PCSEntryDirectory = "" Then
                ' Example of the stamp: a read at 14:05:09 gives a suffix whose last six digits
                ' are 140509, preceded by the two-digit year, month and day.
                _PCSEntryDirectory = getLegalFileName(_Name, "") & "-" & Format(Now, "yyMMddHHmmss")
            End If
            Return webOrganisationFolder & "/" & _PCSEntryDirectory
        End Get
    End Property
    ''' <summary>
    ''' Resolves ShowLogo to a file by trying ImageFolder, then the competition folder, then that
    ''' folder's parent. If none of these exists, it falls back to the competition folder for
    ''' exhibitions or ImageFolder otherwise, without checking the file is there. An empty ShowLogo
    ''' or a competition folder with no parent gives an empty string. So does a file reported by
    ''' fileInUse when checkInUse is True.
    ''' </summary>
    Public ReadOnly Property showLogoPath(Optional checkInUse As Boolean = True) As String
        Get
            Dim logoPath As String
            Dim tryFolder As String
            Dim fPath As String

            If _ShowLogo = "" Then
                fPath = ""
            Else
                ' With an empty ImageFolder, Path.Combine returns just the logo name, so this
                ' existence check runs against the process's current directory.
                fPath = Path.Combine(ImageFolder, _ShowLogo)
                If Not FileIO.FileSystem.FileExists(fPath) Then
                    fPath = Path.Combine(directory, _ShowLogo)
                End If
                ' GetDirectoryName returns Nothing for a drive root, and in VB string comparison
                ' Nothing equals "". A competition folder that is itself a root therefore gets no
                ' logo, even when one was already found in ImageFolder.
                logoPath = Path.GetDirectoryName(directory)
                If logoPath = "" Then
                    fPath = ""
                Else
                    If Not FileIO.FileSystem.FileExists(fPath) Then
                        fPath = Path.Combine(logoPath, _ShowLogo)
                    End If
                    If Not FileIO.FileSystem.FileExists(fPath) Then
                        ' IIf evaluates both arguments. For an exhibition this rebuilds the
                        ' competition-folder path tried above, so the returned path may name a
                        ' file that does not exist.
                        tryFolder = IIf(_IsExhibition, directory, ImageFolder)
                        fPath = Path.Combine(tryFolder, _ShowLogo)
                    End If
                    If checkInUse Then
                        ' A logo that fileInUse reports as in use is treated the same as no logo;
                        ' the two False arguments are passed to fileInUse as they are.
                        If fileInUse(fPath, False, False) Then
                            fPath = ""
                        End If
                    End If
                End If
            End If
            Return fPath
        End Get
    End Property
    Public ReadOnly Property hasPDIPortfolio As Boolean
        Get
            ' Returns True at the first medium that is both a portfolio and a PDI medium; the
            ' print version below does the same with IsPrint.
            For Each med As clsMedium In MediumList
                If med.IsPortfolio = True And med.isPDI() Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property
    Public ReadOnly Property hasPrintPortfolio As Boolean
        Get
            For Each med As clsMedium In MediumList
                If med.IsPortfolio = True And med.IsPrint Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property

    ''' <summary>
    ''' folder, the three XML file paths and the logo search all build on this value, so every one
    ''' of them moves when CompFilePath changes.
    ''' </summary>
    Public ReadOnly Property directory As String
        Get
            Return Path.GetDirectoryName(_CompFilePath)
        End Get
    End Property

    ''' <summary>
    ''' Stores the parent as given, possibly Nothing. All other state comes from the field
    ''' initialisers, so a new object matches what an empty XML element would load.
    ''' </summary>
    Public Sub New(Optional parent As Object = Nothing)
        _Parent = parent
    End Sub
    ''' <summary>
    ''' Creates a new clsCompetition under the given parent and fills it with updateFrom. When
    ''' children is True the child lists are cloned too, with the new competition as their parent;
    ''' otherwise the new object's lists stay empty.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsCompetition
        clone = New clsCompetition(parent)
        clone.updateFrom(Me, children)
    End Function
    ''' <summary>
    ''' Copies every setting from obj into the fields, reading obj late-bound through its
    ''' properties, so obj must expose all of these property names. Values and Collection references
    ''' are assigned as returned. parent, writeDataCallback and the ID counters are left as they
    ''' are, so the counters keep their old values until setLastIDs runs.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        ' obj is typed Object, so each .Property access is resolved at run time, and a source
        ' lacking one of these properties raises MissingMemberException.
        With obj
            _Name = .Name
            _Title = .Title
            _IsExhibition = .IsExhibition
            _IsPSA = .IsPSA
            _IsFIAP = .IsFIAP
            _Settings = .Settings
            _CompFilePath = .CompFilePath
            _ImageFolder = .ImageFolder
            _Organiser = .Organiser
            _Address = .Address
            _HomeCountry = .HomeCountry
            _Chairman = .Chairman
            _Contact = .Contact
            _QueryEmail = .QueryEmail
            _AdditionalEmails = .AdditionalEmails
            _JudgeName = .JudgeName
            _CompDate = .CompDate
            _EntriesOpen = .EntriesOpen
            _EntriesClose = .EntriesClose
            _TimeZone = .TimeZone
            _ClubWebLogo = .ClubWebLogo
            _ShowLogo = .ShowLogo
            _Description = .Description
            _Description_de = .Description_de
            _Description_es = .Description_es
            _Description_fr = .Description_fr
            _Description_it = .Description_it
            _Description_tr = .Description_tr
            _IsMembersOnly = .IsMembersOnly
            _IsInterclub = .IsInterclub
            _InterclubMinPgrs = .InterclubMinPgrs
            _InterclubMaxPgrs = .InterclubMaxPgrs
            _InterclubEntries = .InterclubEntries
            _InterclubCanSetSeq = (.InterclubCanSetSeq)
            _IgnoreClub = .IgnoreClub
            _ProjectorResolutionX = .ProjectorResolutionX
            _ProjectorResolutionY = .ProjectorResolutionY
            _DefaultOversizeAction = .DefaultOversizeAction
            _IDSequence = .IDSequence
            _MaxClasses = .MaxClasses
            _MaxEntries = .MaxEntries
            _PCSEntryFTPUserID = .PCSEntryFTPUserID
            _PCSEntryFTPPassword = .PCSEntryFTPPassword
            _PCSEntryDirectory = .PCSEntryDirectory
            _PCSEntryResizePage = .PCSEntryResizePage
            _WebTestMode = (.WebTestMode)
            _ClubFTPAddress = .ClubFTPAddress
            _ClubFTPUserID = .ClubFTPUserID
            _ClubFTPPassword = .ClubFTPPassword
            _AskAddress = .AskAddress
            _AskMembership = .AskMembership
            _AutoDetectMember = (.AutoDetectMember)
            _AskMembershipNumber = .AskMembershipNumber
            _MemberNoNumeric = .MemberNoNumeric
            _AskAge = .AskAge
            _AskClub = .AskClub
            _ClubListOnly = .ClubListOnly
            _MemberThroughClub = .MemberThroughClub
            _AllowOnCD = .AllowOnCD
            _RulesCompliance = .RulesCompliance
            _HoldPrints = .HoldPrints
            _ReturnPrints = .ReturnPrints
            _DestroyPrints = .DestroyPrints
            _PrintReturnHomeOnly = .PrintReturnHomeOnly
            _InterestText = .InterestText
            _InterestText_de = .InterestText_de
            _InterestText_fr = .InterestText_fr
            _InterestText_it = .InterestText_it
            _InterestText_es = .InterestText_es
            _InterestText_tr = .InterestText_tr
            _Theme = .Theme
            _MaxHonours = .MaxHonours
            _MaxTextLength = .MaxTextLength
            _PayByPayPal = .PayByPayPal
            _PayByCash = .PayByCash
            _PayByOther = .PayByOther
            _PayByCC = .PayByCC
            _CCLink = .CCLink
            _PPAccount = .PPAccount
            _PPReceiver = .PPReceiver
            _PayOtherLit = .PayOtherLit
            _PayOtherLit_de = .PayOtherLit_de
            _PayOtherLit_es = .PayOtherLit_es
            _PayOtherLit_fr = .PayOtherLit_fr
            _PayOtherLit_it = .PayOtherLit_it
            _PayOtherLit_tr = .PayOtherLit_tr
            _PayOtherCCY = .PayOtherCCY
            _LastWritten = .LastWritten
            _EntriesFinalised = .EntriesFinalised
            _ScoresFinalised = .ScoresFinalised
            ' These Collections, like the fee Collections further down, are the source's own
            ' objects, not copies: after this, adding a currency on either competition shows up on
            ' both.
            _CCYSymbols = .CCYSymbols
            _CCYCodes = .CCYCodes
            _ReviewInstructions = .ReviewInstructions
            _ReviewTitles = .ReviewTitles
            _ReviewDynamic = .ReviewDynamic
            _ReviewOwnImage = .ReviewOwnImage
            _ReviewUploaded = .ReviewUploaded
            _UKasRegions = .UKasRegions
            _HomeCountryFirst = .HomeCountryFirst
            _LastCashReport = .LastCashReport
            _PrevCashReport = .PrevCashReport
            _MemberWebService = .MemberWebService
            _MaxFileNameLength = .MaxFileNameLength
            _IsSchool = .IsSchool
            _LastDownload = .LastDownload
            _ThisDownload = .ThisDownload
            _LastEntrantSummary = .LastEntrantSummary
            _ListSinceLast = .ListSinceLast
            _ExpirationWarningSent = .ExpirationWarningSent
            _ViaLan = .ViaLan
            _LastPresenterSave = .LastPresenterSave
            _TidyTitleText = .TidyTitleText
            _UseWebMenu = .UseWebMenu
            _JudgeViaWeb = .JudgeViaWeb
            _RequirePwd = .RequirePwd
            _RetainPwd = .RetainPwd
            _StatusPage = .StatusPage
            _FeePerEntry = .FeePerEntry
            ' A fee added to or removed from either competition's FeeFirst, FeeClass or other fee
            ' Collection after the copy appears on both.
            _FeeFirst = .FeeFirst
            _FeeClass = .FeeClass
            _FeeMin = .FeeMin
            _FeeMax = .FeeMax
            _FeeSupplement = .FeeSupplement
            _FeePrintAny = .FeePrintAny
            _FeePrintOne = .FeePrintOne
            _FeePrintAnyHome = .FeePrintAnyHome
            _FeePrintOneHome = .FeePrintOneHome
            _MemberDiscount = .MemberDiscount
            _AgeDiscount = .AgeDiscount
            _EBDate = .EBDate
            _GroupFeeByEntrant = .GroupFeeByEntrant
            _GroupExcludeMember = .GroupExcludeMember
            _Offer1Text = .Offer1Text
            _Offer1Text_de = .Offer1Text_de
            _Offer1Text_fr = .Offer1Text_fr
            _Offer1Text_it = .Offer1Text_it
            _Offer1Text_es = .Offer1Text_es
            _Offer1Text_tr = .Offer1Text_tr
            _Offer2Text = .Offer2Text
            _Offer2Text_de = .Offer2Text_de
            _Offer2Text_fr = .Offer2Text_fr
            _Offer2Text_it = .Offer2Text_it
            _Offer2Text_es = .Offer2Text_es
            _Offer2Text_tr = .Offer2Text_tr
            _Offer3Text = .Offer3Text
            _Offer3Text_de = .Offer3Text_de
            _Offer3Text_fr = .Offer3Text_fr
            _Offer3Text_it = .Offer3Text_it
            _Offer3Text_es = .Offer3Text_es
            _Offer3Text_tr = .Offer3Text_tr
            _GroupFeeThreshold = .GroupFeeThreshold
            _GroupFeeLimit = .GroupFeeLimit
            _GroupFeeDiscount = .GroupFeeDiscount
            _IsGroup = .IsGroup
            _ForwardPin = .ForwardPin
            _FeeEB = .FeeEB
            ' Each child list is cleared and refilled in place, with every child cloned using Me
            ' as its parent and the same children flag passed on. With children False this
            ' object's existing child lists are not touched.
            If children Then
                _MediumList.Clear()
                For Each med As clsMediumBase In .MediumList
                    _MediumList.Add(med.clone(Me, children))
                Next
                _FeeGroupList.Clear()
                For Each FeeGroup As clsFeeGroupBase In .FeeGroupList
                    _FeeGroupList.Add(FeeGroup.clone(Me, children))
                Next
                _ReviewerList.Clear()
                For Each clsRev As clsReviewerBase In .ReviewerList
                    _ReviewerList.Add(clsRev.clone(Me, children))
                Next
                _JudgeList.Clear()
                For Each clsJnx As clsJudgeBase In .JudgeList
                    _JudgeList.Add(clsJnx.clone(Me, children))
                Next
                _CCYList.Clear()
                For Each cCCY As clsCCYBase In .CCYList
                    _CCYList.Add(cCCY.clone(Me, children))
                Next
                _OfferList.Clear()
                For Each cOffer As clsOfferBase In .OfferList
                    _OfferList.Add(cOffer.clone(Me, children))
                Next
                _GroupFeeList.Clear()
                For Each clsGF As clsGroupFeeBase In .GroupFeeList
                    _GroupFeeList.Add(clsGF.clone(Me, children))
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Applies one child element of a Competition element to its field. The raw text goes through
    ''' xmlPropertyValue first, so a derived class can rewrite values per tag. Tags match
    ''' case-insensitively, and any tag without a Case, Name included, is ignored without error.
    ''' Scalar tags overwrite their field; collection tags append. parms and debug are not read
    ''' here.
    ''' </summary>
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim xmlValue As Object

        ' xmlValue is Object, so the same result can be stored straight into String fields or
        ' handed to parseTF, parseInt, parseSng or parseDateEx for typed fields.
        xmlValue = xmlPropertyValue(tag, value)
        Select Case tag
            Case "Title" : _Title = xmlValue
            ' Booleans are read with parseTF, matching writeData, which writes them as the literal
            ' text True or False.
            Case "IsExhibition" : _IsExhibition = parseTF(xmlValue)
            Case "IsPSA" : _IsPSA = parseTF(xmlValue)
            Case "IsFIAP" : _IsFIAP = parseTF(xmlValue)
            Case "Settings" : _Settings = xmlValue
            Case "CompFilePath" : _CompFilePath = xmlValue
            Case "ImageFolder" : _ImageFolder = xmlValue
            Case "Organiser" : _Organiser = xmlValue
            Case "Address" : _Address = xmlValue
            Case "HomeCountry" : _HomeCountry = xmlValue
            Case "Chairman" : _Chairman = xmlValue
            Case "Contact" : _Contact = xmlValue
            Case "QueryEmail" : _QueryEmail = xmlValue
            Case "AdditionalEmails" : _AdditionalEmails = xmlValue
            Case "JudgeName" : _JudgeName = xmlValue
            ' Dates are read with parseDateEx (second argument False). writeData writes them in
            ' the invariant d-MM-yyyy HH:mm:ss form, so any change to one side must keep the other
            ' able to read it.
            Case "CompDate" : _CompDate = parseDateEx(xmlValue, False)
            Case "EntriesOpen" : _EntriesOpen = parseDateEx(xmlValue, False)
            Case "EntriesClose" : _EntriesClose = parseDateEx(xmlValue, False)
            Case "TimeZone" : _TimeZone = xmlValue
            Case "ClubWebLogo" : _ClubWebLogo = xmlValue
            Case "ShowLogo" : _ShowLogo = xmlValue
            Case "Description" : _Description = xmlValue
            Case "Description_de" : _Description_de = xmlValue
            Case "Description_es" : _Description_es = xmlValue
            Case "Description_fr" : _Description_fr = xmlValue
            Case "Description_it" : _Description_it = xmlValue
            Case "Description_tr" : _Description_tr = xmlValue
            Case "IsMembersOnly" : _IsMembersOnly = parseTF(xmlValue)
            Case "IsInterclub" : _IsInterclub = parseTF(xmlValue)
            Case "InterclubMinPgrs" : _InterclubMinPgrs = parseInt(xmlValue)
            Case "InterclubMaxPgrs" : _InterclubMaxPgrs = parseInt(xmlValue)
            Case "InterclubEntries" : _InterclubEntries = parseInt(xmlValue)
            Case "InterclubCanSetSeq" : _InterclubCanSetSeq = parseTF(xmlValue)
            Case "IgnoreClub" : _IgnoreClub = parseTF(xmlValue)
            Case "ProjectorResolutionX" : _ProjectorResolutionX = parseInt(xmlValue)
            Case "ProjectorResolutionY" : _ProjectorResolutionY = parseInt(xmlValue)
            Case "DefaultOversizeAction" : _DefaultOversizeAction = xmlValue
            Case "IDSequence" : _IDSequence = parseInt(xmlValue)
            Case "MaxClasses" : _MaxClasses = parseInt(xmlValue)
            Case "MaxEntries" : _MaxEntries = parseInt(xmlValue)
            Case "PCSEntryFTPUserID" : _PCSEntryFTPUserID = xmlValue
            Case "PCSEntryFTPPassword" : _PCSEntryFTPPassword = xmlValue
            Case "PCSEntryDirectory" : _PCSEntryDirectory = xmlValue
            Case "PCSEntryResizePage" : _PCSEntryResizePage = parseTF(xmlValue)
            Case "WebTestMode" : _WebTestMode = parseTF(xmlValue)
            Case "ClubFTPAddress" : _ClubFTPAddress = xmlValue
            Case "ClubFTPUserID" : _ClubFTPUserID = xmlValue
            Case "ClubFTPPassword" : _ClubFTPPassword = xmlValue
            Case "AskAddress" : _AskAddress = parseTF(xmlValue)
            Case "AskMembership" : _AskMembership = parseTF(xmlValue)
            Case "AutoDetectMember" : _AutoDetectMember = parseTF(xmlValue)
            Case "AskMembershipNumber" : _AskMembershipNumber = parseTF(xmlValue)
            Case "MemberNoNumeric" : _MemberNoNumeric = parseTF(xmlValue)
            Case "AskAge" : _AskAge = parseInt(xmlValue)
            Case "AskClub" : _AskClub = parseTF(xmlValue)
            Case "ClubListOnly" : _ClubListOnly = parseTF(xmlValue)
            Case "MemberThroughClub" : _MemberThroughClub = parseTF(xmlValue)
            Case "AllowOnCD" : _AllowOnCD = parseTF(xmlValue)
            Case "RulesCompliance" : _RulesCompliance = parseTF(xmlValue)
            Case "HoldPrints" : _HoldPrints = parseTF(xmlValue)
            Case "ReturnPrints" : _ReturnPrints = parseTF(xmlValue)
            Case "DestroyPrints" : _DestroyPrints = parseTF(xmlValue)
            Case "PrintReturnHomeOnly" : _PrintReturnHomeOnly = parseTF(xmlValue)
            Case "InterestText" : _InterestText = xmlValue
            Case "InterestText_de" : _InterestText_de = xmlValue
            Case "InterestText_fr" : _InterestText_fr = xmlValue
            Case "InterestText_it" : _InterestText_it = xmlValue
            Case "InterestText_es" : _InterestText_es = xmlValue
            Case "InterestText_tr" : _InterestText_tr = xmlValue
            Case "Theme" : _Theme = xmlValue
            Case "MaxHonours" : _MaxHonours = parseInt(xmlValue)
            Case "MaxTextLength" : _MaxTextLength = parseInt(xmlValue)
            Case "PayByPayPal" : _PayByPayPal = parseTF(xmlValue)
            Case "PayByCash" : _PayByCash = parseTF(xmlValue)
            Case "PayByOther" : _PayByOther = parseTF(xmlValue)
            Case "PayByCC" : _PayByCC = parseTF(xmlValue)
            Case "CCLink" : _CCLink = xmlValue
            Case "PPAccount" : _PPAccount = xmlValue
            Case "PPReceiver" : _PPReceiver = xmlValue
            Case "PayOtherLit" : _PayOtherLit = xmlValue
            Case "PayOtherLit_de" : _PayOtherLit_de = xmlValue
            Case "PayOtherLit_es" : _PayOtherLit_es = xmlValue
            Case "PayOtherLit_fr" : _PayOtherLit_fr = xmlValue
            Case "PayOtherLit_it" : _PayOtherLit_it = xmlValue
            Case "PayOtherLit_tr" : _PayOtherLit_tr = xmlValue
            Case "PayOtherCCY" : _PayOtherCCY = xmlValue
            Case "LastWritten" : _LastWritten = parseDateEx(xmlValue, False)
            Case "EntriesFinalised" : _EntriesFinalised = parseTF(xmlValue)
            Case "ScoresFinalised" : _ScoresFinalised = parseTF(xmlValue)
            ' Every CCYSymbols or CCYCodes element adds one item, so the element order in the file
            ' becomes the Collection order.
            Case "CCYSymbols" : _CCYSymbols.Add(xmlValue)
            Case "CCYCodes" : _CCYCodes.Add(xmlValue)
            Case "ReviewInstructions" : _ReviewInstructions = xmlValue
            Case "ReviewTitles" : _ReviewTitles = parseTF(xmlValue)
            Case "ReviewDynamic" : _ReviewDynamic = parseTF(xmlValue)
            Case "ReviewOwnImage" : _ReviewOwnImage = parseTF(xmlValue)
            Case "ReviewUploaded" : _ReviewUploaded = parseTF(xmlValue)
            Case "UKasRegions" : _UKasRegions = parseTF(xmlValue)
            Case "HomeCountryFirst" : _HomeCountryFirst = parseTF(xmlValue)
            Case "LastCashReport" : _LastCashReport = parseDateEx(xmlValue, False)
            Case "PrevCashReport" : _PrevCashReport = parseDateEx(xmlValue, False)
            Case "MemberWebService" : _MemberWebService = xmlValue
            Case "MaxFileNameLength" : _MaxFileNameLength = parseInt(xmlValue)
            Case "IsSchool" : _IsSchool = parseTF(xmlValue)
            Case "LastDownload" : _LastDownload = parseDateEx(xmlValue, False)
            Case "ThisDownload" : _ThisDownload = parseDateEx(xmlValue, False)
            Case "LastEntrantSummary" : _LastEntrantSummary = parseDateEx(xmlValue, False)
            Case "ListSinceLast" : _ListSinceLast = parseTF(xmlValue)
            Case "ExpirationWarningSent" : _ExpirationWarningSent = parseTF(xmlValue)
            Case "ViaLan" : _ViaLan = parseInt(xmlValue)
            Case "LastPresenterSave" : _LastPresenterSave = parseDateEx(xmlValue, False)
            Case "TidyTitleText" : _TidyTitleText = parseTF(xmlValue)
            Case "UseWebMenu" : _UseWebMenu = parseTF(xmlValue)
            Case "JudgeViaWeb" : _JudgeViaWeb = parseTF(xmlValue)
            Case "RequirePwd" : _RequirePwd = xmlValue
            Case "RetainPwd" : _RetainPwd = parseTF(xmlValue)
            Case "StatusPage" : _StatusPage = parseTF(xmlValue)
            Case "FeePerEntry" : _FeePerEntry = parseTF(xmlValue)
            ' Each fee element appends one item: a file with three FeeFirst elements yields a
            ' three-item FeeFirst Collection, indexed 1 to 3. Nothing clears the Collection first.
            Case "FeeFirst" : _FeeFirst.Add(xmlValue)
            Case "FeeClass" : _FeeClass.Add(xmlValue)
            Case "FeeMin" : _FeeMin.Add(xmlValue)
            Case "FeeMax" : _FeeMax.Add(xmlValue)
            Case "FeeSupplement" : _FeeSupplement.Add(xmlValue)
            Case "FeePrintAny" : _FeePrintAny.Add(xmlValue)
            Case "FeePrintOne" : _FeePrintOne.Add(xmlValue)
            Case "FeePrintAnyHome" : _FeePrintAnyHome.Add(xmlValue)
            Case "FeePrintOneHome" : _FeePrintOneHome.Add(xmlValue)
            ' The discounts go through parseSng into Single fields, and writeData only saves them
            ' when non-zero.
            Case "MemberDiscount" : _MemberDiscount = parseSng(xmlValue)
            Case "AgeDiscount" : _AgeDiscount = parseSng(xmlValue)
            Case "EBDate" : _EBDate = parseDateEx(xmlValue, False)
            Case "GroupFeeByEntrant" : _GroupFeeByEntrant = parseTF(xmlValue)
            Case "GroupExcludeMember" : _GroupExcludeMember = parseTF(xmlValue)
            Case "Offer1Text" : _Offer1Text = xmlValue
            Case "Offer1Text_de" : _Offer1Text_de = xmlValue
            Case "Offer1Text_fr" : _Offer1Text_fr = xmlValue
            Case "Offer1Text_it" : _Offer1Text_it = xmlValue
            Case "Offer1Text_es" : _Offer1Text_es = xmlValue
            Case "Offer1Text_tr" : _Offer1Text_tr = xmlValue
            Case "Offer2Text" : _Offer2Text = xmlValue
            Case "Offer2Text_de" : _Offer2Text_de = xmlValue
            Case "Offer2Text_fr" : _Offer2Text_fr = xmlValue
            Case "Offer2Text_it" : _Offer2Text_it = xmlValue
            Case "Offer2Text_es" : _Offer2Text_es = xmlValue
            Case "Offer2Text_tr" : _Offer2Text_tr = xmlValue
            Case "Offer3Text" : _Offer3Text = xmlValue
            Case "Offer3Text_de" : _Offer3Text_de = xmlValue
            Case "Offer3Text_fr" : _Offer3Text_fr = xmlValue
            Case "Offer3Text_it" : _Offer3Text_it = xmlValue
            Case "Offer3Text_es" : _Offer3Text_es = xmlValue
            Case "Offer3Text_tr" : _Offer3Text_tr = xmlValue
            Case "GroupFeeThreshold" : _GroupFeeThreshold = parseInt(xmlValue)
            Case "GroupFeeLimit" : _GroupFeeLimit = parseInt(xmlValue)
            Case "GroupFeeDiscount" : _GroupFeeDiscount = parseSng(xmlValue)
            Case "IsGroup" : _IsGroup = parseTF(xmlValue)
            Case "ForwardPin" : _ForwardPin = xmlValue
            ' FeeEB, like the other collection tags, keeps accumulating across calls on the same
            ' object.
            Case "FeeEB" : _FeeEB.Add(xmlValue)

        End Select
    End Sub

    ''' <summary>
    ''' Overridable hook that does nothing in this class.
    ''' </summary>
    Public Overridable Sub newXMLsection(cls As Object, parent As Object)
    End Sub
    ''' <summary>
    ''' At the end of the Competition element the object is cast to clsCompetition and added to
    ''' CompetitionList; an object of any other type raises InvalidCastException here.
    ''' </summary>
    Public Overridable Sub endXMLsection(cls As Object, Parent As Object)
        CompetitionList.Add(CType(cls, clsCompetition))
    End Sub

    ''' <summary>
    ''' The base hook returns the text unchanged. value is ByRef, so an override may also alter the
    ''' caller's string.
    ''' </summary>
    Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        xmlPropertyValue = value
    End Function
    ''' <summary>
    ''' Opens a clsXMLwriter on fPath, appending when append is True. It writes the Competition
    ''' element through the overload below and then ends the document.
    ''' </summary>
    Public Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)

        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    ''' <summary>
    ''' Writes one Competition element with Name as an attribute and the settings as child elements.
    ''' Most settings are skipped while they equal their initialiser. Organiser, both projector
    ''' resolutions and LastWritten are always written. Strings, numbers and dates pass through
    ''' xmlExportObject first, while Boolean flags are written as the literal text True or False.
    ''' Child objects follow, then writeDataCallback, then the closing tag.
    ''' </summary>
    Public Overridable Sub writeData(xmlwriter As clsXMLwriter)
        Dim x As Object

        With xmlwriter
            .WriteStartElement("Competition")
            .WriteAttributeString("Name", xmlExportObject("Name", _Name))
            If _Title <> "" Then .WriteElementString("Title", xmlExportObject("Title", _Title))
            If _IsExhibition Then .WriteElementString("IsExhibition", "True")
            If _IsPSA Then .WriteElementString("IsPSA", "True")  'retained for back compatibility
            If _IsFIAP Then .WriteElementString("IsFIAP", "True")
            If _Settings <> "" Then .WriteElementString("Settings", xmlExportObject("Settings", _Settings))
            If _CompFilePath <> "" Then .WriteElementString("CompFilePath", xmlExportObject("CompFilePath", _CompFilePath))
            If _ImageFolder <> "" Then .WriteElementString("ImageFolder", xmlExportObject("ImageFolder", _ImageFolder))
            .WriteElementString("Organiser", xmlExportObject("Organiser", _Organiser))
            If _Address <> "" Then .WriteElementString("Address", xmlExportObject("Address", _Address))
            ' Each default tested here must match the field initialiser exactly. A value equal to
            ' the default is left out and comes back as the initialiser's value, and under Option
            ' Compare Text a value differing only in letter case counts as equal.
            If _HomeCountry <> "England" Then .WriteElementString("HomeCountry", xmlExportObject("HomeCountry", _HomeCountry))
            If _Chairman <> "||||" Then .WriteElementString("Chairman", xmlExportObject("Chairman", _Chairman))
            If _Contact <> "||||" Then .WriteElementString("Contact", xmlExportObject("Contact", _Contact))
            If _QueryEmail <> "" Then .WriteElementString("QueryEmail", xmlExportObject("QueryEmail", _QueryEmail))
            If _AdditionalEmails <> "" Then .WriteElementString("AdditionalEmails", xmlExportObject("AdditionalEmails", _AdditionalEmails))
            If _JudgeName <> "" Then .WriteElementString("JudgeName", xmlExportObject("JudgeName", _JudgeName))
            ' Dates use the invariant pattern d-MM-yyyy HH:mm:ss: no leading zero on the day,
            ' always two digits for the month, 24-hour time. The sentinel would appear as
            ' 1-01-1900 00:00:00 but is not written for this field.
            If _CompDate <> #1/1/1900# Then .WriteElementString("CompDate", xmlExportObject("CompDate", _CompDate.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            If _EntriesOpen <> #1/1/1900# Then .WriteElementString("EntriesOpen", xmlExportObject("EntriesOpen", _EntriesOpen.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            If _EntriesClose <> #1/1/1900# Then .WriteElementString("EntriesClose", xmlExportObject("EntriesClose", _EntriesClose.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            If _TimeZone <> "" Then .WriteElementString("TimeZone", xmlExportObject("TimeZone", _TimeZone))
            If _ClubWebLogo <> "" Then .WriteElementString("ClubWebLogo", xmlExportObject("ClubWebLogo", _ClubWebLogo))
            If _ShowLogo <> "" Then .WriteElementString("ShowLogo", xmlExportObject("ShowLogo", _ShowLogo))
            If _Description <> "" Then .WriteElementString("Description", xmlExportObject("Description", _Description))
            If _Description_de <> "" Then .WriteElementString("Description_de", xmlExportObject("Description_de", _Description_de))
            If _Description_es <> "" Then .WriteElementString("Description_es", xmlExportObject("Description_es", _Description_es))
            If _Description_fr <> "" Then .WriteElementString("Description_fr", xmlExportObject("Description_fr", _Description_fr))
            If _Description_it <> "" Then .WriteElementString("Description_it", xmlExportObject("Description_it", _Description_it))
            If _Description_tr <> "" Then .WriteElementString("Description_tr", xmlExportObject("Description_tr", _Description_tr))
            If _IsMembersOnly Then .WriteElementString("IsMembersOnly", "True")
            If _IsInterclub Then .WriteElementString("IsInterclub", "True")
            If _InterclubMinPgrs <> 1 Then .WriteElementString("InterclubMinPgrs", xmlExportObject("InterclubMinPgrs", _InterclubMinPgrs))
            If _InterclubMaxPgrs <> 6 Then .WriteElementString("InterclubMaxPgrs", xmlExportObject("InterclubMaxPgrs", _InterclubMaxPgrs))
            If _InterclubEntries <> 15 Then .WriteElementString("InterclubEntries", xmlExportObject("InterclubEntries", _InterclubEntries))
            If _InterclubCanSetSeq Then .WriteElementString("InterclubCanSetSeq", "True")
            If _IgnoreClub Then .WriteElementString("IgnoreClub", "True")
            ' Written even when 0, and xmlExportObject receives the Integer itself rather than its
            ' text.
            .WriteElementString("ProjectorResolutionX", xmlExportObject("ProjectorResolutionX", _ProjectorResolutionX))
            .WriteElementString("ProjectorResolutionY", xmlExportObject("ProjectorResolutionY", _ProjectorResolutionY))
            If _DefaultOversizeAction <> "R" Then .WriteElementString("DefaultOversizeAction", xmlExportObject("DefaultOversizeAction", _DefaultOversizeAction))
            ' Compared with the enum default and written as its underlying number, which setXMLTag
            ' reads back with parseInt.
            If _IDSequence <> clsCompetition.idSequenceEnum.BasedOnClass Then .WriteElementString("IDSequence", xmlExportObject("IDSequence", _IDSequence))
            If _MaxClasses <> 0 Then .WriteElementString("MaxClasses", xmlExportObject("MaxClasses", _MaxClasses))
            If _MaxEntries <> 0 Then .WriteElementString("MaxEntries", xmlExportObject("MaxEntries", _MaxEntries))
            If _PCSEntryFTPUserID <> "" Then .WriteElementString("PCSEntryFTPUserID", xmlExportObject("PCSEntryFTPUserID", _PCSEntryFTPUserID))
            If _PCSEntryFTPPassword <> "" Then .WriteElementString("PCSEntryFTPPassword", xmlExportObject("PCSEntryFTPPassword", _PCSEntryFTPPassword))
            If _PCSEntryDirectory <> "" Then .WriteElementString("PCSEntryDirectory", xmlExportObject("PCSEntryDirectory", _PCSEntryDirectory))
            ' Example: PCSEntryResizePage False writes an element containing False. True writes
            ' nothing, and the initialiser then restores True on load.
            If Not _PCSEntryResizePage Then .WriteElementString("PCSEntryResizePage", "False")
            If _WebTestMode Then .WriteElementString("WebTestMode", "True")
            If _ClubFTPAddress <> "" Then .WriteElementString("ClubFTPAddress", xmlExportObject("ClubFTPAddress", _ClubFTPAddress))
            If _ClubFTPUserID <> "" Then .WriteElementString("ClubFTPUserID", xmlExportObject("ClubFTPUserID", _ClubFTPUserID))
            If _ClubFTPPassword <> "" Then .WriteElementString("ClubFTPPassword", xmlExportObject("ClubFTPPassword", _ClubFTPPassword))
            If _AskAddress Then .WriteElementString("AskAddress", "True")
            If _AskMembership Then .WriteElementString("AskMembership", "True")
            If _AutoDetectMember Then .WriteElementString("AutoDetectMember", "True")
            If _AskMembershipNumber Then .WriteElementString("AskMembershipNumber", "True")
            If _MemberNoNumeric Then .WriteElementString("MemberNoNumeric", "True")
            If _AskAge <> 0 Then .WriteElementString("AskAge", xmlExportObject("AskAge", _AskAge))
            If _AskClub Then .WriteElementString("AskClub", "True")
            If _ClubListOnly Then .WriteElementString("ClubListOnly", "True")
            If _MemberThroughClub Then .WriteElementString("MemberThroughClub", "True")
            If _AllowOnCD Then .WriteElementString("AllowOnCD", "True")
            If _RulesCompliance Then .WriteElementString("RulesCompliance", "True")
            If Not _HoldPrints Then .WriteElementString("HoldPrints", "False")
            If Not _ReturnPrints Then .WriteElementString("ReturnPrints", "False")
            If _DestroyPrints Then .WriteElementString("DestroyPrints", "True")
            If _PrintReturnHomeOnly Then .WriteElementString("PrintReturnHomeOnly", "True")
            If _InterestText <> "" Then .WriteElementString("InterestText", xmlExportObject("InterestText", _InterestText))
            If _InterestText_de <> "" Then .WriteElementString("InterestText_de", xmlExportObject("InterestText_de", _InterestText_de))
            If _InterestText_fr <> "" Then .WriteElementString("InterestText_fr", xmlExportObject("InterestText_fr", _InterestText_fr))
            If _InterestText_it <> "" Then .WriteElementString("InterestText_it", xmlExportObject("InterestText_it", _InterestText_it))
            If _InterestText_es <> "" Then .WriteElementString("InterestText_es", xmlExportObject("InterestText_es", _InterestText_es))
            If _InterestText_tr <> "" Then .WriteElementString("InterestText_tr", xmlExportObject("InterestText_tr", _InterestText_tr))
            If _Theme <> "Base" Then .WriteElementString("Theme", xmlExportObject("Theme", _Theme))
            If _MaxHonours <> 4 Then .WriteElementString("MaxHonours", xmlExportObject("MaxHonours", _MaxHonours))
            If _MaxTextLength <> 100 Then .WriteElementString("MaxTextLength", xmlExportObject("MaxTextLength", _MaxTextLength))
            If _PayByPayPal Then .WriteElementString("PayByPayPal", "True")
            If _PayByCash Then .WriteElementString("PayByCash", "True")
            If _PayByOther Then .WriteElementString("PayByOther", "True")
            If _PayByCC Then .WriteElementString("PayByCC", "True")
            If _CCLink <> "" Then .WriteElementString("CCLink", xmlExportObject("CCLink", _CCLink))
            If _PPAccount <> "" Then .WriteElementString("PPAccount", xmlExportObject("PPAccount", _PPAccount))
            If _PPReceiver <> "" Then .WriteElementString("PPReceiver", xmlExportObject("PPReceiver", _PPReceiver))
            If _PayOtherLit <> "" Then .WriteElementString("PayOtherLit", xmlExportObject("PayOtherLit", _PayOtherLit))
            If _PayOtherLit_de <> "" Then .WriteElementString("PayOtherLit_de", xmlExportObject("PayOtherLit_de", _PayOtherLit_de))
            If _PayOtherLit_es <> "" Then .WriteElementString("PayOtherLit_es", xmlExportObject("PayOtherLit_es", _PayOtherLit_es))
            If _PayOtherLit_fr <> "" Then .WriteElementString("PayOtherLit_fr", xmlExportObject("PayOtherLit_fr", _PayOtherLit_fr))
            If _PayOtherLit_it <> "" Then .WriteElementString("PayOtherLit_it", xmlExportObject("PayOtherLit_it", _PayOtherLit_it))
            If _PayOtherLit_tr <> "" Then .WriteElementString("PayOtherLit_tr", xmlExportObject("PayOtherLit_tr", _PayOtherLit_tr))
            If _PayOtherCCY <> "" Then .WriteElementString("PayOtherCCY", xmlExportObject("PayOtherCCY", _PayOtherCCY))
            ' Always written, even when still the sentinel.
            .WriteElementString("LastWritten", xmlExportObject("LastWritten", _LastWritten.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            If _EntriesFinalised Then .WriteElementString("EntriesFinalised", "True")
            If _ScoresFinalised Then .WriteElementString("ScoresFinalised", "True")
            ' x is Object because Collection items are untyped. Each item becomes one CCYSymbols
            ' element in Collection order, mirroring the appends in setXMLTag.
            For Each x In _CCYSymbols
                .WriteElementString("CCYSymbols", xmlExportObject("CCYSymbols", x))
            Next
            For Each x In _CCYCodes
                .WriteElementString("CCYCodes", xmlExportObject("CCYCodes", x))
            Next
            If _ReviewInstructions <> "" Then .WriteElementString("ReviewInstructions", xmlExportObject("ReviewInstructions", _ReviewInstructions))
            If Not _ReviewTitles Then .WriteElementString("ReviewTitles", "False")
            If _ReviewDynamic Then .WriteElementString("ReviewDynamic", "True")
            If _ReviewOwnImage Then .WriteElementString("ReviewOwnImage", "True")
            If _ReviewUploaded Then .WriteElementString("ReviewUploaded", "True")
            If Not _UKasRegions Then .WriteElementString("UKasRegions", "False")
            If Not _HomeCountryFirst Then .WriteElementString("HomeCountryFirst", "False")
            If Not _LastCashReport = #1/1/1900# Then .WriteElementString("LastCashReport", xmlExportObject("LastCashReport", _LastCashReport.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            If Not _PrevCashReport = #1/1/1900# Then .WriteElementString("PrevCashReport", xmlExportObject("PrevCashReport", _PrevCashReport.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            If _MemberWebService <> "" Then .WriteElementString("MemberWebService", xmlExportObject("MemberWebService", _MemberWebService))
            If _MaxFileNameLength <> 0 Then .WriteElementString("MaxFileNameLength", xmlExportObject("MaxFileNameLength", _MaxFileNameLength))
            If _IsSchool Then .WriteElementString("IsSchool", "True")
            If Not _LastDownload = #1/1/1900# Then .WriteElementString("LastDownload", xmlExportObject("LastDownload", _LastDownload.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            If Not _ThisDownload = #1/1/1900# Then .WriteElementString("ThisDownload", xmlExportObject("ThisDownload", _ThisDownload.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            If Not _LastEntrantSummary = #1/1/1900# Then .WriteElementString("LastEntrantSummary", xmlExportObject("LastEntrantSummary", _LastEntrantSummary.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            If Not _ListSinceLast Then .WriteElementString("ListSinceLast", "False")
            If _ExpirationWarningSent Then .WriteElementString("ExpirationWarningSent", "True")
            If _ViaLan <> 0 Then .WriteElementString("ViaLan", xmlExportObject("ViaLan", _ViaLan))
            If Not _LastPresenterSave = #1/1/1900# Then .WriteElementString("LastPresenterSave", xmlExportObject("LastPresenterSave", _LastPresenterSave.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            If Not _TidyTitleText Then .WriteElementString("TidyTitleText", "False")
            If _UseWebMenu Then .WriteElementString("UseWebMenu", "True")
            If _JudgeViaWeb Then .WriteElementString("JudgeViaWeb", "True")
            If _RequirePwd <> "N" Then .WriteElementString("RequirePwd", xmlExportObject("RequirePwd", _RequirePwd))
            If _RetainPwd Then .WriteElementString("RetainPwd", "True")
            If _StatusPage Then .WriteElementString("StatusPage", "True")
            If _FeePerEntry Then .WriteElementString("FeePerEntry", "True")
            For Each x In _FeeFirst
                .WriteElementString("FeeFirst", xmlExportObject("FeeFirst", x))
            Next
            For Each x In _FeeClass
                .WriteElementString("FeeClass", xmlExportObject("FeeClass", x))
            Next
            For Each x In _FeeMin
                .WriteElementString("FeeMin", xmlExportObject("FeeMin", x))
            Next
            For Each x In _FeeMax
                .WriteElementString("FeeMax", xmlExportObject("FeeMax", x))
            Next
            For Each x In _FeeSupplement
                .WriteElementString("FeeSupplement", xmlExportObject("FeeSupplement", x))
            Next
            For Each x In _FeePrintAny
                .WriteElementString("FeePrintAny", xmlExportObject("FeePrintAny", x))
            Next
            For Each x In _FeePrintOne
                .WriteElementString("FeePrintOne", xmlExportObject("FeePrintOne", x))
            Next
            For Each x In _FeePrintAnyHome
                .WriteElementString("FeePrintAnyHome", xmlExportObject("FeePrintAnyHome", x))
            Next
            For Each x In _FeePrintOneHome
                .WriteElementString("FeePrintOneHome", xmlExportObject("FeePrintOneHome", x))
            Next
            ' For a Single, <> Nothing means non-zero, so a zero discount is left out and reloads
            ' as 0 from the initialiser.
            If _MemberDiscount <> Nothing Then .WriteElementString("MemberDiscount", xmlExportObject("MemberDiscount", _MemberDiscount))
            If _AgeDiscount <> Nothing Then .WriteElementString("AgeDiscount", xmlExportObject("AgeDiscount", _AgeDiscount))
            If Not _EBDate = #1/1/1900# Then .WriteElementString("EBDate", xmlExportObject("EBDate", _EBDate.ToString("d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)))
            If Not _GroupFeeByEntrant Then .WriteElementString("GroupFeeByEntrant", "False")
            If Not _GroupExcludeMember Then .WriteElementString("GroupExcludeMember", "False")
            If _Offer1Text <> "" Then .WriteElementString("Offer1Text", xmlExportObject("Offer1Text", _Offer1Text))
            If _Offer1Text_de <> "" Then .WriteElementString("Offer1Text_de", xmlExportObject("Offer1Text_de", _Offer1Text_de))
            If _Offer1Text_fr <> "" Then .WriteElementString("Offer1Text_fr", xmlExportObject("Offer1Text_fr", _Offer1Text_fr))
            If _Offer1Text_it <> "" Then .WriteElementString("Offer1Text_it", xmlExportObject("Offer1Text_it", _Offer1Text_it))
            If _Offer1Text_es <> "" Then .WriteElementString("Offer1Text_es", xmlExportObject("Offer1Text_es", _Offer1Text_es))
            If _Offer1Text_tr <> "" Then .WriteElementString("Offer1Text_tr", xmlExportObject("Offer1Text_tr", _Offer1Text_tr))
            If _Offer2Text <> "" Then .WriteElementString("Offer2Text", xmlExportObject("Offer2Text", _Offer2Text))
            If _Offer2Text_de <> "" Then .WriteElementString("Offer2Text_de", xmlExportObject("Offer2Text_de", _Offer2Text_de))
            If _Offer2Text_fr <> "" Then .WriteElementString("Offer2Text_fr", xmlExportObject("Offer2Text_fr", _Offer2Text_fr))
            If _Offer2Text_it <> "" Then .WriteElementString("Offer2Text_it", xmlExportObject("Offer2Text_it", _Offer2Text_it))
            If _Offer2Text_es <> "" Then .WriteElementString("Offer2Text_es", xmlExportObject("Offer2Text_es", _Offer2Text_es))
            If _Offer2Text_tr <> "" Then .WriteElementString("Offer2Text_tr", xmlExportObject("Offer2Text_tr", _Offer2Text_tr))
            If _Offer3Text <> "" Then .WriteElementString("Offer3Text", xmlExportObject("Offer3Text", _Offer3Text))
            If _Offer3Text_de <> "" Then .WriteElementString("Offer3Text_de", xmlExportObject("Offer3Text_de", _Offer3Text_de))
            If _Offer3Text_fr <> "" Then .WriteElementString("Offer3Text_fr", xmlExportObject("Offer3Text_fr", _Offer3Text_fr))
            If _Offer3Text_it <> "" Then .WriteElementString("Offer3Text_it", xmlExportObject("Offer3Text_it", _Offer3Text_it))
            If _Offer3Text_es <> "" Then .WriteElementString("Offer3Text_es", xmlExportObject("Offer3Text_es", _Offer3Text_es))
            If _Offer3Text_tr <> "" Then .WriteElementString("Offer3Text_tr", xmlExportObject("Offer3Text_tr", _Offer3Text_tr))
            ' The same rule applies to these Integer and Single group fee settings: zero is never
            ' written.
            If _GroupFeeThreshold <> Nothing Then .WriteElementString("GroupFeeThreshold", xmlExportObject("GroupFeeThreshold", _GroupFeeThreshold))
            If _GroupFeeLimit <> Nothing Then .WriteElementString("GroupFeeLimit", xmlExportObject("GroupFeeLimit", _GroupFeeLimit))
            If _GroupFeeDiscount <> Nothing Then .WriteElementString("GroupFeeDiscount", xmlExportObject("GroupFeeDiscount", _GroupFeeDiscount))
            If _IsGroup Then .WriteElementString("IsGroup", "True")
            If _ForwardPin <> "" Then .WriteElementString("ForwardPin", xmlExportObject("ForwardPin", _ForwardPin))
            For Each x In _FeeEB
                .WriteElementString("FeeEB", xmlExportObject("FeeEB", x))
            Next

            ' Child objects follow the scalar settings in a fixed order: media, fee groups,
            ' reviewers, judges, currencies, offers, then group fees. Each writes its own elements
            ' inside the still-open Competition element.
            For Each med As clsMedium In _MediumList
                med.writeData(xmlwriter)
            Next

            'add details of the fee groups (Member / President for group entries)
            For Each cFG As clsFeeGroup In _FeeGroupList
                cFG.writeData(xmlwriter)
            Next
            For Each rev As clsReviewer In _ReviewerList
                rev.writeData(xmlwriter)
            Next
            For Each jnx As clsJudge In _JudgeList
                jnx.writeData(xmlwriter)
            Next
            For Each cCCY As clsCCY In _CCYList
                cCCY.writeData(xmlwriter)
            Next
            For Each cOffer As clsOffer In _OfferList
                cOffer.writeData(xmlwriter)
            Next
            For Each cGrpFee As clsGroupFee In _GroupFeeList
                cGrpFee.writeData(xmlwriter)
            Next

            ' When set, the callback can add elements inside the Competition element after the
            ' children and before WriteEndElement closes it.
            If writeDataCallback IsNot Nothing Then writeDataCallback.Invoke(xmlwriter)
            .WriteEndElement()
        End With
    End Sub
    ''' <summary>
    ''' Signature of the callback that writeData invokes for extra content.
    ''' </summary>
    Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    ''' <summary>
    ''' A public field, not copied by updateFrom, so a clone starts without a callback.
    ''' </summary>
    Public writeDataCallback As writeDataCallbackDelegate
    ''' <summary>
    ''' The base export hook returns each value unchanged. Overrides receive the tag name and can
    ''' rewrite the value before it is written.
    ''' </summary>
    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        xmlExportObject = obj
    End Function
    ''' <summary>
    ''' Stamps LastWritten with the current local time first, so the stamp is part of the saved
    ''' data, then exports this object to CompFilePath through exportProperties.
    ''' </summary>
    Friend Sub save()
        _LastWritten = Now()

        exportProperties(Me, _CompFilePath, False, False, False)
    End Sub
    ''' <summary>
    ''' Returns the medium named medName, creating and appending one with this competition as parent
    ''' when none exists. isPrint, isBoth and pdireqd are applied only to a newly created medium; an
    ''' existing match is returned unchanged. With unique True, an existing match is reported
    ''' through showDuplicateMediumError and Nothing is returned, so callers must test the result.
    ''' </summary>
    Friend Function getMedium(medName As String, Optional isPrint As Boolean = False, Optional isBoth As Boolean = False, Optional pdireqd As Boolean = False, Optional unique As Boolean = False) As clsMedium
        Dim med As clsMedium = findMedium(medName)

        If med Is Nothing Then
            med = New clsMedium(Me)
            med.Name = medName
            med.IsPrint = isPrint
            med.IsBoth = isBoth
            med.PDIreqd = pdireqd
            MediumList.Add(med)
            Return med
        Else
            If unique Then
                Call showDuplicateMediumError(medName)
                Return Nothing
            Else
                Return med
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns the first medium whose name matches, ignoring letter case under Option Compare Text,
    ''' so "prints" finds "Prints"; Nothing when there is none.
    ''' </summary>
    Public Function findMedium(mName As String) As clsMedium
        Return MediumList.Find(Function(m As clsMedium) (m.Name = mName))
    End Function
    ''' <summary>
    ''' List.Remove removes the first item equal to med and does nothing when med is not in the
    ''' list.
    ''' </summary>
    Friend Sub removeMedium(med As clsMedium)
        _MediumList.Remove(med)
    End Sub
    ''' <summary>
    ''' First drops empty classes from the media named medName, or from every medium when medName is
    ''' empty. Then it drops every medium without an entry. That second step is not limited to
    ''' medName, so with medName "Prints" an entry-less medium of another name is removed as well.
    ''' </summary>
    Friend Sub removeEmptyClasses(Optional medName As String = "")
        Dim media As List(Of clsMedium) = _MediumList.FindAll(Function(m As clsMedium) (medName = "") _
                OrElse (m.Name = medName))
        For Each m As clsMedium In media
            m.ClassList.RemoveAll(Function(c As clsClass) c.EntryList.Count = 0)
        Next
        _MediumList.RemoveAll(Function(m As clsMedium) Not m.hasEntry)
    End Sub
    ''' <summary>
    ''' Replaces the list with a new List holding the same reviewer objects. Later changes to
    ''' newList itself are not seen here, but changes made to the reviewers are.
    ''' </summary>
    Friend Sub setReviewerList(newList As List(Of clsReviewer))
        _ReviewerList = New List(Of clsReviewer)(newList)
    End Sub
    ''' <summary>
    ''' Rebuilds every ID counter from current data, starting from zero via resetLastIDs. Packages
    ''' come from currPackageList, judges from JudgeList (IDs through parseInt), entrants from
    ''' currEntrantList and entries class by class. Until it runs after a load or a replacement of
    ''' data, the next-ID properties can hand out numbers that already exist.
    ''' </summary>
    Friend Sub setLastIDs()
        resetLastIDs()
        For Each pkg As clsPackage In currPackageList
            If pkg.ID > _lastPackageID Then _lastPackageID = pkg.ID
        Next
        For Each jdg As clsJudge In JudgeList
            If parseInt(jdg.ID) > _lastJudgeID Then _lastJudgeID = parseInt(jdg.ID)
        Next
        For Each ent As clsEntrant In currEntrantList
            If ent.ID > _lastEntrantID Then _lastEntrantID = ent.ID
        Next
        For Each med As clsMedium In MediumList
            For Each pCls As clsClass In med.ClassList
                Dim idnos As New List(Of Short)
                For Each pEnt As clsEntry In pCls.compEntries
                    ' The class, medium and competition maxima are tracked separately. Example: in
                    ' one medium, class A with entries 1 and 2 and class B with entries 1 and 5
                    ' give class lastEntryIDs of 2 and 5 and a medium lastEntryID of 5.
                    If pEnt.ID > pCls.lastEntryID Then pCls.lastEntryID = pEnt.ID
                    If pEnt.ID > med.lastEntryID Then med.lastEntryID = pEnt.ID
                    If pEnt.ID > _lastEntryID Then _lastEntryID = pEnt.ID
                    If Not med.isPDIOnly Then
                        ' Only negative IDs can pull this below 0, and PDI-only media are skipped.
                        ' An entry with ID -3 makes the next placeholder -4.
                        If pEnt.ID < _lastPrintPlaceholderID Then _lastPrintPlaceholderID = pEnt.ID
                    End If
                    ' With optBothSetRandomID on and a medium that IsBoth, positive IDs are
                    ' collected as Short, which only holds values up to 32767.
                    If optBothSetRandomID AndAlso med.IsBoth AndAlso pEnt.ID > 0 Then idnos.Add(CShort(pEnt.ID))
                Next
                ' IDnos then receives every number from 1 to the class's entry count that no entry
                ' uses yet. Example: four entries with IDs 1, 3, 7 and -2 collect 1, 3 and 7, so
                ' IDnos gets 2 and 4.
                If optBothSetRandomID AndAlso med.IsBoth Then
                    For i As Integer = 1 To pCls.compEntries.Count
                        If Not idnos.Contains(CShort(i)) Then pCls.IDnos.Add(CShort(i))
                    Next
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Zeros all five competition counters and every medium and class lastEntryID, and gives each
    ''' class a fresh empty IDnos list. Until setLastIDs reseeds them, NextPackageID, NextEntrantID,
    ''' nextEntryID and nextJudgeID restart at 1 and nextPrintPlaceholderID at -1.
    ''' </summary>
    Friend Sub resetLastIDs()
        _lastPackageID = 0
        _lastEntrantID = 0
        _lastEntryID = 0
        _lastPrintPlaceholderID = 0
        _lastJudgeID = 0
        For Each med As clsMedium In MediumList
            med.lastEntryID = 0
            For Each cls As clsClass In med.ClassList
                cls.lastEntryID = 0
                cls.IDnos = New List(Of Short)
            Next
        Next

    End Sub
#End Region 'Common routines

End Class

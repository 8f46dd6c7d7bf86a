' Keeps the application's option settings in module-level fields and saves them to, or loads them
' from, an XML file. On import, readXMLFile parses the file and passes each element name and its
' text to setApplication_OptionsTags, which assigns the matching field. Export writes an option
' only when its value differs from a hard-coded default, so each option's default has to agree in
' its declaration, its export test and setDefaults. Option Compare Text makes every string
' comparison in the module case-insensitive, including the Select Case on tag names.
Option Compare Text
#Region "Imports statements"
#End Region

''' <summary>
''' Every field is Friend, so any code in the assembly reads and writes the options directly. The
''' module has no accessors, locking or change notification. Each initialiser sets the startup value
''' and must equal the literal the exporter compares against; if the two differ, an untouched option
''' is written on every save.
''' </summary>
Public Module modApplicationSpecific_Options

    ''' <summary>
    ''' optOrgID is imported and exported like the other strings, but setDefaults never assigns it,
    ''' so a reset leaves it at its current value.
    ''' </summary>
    Friend optOrgID As String = ""
    Friend optHomeClubName As String = ""
    Friend optClubAddress As String = ""
    Friend optClubHomeCountry As String = ""
    ''' <summary>
    ''' The exporter writes this element only when the value is not -1. On a fresh start, a file
    ''' that lacks the element therefore leaves it at -1.
    ''' </summary>
    Friend optClubDayOfWeek As Integer = -1
    ''' <summary>
    ''' The default of 7 must match the literal tested on export. Example: a value of 10 is written
    ''' as an element and read back through parseInt, while 7 is left out.
    ''' </summary>
    Friend optClubEntryLeadTime As Integer = 7
    Friend optClubQueryEmail As String = ""
    Friend optClubTimeZone As String = ""
    Friend optClubWebSite As String = ""
    ''' <summary>
    ''' The FTP user ID and password strings are written as plain element text whenever they are
    ''' non-empty. They return through the string branch of the importer with no conversion.
    ''' </summary>
    Friend optPCSentryFTPUserID As String = ""
    Friend optPCSentryFTPPassword As String = ""
    ''' <summary>
    ''' The currency symbol and code defaults are compared as text on export. Under Option Compare
    ''' Text, only a change other than case causes them to be written.
    ''' </summary>
    Friend optClubDefaultCCYsymbol As String = "£"
    ''' <summary>
    ''' Worked case: if the user stores "gbp", the export test counts it equal to "GBP" and writes
    ''' nothing. A later fresh load then gives "GBP", so a change of case alone is not kept.
    ''' </summary>
    Friend optClubDefaultCCYcode As String = "GBP"
    Friend optClubFTPAddress As String = ""
    Friend optClubFTPUserID As String = ""
    Friend optClubFTPPassword As String = ""
    ''' <summary>
    ''' A Single with a zero default. Zero is exact in binary, so the 0.0! test on export reliably
    ''' recognises the untouched value.
    ''' </summary>
    Friend optClubMaxFileSize As Single = 0.0!
    ''' <summary>
    ''' The extensions are held as one dot-prefixed string and compared as a whole. The same
    ''' extensions in a different order count as a change and are saved, but a change of case alone
    ''' does not.
    ''' </summary>
    Friend optClubValidFileTypes As String = ".jpg.tif.png"
    Friend optClubPreferredFileType As String = ".jpg"
    Friend optClubMaxScore As Integer = 20
    Friend optClubUseHalfMarks As Boolean = False
    ''' <summary>
    ''' The default sequence is kept as a six-character string, not a number, so export compares
    ''' text against "000000" and import assigns the raw value with no parsing.
    ''' </summary>
    Friend optClubDefaultSequence As String = "000000"
    ''' <summary>
    ''' The projector resolution defaults must match the 1400 and 1050 tests on export and the
    ''' values assigned in setDefaults.
    ''' </summary>
    Friend optClubProjectorResolutionX As Integer = 1400
    Friend optClubProjectorResolutionY As Integer = 1050
    ''' <summary>
    ''' The ID sequence counter defaults to zero and is saved only once it is non-zero.
    ''' </summary>
    Friend optClubIDSequence As Integer = 0

    ''' <summary>
    ''' Booleans that default to False are saved only as the literal "True" when set. The import
    ''' side turns the text back into a flag with parseTF.
    ''' </summary>
    Friend optHidePasswords As Boolean = False
    Friend optWarnIfUnpaid As Boolean = False
    ''' <summary>
    ''' The thumbnail size and caption choices are free strings compared as text against "medium"
    ''' and "Entrant". Any value other than those, ignoring case, is written out.
    ''' </summary>
    Friend optLightboxThumbsize As String = "medium"
    Friend optLightboxCaptions As String = "Entrant"

    ''' <summary>
    ''' Score sheet column flags. SeqNo and TitleDesc default to True, so export writes them only as
    ''' "False". Each of the others is written only as "True".
    ''' </summary>
    Friend optScoreSheetScoresheets As Boolean = False
    Friend optScoreSheetColumnPerClub As Boolean = False
    Friend optScoreSheetSeqNo As Boolean = True
    Friend optScoreSheetEntryID As Boolean = False
    Friend optScoreSheetRank As Boolean = False
    Friend optScoreSheetScore As Boolean = False
    Friend optScoreSheetEntrant As Boolean = False
    Friend optScoreSheetTitleDesc As Boolean = True
    Friend optScoreSheetShortClubName As Boolean = False
    Friend optScoreSheetClubName As Boolean = False
    Friend optScoreSheetImageFile As Boolean = False
    ''' <summary>
    ''' setDefaults does not assign optBothSetRandomID, so a reset leaves it unchanged even though
    ''' it is saved and loaded like its neighbours.
    ''' </summary>
    Friend optBothSetRandomID As Boolean = False
    ''' <summary>
    ''' Integer thumbnail size, exported only when it is not 100.
    ''' </summary>
    Friend optThumbSize As Integer = 100

    ''' <summary>
    ''' The first five HTML flags default to True and are exported only as "False" when they are
    ''' turned off. Every other HTML flag in this block follows the reverse pattern.
    ''' </summary>
    Friend optHTMLClubs As Boolean = True
    Friend optHTMLRank As Boolean = True
    Friend optHTMLScore As Boolean = True
    Friend optHTMLEntrant As Boolean = True
    Friend optHTMLImageTitle As Boolean = True
    Friend optHTMLClub As Boolean = False
    Friend optHTMLThumbnail As Boolean = False
    ''' <summary>
    ''' The All, Rank and Score thumbnail flags and the Top count are each stored, parsed and saved
    ''' on their own. No code in this module keeps only one of the selection flags set.
    ''' </summary>
    Friend optHTMLThumbsAll As Boolean = True
    Friend optHTMLThumbsRank As Boolean = False
    Friend optHTMLThumbsScore As Boolean = False
    ''' <summary>
    ''' The Top counts are Integers with a zero default, so only non-zero values reach the file.
    ''' </summary>
    Friend optHTMLThumbsTop As Integer = 0
    Friend optHTMLLargeImages As Boolean = False
    Friend optHTMLEntriesAll As Boolean = True
    Friend optHTMLEntriesRank As Boolean = False
    Friend optHTMLEntriesScore As Boolean = False
    Friend optHTMLEntriesTop As Integer = 0
    ''' <summary>
    ''' The three ordering flags are independent Booleans. Descending alone defaults to True, and
    ''' nothing here clears the other two when one is set.
    ''' </summary>
    Friend optHTMLSeqDescending As Boolean = True
    Friend optHTMLSeqAscending As Boolean = False
    Friend optHTMLSeqAsShown As Boolean = False

    ''' <summary>
    ''' File type and quality are plain integer codes with zero defaults, saved when they are
    ''' non-zero.
    ''' </summary>
    Friend optHTMLFiletype As Integer = 0
    Friend optHTMLQuality As Integer = 0
    Friend optHTMLFileNamePrefix As String = "IMG"
    ''' <summary>
    ''' Width and height default to 4 and 2. The exporter tests these exact literals, and
    ''' setDefaults restores them.
    ''' </summary>
    Friend optHTMLMaxWidth As Integer = 4
    Friend optHTMLMaxHeight As Integer = 2

    Friend optHTMLTLRank As Boolean = False
    Friend optHTMLTLScore As Boolean = False
    Friend optHTMLTLCopyright As Boolean = False
    Friend optHTMLTLEntrant As Boolean = False
    Friend optHTMLTLImageTitle As Boolean = False
    Friend optHTMLTLClub As Boolean = False
    Friend optHTMLOPRank As Boolean = False
    Friend optHTMLOPScore As Boolean = False
    Friend optHTMLOPCopyright As Boolean = True
    Friend optHTMLOPEntrant As Boolean = True
    Friend optHTMLOPSeqNo As Boolean = True
    Friend optHTMLISelectAll As Boolean = True
    Friend optHTMLISelectRank As Boolean = False
    Friend optHTMLISelectScore As Boolean = False
    Friend optHTMLISelectTop As Integer = 0
    Friend optHTMLISeqDescending As Boolean = True
    Friend optHTMLISeqAscending As Boolean = False
    Friend optHTMLISeqAsShown As Boolean = False
    ''' <summary>
    ''' The font family strings default to "Arial" and are compared case-insensitively, so "arial"
    ''' is treated as the default and not written.
    ''' </summary>
    Friend optHTMLFontFamily As String = "Arial"
    Friend optHTMLcssFile As String = ""
    Friend optHTMLFontSize As Integer = 10

    ''' <summary>
    ''' The three league HTML flags are Booleans. The exporter tests them against the number 0
    ''' rather than against True; see the export.
    ''' </summary>
    Friend optLeagueHTMLScore As Boolean = False
    Friend optLeagueHTMLEntrant As Boolean = False
    Friend optLeagueHTMLEntryCount As Boolean = False

    ''' <summary>
    ''' Print layout flags. Rank, Score, Entrant, ImageTitle, EntriesAll and SeqDescending default
    ''' to True; the rest default to False.
    ''' </summary>
    Friend optPrintClubs As Boolean = False
    Friend optPrintHostClub As Boolean = False
    Friend optPrintJudge As Boolean = False
    Friend optPrintDate As Boolean = False
    Friend optPrintEntryNumber As Boolean = False
    Friend optPrintID As Boolean = False
    Friend optPrintRank As Boolean = True
    Friend optPrintScore As Boolean = True
    Friend optPrintEntrant As Boolean = True
    Friend optPrintImageTitle As Boolean = True
    Friend optPrintClub As Boolean = False
    Friend optPrintEntriesAll As Boolean = True
    Friend optPrintEntriesRank As Boolean = False
    Friend optPrintEntriesScore As Boolean = False
    ''' <summary>
    ''' Unlike the integer Top counts in the HTML groups, optPrintEntriesTop is a Boolean. It is
    ''' parsed with parseTF and exported as "True", so treat it as a flag when changing this code.
    ''' </summary>
    Friend optPrintEntriesTop As Boolean = False
    Friend optPrintSeqDescending As Boolean = True
    Friend optPrintSeqAscending As Boolean = False
    Friend optPrintSeqAsShown As Boolean = False
    Friend optPrintFontFamily As String = "Arial"
    Friend optPrintFontSize As Integer = 12

    ''' <summary>
    ''' setDefaults resets only Exif and Watermark in this group. The sequence, DPI, crossfade and
    ''' maximum size values keep their current values across a reset.
    ''' </summary>
    Friend optPublishExif As Boolean = False
    Friend optPublishWatermark As Boolean = False
    Friend optPublishSeq As Integer = 0
    ''' <summary>
    ''' The DPI defaults to 96, and the element is written only for other values.
    ''' </summary>
    Friend optPublishDPI As Integer = 96
    Friend optPublishCrossfade As Boolean = False
    Friend optPublishMaxHeight As Integer = 0
    Friend optPublishMaxWidth As Integer = 0


    Friend optLeagueHostClub As Boolean = False
    Friend optLeagueEntryNumber As Boolean = False
    ''' <summary>
    ''' Both league ordering flags default to True, and each is exported as "False" on its own. No
    ''' code here enforces a relationship between them.
    ''' </summary>
    Friend optLeagueSeqDescending As Boolean = True
    Friend optLeagueSeqAscending As Boolean = True
    Friend optLeagueSeqEntrantName As Boolean = True
    Friend optLeagueEntryCount As Boolean = False
    Friend optLeagueFontFamily As String = "Arial"
    Friend optLeagueFontSize As Integer = 12

    ''' <summary>
    ''' The review intent and delivery values are strings compared as text against these two
    ''' defaults on export.
    ''' </summary>
    Friend optReviewIntent As String = "cReviewViewOnly"
    Friend optReviewDelivery As String = "cReviewToStick"
    Friend optReviewJudgeEmail As String = ""       ' name<email>
    Friend optReviewReturnEmail As String = ""       ' name<email>
    Friend optReviewMaxScore As Integer = 0
    Friend optReviewHalfMarks As Boolean = False
    Friend optReviewSingleWinner As Boolean = False

    ''' <summary>
    ''' Download scheduling: a time string, an integer interval that defaults to 1, and a unit
    ''' string that defaults to "Days". The unit is compared case-insensitively, so "days" is not
    ''' saved.
    ''' </summary>
    Friend optDownloadTime As String = ""
    Friend optDownloadInterval As Integer = 1
    Friend optDownloadIntervalUnit As String = "Days"

    Friend optAdminEmailAddress As String = ""
    ''' <summary>
    ''' The backup interval defaults to 5 and is saved only when it differs.
    ''' </summary>
    Friend optAutoBackupInterval As Integer = 5

    Friend optFTPMonitor As Boolean = False
    ''' <summary>
    ''' optClientMachines is the only option with several values. Each optClientMachines element
    ''' read appends one item, and export writes one element per item in collection order. Import
    ''' never clears it, so reading the same file twice without setDefaults in between doubles the
    ''' entries.
    ''' </summary>
    Friend optClientMachines As New Collection

    Friend optReportUseWindowEnvelopes As Boolean = True
    ''' <summary>
    ''' These Singles have fractional defaults that binary cannot hold exactly. The export tests use
    ''' Single literals for 5.2, 8.7 and 1.3 so that an untouched value still compares equal.
    ''' </summary>
    Friend optReportWindowTop As Single = 5.2
    Friend optReportWindowBottom As Single = 8.7
    Friend optReportWindowLeft As Single = 2.0
    Friend optReportUseHeadedPaper As Boolean = False
    Friend optReportMarginTop As Single = 3.0
    Friend optReportMarginBottom As Single = 1.5
    Friend optReportMarginLeft As Single = 3.0

    ''' <summary>
    ''' The label grid defaults to 5 rows and 2 columns. Both are Integers compared with those
    ''' literals on export.
    ''' </summary>
    Friend optReportLabelRows As Integer = 5
    Friend optReportLabelCols As Integer = 2
    Friend optReportLabelTop As Single = 1.3
    Friend optReportLabelLeft As Single = 0.5

    ''' <summary>
    ''' optReportClub is saved and loaded, but setDefaults leaves it out, so it survives a reset.
    ''' optReportCountry defaults to True and is exported only as "False".
    ''' </summary>
    Friend optReportClub As Boolean = False
    Friend optReportCountry As Boolean = True
    Friend optReportBannerClass As Boolean = False
    ''' <summary>
    ''' Both strings are stored and compared as a whole. Export writes them only when the full text
    ''' differs from the literal, and import assigns the text unchanged.
    ''' </summary>
    Friend optReportFNelements As String = "1,4,6,0,0"
    Friend optReportFNseps As String = "|-|-||"
    Friend optReportLogoPosition As Integer = 0

    ''' <summary>
    ''' setDefaults leaves optCatalogueNameReversed unchanged.
    ''' </summary>
    Friend optCatalogueNameReversed As Boolean = False

    Friend optHelpFontFamily As String = "Verdana, Arial, Helvetica, sans-serif"
    Friend optHelpFontSize As Integer = 10
    ''' <summary>
    ''' setDefaults resets the help font family and size but not optWMfontSize.
    ''' </summary>
    Friend optWMfontSize As Integer = 10

    ''' <summary>
    ''' The archive settings are plain strings and numbers. The single-letter action and the
    ''' file-name spec are compared as text against their literals and are not interpreted here.
    ''' </summary>
    Friend optArchiveAction As String = "C"
    Friend optArchiveCopyPath As String = ""
    Friend optArchiveSaveAs As String = "jpg"
    Friend optArchiveProjectorResolutionX As Integer = 0
    ''' <summary>
    ''' The lowercase y in this name is also used for the XML element name. Because tag matching
    ''' ignores case, a file that spells it with Y still matches.
    ''' </summary>
    Friend optArchiveProjectorResolutiony As Integer = 0
    Friend optArchiveMaxFileSize As Single = 0
    Friend optArchiveSFNspec As String = "Y T#N#"

    ''' <summary>
    ''' WebMM and member settings. optWebMMAuto and optAssignMemberNos default to True and are
    ''' exported only as "False".
    ''' </summary>
    Friend optUseWebMM As Boolean = False
    Friend optWebMMAuto As Boolean = True
    Friend optMemberWebService As String = ""
    Friend optAssignMemberNos As Boolean = True

    Friend optEmailLogo As String = ""
    Friend optEmailSignature As String = ""

    ''' <summary>
    ''' None of the options from optCircuit through optAdditonalEmails is assigned in setDefaults,
    ''' so all of them keep their current values across a reset. All of them are still saved and
    ''' loaded.
    ''' </summary>
    Friend optCircuit As Boolean = False
    Friend optCircuitAddLocation As Boolean = False
    ''' <summary>
    ''' The accept string defaults to "*" and the reject string to empty. Each is written only when
    ''' it differs, and an empty reject value is never written.
    ''' </summary>
    Friend optCircuitAccept As String = "*"
    Friend optCircuitReject As String = ""
    ''' <summary>
    ''' These PSA row numbers are Integers with defaults from 32 to 89. Each is saved only when it
    ''' departs from the literal in its export test.
    ''' </summary>
    Friend OptPSABaseRow As Integer = 32
    Friend OptPSAChairRow As Integer = 37
    Friend OptPSAContactRow As Integer = 60
    Friend OptPSAJudgesRow As Integer = 67
    Friend OptPSAResultsRow As Integer = 89
    Friend OptReportPrintTitleChanges As Boolean = True
    Friend OptWatermarkFontSize As Integer = 18
    Friend OptWaterMarkClub As Boolean = False
    Friend optAdditonalEmails As String = ""        ' name<email>

    ''' <summary>
    ''' In this email group, setDefaults resets only optEmailUseEnglish. The other flags keep their
    ''' values.
    ''' </summary>
    Friend optEmailUseEnglish As Boolean = True
    Friend optAcknowledge As Boolean = True
    Friend optEmailAckImages As Boolean = False
    Friend optEmailShowAccepted As Boolean = True
    Friend optEmailResultsImages As Boolean = False

    Friend optEmailShowRank As Boolean = True

    ''' <summary>
    ''' These two flags default to False and are absent from setDefaults. Export writes them only as
    ''' "True".
    ''' </summary>
    Friend OptProcessAllDownloads As Boolean = False
    Friend OptRankByPoints As Boolean = False

#Region "Import/Export"

    ''' <summary>
    ''' Runs the empty preImport hook, has readXMLFile parse fPath and call
    ''' setApplication_OptionsTags once per element, then runs the empty postImport hook.
    ''' setDefaults is not called first, so any option the file omits keeps its current in-memory
    ''' value rather than going back to its default. A sparse file written by the exporter
    ''' reproduces the saved state only when the fields start from their defaults.
    ''' </summary>
    Public Sub importApplicationSpecific_Options(ByVal fPath As String)
        preImport()


        ' AddressOf turns the tag handler into the callback that readXMLFile invokes. The parms
        ' argument is Nothing, and the handler never reads it. optDebug decides whether the
        ' handler traps conversion errors.
        readXMLFile(fPath, AddressOf setApplication_OptionsTags, Nothing, optDebug, False)

        postImport()
    End Sub


    ''' <summary>
    ''' Receives one element at a time from readXMLFile and assigns its text to the field with the
    ''' same name. Integer, Single and Boolean fields go through the matching parse helper, and
    ''' string fields take the text as it is. Because each call simply overwrites its field, a
    ''' scalar tag that appears twice leaves the last value. A tag that matches no Case changes
    ''' nothing and still returns True, so unknown elements are skipped silently.
    ''' </summary>
    Private Function setApplication_OptionsTags(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean) As Boolean
        ' The handler is installed only outside debug mode. There, a runtime error from a parse
        ' helper jumps to bad_tag. In debug mode the error propagates out of this function, so the
        ' failing conversion can be seen where it happens.
        If Not debug Then On Error GoTo bad_tag
        ' Option Compare Text makes these Case labels match tag names regardless of case; for
        ' example "OPTORGID" reaches the optOrgID branch. Two labels that differ only in case
        ' would leave the later one unreachable, so keep every label unique ignoring case.
        Select Case tag
            'standard applic opts
            Case "ApplicationSpecific_Options"
            ' The wrapper element that export writes reaches the empty branch just above. It is
            ' accepted without touching any field and returns True.
            Case "optOrgID"
                optOrgID = value
            Case "optHomeClubName"
                optHomeClubName = value
            Case "optClubAddress"
                optClubAddress = value
            Case "optClubHomeCountry"
                optClubHomeCountry = value
            Case "optClubDayOfWeek"
                ' Worked case: <optClubDayOfWeek>3</optClubDayOfWeek> arrives as tag
                ' "optClubDayOfWeek" with value "3". That value passes through parseInt into the
                ' Integer field. String options, by contrast, are assigned the raw text with no
                ' trimming here.
                optClubDayOfWeek = parseInt(value)
            Case "optClubEntryLeadTime"
                optClubEntryLeadTime = parseInt(value)
            Case "optClubQueryEmail"
                optClubQueryEmail = value
            Case "optClubTimeZone"
                optClubTimeZone = value
            Case "optClubWebSite"
                optClubWebSite = value
            Case "optPCSentryFTPUserID"
                optPCSentryFTPUserID = value
            Case "optPCSentryFTPPassword"
                optPCSentryFTPPassword = value
            Case "optClubDefaultCCYsymbol"
                optClubDefaultCCYsymbol = value
            Case "optClubDefaultCCYcode"
                optClubDefaultCCYcode = value
            Case "optClubFTPAddress"
                optClubFTPAddress = value
            Case "optClubFTPUserID"
                optClubFTPUserID = value
            Case "optClubFTPPassword"
                optClubFTPPassword = value
            Case "optClubMaxFileSize"
                ' Single options such as the maximum file size go through parseSng instead of
                ' parseInt, so fractional values written on export are read back as Singles.
                optClubMaxFileSize = parseSng(value)
            Case "optClubValidFileTypes"
                optClubValidFileTypes = value
            Case "optClubPreferredFileType"
                optClubPreferredFileType = value
            Case "optClubMaxScore"
                optClubMaxScore = parseInt(value)
            Case "optClubUseHalfMarks"
                ' Booleans pass through parseTF. The exporter only ever writes the literals "True"
                ' and "False", so those are the forms this code receives from its own files.
                optClubUseHalfMarks = parseTF(value)
            Case "optClubDefaultSequence"
                optClubDefaultSequence = value
            Case "optClubProjectorResolutionX"
                optClubProjectorResolutionX = parseInt(value)
            Case "optClubProjectorResolutionY"
                optClubProjectorResolutionY = parseInt(value)
            Case "optClubIDSequence"
                optClubIDSequence = parseInt(value)
            Case "optHidePasswords"
                optHidePasswords = parseTF(value)
            Case "optWarnIfUnpaid"
                optWarnIfUnpaid = parseTF(value)
            Case "optLightboxThumbsize"
                optLightboxThumbsize = value
            Case "optLightboxCaptions"
                optLightboxCaptions = value
            Case "optScoreSheetScoresheets"
                optScoreSheetScoresheets = parseTF(value)
            Case "optScoreSheetColumnPerClub"
                optScoreSheetColumnPerClub = parseTF(value)
            Case "optScoreSheetSeqNo"
                optScoreSheetSeqNo = parseTF(value)
            Case "optScoreSheetEntryID"
                optScoreSheetEntryID = parseTF(value)
            Case "optScoreSheetRank"
                optScoreSheetRank = parseTF(value)
            Case "optScoreSheetScore"
                optScoreSheetScore = parseTF(value)
            Case "optScoreSheetEntrant"
                optScoreSheetEntrant = parseTF(value)
            Case "optScoreSheetTitleDesc"
                optScoreSheetTitleDesc = parseTF(value)
            Case "optScoreSheetShortClubName"
                optScoreSheetShortClubName = parseTF(value)
            Case "optScoreSheetClubName"
                optScoreSheetClubName = parseTF(value)
            Case "optScoreSheetImageFile"
                optScoreSheetImageFile = parseTF(value)
            Case "optBothSetRandomID"
                optBothSetRandomID = parseTF(value)
            Case "optThumbSize"
                optThumbSize = parseInt(value)
            Case "optHTMLClubs"
                optHTMLClubs = parseTF(value)
            Case "optHTMLRank"
                optHTMLRank = parseTF(value)
            Case "optHTMLScore"
                optHTMLScore = parseTF(value)
            Case "optHTMLEntrant"
                optHTMLEntrant = parseTF(value)
            Case "optHTMLImageTitle"
                optHTMLImageTitle = parseTF(value)
            Case "optHTMLClub"
                optHTMLClub = parseTF(value)
            Case "optHTMLThumbnail"
                optHTMLThumbnail = parseTF(value)
            Case "optHTMLThumbsAll"
                optHTMLThumbsAll = parseTF(value)
            Case "optHTMLThumbsRank"
                optHTMLThumbsRank = parseTF(value)
            Case "optHTMLThumbsScore"
                optHTMLThumbsScore = parseTF(value)
            Case "optHTMLThumbsTop"
                optHTMLThumbsTop = parseInt(value)
            Case "optHTMLLargeImages"
                optHTMLLargeImages = parseTF(value)
            Case "optHTMLEntriesAll"
                optHTMLEntriesAll = parseTF(value)
            Case "optHTMLEntriesRank"
                optHTMLEntriesRank = parseTF(value)
            Case "optHTMLEntriesScore"
                optHTMLEntriesScore = parseTF(value)
            Case "optHTMLEntriesTop"
                optHTMLEntriesTop = parseInt(value)
            Case "optHTMLSeqDescending"
                optHTMLSeqDescending = parseTF(value)
            Case "optHTMLSeqAscending"
                optHTMLSeqAscending = parseTF(value)
            Case "optHTMLSeqAsShown"
                optHTMLSeqAsShown = parseTF(value)
            Case "optHTMLFiletype"
                optHTMLFiletype = parseInt(value)
            Case "optHTMLQuality"
                optHTMLQuality = parseInt(value)
            Case "optHTMLFileNamePrefix"
                optHTMLFileNamePrefix = value
            Case "optHTMLMaxWidth"
                optHTMLMaxWidth = parseInt(value)
            Case "optHTMLMaxHeight"
                optHTMLMaxHeight = parseInt(value)
            Case "optHTMLTLRank"
                optHTMLTLRank = parseTF(value)
            Case "optHTMLTLScore"
                optHTMLTLScore = parseTF(value)
            Case "optHTMLTLCopyright"
                optHTMLTLCopyright = parseTF(value)
            Case "optHTMLTLEntrant"
                optHTMLTLEntrant = parseTF(value)
            Case "optHTMLTLImageTitle"
                optHTMLTLImageTitle = parseTF(value)
            Case "optHTMLTLClub"
                optHTMLTLClub = parseTF(value)
            Case "optHTMLOPRank"
                optHTMLOPRank = parseTF(value)
            Case "optHTMLOPScore"
                optHTMLOPScore = parseTF(value)
            Case "optHTMLOPCopyright"
                optHTMLOPCopyright = parseTF(value)
            Case "optHTMLOPEntrant"
                optHTMLOPEntrant = parseTF(value)
            Case "optHTMLOPSeqNo"
                optHTMLOPSeqNo = parseTF(value)
            Case "optHTMLISelectAll"
                optHTMLISelectAll = parseTF(value)
            Case "optHTMLISelectRank"
                optHTMLISelectRank = parseTF(value)
            Case "optHTMLISelectScore"
                optHTMLISelectScore = parseTF(value)
            Case "optHTMLISelectTop"
                optHTMLISelectTop = parseInt(value)
            Case "optHTMLISeqDescending"
                optHTMLISeqDescending = parseTF(value)
            Case "optHTMLISeqAscending"
                optHTMLISeqAscending = parseTF(value)
            Case "optHTMLISeqAsShown"
                optHTMLISeqAsShown = parseTF(value)
            Case "optHTMLFontFamily"
                optHTMLFontFamily = value
            Case "optHTMLcssFile"
                optHTMLcssFile = value
            Case "optHTMLFontSize"
                optHTMLFontSize = parseInt(value)

            Case "optLeagueHTMLScore"
                optLeagueHTMLScore = parseTF(value)
            Case "optLeagueHTMLEntrant"
                optLeagueHTMLEntrant = parseTF(value)
            Case "optLeagueHTMLEntryCount"
                optLeagueHTMLEntryCount = parseTF(value)

            Case "optPrintClubs"
                optPrintClubs = parseTF(value)
            Case "optPrintHostClub"
                optPrintHostClub = parseTF(value)
            Case "optPrintJudge"
                optPrintJudge = parseTF(value)
            Case "optPrintDate"
                optPrintDate = parseTF(value)
            Case "optPrintEntryNumber"
                optPrintEntryNumber = parseTF(value)
            Case "optPrintID"
                optPrintID = parseTF(value)
            Case "optPrintRank"
                optPrintRank = parseTF(value)
            Case "optPrintScore"
                optPrintScore = parseTF(value)
            Case "optPrintEntrant"
                optPrintEntrant = parseTF(value)
            Case "optPrintImageTitle"
                optPrintImageTitle = parseTF(value)
            Case "optPrintClub"
                optPrintClub = parseTF(value)
            Case "optPrintEntriesAll"
                optPrintEntriesAll = parseTF(value)
            Case "optPrintEntriesRank"
                optPrintEntriesRank = parseTF(value)
            Case "optPrintEntriesScore"
                optPrintEntriesScore = parseTF(value)
            Case "optPrintEntriesTop"
                ' This is the one Top option that goes through parseTF rather than parseInt, which
                ' matches its Boolean declaration and the "True" written on export.
                optPrintEntriesTop = parseTF(value)
            Case "optPrintSeqDescending"
                optPrintSeqDescending = parseTF(value)
            Case "optPrintSeqAscending"
                optPrintSeqAscending = parseTF(value)
            Case "optPrintSeqAsShown"
                optPrintSeqAsShown = parseTF(value)
            Case "optPrintFontFamily"
                optPrintFontFamily = value
            Case "optPrintFontSize"
                optPrintFontSize = parseInt(value)

            Case "optPublishExif"
                optPublishExif = parseTF(value)
            Case "optPublishWatermark"
                optPublishWatermark = parseTF(value)
            Case "optPublishSeq"
                optPublishSeq = parseInt(value)
            Case "optPublishDPI"
                optPublishDPI = parseInt(value)
            Case "optPublishCrossfade"
                optPublishCrossfade = parseTF(value)
            Case "optPublishMaxHeight"
                optPublishMaxHeight = parseInt(value)
            Case "optPublishMaxWidth"
                optPublishMaxWidth = parseInt(value)

            Case "optLeagueHostClub"
                optLeagueHostClub = parseTF(value)
            Case "optLeagueEntryNumber"
                optLeagueEntryNumber = parseTF(value)
            Case "optLeagueSeqDescending"
                optLeagueSeqDescending = parseTF(value)
            Case "optLeagueSeqAscending"
                optLeagueSeqAscending = parseTF(value)
            Case "optLeagueSeqEntrantName"
                optLeagueSeqEntrantName = parseTF(value)
            Case "optLeagueEntryCount"
                optLeagueEntryCount = parseTF(value)
            Case "optLeagueFontFamily"
                optLeagueFontFamily = value
            Case "optLeagueFontSize"
                optLeagueFontSize = parseInt(value)

            Case "optReviewIntent"
                optReviewIntent = value
            Case "optReviewDelivery"
                optReviewDelivery = value
            Case "optReviewJudgeEmail"
                optReviewJudgeEmail = value
            Case "optReviewReturnEmail"
                optReviewReturnEmail = value
            Case "optReviewMaxScore"
                optReviewMaxScore = parseInt(value)
            Case "optReviewHalfMarks"
                optReviewHalfMarks = parseTF(value)
            Case "optReviewSingleWinner"
                optReviewSingleWinner = parseTF(value)

            Case "optDownloadTime"
                optDownloadTime = value
            Case "optDownloadInterval"
                optDownloadInterval = parseInt(value)
            Case "optDownloadIntervalUnit"
                optDownloadIntervalUnit = value

            Case "optAdminEmailAddress"
                optAdminEmailAddress = value
            Case "optAutoBackupInterval"
                optAutoBackupInterval = parseInt(value)

            Case "optFTPMonitor"
                optFTPMonitor = parseTF(value)
            Case "optClientMachines"
                ' The collection uses Add instead of assignment, so each repeated element appends
                ' another item, the counterpart of the export loop that writes one element per
                ' item. Duplicates are kept, and earlier items stay until setDefaults replaces the
                ' collection.
                optClientMachines.Add(value)

            Case "optReportUseWindowEnvelopes"
                optReportUseWindowEnvelopes = parseTF(value)
            Case "optReportWindowTop"
                optReportWindowTop = parseSng(value)
            Case "optReportWindowBottom"
                optReportWindowBottom = parseSng(value)
            Case "optReportWindowLeft"
                optReportWindowLeft = parseSng(value)
            Case "optReportUseHeadedPaper"
                optReportUseHeadedPaper = parseTF(value)
            Case "optReportMarginTop"
                optReportMarginTop = parseSng(value)
            Case "optReportMarginBottom"
                optReportMarginBottom = parseSng(value)
            Case "optReportMarginLeft"
                optReportMarginLeft = parseSng(value)

            Case "optReportLabelRows"
                optReportLabelRows = parseInt(value)
            Case "optReportLabelCols"
                optReportLabelCols = parseInt(value)
            Case "optReportLabelTop"
                optReportLabelTop = parseSng(value)
            Case "optReportLabelLeft"
                optReportLabelLeft = parseSng(value)

            Case "optReportClub"
                optReportClub = parseTF(value)
            Case "optReportCountry"
                optReportCountry = parseTF(value)
            Case "optReportBannerClass"
                optReportBannerClass = parseTF(value)
            Case "optReportFNelements"
                optReportFNelements = value
            Case "optReportFNseps"
                optReportFNseps = value
            Case "optReportLogoPosition"
                optReportLogoPosition = parseInt(value)

            Case "optCatalogueNameReversed"
                optCatalogueNameReversed = parseTF(value)

            Case "optHelpFontFamily"
                optHelpFontFamily = value
            Case "optHelpFontSize"
                optHelpFontSize = parseInt(value)
            Case "optWMfontSize"
                optWMfontSize = parseInt(value)

            Case "optArchiveAction"
                optArchiveAction = value
            Case "optArchiveCopyPath"
                optArchiveCopyPath = value
            Case "optArchiveSaveAs"
                optArchiveSaveAs = value
            Case "optArchiveProjectorResolutionX"
                optArchiveProjectorResolutionX = parseInt(value)
            Case "optArchiveProjectorResolutiony"
                optArchiveProjectorResolutiony = parseInt(value)
            Case "optArchiveMaxFileSize"
                optArchiveMaxFileSize = parseSng(value)
            Case "optArchiveSFNspec"
                optArchiveSFNspec = value

            Case "optUseWebMM"
                optUseWebMM = parseTF(value)
            Case "optWebMMAuto"
                optWebMMAuto = parseTF(value)
            Case "optMemberWebService"
                optMemberWebService = value
            Case "optAssignMemberNos"
                optAssignMemberNos = parseTF(value)

            Case "optEmailLogo"
                optEmailLogo = value
            Case "optEmailSignature"
                optEmailSignature = value

            Case "optCircuit"
                optCircuit = parseTF(value)
            Case "optCircuitAddLocation"
                optCircuitAddLocation = parseTF(value)
            Case "optCircuitAccept"
                optCircuitAccept = value
            Case "optCircuitReject"
                optCircuitReject = value
            ' These labels begin with a capital O, as do their field and element names. Tag
            ' matching ignores case, so files that spell them with a lowercase o match as well.
            Case "OptPSABaseRow"
                OptPSABaseRow = parseInt(value)
            Case "OptPSAChairRow"
                OptPSAChairRow = parseInt(value)
            Case "OptPSAContactRow"
                OptPSAContactRow = parseInt(value)
            Case "OptPSAJudgesRow"
                OptPSAJudgesRow = parseInt(value)
            Case "OptPSAResultsRow"
                OptPSAResultsRow = parseInt(value)
            Case "OptReportPrintTitleChanges"
                OptReportPrintTitleChanges = parseTF(value)
            Case "OptWatermarkFontSize"
                OptWatermarkFontSize = parseInt(value)
            Case "OptWaterMarkClub"
                OptWaterMarkClub = parseTF(value)
            Case "optAdditonalEmails"
                optAdditonalEmails = value

            Case "optEmailUseEnglish"
                optEmailUseEnglish = parseTF(value)
            Case "optAcknowledge"
                optAcknowledge = parseTF(value)
            Case "optEmailAckImages"
                optEmailAckImages = parseTF(value)
            Case "optEmailShowAccepted"
                optEmailShowAccepted = parseTF(value)
            Case "optEmailResultsImages"
                optEmailResultsImages = parseTF(value)
            Case "optEmailShowRank"
                optEmailShowRank = parseTF(value)

            Case "OptProcessAllDownloads"
                OptProcessAllDownloads = parseTF(value)
            Case "OptRankByPoints"
                OptRankByPoints = parseTF(value)

        End Select

        ' Every tag reaches this point when no error occurs, whether the tag was recognised or
        ' not. The explicit Return stops execution from falling into the bad_tag code below.
        Return True

bad_tag:
        ' The On Error jump is the only way in. The callback then gives back whatever
        ' badXMLTagMessage reports for the tag that failed, and readXMLFile receives that as the
        ' outcome for this element.
        Return badXMLTagMessage(tag)
    End Function

    ''' <summary>
    ''' Writes one ApplicationSpecific_Options element to fPath that holds only options whose value
    ''' differs from the literal in its test. Worked case: immediately after startup with nothing
    ''' changed, the file holds just the empty wrapper and any client machines. Reading it back into
    ''' a fresh process gives the same state, because every omitted option already sits at its
    ''' declared default.
    ''' </summary>
    Public Sub exportApplicationSpecific_Options(ByVal fPath As String)
        ' Collection enumeration yields Object items, so the loop variable for the client machines
        ' is declared as Object.
        Dim x As Object
        preExport()


        Dim xmlOut As New clsXMLwriter(fPath, False)


        ' This root name must match the empty Case in the tag handler so that re-import accepts
        ' the wrapper.
        xmlOut.WriteStartElement("ApplicationSpecific_Options")

        ' Strings are tested against "", so an empty value is never written. A file therefore
        ' cannot set a string back to empty; importing leaves that string at whatever it already
        ' holds.
        If optOrgID <> "" Then xmlOut.WriteElementString("optOrgID", optOrgID)
        If optHomeClubName <> "" Then xmlOut.WriteElementString("optHomeClubName", optHomeClubName)
        If optClubAddress <> "" Then xmlOut.WriteElementString("optClubAddress", optClubAddress)
        If optClubHomeCountry <> "" Then xmlOut.WriteElementString("optClubHomeCountry", optClubHomeCountry)
        ' Numeric tests compare with the same literal used in the declaration. Example:
        ' optClubEntryLeadTime at 7 is skipped, while 10 produces an element with that value.
        If optClubDayOfWeek <> -1 Then xmlOut.WriteElementString("optClubDayOfWeek", optClubDayOfWeek)
        If optClubEntryLeadTime <> 7 Then xmlOut.WriteElementString("optClubEntryLeadTime", optClubEntryLeadTime)
        If optClubQueryEmail <> "" Then xmlOut.WriteElementString("optClubQueryEmail", optClubQueryEmail)
        If optClubTimeZone <> "" Then xmlOut.WriteElementString("optClubTimeZone", optClubTimeZone)
        If optClubWebSite <> "" Then xmlOut.WriteElementString("optClubWebSite", optClubWebSite)
        If optPCSentryFTPUserID <> "" Then xmlOut.WriteElementString("optPCSentryFTPUserID", optPCSentryFTPUserID)
        If optPCSentryFTPPassword <> "" Then xmlOut.WriteElementString("optPCSentryFTPPassword", optPCSentryFTPPassword)
        If optClubDefaultCCYsymbol <> "£" Then xmlOut.WriteElementString("optClubDefaultCCYsymbol", optClubDefaultCCYsymbol)
        If optClubDefaultCCYcode <> "GBP" Then xmlOut.WriteElementString("optClubDefaultCCYcode", optClubDefaultCCYcode)
        If optClubFTPAddress <> "" Then xmlOut.WriteElementString("optClubFTPAddress", optClubFTPAddress)
        If optClubFTPUserID <> "" Then xmlOut.WriteElementString("optClubFTPUserID", optClubFTPUserID)
        If optClubFTPPassword <> "" Then xmlOut.WriteElementString("optClubFTPPassword", optClubFTPPassword)
        If optClubMaxFileSize <> 0.0! Then xmlOut.WriteElementString("optClubMaxFileSize", optClubMaxFileSize)
        If optClubValidFileTypes <> ".jpg.tif.png" Then xmlOut.WriteElementString("optClubValidFileTypes", optClubValidFileTypes)
        If optClubPreferredFileType <> ".jpg" Then xmlOut.WriteElementString("optClubPreferredFileType", optClubPreferredFileType)
        If optClubMaxScore <> 20 Then xmlOut.WriteElementString("optClubMaxScore", optClubMaxScore)
        ' For a flag that defaults to False, only "True" is ever written. A missing element means
        ' the default False when reading into a fresh state.
        If optClubUseHalfMarks = True Then xmlOut.WriteElementString("optClubUseHalfMarks", "True")
        If optClubDefaultSequence <> "000000" Then xmlOut.WriteElementString("optClubDefaultSequence", optClubDefaultSequence)
        If optClubProjectorResolutionX <> 1400 Then xmlOut.WriteElementString("optClubProjectorResolutionX", optClubProjectorResolutionX)
        If optClubProjectorResolutionY <> 1050 Then xmlOut.WriteElementString("optClubProjectorResolutionY", optClubProjectorResolutionY)
        If optClubIDSequence <> 0 Then xmlOut.WriteElementString("optClubIDSequence", optClubIDSequence)

        If optHidePasswords = True Then xmlOut.WriteElementString("optHidePasswords", "True")
        If optWarnIfUnpaid = True Then xmlOut.WriteElementString("optWarnIfUnpaid", "True")
        If optLightboxThumbsize <> "medium" Then xmlOut.WriteElementString("optLightboxThumbsize", optLightboxThumbsize)
        If optLightboxCaptions <> "Entrant" Then xmlOut.WriteElementString("optLightboxCaptions", optLightboxCaptions)

        If optScoreSheetScoresheets = True Then xmlOut.WriteElementString("optScoreSheetScoresheets", "True")
        If optScoreSheetColumnPerClub = True Then xmlOut.WriteElementString("optScoreSheetColumnPerClub", "True")
        ' SeqNo defaults to True, so the element appears only when the flag is off, and it is
        ' written as "False".
        If optScoreSheetSeqNo = False Then xmlOut.WriteElementString("optScoreSheetSeqNo", "False")
        If optScoreSheetEntryID = True Then xmlOut.WriteElementString("optScoreSheetEntryID", "True")
        If optScoreSheetRank = True Then xmlOut.WriteElementString("optScoreSheetRank", "True")
        If optScoreSheetScore = True Then xmlOut.WriteElementString("optScoreSheetScore", "True")
        If optScoreSheetEntrant = True Then xmlOut.WriteElementString("optScoreSheetEntrant", "True")
        If optScoreSheetTitleDesc = False Then xmlOut.WriteElementString("optScoreSheetTitleDesc", "False")
        If optScoreSheetShortClubName = True Then xmlOut.WriteElementString("optScoreSheetShortClubName", "True")
        If optScoreSheetClubName = True Then xmlOut.WriteElementString("optScoreSheetClubName", "True")
        If optScoreSheetImageFile = True Then xmlOut.WriteElementString("optScoreSheetImageFile", "True")
        If optBothSetRandomID = True Then xmlOut.WriteElementString("optBothSetRandomID", "True")
        If optThumbSize <> 100 Then xmlOut.WriteElementString("optThumbSize", optThumbSize)

        If optHTMLClubs = False Then xmlOut.WriteElementString("optHTMLClubs", "False")
        If optHTMLRank = False Then xmlOut.WriteElementString("optHTMLRank", "False")
        If optHTMLScore = False Then xmlOut.WriteElementString("optHTMLScore", "False")
        If optHTMLEntrant = False Then xmlOut.WriteElementString("optHTMLEntrant", "False")
        If optHTMLImageTitle = False Then xmlOut.WriteElementString("optHTMLImageTitle", "False")
        If optHTMLClub = True Then xmlOut.WriteElementString("optHTMLClub", "True")
        If optHTMLThumbnail = True Then xmlOut.WriteElementString("optHTMLThumbnail", "True")
        If optHTMLThumbsAll = False Then xmlOut.WriteElementString("optHTMLThumbsAll", "False")
        If optHTMLThumbsRank = True Then xmlOut.WriteElementString("optHTMLThumbsRank", "True")
        If optHTMLThumbsScore = True Then xmlOut.WriteElementString("optHTMLThumbsScore", "True")
        If optHTMLThumbsTop <> 0 Then xmlOut.WriteElementString("optHTMLThumbsTop", optHTMLThumbsTop)
        If optHTMLLargeImages = True Then xmlOut.WriteElementString("optHTMLLargeImages", "True")
        If optHTMLEntriesAll = False Then xmlOut.WriteElementString("optHTMLEntriesAll", "False")
        If optHTMLEntriesRank = True Then xmlOut.WriteElementString("optHTMLEntriesRank", "True")
        If optHTMLEntriesScore = True Then xmlOut.WriteElementString("optHTMLEntriesScore", "True")
        If optHTMLEntriesTop <> 0 Then xmlOut.WriteElementString("optHTMLEntriesTop", optHTMLEntriesTop)
        If optHTMLSeqDescending = False Then xmlOut.WriteElementString("optHTMLSeqDescending", "False")
        If optHTMLSeqAscending = True Then xmlOut.WriteElementString("optHTMLSeqAscending", "True")
        If optHTMLSeqAsShown = True Then xmlOut.WriteElementString("optHTMLSeqAsShown", "True")
        If optHTMLFiletype <> 0 Then xmlOut.WriteElementString("optHTMLFiletype", optHTMLFiletype)
        If optHTMLQuality <> 0 Then xmlOut.WriteElementString("optHTMLQuality", optHTMLQuality)
        If optHTMLFileNamePrefix <> "IMG" Then xmlOut.WriteElementString("optHTMLFileNamePrefix", optHTMLFileNamePrefix)
        If optHTMLMaxWidth <> 4 Then xmlOut.WriteElementString("optHTMLMaxWidth", optHTMLMaxWidth)
        If optHTMLMaxHeight <> 2 Then xmlOut.WriteElementString("optHTMLMaxHeight", optHTMLMaxHeight)
        If optHTMLTLRank = True Then xmlOut.WriteElementString("optHTMLTLRank", "True")
        If optHTMLTLScore = True Then xmlOut.WriteElementString("optHTMLTLScore", "True")
        If optHTMLTLCopyright = True Then xmlOut.WriteElementString("optHTMLTLCopyright", "True")
        If optHTMLTLEntrant = True Then xmlOut.WriteElementString("optHTMLTLEntrant", "True")
        If optHTMLTLImageTitle = True Then xmlOut.WriteElementString("optHTMLTLImageTitle", "True")
        If optHTMLTLClub = True Then xmlOut.WriteElementString("optHTMLTLClub", "True")
        If optHTMLOPRank = True Then xmlOut.WriteElementString("optHTMLOPRank", "True")
        If optHTMLOPScore = True Then xmlOut.WriteElementString("optHTMLOPScore", "True")
        If optHTMLOPCopyright = False Then xmlOut.WriteElementString("optHTMLOPCopyright", "False")
        If optHTMLOPEntrant = False Then xmlOut.WriteElementString("optHTMLOPEntrant", "False")
        If optHTMLOPSeqNo = False Then xmlOut.WriteElementString("optHTMLOPSeqNo", "False")
        If optHTMLISelectAll = False Then xmlOut.WriteElementString("optHTMLISelectAll", "False")
        If optHTMLISelectRank = True Then xmlOut.WriteElementString("optHTMLISelectRank", "True")
        If optHTMLISelectScore = True Then xmlOut.WriteElementString("optHTMLISelectScore", "True")
        If optHTMLISelectTop <> 0 Then xmlOut.WriteElementString("optHTMLISelectTop", optHTMLISelectTop)
        If optHTMLISeqDescending = False Then xmlOut.WriteElementString("optHTMLISeqDescending", "False")
        If optHTMLISeqAscending = True Then xmlOut.WriteElementString("optHTMLISeqAscending", "True")
        If optHTMLISeqAsShown = True Then xmlOut.WriteElementString("optHTMLISeqAsShown", "True")
        If optHTMLFontFamily <> "Arial" Then xmlOut.WriteElementString("optHTMLFontFamily", optHTMLFontFamily)
        If optHTMLcssFile <> "" Then xmlOut.WriteElementString("optHTMLcssFile", optHTMLcssFile)
        If optHTMLFontSize <> 10 Then xmlOut.WriteElementString("optHTMLFontSize", optHTMLFontSize)


        ' These Booleans are compared with the number 0. VB converts True to -1 and False to 0, so
        ' <> 0 is the same as being True, and the element is written as "True".
        If optLeagueHTMLScore <> 0 Then xmlOut.WriteElementString("optLeagueHTMLScore", "True")
        If optLeagueHTMLEntrant <> 0 Then xmlOut.WriteElementString("optLeagueHTMLEntrant", "True")
        If optLeagueHTMLEntryCount <> 0 Then xmlOut.WriteElementString("optLeagueHTMLEntryCount", "True")

        If optPrintClubs = True Then xmlOut.WriteElementString("optPrintClubs", "True")
        If optPrintHostClub = True Then xmlOut.WriteElementString("optPrintHostClub", "True")
        If optPrintJudge = True Then xmlOut.WriteElementString("optPrintJudge", "True")
        If optPrintDate = True Then xmlOut.WriteElementString("optPrintDate", "True")
        If optPrintEntryNumber = True Then xmlOut.WriteElementString("optPrintEntryNumber", "True")
        If optPrintID = True Then xmlOut.WriteElementString("optPrintID", "True")
        If optPrintRank = False Then xmlOut.WriteElementString("optPrintRank", "False")
        If optPrintScore = False Then xmlOut.WriteElementString("optPrintScore", "False")
        If optPrintEntrant = False Then xmlOut.WriteElementString("optPrintEntrant", "False")
        If optPrintImageTitle = False Then xmlOut.WriteElementString("optPrintImageTitle", "False")
        If optPrintClub = True Then xmlOut.WriteElementString("optPrintClub", "True")
        If optPrintEntriesAll = False Then xmlOut.WriteElementString("optPrintEntriesAll", "False")
        If optPrintEntriesRank = True Then xmlOut.WriteElementString("optPrintEntriesRank", "True")
        If optPrintEntriesScore = True Then xmlOut.WriteElementString("optPrintEntriesScore", "True")
        ' This flag is a Boolean, so it is written as "True" rather than as a count like the
        ' integer HTML Top options.
        If optPrintEntriesTop = True Then xmlOut.WriteElementString("optPrintEntriesTop", "True")
        If optPrintSeqDescending = False Then xmlOut.WriteElementString("optPrintSeqDescending", "False")
        If optPrintSeqAscending = True Then xmlOut.WriteElementString("optPrintSeqAscending", "True")
        If optPrintSeqAsShown = True Then xmlOut.WriteElementString("optPrintSeqAsShown", "True")
        If optPrintFontFamily <> "Arial" Then xmlOut.WriteElementString("optPrintFontFamily", optPrintFontFamily)
        If optPrintFontSize <> 12 Then xmlOut.WriteElementString("optPrintFontSize", optPrintFontSize)

        If optPublishExif = True Then xmlOut.WriteElementString("optPublishExif", "True")
        If optPublishWatermark = True Then xmlOut.WriteElementString("optPublishWatermark", "True")
        If optPublishSeq <> 0 Then xmlOut.WriteElementString("optPublishSeq", optPublishSeq)
        If optPublishDPI <> 96 Then xmlOut.WriteElementString("optPublishDPI", optPublishDPI)
        If optPublishCrossfade = True Then xmlOut.WriteElementString("optPublishCrossfade", "True")
        If optPublishMaxHeight <> 0 Then xmlOut.WriteElementString("optPublishMaxHeight", optPublishMaxHeight)
        If optPublishMaxWidth <> 0 Then xmlOut.WriteElementString("optPublishMaxWidth", optPublishMaxWidth)

        If optLeagueHostClub = True Then xmlOut.WriteElementString("optLeagueHostClub", "True")
        If optLeagueEntryNumber = True Then xmlOut.WriteElementString("optLeagueEntryNumber", "True")
        If optLeagueSeqDescending = False Then xmlOut.WriteElementString("optLeagueSeqDescending", "False")
        If optLeagueSeqAscending = False Then xmlOut.WriteElementString("optLeagueSeqAscending", "False")
        If optLeagueSeqEntrantName = False Then xmlOut.WriteElementString("optLeagueSeqEntrantName", "False")
        If optLeagueEntryCount = True Then xmlOut.WriteElementString("optLeagueEntryCount", "True")
        If optLeagueFontFamily <> "Arial" Then xmlOut.WriteElementString("optLeagueFontFamily", optLeagueFontFamily)
        If optLeagueFontSize <> 12 Then xmlOut.WriteElementString("optLeagueFontSize", optLeagueFontSize)


        If optReviewIntent <> "cReviewViewOnly" Then xmlOut.WriteElementString("optReviewIntent", optReviewIntent)
        If optReviewDelivery <> "cReviewToStick" Then xmlOut.WriteElementString("optReviewDelivery", optReviewDelivery)
        If optReviewJudgeEmail <> "" Then xmlOut.WriteElementString("optReviewJudgeEmail", optReviewJudgeEmail)
        If optReviewReturnEmail <> "" Then xmlOut.WriteElementString("optReviewReturnEmail", optReviewReturnEmail)
        If optReviewMaxScore <> 0 Then xmlOut.WriteElementString("optReviewMaxScore", optReviewMaxScore)
        If optReviewHalfMarks = True Then xmlOut.WriteElementString("optReviewHalfMarks", "True")
        If optReviewSingleWinner = True Then xmlOut.WriteElementString("optReviewSingleWinner", "True")

        If optDownloadTime <> "" Then xmlOut.WriteElementString("optDownloadTime", optDownloadTime)
        If optDownloadInterval <> 1 Then xmlOut.WriteElementString("optDownloadInterval", optDownloadInterval)
        If optDownloadIntervalUnit <> "Days" Then xmlOut.WriteElementString("optDownloadIntervalUnit", optDownloadIntervalUnit)

        If optAdminEmailAddress <> "" Then xmlOut.WriteElementString("optAdminEmailAddress", optAdminEmailAddress)
        If optAutoBackupInterval <> 5 Then xmlOut.WriteElementString("optAutoBackupInterval", optAutoBackupInterval)

        If optFTPMonitor = True Then xmlOut.WriteElementString("optFTPMonitor", "True")
        ' Each client machine becomes its own optClientMachines element, in collection order. The
        ' importer's Add rebuilds the list in the same order.
        For Each x In optClientMachines
            xmlOut.WriteElementString("optClientMachines", x)
        Next

        If optReportUseWindowEnvelopes = False Then xmlOut.WriteElementString("optReportUseWindowEnvelopes", "False")
        ' The ! suffix makes 5.2 a Single literal. The field holds the nearest Single to 5.2;
        ' widened to Double that is about 5.19999981, which is not equal to the Double 5.2.
        ' Without the suffix the default would be written on every save.
        If optReportWindowTop <> 5.2! Then xmlOut.WriteElementString("optReportWindowTop", optReportWindowTop)
        If optReportWindowBottom <> 8.7! Then xmlOut.WriteElementString("optReportWindowBottom", optReportWindowBottom)
        If optReportWindowLeft <> 2.0! Then xmlOut.WriteElementString("optReportWindowLeft", optReportWindowLeft)
        If optReportUseHeadedPaper = True Then xmlOut.WriteElementString("optReportUseHeadedPaper", "True")
        ' The values 3.0, 1.5 and 0.5 are exact in binary. Comparing the Single fields with these
        ' Double literals still holds for the defaults, so no suffix is needed here.
        If optReportMarginTop <> 3.0 Then xmlOut.WriteElementString("optReportMarginTop", optReportMarginTop)
        If optReportMarginBottom <> 1.5 Then xmlOut.WriteElementString("optReportMarginBottom", optReportMarginBottom)
        If optReportMarginLeft <> 3.0 Then xmlOut.WriteElementString("optReportMarginLeft", optReportMarginLeft)

        If optReportLabelRows <> 5 Then xmlOut.WriteElementString("optReportLabelRows", optReportLabelRows)
        If optReportLabelCols <> 2 Then xmlOut.WriteElementString("optReportLabelCols", optReportLabelCols)
        ' The suffix on 1.3 matters for the same reason as the window offsets: 1.3 has no exact
        ' binary form.
        If optReportLabelTop <> 1.3! Then xmlOut.WriteElementString("optReportLabelTop", optReportLabelTop)
        If optReportLabelLeft <> 0.5 Then xmlOut.WriteElementString("optReportLabelLeft", optReportLabelLeft)


        If optReportClub = True Then xmlOut.WriteElementString("optReportClub", "True")
        If optReportCountry = False Then xmlOut.WriteElementString("optReportCountry", "False")
        If optReportBannerClass = True Then xmlOut.WriteElementString("optReportBannerClass", "True")
        ' The whole string is compared. Any change to an element or a separator, other than case,
        ' makes the export write the full string.
        If optReportFNelements <> "1,4,6,0,0" Then xmlOut.WriteElementString("optReportFNelements", optReportFNelements)
        If optReportFNseps <> "|-|-||" Then xmlOut.WriteElementString("optReportFNseps", optReportFNseps)
        If optReportLogoPosition <> 0 Then xmlOut.WriteElementString("optReportLogoPosition", optReportLogoPosition)

        If optCatalogueNameReversed = True Then xmlOut.WriteElementString("optCatalogueNameReversed", "True")

        ' The help font family is a long comma-separated string compared as a whole against its
        ' default.
        If optHelpFontFamily <> "Verdana, Arial, Helvetica, sans-serif" Then xmlOut.WriteElementString("optHelpFontFamily", optHelpFontFamily)
        If optHelpFontSize <> 10 Then xmlOut.WriteElementString("optHelpFontSize", optHelpFontSize)
        If optWMfontSize <> 10 Then xmlOut.WriteElementString("optWMfontSize", optWMfontSize)


        If optArchiveAction <> "C" Then xmlOut.WriteElementString("optArchiveAction", optArchiveAction)
        If optArchiveCopyPath <> "" Then xmlOut.WriteElementString("optArchiveCopyPath", optArchiveCopyPath)
        If optArchiveSaveAs <> "jpg" Then xmlOut.WriteElementString("optArchiveSaveAs", optArchiveSaveAs)
        If optArchiveProjectorResolutionX <> 0 Then xmlOut.WriteElementString("optArchiveProjectorResolutionX", optArchiveProjectorResolutionX)
        ' The element name keeps the lowercase y of the field so that it matches the Case label in
        ' the importer exactly.
        If optArchiveProjectorResolutiony <> 0 Then xmlOut.WriteElementString("optArchiveProjectorResolutiony", optArchiveProjectorResolutiony)
        If optArchiveMaxFileSize <> 0.0! Then xmlOut.WriteElementString("optArchiveMaxFileSize", optArchiveMaxFileSize)
        If optArchiveSFNspec <> "Y T#N#" Then xmlOut.WriteElementString("optArchiveSFNspec", optArchiveSFNspec)

        If optUseWebMM = True Then xmlOut.WriteElementString("optUseWebMM", "True")
        If optWebMMAuto = False Then xmlOut.WriteElementString("optWebMMAuto", "False")
        If optMemberWebService <> "" Then xmlOut.WriteElementString("optMemberWebService", optMemberWebService)
        If optAssignMemberNos = False Then xmlOut.WriteElementString("optAssignMemberNos", "False")

        If optEmailLogo <> "" Then xmlOut.WriteElementString("optEmailLogo", optEmailLogo)
        If optEmailSignature <> "" Then xmlOut.WriteElementString("optEmailSignature", optEmailSignature)

        If optCircuit = True Then xmlOut.WriteElementString("optCircuit", "True")
        If optCircuitAddLocation = True Then xmlOut.WriteElementString("optCircuitAddLocation", "True")
        If optCircuitAccept <> "*" Then xmlOut.WriteElementString("optCircuitAccept", optCircuitAccept)
        If optCircuitReject <> "" Then xmlOut.WriteElementString("optCircuitReject", optCircuitReject)
        ' Each PSA row number is written only when it differs from its literal. These literals
        ' must stay in step with the declarations, because setDefaults does not restore them.
        If OptPSABaseRow <> 32 Then xmlOut.WriteElementString("OptPSABaseRow", OptPSABaseRow)
        If OptPSAChairRow <> 37 Then xmlOut.WriteElementString("OptPSAChairRow", OptPSAChairRow)
        If OptPSAContactRow <> 60 Then xmlOut.WriteElementString("OptPSAContactRow", OptPSAContactRow)
        If OptPSAJudgesRow <> 67 Then xmlOut.WriteElementString("OptPSAJudgesRow", OptPSAJudgesRow)
        If OptPSAResultsRow <> 89 Then xmlOut.WriteElementString("OptPSAResultsRow", OptPSAResultsRow)
        If OptReportPrintTitleChanges = False Then xmlOut.WriteElementString("OptReportPrintTitleChanges", "False")
        If OptWatermarkFontSize <> 18 Then xmlOut.WriteElementString("OptWatermarkFontSize", OptWatermarkFontSize)
        If OptWaterMarkClub = True Then xmlOut.WriteElementString("OptWaterMarkClub", "True")
        If optAdditonalEmails <> "" Then xmlOut.WriteElementString("optAdditonalEmails", optAdditonalEmails)

        If optEmailUseEnglish = False Then xmlOut.WriteElementString("optEmailUseEnglish", "False")
        If optAcknowledge = False Then xmlOut.WriteElementString("optAcknowledge", "False")
        If optEmailAckImages = True Then xmlOut.WriteElementString("optEmailAckImages", "True")
        If optEmailShowAccepted = False Then xmlOut.WriteElementString("optEmailShowAccepted", "False")
        If optEmailResultsImages = True Then xmlOut.WriteElementString("optEmailResultsImages", "True")
        If optEmailShowRank = False Then xmlOut.WriteElementString("optEmailShowRank", "False")

        If OptProcessAllDownloads = True Then xmlOut.WriteElementString("OptProcessAllDownloads", "True")

        If OptRankByPoints = True Then xmlOut.WriteElementString("OptRankByPoints", "True")

        ' WriteEndElement closes the wrapper opened at the start, and WriteEndDocument ends the
        ' output. After that the writer variable is released.
        xmlOut.WriteEndElement()
        xmlOut.WriteEndDocument()
        xmlOut = Nothing

        postExport()
    End Sub

    ''' <summary>
    ''' This hook is empty. Anything added here runs before readXMLFile assigns the first field from
    ''' the file.
    ''' </summary>
    Private Sub preImport()


    End Sub

    ''' <summary>
    ''' This hook is empty. It runs after every element has been applied, so code placed here sees
    ''' the fully imported values.
    ''' </summary>
    Private Sub postImport()


    End Sub

    ''' <summary>
    ''' This hook is empty. It runs before the XML writer for the export is created.
    ''' </summary>
    Private Sub preExport()

    End Sub

    ''' <summary>
    ''' This hook is empty. It runs after the document has been finished and the writer released.
    ''' </summary>
    Private Sub postExport()

    End Sub
#End Region

    ''' <summary>
    ''' Puts most options back to their declared defaults, which lets a following import of a sparse
    ''' file rebuild the saved state. It does not assign optOrgID, optBothSetRandomID, the publish
    ''' sequence, DPI, crossfade and size options, optReportClub, optCatalogueNameReversed,
    ''' optWMfontSize, the circuit, PSA and watermark options, optAdditonalEmails, the email flags
    ''' other than optEmailUseEnglish, OptProcessAllDownloads or OptRankByPoints. Those keep
    ''' whatever values they currently hold.
    ''' </summary>
    Friend Sub setDefaults()

        optHomeClubName = ""
        optClubAddress = ""
        optClubHomeCountry = ""
        optClubDayOfWeek = -1
        optClubEntryLeadTime = 7
        optClubQueryEmail = ""
        optClubTimeZone = ""
        optClubWebSite = ""
        optPCSentryFTPUserID = ""
        optPCSentryFTPPassword = ""
        optClubDefaultCCYsymbol = "£"
        optClubDefaultCCYcode = "GBP"
        optClubFTPAddress = ""
        optClubFTPUserID = ""
        optClubFTPPassword = ""
        optClubMaxFileSize = 0.0!
        optClubValidFileTypes = ".jpg.tif.png"
        optClubPreferredFileType = ".jpg"
        optClubMaxScore = 20
        optClubUseHalfMarks = False
        optClubDefaultSequence = "000000"
        optClubProjectorResolutionX = 1400
        optClubProjectorResolutionY = 1050
        optClubIDSequence = 0

        optHidePasswords = False
        optWarnIfUnpaid = False
        optLightboxThumbsize = "medium"
        optLightboxCaptions = "Entrant"

        ' These score sheet values mirror the declarations. SeqNo and TitleDesc go back to True,
        ' and the others go back to False.
        optScoreSheetScoresheets = False
        optScoreSheetColumnPerClub = False
        optScoreSheetSeqNo = True
        optScoreSheetEntryID = False
        optScoreSheetRank = False
        optScoreSheetScore = False
        optScoreSheetEntrant = False
        optScoreSheetTitleDesc = True
        optScoreSheetShortClubName = False
        optScoreSheetClubName = False
        optScoreSheetImageFile = False
        optThumbSize = 100

        optHTMLClubs = True
        optHTMLRank = True
        optHTMLScore = True
        optHTMLEntrant = True
        optHTMLImageTitle = True
        optHTMLClub = False
        optHTMLThumbnail = False
        optHTMLThumbsAll = True
        optHTMLThumbsRank = False
        optHTMLThumbsScore = False
        optHTMLThumbsTop = 0
        optHTMLLargeImages = False
        optHTMLEntriesAll = True
        optHTMLEntriesRank = False
        optHTMLEntriesScore = False
        optHTMLEntriesTop = 0
        optHTMLSeqDescending = True
        optHTMLSeqAscending = False
        optHTMLSeqAsShown = False
        optHTMLFiletype = 0
        optHTMLQuality = 0
        optHTMLFileNamePrefix = "IMG"
        optHTMLMaxWidth = 4
        optHTMLMaxHeight = 2

        optHTMLTLRank = False
        optHTMLTLScore = False
        optHTMLTLCopyright = False
        optHTMLTLEntrant = False
        optHTMLTLImageTitle = False
        optHTMLTLClub = False
        optHTMLOPRank = False
        optHTMLOPScore = False
        optHTMLOPCopyright = True
        optHTMLOPEntrant = True
        optHTMLOPSeqNo = True
        optHTMLISelectAll = True
        optHTMLISelectRank = False
        optHTMLISelectScore = False
        optHTMLISelectTop = 0
        optHTMLISeqDescending = True
        optHTMLISeqAscending = False
        optHTMLISeqAsShown = False
        optHTMLFontFamily = "Arial"
        optHTMLcssFile = ""
        optHTMLFontSize = 10

        optLeagueHTMLScore = False
        optLeagueHTMLEntrant = False
        optLeagueHTMLEntryCount = False


        optPrintClubs = False
        optPrintHostClub = False
        optPrintJudge = False
        optPrintDate = False
        optPrintEntryNumber = False
        optPrintID = False
        optPrintRank = True
        optPrintScore = True
        optPrintEntrant = True
        optPrintImageTitle = True
        optPrintClub = False
        optPrintEntriesAll = True
        optPrintEntriesRank = False
        optPrintEntriesScore = False
        optPrintEntriesTop = False
        optPrintSeqDescending = True
        optPrintSeqAscending = False
        optPrintSeqAsShown = False
        optPrintFontFamily = "Arial"
        optPrintFontSize = 12

        ' Only these two publish flags are reset. Sequence, DPI, crossfade and the maximum
        ' dimensions stay as they are.
        optPublishExif = False
        optPublishWatermark = False
        optLeagueHostClub = False
        optLeagueEntryNumber = False
        optLeagueSeqDescending = True
        optLeagueSeqAscending = True
        optLeagueSeqEntrantName = True
        optLeagueEntryCount = False
        optLeagueFontFamily = "Arial"
        optLeagueFontSize = 12

        optReviewIntent = "V"
        optReviewDelivery = "M"
        optReviewJudgeEmail = ""
        optReviewReturnEmail = ""
        optReviewMaxScore = 0
        optReviewHalfMarks = False
        optReviewSingleWinner = False

        optDownloadTime = ""
        optDownloadInterval = 1
        optDownloadIntervalUnit = "Days"

        optAdminEmailAddress = ""
        optAutoBackupInterval = 5

        optFTPMonitor = False
        ' A fresh Collection replaces the old one rather than emptying it. Later imports therefore
        ' append to an empty list, and code still holding the previous collection keeps its items.
        optClientMachines = New Collection

        optReportUseWindowEnvelopes = True
        ' The Double literal 5.2 is converted to the nearest Single on assignment. That is the
        ' same value the field initialiser produced, so the export test against 5.2! still treats
        ' it as the default.
        optReportWindowTop = 5.2
        optReportWindowBottom = 8.7
        optReportWindowLeft = 2.0
        optReportUseHeadedPaper = False
        optReportMarginTop = 3.0
        optReportMarginBottom = 1.5
        optReportMarginLeft = 3.0

        optReportLabelRows = 5
        optReportLabelCols = 2
        optReportLabelTop = 1.3
        optReportLabelLeft = 0.5


        ' optReportClub is left out of this group, so it keeps its current value, while the
        ' country and banner flags are reset.
        optReportCountry = True
        optReportBannerClass = False
        ' This reset value is the same string as the literal the export tests, so saving
        ' right after setDefaults does not write this option to the file.
        optReportFNelements = "1,4,6,0,0"
        optReportFNseps = "|-|-||"
        optReportLogoPosition = 0

        ' This is the only email option reset here. The acknowledgement and results flags keep
        ' their values.
        optEmailUseEnglish = True

        optHelpFontFamily = "Verdana, Arial, Helvetica, sans-serif"
        optHelpFontSize = 10

        ' Every archive option is restored, including the zero resolutions and maximum size that
        ' export treats as not set.
        optArchiveAction = "C"
        optArchiveCopyPath = ""
        optArchiveSaveAs = "jpg"
        optArchiveProjectorResolutionX = 0
        optArchiveProjectorResolutiony = 0
        optArchiveMaxFileSize = 0.0!
        optArchiveSFNspec = "Y T#N#"

        ' The WebMM, member and email branding options all return to their declaration defaults,
        ' so a save immediately afterwards writes none of them.
        optUseWebMM = False
        optWebMMAuto = True
        optMemberWebService = ""
        optAssignMemberNos = True

        optEmailLogo = ""
        optEmailSignature = ""

    End Sub

End Module

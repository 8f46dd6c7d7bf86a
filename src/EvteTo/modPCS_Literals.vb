''' <summary>
''' Holds shared literal strings, single-character codes, file names and numeric sort-key selectors.
''' clsClass.recalcTotals compares each entrant's PrintDisposal against the disposal characters.
''' rankEntries passes the sort keys to clsEntry.setSortKey, singly or several at once in priority
''' order.
''' </summary>
Module modPCS_Literals

    Friend Const cHalf = "½"
    Friend Const cOtherFile = "[Browse for a competition file]"
    Friend Const cAddAwardLit = "- assign an award to this entry -"
    ''' <summary>
    ''' recalcTotals counts the D, H and F codes only for print media, and counts M only for other
    ''' media.
    ''' </summary>
    Public Const clitDisposalMail As Char = "M"
    Public Const clitDisposalHold As Char = "H"
    Public Const clitDisposalForward As Char = "F"
    Public Const clitDisposalDestroy As Char = "D"
    ''' <summary>
    ''' Payment methods are recorded as two-letter codes.
    ''' </summary>
    Public Const clitPaymentPayPal As String = "PP"
    Public Const clitPaymentCash As String = "CA"
    Public Const clitPaymentCC As String = "CC"
    Public Const clitPaymentOther As String = "PO"

    Friend Const cImages As String = "Images"
    Friend Const cThumbnails As String = "Thumbnails"
    Friend Const cDeletedEntrantsList As String = "DeletedEntrants.txt"

    Friend Const cClassUnknown As String = "Unknown"
    Friend Const cFedUnknown As String = "Unknown"
    Friend Const cLitClubUnknown As String = "None"
    Friend Const cWebEntry As String = "Web entry"
    Friend Const cValidMembershipFile As String = "ValidMembershipList.txt"
    Friend Const cLabelsFile As String = "Labels_Specification.xml"
    Friend Const cLitDeletedFileName As String = "Deleted.txt"
    Friend Const cDefaultTemplate As String = "Nothing"

    'screen identifiers
    Friend Const controlScreenIndex As Integer = 0
    Friend Const imageScreenIndex As Integer = 1

    'thumbnail dimensions for review screen
    Friend Const cThumbsize As Integer = 100

    Friend Const cWebLogoHeight As Integer = 100

    'review type definitions
    Friend Const cReviewViewOnly As String = "V"
    Friend Const cReviewScoreAll As String = "A"
    Friend Const cReviewScoreSome As String = "S"
    Friend Const cReviewHoldBack As String = "H"
    Friend Const cReviewToStick As String = "M"
    Friend Const cReviewToCD As String = "C"
    Friend Const cReviewToFTP As String = "F"
    Friend Const cReviewToEmail As String = "E"
    Friend Const cReviewToOther As String = "O"

    'log entry types
    Friend Const cLogTypeScore As String = "S"
    Friend Const cLogTypeStar As String = "*"
    Friend Const cLogTypeUserRank As String = "R"
    Friend Const cLogTypeHeldBack As String = "H"
    Friend Const cLogTypeAccepted As String = "I"
    Friend Const cLogTypeAward As String = "A"
    Friend Const cLogTypeUnAward As String = "U"
    Friend Const cLogTypePreSelected As String = "P"

    'renumber action constant for auto assignment
    Friend Const cNoRenumber As String = "N"

    'Generic UI selection constants
    Friend Const cAllLit As String = "All"
    Friend Const cNewLit As String = "[New]"

    ''' <summary>
    ''' Starts with a backslash and has no drive letter, so Windows resolves it against the root of
    ''' the current drive.
    ''' </summary>
    Friend Const cShareName As String = "\Users\Public\PhotExShared"

    'sort key constants

    Friend cskDefault As Short = 0
    Friend cskName As Short = 1
    Friend cskID As Short = 2
    Friend cskRound As Short = 3
    Friend cskMedClass As Short = 4
    Friend cskEntrantID As Short = 5
    Friend cskEntrantName As Short = 6
    Friend cskMbrNo As Short = 7
    Friend cskFirstName As Short = 8
    Friend cskEntrantClub As Short = 9
    Friend cskEmail As Short = 10
    Friend cskEmailID As Short = 11
    Friend cskCountry As Short = 12
    Friend cskSeqNo As Short = 13
    Friend cskTitle As Short = 14
    ''' <summary>
    ''' rankEntries treats this key as ordering scores highest first. It shares the magnitude 15
    ''' with cskLowScore but has the opposite sign.
    ''' </summary>
    Friend cskScore As Short = -15
    'reverse sort version of the above key
    Friend cskLowScore As Short = 15
    ''' <summary>
    ''' Its magnitude of 16 differs from cskRank's 17, so this pair cannot be found by negating one
    ''' value.
    ''' </summary>
    Friend cskLowRank As Short = -16
    Friend cskRank As Short = 17
    Friend cskPackageID As Short = 18
    Friend cskAwardSeq As Short = 19
    Friend cskAwardName As Short = 20
    Friend cskPoints As Short = -21
    Friend cskLastUpdate As Short = -22
    Friend cskSendEmail As Short = 23
    Friend cskExportFileName As Short = 24
    Friend cskGenre As Short = 25
    Friend cskSeqNoBase As Short = 26
    Friend cskAcceptance As Short = 27
    Friend cskEAScore As Short = 28
    Friend cskEAAcceptance As Short = 29
    Friend cskEAPoints As Short = 30
    Friend cskClub As Short = 31
    Friend cskGroupOwnerName As Short = 32
    Friend cskGroupMemberName As Short = 33
End Module

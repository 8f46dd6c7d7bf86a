Option Compare Text

Partial Module modSupportedFields

#Region "Common Fields"
    ''' <summary>
    ''' Every getter shares this signature, so the exporter can call any field the same way. The
    ''' type code selects what comes back: "N" is the field name, "V" the current value, "F" the
    ''' data format, "P" a sample value, "T" the type code and "H" the column heading. Any other
    ''' code returns "". source is ignored here.
    ''' </summary>
    Private Function getLastWritten(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Option Compare Text makes these Case matches case-insensitive, so "v" behaves the same
        ' as "V".
        Select Case type
            Case "N"
                getLastWritten = "LastWritten"
            Case "V"
                ' The value is read from currComp at call time. The competition must be loaded
                ' before a "V" request, and the result reflects whatever is current at that
                ' moment.
                getLastWritten = getFieldValue(currComp.LastWritten, "DA")
            Case "F"
                getLastWritten = "DA"
            Case "P"
                ' Date fields share this sample in dd-MMM-yyyy form. Keep it consistent with the
                ' "DA" format that getFieldValue applies.
                getLastWritten = "17-Jun-2014"
            Case "T"
                getLastWritten = "X"
            Case "H"
                getLastWritten = "Last Written"
            Case Else
                ' An unrecognised type code yields "" rather than an error. A misspelt code
                ' therefore produces an empty cell silently.
                getLastWritten = ""
        End Select
    End Function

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

    Private Function getCCYSymbols(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getCCYSymbols = "CCYSymbols"
            Case "V"
                getCCYSymbols = getFieldValue(currComp.CCYSymbols, "CO")
            Case "F"
                getCCYSymbols = "CO"
            Case "P"
                ' For string fields, the sample is simply the field name.
                getCCYSymbols = "CCYSymbols"
            Case "T"
                getCCYSymbols = "X"
            Case "H"
                ' The heading spaces out the capitals of the field name, giving "C C Y Symbols".
                getCCYSymbols = "C C Y Symbols"
            Case Else
                getCCYSymbols = ""
        End Select
    End Function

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
    ''' The value comes from currClass, not currComp, so it follows whichever class is current when
    ''' the export runs.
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
    ''' The field is exported as ReviewComments, but the value comes from
    ''' currClass.hasReviewComments. Renaming either side changes which column carries it.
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
    ''' This value also comes from currClass rather than the competition.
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
                ' "9999" is the sample for every integer ("IN") field. It shows a four-digit width
                ' and is not a limit.
                getReviewMaxScore = "9999"
            Case "T"
                getReviewMaxScore = "X"
            Case "H"
                getReviewMaxScore = "Review Max Score"
            Case Else
                getReviewMaxScore = ""
        End Select
    End Function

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
    ''' The type code here is "E", unlike the "X" used by most fields. Both cash-report dates share
    ''' it.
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
    ''' LastDownload uses the type code "AP" rather than "X", while ThisDownload keeps "X". Both
    ''' values are dates.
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
    ''' Only the salutation column carries a heading ("Chairman"). The first- and last-name columns
    ''' that follow return an empty heading, so the three columns appear under one label.
    ''' </summary>
    Private Function getChairmanSalut(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getChairmanSalut = "ChairmanSalut"
            Case "V"
                ' Salutation, first name and last name all come from the single delimited
                ' currComp.Chairman string via getContactElem.
                getChairmanSalut = getContactElem(currComp.Chairman, ContactDetail.Salut)
            Case "F"
                getChairmanSalut = "ST"
            Case "P"
                getChairmanSalut = "Mr"
            Case "T"
                getChairmanSalut = "X"
            Case "H"
                getChairmanSalut = "Chairman"
            Case Else
                getChairmanSalut = ""
        End Select
    End Function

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
                ' This heading is intentionally empty; see getChairmanSalut.
                getChairmanFirstName = ""
            Case Else
                getChairmanFirstName = ""
        End Select
    End Function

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
    ''' As with the chairman, only the salutation column is headed ("Contact"). The name and phone
    ''' columns return "".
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
    ''' The phone number is stored as one more element of the same delimited Contact string. Its
    ''' format is "ST", so it is exported as text, not as a number.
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
                ' This sample is a made-up number, used only as a preview value.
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
    ''' Returns one element of a "|"-delimited contact field, with ndx as its zero-based position.
    ''' For example, "A|B|C" with ndx "1" gives "B".
    ''' </summary>
    Private Function getContactElem(fld As String, ndx As String) As String
        Dim wrk As String()
        ' An empty field splits into one empty element. Only index 0 is then valid. A Nothing
        ' field throws NullReferenceException here instead.
        wrk = fld.Split("|"c)
        ' CInt fails on a non-numeric ndx. An index at or beyond the number of parts throws
        ' IndexOutOfRangeException. A contact field with fewer "|" separators than the requested
        ' detail therefore fails the export rather than yielding "".
        getContactElem = wrk(CInt(ndx))
    End Function
#End Region

#Region "Phase 4 Additions"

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
    ''' This is the only getter that reads its value from the source argument rather than from
    ''' currComp or currClass. The caller must pass the object whose count is wanted.
    ''' </summary>
    Private Function getEntrantCount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                getEntrantCount = "EntrantCount"
            Case "V"
                ' source is typed Object, so EntrantCount is resolved by late binding at run time.
                ' When source is left at its default of Nothing, a "V" request throws. An object
                ' without an EntrantCount member fails with a MissingMemberException.
                getEntrantCount = getFieldValue(source.EntrantCount, "IN")
            Case "F"
                getEntrantCount = "IN"
            Case "P"
                getEntrantCount = "9999"
            Case "T"
                ' The type code is "AP", the same as LastDownload. It differs from the "X" used
                ' elsewhere.
                getEntrantCount = "AP"
            Case "H"
                getEntrantCount = "Entrant Count"
            Case Else
                getEntrantCount = ""
        End Select
    End Function
#End Region

End Module

Option Compare Text

Partial Module modSupportedFields

#Region "Competition Fields"
    ''' <summary>
    ''' Each getter answers one question about a setting, chosen by type: N is the stored name, V
    ''' the current value, F the format code, P a sample value, H the display heading and E the help
    ''' text. T returns a further code whose meaning is not given here.
    ''' </summary>
    Private Function getPayByCash(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getPayByCash = "PayByCash"
            Case "V"
                ' Keep the format passed to getFieldValue equal to the code the F branch returns.
                ' Callers asking for the format then get the one used for the value. Every getter
                ' in this module pairs V and F this way: BO, ST, DA, CO or IN.
                getPayByCash = getFieldValue(currComp.PayByCash, "BO")
            Case "F"
                getPayByCash = "BO"
            Case "P"
                getPayByCash = _trueValue
            Case "T"
                getPayByCash = "E"
            Case "H"
                getPayByCash = "Pay By Cash"
            Case "E"
                getPayByCash = "True if entrants can pay sending cash"
            Case Else
                ' Any other type, including an empty string, falls through to "" instead of
                ' raising an error. Under Option Compare Text the Case labels match either letter
                ' case, so "v" picks the same branch as "V".
                getPayByCash = ""
        End Select
    End Function

    Private Function getPayByCC(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getPayByCC = "PayByCC"
            Case "V"
                getPayByCC = getFieldValue(currComp.PayByCC, "BO")
            Case "F"
                getPayByCC = "BO"
            Case "P"
                getPayByCC = _falseValue
            Case "T"
                getPayByCC = "E"
            Case "H"
                getPayByCC = "Pay By CC"
            Case "E"
                getPayByCC = "True if entrants can pay by credit card"
            Case Else
                getPayByCC = ""
        End Select
    End Function

    Private Function getPayByOther(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getPayByOther = "PayByOther"
            Case "V"
                getPayByOther = getFieldValue(currComp.PayByOther, "BO")
            Case "F"
                getPayByOther = "BO"
            Case "P"
                getPayByOther = _falseValue
            Case "T"
                getPayByOther = "E"
            Case "H"
                getPayByOther = "Pay By Other"
            Case "E"
                getPayByOther = "True if entrants can pay by some other method"
            Case Else
                getPayByOther = ""
        End Select
    End Function

    Private Function getPPAccount(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getPPAccount = "PPAccount"
            Case "V"
                getPPAccount = getFieldValue(currComp.PPAccount, "ST")
            Case "F"
                getPPAccount = "ST"
            Case "P"
                ' P gives only an example address for display. The account actually used comes
                ' from currComp.PPAccount through the V branch.
                getPPAccount = "pp@youremail.com"
            Case "T"
                getPPAccount = "X"
            Case "H"
                getPPAccount = "PP Account"
            Case "E"
                getPPAccount = "Your PayPal account name"
            Case Else
                getPPAccount = ""
        End Select
    End Function

    Private Function getPPReceiver(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getPPReceiver = "PPReceiver"
            Case "V"
                getPPReceiver = getFieldValue(currComp.PPReceiver, "ST")
            Case "F"
                getPPReceiver = "ST"
            Case "P"
                getPPReceiver = "rr@youremail.com"
            Case "T"
                getPPReceiver = "X"
            Case "H"
                getPPReceiver = "PP Receiver"
            Case "E"
                getPPReceiver = "The optional name of the account that will receive PayPal payments"
            Case Else
                getPPReceiver = ""
        End Select
    End Function

    Private Function getCCLink(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getCCLink = "PayByCC"
            Case "V"
                getCCLink = getFieldValue(currComp.CCLink, "ST")
            Case "F"
                getCCLink = "ST"
            Case "P"
                getCCLink = "CC@someprocessor.com"
            Case "T"
                getCCLink = "E"
            Case "H"
                getCCLink = "CC link"
            Case "E"
                getCCLink = "Link to the credit card processor"
            Case Else
                getCCLink = ""
        End Select
    End Function

    Private Function getLastWritten(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getLastWritten = "LastWritten"
            Case "V"
                ' Date settings share the DA format code in both the V and F branches, and all of
                ' them return the same sample date under P.
                getLastWritten = getFieldValue(currComp.LastWritten, "DA")
            Case "F"
                getLastWritten = "DA"
            Case "P"
                getLastWritten = "17-Jun-2014"
            Case "T"
                getLastWritten = "X"
            Case "H"
                getLastWritten = "Last Written"
            Case "E"
                getLastWritten = "The date on which the .pcss file was last updated"
            Case Else
                getLastWritten = ""
        End Select
    End Function

    Private Function getEntriesFinalised(type As String, Optional source As Object = Nothing) As String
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
            Case "E"
                getEntriesFinalised = "The date on which entries were finalised"
            Case Else
                getEntriesFinalised = ""
        End Select
    End Function

    Private Function getScoresFinalised(type As String, Optional source As Object = Nothing) As String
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
            Case "E"
                getScoresFinalised = "The date on which scores were finalised"
            Case Else
                getScoresFinalised = ""
        End Select
    End Function

    Private Function getCCYSymbols(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getCCYSymbols = "CCYSymbols"
            Case "V"
                getCCYSymbols = getFieldValue(currComp.CCYSymbols, "CO")
            Case "F"
                getCCYSymbols = "CO"
            Case "P"
                ' For CO settings the sample is just the stored name repeated, not an example list
                ' of currencies. ReviewInstructions, ReviewIntent and MemberWebService do the
                ' same.
                getCCYSymbols = "CCYSymbols"
            Case "T"
                getCCYSymbols = "X"
            Case "H"
                getCCYSymbols = "CCY Symbols"
            Case "E"
                getCCYSymbols = "Symbols for the currency/currencies that entrants can select"
            Case Else
                getCCYSymbols = ""
        End Select
    End Function

    Private Function getCCYCodes(type As String, Optional source As Object = Nothing) As String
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
                getCCYCodes = "CCY Codes"
            Case "E"
                getCCYCodes = "ISO codes for the currency/currencies that entrants can select"
            Case Else
                getCCYCodes = ""
        End Select
    End Function

    Private Function getReviewInstructions(type As String, Optional source As Object = Nothing) As String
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
            Case "E"
                getReviewInstructions = "Text shown to reviewers/judges when using Independent Judging on-line"
            Case Else
                getReviewInstructions = ""
        End Select
    End Function

    Private Function getReviewIntent(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getReviewIntent = "ReviewIntent"
            Case "V"
                ' Unlike most getters here, the value comes from currClass rather than currComp,
                ' so it follows whichever class is current at call time. ReviewComments and
                ' ReviewMaxScore read currClass in the same way, while ReviewInstructions and
                ' ReviewDynamic read currComp.
                getReviewIntent = getFieldValue(currClass.ReviewIntent, "ST")
            Case "F"
                getReviewIntent = "ST"
            Case "P"
                getReviewIntent = "ReviewIntent"
            Case "T"
                getReviewIntent = "X"
            Case "H"
                getReviewIntent = "Review Intent"
            Case "E"
                ' The value is returned exactly as stored. The help text lists the codes H, P, S
                ' and A separated by "|", so any new code must be added to this string by hand.
                getReviewIntent = "A code showing what reviewers/judges should do when using Independent Judging on-line|H=hold back|P=Score some|S=Score all|A=Give awards"
            Case Else
                getReviewIntent = ""
        End Select
    End Function

    Private Function getReviewComments(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getReviewComments = "ReviewComments"
            Case "V"
                ' The stored name is ReviewComments, but the value is read from the class's
                ' hasReviewComments flag, so renaming either side does not rename the other.
                getReviewComments = getFieldValue(currClass.hasReviewComments, "BO")
            Case "F"
                getReviewComments = "BO"
            Case "P"
                getReviewComments = _trueValue
            Case "T"
                getReviewComments = "X"
            Case "H"
                getReviewComments = "Review Comments"
            Case "E"
                getReviewComments = "Comments entered by reviewers/judges when using Independent Judging on-line"
            Case Else
                getReviewComments = ""
        End Select
    End Function

    Private Function getReviewDynamic(type As String, Optional source As Object = Nothing) As String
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
            Case "E"
                ' The "|" in this help text separates the True case from the alternative, as in
                ' the ReviewIntent help text.
                getReviewDynamic = "If True images are left on the web when you download so that they are available to reviewers/judges when using Independent Judging on-line|Otherwise they are uploaded again when you create the review"
            Case Else
                getReviewDynamic = ""
        End Select
    End Function

    Private Function getReviewMaxScore(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getReviewMaxScore = "ReviewMaxScore"
            Case "V"
                getReviewMaxScore = getFieldValue(currClass.ReviewMaxScore, "IN")
            Case "F"
                getReviewMaxScore = "IN"
            Case "P"
                ' 9999 is only a display example for integer settings. Nothing here enforces it as
                ' a maximum on the stored value.
                getReviewMaxScore = "9999"
            Case "T"
                getReviewMaxScore = "X"
            Case "H"
                getReviewMaxScore = "Review Max Score"
            Case "E"
                getReviewMaxScore = "Maximum sccore that can be entered by reviewers/judges when using Independent Judging on-line "
            Case Else
                getReviewMaxScore = ""
        End Select
    End Function

    Private Function getUKasRegions(type As String, Optional source As Object = Nothing) As String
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
                getUKasRegions = "UK as Regions"
            Case "E"
                ' The doubled quotes produce a literal "United Kingdom" with quote marks inside
                ' the help text.
                getUKasRegions = "If True, country lists show England, Scotland, Wales, Northern Ireland, Channel Islands, Isle of Man instead of ""United Kingdom"""
            Case Else
                getUKasRegions = ""
        End Select
    End Function

    Private Function getHomeCountryFirst(type As String, Optional source As Object = Nothing) As String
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
            Case "E"
                getHomeCountryFirst = "If True, your home country is shown at the top of otherise alphabetical lists of countries"
            Case Else
                getHomeCountryFirst = ""
        End Select
    End Function

    Private Function getLastCashReport(type As String, Optional source As Object = Nothing) As String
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
            Case "E"
                getLastCashReport = "The date of the latest cash report"
            Case Else
                getLastCashReport = ""
        End Select
    End Function

    Private Function getPrevCashReport(type As String, Optional source As Object = Nothing) As String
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
            Case "E"
                getPrevCashReport = "The date of the previous cash report"
            Case Else
                getPrevCashReport = ""
        End Select
    End Function

    Private Function getMemberWebService(type As String, Optional source As Object = Nothing) As String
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
            Case "E"
                getMemberWebService = "The URL of a website to provide membership information automatically (via a WebService)"
            Case Else
                getMemberWebService = ""
        End Select
    End Function

    Private Function getMaxFileNameLength(type As String, Optional source As Object = Nothing) As String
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
            Case "E"
                ' The help text is built on every call, so it follows whatever compOrEx() returns
                ' at that moment. IsSchool builds its help text the same way.
                getMaxFileNameLength = "The maximum length of a file name for this " & compOrEx()
            Case Else
                getMaxFileNameLength = ""
        End Select
    End Function

    Private Function getIsSchool(type As String, Optional source As Object = Nothing) As String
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
            Case "E"
                getIsSchool = "True if this is an inter-group " & compOrEx() & " for schools"
            Case Else
                getIsSchool = ""
        End Select
    End Function
#End Region

#Region "ExtendedComp Fields"
    ''' <summary>
    ''' Settings in this region still read their values from currComp, the same object used by the
    ''' Competition Fields region.
    ''' </summary>
    Private Function getLastDownload(type As String, Optional source As Object = Nothing) As String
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
            Case "E"
                getLastDownload = "The date on which web entries were last downloaded"
            Case Else
                getLastDownload = ""
        End Select
    End Function

    Private Function getThisDownload(type As String, Optional source As Object = Nothing) As String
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
                getThisDownload = "W"
            Case "H"
                getThisDownload = "This Download"
            Case "E"
                getThisDownload = "The date/time of the start of the current download"
            Case Else
                getThisDownload = ""
        End Select
    End Function

    Private Function getLastEntrantSummary(type As String, Optional source As Object = Nothing) As String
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
                getLastEntrantSummary = "W"
            Case "H"
                getLastEntrantSummary = "Last Entrant Summary"
            Case "E"
                getLastEntrantSummary = "The date on which an entrant summary was last produced"
            Case Else
                getLastEntrantSummary = ""
        End Select
    End Function
#End Region

End Module

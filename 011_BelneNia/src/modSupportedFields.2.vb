Option Compare Text

Partial Module modSupportedFields
    '============================================================
    ' Separate Private sub for each field
    '============================================================

    ''' <summary>
    ''' Every field function takes a one-letter request code and answers it: "N" gives the field
    ''' name, "V" the current competition's value, "F" the data type code, "P" a sample value, "H"
    ''' the display heading and "E" the help text. "T" gives a further code per field. Any other
    ''' code returns "". Because of Option Compare Text, the codes match regardless of case, so "v"
    ''' behaves like "V".
    ''' </summary>
    Private Function getCompName(type As String, Optional source As Object = Nothing) As String
        getCompName = ""
        Select Case type
            Case "N"
                getCompName = "CompName"
            Case "V"
                ' Unlike most fields, the value is returned as stored and is not passed through
                ' getFieldValue.
                getCompName = currComp.Name
            Case "F"
                getCompName = "ST"
            Case "P"
                getCompName = "Comp Name"
            Case "T"
                getCompName = "AP"
            Case "H"
                getCompName = "Name"
            Case "E"
                getCompName = setCompOrEx("This competition name")
        End Select
    End Function
    Private Function getCompTitle(type As String, Optional source As Object = Nothing) As String
        getCompTitle = ""
        Select Case type
            Case "N"
                getCompTitle = "CompTitle"
            Case "V"
                ' The code passed to getFieldValue is the same one the "F" branch returns. Change
                ' both together in this and every other field.
                getCompTitle = getFieldValue(currComp.Title, "ST")
            Case "F"
                getCompTitle = "ST"
            Case "P"
                getCompTitle = "Title"
            Case "T"
                getCompTitle = "AP"
            Case "H"
                getCompTitle = "Title"
            Case "E"
                getCompTitle = setCompOrEx("This competition's name")
        End Select
    End Function
    ''' <summary>
    ''' Title wins, and the name is used only when the title comes back empty. For every recognised
    ''' code except "V", getCompTitle returns fixed non-empty text, so the fallback only takes
    ''' effect for a blank stored title. For an unrecognised code both lookups give "", and so does
    ''' this function.
    ''' </summary>
    Private Function getCompDisplayName(type As String, Optional source As Object = Nothing) As String
        Dim cTitle As String = getCompTitle(type, source)

        ' Option Compare Text makes this a text comparison. The branch depends only on the string
        ' being empty.
        If cTitle = "" Then
            Return getCompName(type, source)
        Else
            Return cTitle
        End If
    End Function
    Private Function getIsExhibition(type As String, Optional source As Object = Nothing) As String
        getIsExhibition = ""
        Select Case type
            Case "N"
                getIsExhibition = "IsExhibition"
            Case "V"
                getIsExhibition = getFieldValue(currComp.IsExhibition, "BO")
            Case "F"
                getIsExhibition = "BO"
            Case "P"
                ' A boolean field's sample is whatever _trueValue holds at the time of the call,
                ' not a fixed literal.
                getIsExhibition = _trueValue
            Case "T"
                getIsExhibition = "X"
            Case "H"
                getIsExhibition = "Is Exhibition"
            Case "E"
                getIsExhibition = "True if this is an exhibition"
        End Select
    End Function
    Private Function getCompFilePath(type As String, Optional source As Object = Nothing) As String
        getCompFilePath = ""
        Select Case type
            Case "N"
                getCompFilePath = "CompFilePath"
            Case "V"
                getCompFilePath = getFieldValue(currComp.CompFilePath, "ST")
            Case "F"
                getCompFilePath = "ST"
            Case "P"
                getCompFilePath = "CompFilePath"
            Case "T"
                getCompFilePath = "X"
            Case "H"
                getCompFilePath = "Comp File Path"
            Case "E"
                ' The wording depends on what compOrEx returns when this is called, so it is not
                ' fixed text.
                getCompFilePath = "The path to the " & compOrEx() & "'s .pcss file "
        End Select
    End Function
    Private Function getImageFolder(type As String, Optional source As Object = Nothing) As String
        getImageFolder = ""
        Select Case type
            Case "N"
                getImageFolder = "ImageFolder"
            Case "V"
                getImageFolder = getFieldValue(currComp.ImageFolder, "ST")
            Case "F"
                getImageFolder = "ST"
            Case "P"
                getImageFolder = "ImageFolder"
            Case "T"
                getImageFolder = "X"
            Case "H"
                getImageFolder = "Image Folder"
            Case "E"
                getImageFolder = "The path to the folder containing the entrants' image files"
        End Select
    End Function
    Private Function getOrganiser(type As String, Optional source As Object = Nothing) As String
        getOrganiser = ""
        Select Case type
            Case "N"
                getOrganiser = "Organiser"
            Case "V"
                getOrganiser = getFieldValue(currComp.Organiser, "ST")
            Case "F"
                getOrganiser = "ST"
            Case "P"
                getOrganiser = "Organiser"
            Case "T"
                getOrganiser = "E"
            Case "E"
                ' The help text here is the organiser's stored value, read raw from currComp. It
                ' does not pass through getFieldValue.
                getOrganiser = currComp.Organiser
            Case "H"
                getOrganiser = "Organiser"
        End Select
    End Function
    Private Function getCompAddress(type As String, Optional source As Object = Nothing) As String
        getCompAddress = ""
        Select Case type
            Case "N"
                getCompAddress = "Address"
            Case "V"
                ' Both the address and the home country are read as "ST" before being combined.
                ' addressPlaceholder shows five lines followed by a country, matching the 5 and
                ' the separate country argument passed here. The parts are joined with vbCrLf.
                getCompAddress = makeFullAddress(getFieldValue(currComp.Address, "ST"), getFieldValue(currComp.HomeCountry, "ST"), 5, vbCrLf, True)
            Case "F"
                getCompAddress = "ST"
            Case "P"
                ' The sample is fixed text from addressPlaceholder, not derived from the current
                ' competition.
                getCompAddress = addressPlaceholder
            Case "T"
                getCompAddress = "AP"
            Case "H"
                getCompAddress = "Address"
            Case "E"
                getCompAddress = "The address for " & compOrEx() & " entries"
        End Select
    End Function
    Private Function getHomeCountry(type As String, Optional source As Object = Nothing) As String
        getHomeCountry = ""
        Select Case type
            Case "N"
                getHomeCountry = "HomeCountry"
            Case "V"
                getHomeCountry = getFieldValue(currComp.HomeCountry, "ST")
            Case "F"
                getHomeCountry = "ST"
            Case "P"
                getHomeCountry = "HomeCountry"
            Case "T"
                getHomeCountry = "E"
            ' The heading and the help text are deliberately the same string.
            Case "H", "E"
                getHomeCountry = "Your Country"
        End Select
    End Function
    Private Function getQueryEmail(type As String, Optional source As Object = Nothing) As String
        getQueryEmail = ""
        Select Case type
            Case "N"
                getQueryEmail = "QueryEmail"
            Case "V"
                ' Read with the "EM" type so the value is handled as an email address rather than
                ' plain text.
                getQueryEmail = getFieldValue(currComp.QueryEmail, "EM")
            Case "F"
                getQueryEmail = "EM"
            Case "P"
                getQueryEmail = "QueryEmail"
            Case "T"
                getQueryEmail = "A"
            Case "H"
                getQueryEmail = "Query Email"
            Case "E"
                getQueryEmail = "Email address For queries"
        End Select
    End Function
    Private Function getJudge(type As String, Optional source As Object = Nothing) As String
        getJudge = ""
        Select Case type
            Case "N"
                getJudge = "Judge"
            Case "V"
                getJudge = getFieldValue(currComp.JudgeName, "ST")
            Case "F"
                getJudge = "ST"
            Case "P"
                getJudge = "Judge"
            Case "T"
                getJudge = "C"
            Case "H"
                getJudge = "Judge"
            Case "E"
                getJudge = "The judge For this competition"
        End Select
    End Function
    Private Function getCompDate(type As String, Optional source As Object = Nothing) As String
        getCompDate = ""
        Select Case type
            Case "N"
                getCompDate = "CompDate"
            Case "V"
                getCompDate = getFieldValue(currComp.CompDate, "DA")
            Case "F"
                getCompDate = "DA"
            Case "P"
                ' All three "DA" fields share this fixed sample. If the date format changes, it
                ' must be changed in each of them.
                getCompDate = "17-Jun-2014"
            Case "T"
                getCompDate = "AP"
            Case "H"
                getCompDate = "Comp Date"
            Case "E"
                getCompDate = setCompOrEx("The date on which the competition will be judged")
        End Select
    End Function
    Private Function getEntriesOpen(type As String, Optional source As Object = Nothing) As String
        getEntriesOpen = ""
        Select Case type
            Case "N"
                getEntriesOpen = "EntriesOpen"
            Case "V"
                getEntriesOpen = getFieldValue(currComp.EntriesOpen, "DA")
            Case "F"
                getEntriesOpen = "DA"
            Case "P"
                getEntriesOpen = "17-Jun-2014"
            Case "T"
                getEntriesOpen = "AP"
            Case "H"
                getEntriesOpen = "Entries Open"
            Case "E"
                getEntriesOpen = "The date on which web entries open"
        End Select
    End Function
    Private Function getEntriesClose(type As String, Optional source As Object = Nothing) As String
        getEntriesClose = ""
        Select Case type
            Case "N"
                getEntriesClose = "EntriesClose"
            Case "V"
                getEntriesClose = getFieldValue(currComp.EntriesClose, "DA")
            Case "F"
                getEntriesClose = "DA"
            Case "P"
                getEntriesClose = "17-Jun-2014"
            Case "T"
                getEntriesClose = "AP"
            Case "H"
                getEntriesClose = "Entries Close"
            Case "E"
                getEntriesClose = setCompOrEx("The date on which web entries close")
        End Select
    End Function

    Private Function getYear(type As String, Optional source As Object = Nothing) As String
        getYear = ""
        Select Case type
            Case "N"
                getYear = "Year"
            Case "V"
                ' The value is returned without getFieldValue, even though "F" reports "ST". If
                ' Year is not a string, it is converted implicitly.
                getYear = currComp.Year
            Case "F"
                getYear = "ST"
            Case "P"
                ' Now.Year is an Integer, converted implicitly to its decimal text. The sample
                ' therefore changes with the machine's clock.
                getYear = Now.Year
            Case "T"
                getYear = "AP"
            Case "H"
                getYear = "Year"
            Case "E"
                getYear = setCompOrEx("The year in which competition entries will be judged")
        End Select
    End Function
    Private Function getTimeZone(type As String, Optional source As Object = Nothing) As String
        getTimeZone = ""
        Select Case type
            Case "N"
                getTimeZone = "TimeZone"
            Case "V"
                getTimeZone = getFieldValue(currComp.TimeZone, "ST")
            Case "F"
                getTimeZone = "ST"
            Case "P"
                ' The sample is the local machine's Windows time zone Id, so it differs between
                ' machines.
                getTimeZone = TimeZoneInfo.Local.Id
            Case "T"
                getTimeZone = "A"
            Case "H"
                getTimeZone = "Time Zone"
            Case "E"
                getTimeZone = "Your time zone"
        End Select
    End Function
    Private Function getClubWebLogo(type As String, Optional source As Object = Nothing) As String
        getClubWebLogo = ""
        Select Case type
            Case "N"
                getClubWebLogo = "ClubWebLogo"
            Case "V"
                getClubWebLogo = getFieldValue(currComp.ClubWebLogo, "ST")
            Case "F"
                getClubWebLogo = "ST"
            Case "P"
                getClubWebLogo = "ClubWebLogo"
            Case "T"
                getClubWebLogo = "X"
            Case "H"
                getClubWebLogo = "Club Web Logo"
            Case "E"
                ' The "|" divides the help text into two parts. The second part gives the logo's
                ' size limit.
                getClubWebLogo = "The logo used on entry web pages|Maximum dimensions: 500 pixels wide by 100 pixels high"
        End Select
    End Function
    Private Function getShowLogo(type As String, Optional source As Object = Nothing) As String
        getShowLogo = ""
        Select Case type
            Case "N"
                getShowLogo = "ShowLogo"
            Case "V"
                getShowLogo = getFieldValue(currComp.ShowLogo, "ST")
            Case "F"
                getShowLogo = "ST"
            Case "P"
                getShowLogo = "ShowLogo"
            Case "T"
                getShowLogo = "X"
            Case "H"
                getShowLogo = "Show Logo"
            Case "E"
                getShowLogo = "The logo shown during the judging processs"
        End Select
    End Function

    Private Function getDescription(type As String, Optional source As Object = Nothing) As String
        getDescription = ""
        Select Case type
            Case "N"
                getDescription = "Description"
            Case "V"
                getDescription = getFieldValue(currComp.Description, "ST")
            Case "F"
                getDescription = "ST"
            Case "P"
                getDescription = "Description"
            Case "T"
                getDescription = "A"
            Case "H"
                getDescription = "Description"
            Case "E"
                ' All the description variants share the heading "Description". Only the "N" name
                ' tells the languages apart, so use it rather than "H" as a key.
                getDescription = "The description or html file name in English"
        End Select
    End Function
    Private Function getDescription_de(type As String, Optional source As Object = Nothing) As String
        getDescription_de = ""
        Select Case type
            Case "N"
                getDescription_de = "Description_de"
            Case "V"
                getDescription_de = getFieldValue(currComp.Description_de, "ST")
            Case "F"
                getDescription_de = "ST"
            Case "P"
                getDescription_de = "Description_de"
            Case "T"
                getDescription_de = "X"
            Case "H"
                ' The heading repeats the English one; the language shows only in the field name
                ' and help text.
                getDescription_de = "Description"
            Case "E"
                getDescription_de = "The description or html file name in German"
        End Select
    End Function
    Private Function getDescription_es(type As String, Optional source As Object = Nothing) As String
        getDescription_es = ""
        Select Case type
            Case "N"
                getDescription_es = "Description_es"
            Case "V"
                getDescription_es = getFieldValue(currComp.Description_es, "ST")
            Case "F"
                getDescription_es = "ST"
            Case "P"
                getDescription_es = "Description_es"
            Case "T"
                getDescription_es = "X"
            Case "H"
                getDescription_es = "Description"
            Case "E"
                getDescription_es = "The description or html file name in Spanish"
        End Select
    End Function
    Private Function getDescription_fr(type As String, Optional source As Object = Nothing) As String
        getDescription_fr = ""
        Select Case type
            Case "N"
                getDescription_fr = "Description_fr"
            Case "V"
                getDescription_fr = getFieldValue(currComp.Description_fr, "ST")
            Case "F"
                getDescription_fr = "ST"
            Case "P"
                getDescription_fr = "Description_fr"
            Case "T"
                getDescription_fr = "X"
            Case "H"
                getDescription_fr = "Description"
            Case "E"
                getDescription_fr = "The description or html file name in French"
        End Select
    End Function
    Private Function getDescription_it(type As String, Optional source As Object = Nothing) As String
        getDescription_it = ""
        Select Case type
            Case "N"
                getDescription_it = "Description_it"
            Case "V"
                getDescription_it = getFieldValue(currComp.Description_it, "ST")
            Case "F"
                getDescription_it = "ST"
            Case "P"
                getDescription_it = "Description_it"
            Case "T"
                getDescription_it = "X"
            Case "H"
                getDescription_it = "Description"
            Case "E"
                getDescription_it = "The description or html file name in Italian"
        End Select
    End Function
    Private Function getDescription_tr(type As String, Optional source As Object = Nothing) As String
        getDescription_tr = ""
        Select Case type
            Case "N"
                getDescription_tr = "Description_tr"
            Case "V"
                getDescription_tr = getFieldValue(currComp.Description_tr, "ST")
            Case "F"
                getDescription_tr = "ST"
            Case "P"
                getDescription_tr = "Description_tr"
            Case "T"
                getDescription_tr = "X"
            Case "H"
                getDescription_tr = "Description"
            Case "E"
                getDescription_tr = "The description or html file name in Turkish"
        End Select
    End Function

    Private Function getIsMembersOnly(type As String, Optional source As Object = Nothing) As String
        getIsMembersOnly = ""
        Select Case type
            Case "N"
                getIsMembersOnly = "IsMembersOnly"
            Case "V"
                getIsMembersOnly = getFieldValue(currComp.IsMembersOnly, "BO")
            Case "F"
                getIsMembersOnly = "BO"
            Case "P"
                ' This field samples as false, unlike IsExhibition and IsInterclub, which sample
                ' as true.
                getIsMembersOnly = _falseValue
            Case "T"
                getIsMembersOnly = "A"
            Case "H"
                getIsMembersOnly = "Is Members Only"
            Case "E"
                getIsMembersOnly = "True if the " & compOrEx() & " is only for members"
        End Select
    End Function
    Private Function getIsInterclub(type As String, Optional source As Object = Nothing) As String
        getIsInterclub = ""
        Select Case type
            Case "N"
                getIsInterclub = "IsInterclub"
            Case "V"
                getIsInterclub = getFieldValue(currComp.IsInterclub, "BO")
            Case "F"
                getIsInterclub = "BO"
            Case "P"
                getIsInterclub = _trueValue
            Case "T"
                getIsInterclub = "C"
            Case "H"
                getIsInterclub = "Is Interclub"
            Case "E"
                getIsInterclub = "True if the " & compOrEx() & " is between clubs, schoools or other groups"
        End Select
    End Function
    Private Function getInterclubMinPgrs(type As String, Optional source As Object = Nothing) As String
        getInterclubMinPgrs = ""
        Select Case type
            Case "N"
                getInterclubMinPgrs = "InterclubMinPgrs"
            Case "V"
                ' Read as "IN", so the stored value is treated as an integer.
                getInterclubMinPgrs = getFieldValue(currComp.InterclubMinPgrs, "IN")
            Case "F"
                getInterclubMinPgrs = "IN"
            Case "P"
                ' The sample is a string, even though the field type is "IN".
                getInterclubMinPgrs = "9999"
            Case "T"
                getInterclubMinPgrs = "C"
            Case "H"
                getInterclubMinPgrs = "Interclub Min Pgrs"
            Case "E"
                getInterclubMinPgrs = "The minimum number of photographers in an interclub competition"
        End Select
    End Function

End Module

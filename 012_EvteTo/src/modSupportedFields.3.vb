Option Compare Text

Imports EvteTo.XMLDefinitions

Partial Friend Module modSupportedFields

#Region "Private methods - CompetitionDataFields_array"
    ''' <summary>
    ''' Each field function takes a one-letter code: N internal name, V current value, F format
    ''' code, P sample value, T category, X description, H column heading. Any other code returns an
    ''' empty string. Under Option Compare Text the codes match case-insensitively, so "v" works
    ''' like "V". The source argument is not read by any function here.
    ''' </summary>
    Private Function getCompName(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getCompName = "CompName"
            ' Unlike most fields, the name is returned as stored and not passed through
            ' getFieldValue.
            Case "V" : getCompName = currComp.Name
            Case "F" : getCompName = "ST"
            Case "P" : getCompName = "Comp Name"
            Case "T" : getCompName = "AP"
            Case "H" : getCompName = "Name"
            Case Else : getCompName = ""
        End Select
    End Function
    ''' <summary>
    ''' There is no "X" case, so the description comes back empty. The same holds for every function
    ''' below that lacks an "X" line.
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
    ''' This borrows the title's entry for every code and falls back to the name only when that
    ''' entry is empty. For N, F, P, T and H the title gives fixed non-empty text, so the fallback
    ''' can only happen for V or an unknown code. For example, V with an empty title gives the
    ''' competition name. An unknown code gives "" from both functions.
    ''' </summary>
    Private Function getCompDisplayName(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Dim sTitle As String = getCompTitle(type, source)
        If sTitle = "" Then
            getCompDisplayName = getCompName(type, source)
        Else
            getCompDisplayName = sTitle
        End If
    End Function
    Private Function getIsExhibition(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getIsExhibition = "IsExhibition"
            Case "V" : getIsExhibition = getFieldValue(currComp.IsExhibition, "BO")
            Case "F" : getIsExhibition = "BO"
            ' The sample is whatever _trueValue holds when this is called. It is Nothing until
            ' assigned.
            Case "P" : getIsExhibition = _trueValue
            Case "T" : getIsExhibition = "X"
            Case "H" : getIsExhibition = "Is Exhibition"
            Case Else : getIsExhibition = ""
        End Select
    End Function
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
    Private Function getOrganiser(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getOrganiser = "Organiser"
            Case "V" : getOrganiser = getFieldValue(currComp.Organiser, "ST")
            Case "F" : getOrganiser = "ST"
            Case "P" : getOrganiser = "Organiser"
            Case "T" : getOrganiser = "E"
            ' The description here is the live organiser value, not fixed text, so it changes with
            ' the loaded competition.
            Case "X" : getOrganiser = currComp.Organiser
            Case "H" : getOrganiser = "Organiser"
            Case Else : getOrganiser = ""
        End Select
    End Function
    Private Function getCompAddress(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getCompAddress = "Address"
            ' Both address and home country go through getFieldValue before being combined.
            Case "V" : getCompAddress = makeFullAddress(getFieldValue(currComp.Address, "ST"), getFieldValue(currComp.HomeCountry, "ST"), 5, vbCrLf, True)
            Case "F" : getCompAddress = "ST"
            Case "P" : getCompAddress = addressPlaceholder
            Case "T" : getCompAddress = "AP"
            Case "X" : getCompAddress = "Columns with address lines"
            Case "H" : getCompAddress = "Address"
            Case Else : getCompAddress = ""
        End Select
    End Function
    Private Function getHomeCountry(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getHomeCountry = "HomeCountry"
            Case "V" : getHomeCountry = getFieldValue(currComp.HomeCountry, "ST")
            Case "F" : getHomeCountry = "ST"
            Case "P" : getHomeCountry = "HomeCountry"
            Case "T" : getHomeCountry = "E"
            ' As with the organiser, the description is the current value and not fixed text.
            Case "X" : getHomeCountry = currComp.HomeCountry
            Case "H" : getHomeCountry = "Home Country"
            Case Else : getHomeCountry = ""
        End Select
    End Function
    Private Function getQueryEmail(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getQueryEmail = "QueryEmail"
            Case "V" : getQueryEmail = getFieldValue(currComp.QueryEmail, "EM")
            Case "F" : getQueryEmail = "EM"
            Case "P" : getQueryEmail = "QueryEmail"
            Case "T" : getQueryEmail = "A"
            Case "H" : getQueryEmail = "Query Email"
            Case Else : getQueryEmail = ""
        End Select
    End Function
    Private Function getJudge(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getJudge = "Judge"
            Case "V" : getJudge = getFieldValue(currComp.JudgeName, "ST")
            Case "F" : getJudge = "ST"
            Case "P" : getJudge = "Judge"
            Case "T" : getJudge = "C"
            Case "H" : getJudge = "Judge"
            Case Else : getJudge = ""
        End Select
    End Function
    Private Function getCompDate(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getCompDate = "CompDate"
            Case "V" : getCompDate = getFieldValue(currComp.CompDate, "DA")
            Case "F" : getCompDate = "DA"
            ' The sample is a fixed date that shows the expected day-month-year layout,
            ' independent of the current date.
            Case "P" : getCompDate = "17-Jun-2014"
            Case "T" : getCompDate = "AP"
            ' Date.ToString uses the current culture's general format, so this includes a midnight
            ' time part. Its layout differs from the sample above.
            Case "X" : getCompDate = Today.ToString
            Case "H" : getCompDate = "Comp Date"
            Case Else : getCompDate = ""
        End Select
    End Function
    Private Function getEntriesOpen(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getEntriesOpen = "EntriesOpen"
            Case "V" : getEntriesOpen = getFieldValue(currComp.EntriesOpen, "DA")
            Case "F" : getEntriesOpen = "DA"
            Case "P" : getEntriesOpen = "17-Jun-2014"
            Case "T" : getEntriesOpen = "AP"
            ' Same as the competition date: culture-dependent, with a midnight time part.
            Case "X" : getEntriesOpen = Today.ToString
            Case "H" : getEntriesOpen = "Entries Open"
            Case Else : getEntriesOpen = ""
        End Select
    End Function
    Private Function getEntriesClose(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getEntriesClose = "EntriesClose"
            Case "V" : getEntriesClose = getFieldValue(currComp.EntriesClose, "DA")
            Case "F" : getEntriesClose = "DA"
            Case "P" : getEntriesClose = "17-Jun-2014"
            Case "T" : getEntriesClose = "AP"
            ' Now includes the actual time of day, unlike Today in the other date fields.
            Case "X" : getEntriesClose = Now.ToString
            Case "X" : getEntriesClose = currComp.EntriesClose.ToString
            Case "H" : getEntriesClose = "Entries Close"
            Case Else : getEntriesClose = ""
        End Select
    End Function
    Private Function getYear(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getYear = "Year"
            ' The year is returned as stored, with no getFieldValue step, even though the format
            ' code is ST.
            Case "V" : getYear = currComp.Year
            Case "F" : getYear = "ST"
            ' The sample follows the clock, so it changes at each new year.
            Case "P" : getYear = CStr(Now.Year)
            Case "T" : getYear = "AP"
            Case "X" : getYear = Now.Year.ToString
            Case "H" : getYear = "Year"
            Case Else : getYear = ""
        End Select
    End Function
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
    Private Function getClubWebLogo(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getClubWebLogo = "ClubWebLogo"
            Case "V" : getClubWebLogo = getFieldValue(currComp.ClubWebLogo, "ST")
            Case "F" : getClubWebLogo = "ST"
            Case "P" : getClubWebLogo = "ClubWebLogo"
            Case "T" : getClubWebLogo = "X"
            ' The description is a fixed example path, not the competition's stored logo.
            Case "X" : getClubWebLogo = "C:\documents\100pxlogo.png"
            Case "H" : getClubWebLogo = "Club Web Logo"
            Case Else : getClubWebLogo = ""
        End Select
    End Function
    Private Function getShowLogo(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getShowLogo = "ShowLogo"
            Case "V" : getShowLogo = getFieldValue(currComp.ShowLogo, "ST")
            Case "F" : getShowLogo = "ST"
            Case "P" : getShowLogo = "ShowLogo"
            Case "T" : getShowLogo = "X"
            ' This is a fixed example path, like the club web logo.
            Case "X" : getShowLogo = "C:\documents\300pxlogo.png"
            Case "H" : getShowLogo = "Show Logo"
            Case Else : getShowLogo = ""
        End Select
    End Function
    Private Function getDescription(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getDescription = "Description"
            Case "V" : getDescription = getFieldValue(currComp.Description, "ST")
            Case "F" : getDescription = "ST"
            Case "P" : getDescription = "Description"
            Case "T" : getDescription = "A"
            ' Each description field may hold either text or an html file name, as these
            ' descriptions state.
            Case "X" : getDescription = "English description or html file name"
            Case "H" : getDescription = "Description"
            Case Else : getDescription = ""
        End Select
    End Function
    Private Function getDescription_de(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getDescription_de = "Description_de"
            Case "V" : getDescription_de = getFieldValue(currComp.Description_de, "ST")
            Case "F" : getDescription_de = "ST"
            Case "P" : getDescription_de = "Description_de"
            Case "T" : getDescription_de = "X"
            Case "X" : getDescription_de = "German description or html file name"
            ' Each language heading has a space before the suffix, so it differs from the internal
            ' name by more than spacing alone.
            Case "H" : getDescription_de = "Description _de"
            Case Else : getDescription_de = ""
        End Select
    End Function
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
    Private Function getIsMembersOnly(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getIsMembersOnly = "IsMembersOnly"
            Case "V" : getIsMembersOnly = getFieldValue(currComp.IsMembersOnly, "BO")
            Case "F" : getIsMembersOnly = "BO"
            ' The sample is whatever _falseValue holds when called. It is Nothing until assigned.
            Case "P" : getIsMembersOnly = _falseValue
            Case "T" : getIsMembersOnly = "A"
            Case "H" : getIsMembersOnly = "Is Members Only"
            Case Else : getIsMembersOnly = ""
        End Select
    End Function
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
    Private Function getInterclubMinPgrs(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : getInterclubMinPgrs = "InterclubMinPgrs"
            ' The three interclub counts use the IN format and share the sample "9999".
            Case "V" : getInterclubMinPgrs = getFieldValue(currComp.InterclubMinPgrs, "IN")
            Case "F" : getInterclubMinPgrs = "IN"
            Case "P" : getInterclubMinPgrs = "9999"
            Case "T" : getInterclubMinPgrs = "C"
            Case "X" : getInterclubMinPgrs = "Minimum number of photographers in an interclub competition"
            Case "H" : getInterclubMinPgrs = "Interclub Min Pgrs"
            Case Else : getInterclubMinPgrs = ""
        End Select
    End Function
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

End Module

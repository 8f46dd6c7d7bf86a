Option Compare Text
Option Explicit On

Imports GlobalExtensions
Imports BelneNia.modRegEx
Imports BelneNia.clsSpreadsheet

Partial Module modSupportedFields

    ''' <summary>
    ''' Each field getter answers according to a type code: "N" is the field name, "V" the value,
    ''' "F" the data format, "P" a sample value, "H" the heading and "E" the help text. Under Option
    ''' Compare Text, Select Case matches these codes regardless of case. A code with no case
    ''' returns an empty string. Here "E" has no case, so the help text comes back empty.
    ''' </summary>
    Private Function getListSinceLast(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getListSinceLast = "ListSinceLast"
            Case "V"
                ' Competition-level fields read currComp and ignore source, so source may be
                ' Nothing for them.
                getListSinceLast = getFieldValue(currComp.ListSinceLast, "BO")
            Case "F"
                getListSinceLast = "BO"
            Case "P"
                ' The sample for a flag field is whatever _falseValue holds at the time of the
                ' call.
                getListSinceLast = _falseValue
            Case "T"
                getListSinceLast = "W"
            Case "H"
                getListSinceLast = "If True, the entrant summary only includes entries made since the last summary"
            Case Else
                getListSinceLast = ""
        End Select
    End Function

    Private Function getChairmanSalut(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getChairmanSalut = "ChairmanSalut"
            Case "V"
                ' The Chairman field holds pipe-separated parts, and part 0 is the salutation.
                getChairmanSalut = getContactElem(currComp.Chairman, 0)
            Case "F"
                getChairmanSalut = "ST"
            Case "P"
                getChairmanSalut = "Mr"
            Case "T"
                getChairmanSalut = "X"
            Case "H"
                getChairmanSalut = "Chairman"
            Case "E"
                getChairmanSalut = "Saluation for the Chairman on FIAP/PSA reports|For example, Mr. Mrs. Sir"
            Case Else
                getChairmanSalut = ""
        End Select
    End Function

    Private Function getChairmanFirstName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getChairmanFirstName = "ChairmanFirstName"
            Case "V"
                getChairmanFirstName = getContactElem(currComp.Chairman, 1)
            Case "F"
                getChairmanFirstName = "ST"
            Case "P"
                getChairmanFirstName = "ChairF"
            Case "T"
                getChairmanFirstName = "X"
            Case "H"
                getChairmanFirstName = ""
            Case "E"
                getChairmanFirstName = "First name of the Chairman on FIAP/PSA reports"
            Case Else
                getChairmanFirstName = ""
        End Select
    End Function

    Private Function getChairmanLastName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getChairmanLastName = "ChairmanLastName"
            Case "V"
                getChairmanLastName = getContactElem(currComp.Chairman, 2)
            Case "F"
                getChairmanLastName = "ST"
            Case "P"
                getChairmanLastName = "ChairL"
            Case "T"
                getChairmanLastName = "X"
            Case "H"
                getChairmanLastName = ""
            Case "E"
                getChairmanLastName = "Last name of the Chairman on FIAP/PSA reports"
            Case Else
                getChairmanLastName = ""
        End Select
    End Function

    Private Function getContactSalut(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getContactSalut = "ContactSalut"
            Case "V"
                ' The Contact field uses the same pipe layout as the Chairman field, and part 0 is
                ' the salutation.
                getContactSalut = getContactElem(currComp.Contact, 0)
            Case "F"
                getContactSalut = "ST"
            Case "P"
                getContactSalut = "Mr"
            Case "T"
                getContactSalut = "X"
            Case "H"
                getContactSalut = "Contact"
            Case "E"
                getContactSalut = "Saluation for the contact on FIAP/PSA reports|For example, Mr. Mrs. Sir"
            Case Else
                getContactSalut = ""
        End Select
    End Function

    Private Function getContactFirstName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getContactFirstName = "ContactFirstName"
            Case "V"
                getContactFirstName = getContactElem(currComp.Contact, 1)
            Case "F"
                getContactFirstName = "ST"
            Case "P"
                getContactFirstName = "ContactF"
            Case "T"
                getContactFirstName = "X"
            Case "H"
                getContactFirstName = ""
            Case "E"
                getContactFirstName = "First name of the contact on FIAP/PSA reports"
            Case Else
                getContactFirstName = ""
        End Select
    End Function

    Private Function getContactLastName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getContactLastName = "ContactLastName"
            Case "V"
                getContactLastName = getContactElem(currComp.Contact, 2)
            Case "F"
                getContactLastName = "ST"
            Case "P"
                getContactLastName = "ContactL"
            Case "T"
                getContactLastName = "X"
            Case "H"
                getContactLastName = ""
            Case "E"
                getContactLastName = "Last name of the contact on FIAP/PSA reports"
            Case Else
                getContactLastName = ""
        End Select
    End Function

    Private Function getContactPhone(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getContactPhone = "ContactPhone"
            Case "V"
                ' Part 3 is the phone number, so the Contact field needs at least four parts or
                ' this call throws.
                getContactPhone = getContactElem(currComp.Contact, 3)
            Case "F"
                getContactPhone = "ST"
            Case "P"
                getContactPhone = "0101 999888"
            Case "T"
                getContactPhone = "X"
            Case "H"
                getContactPhone = ""
            Case "E"
                getContactPhone = "Phone number of the contact on FIAP/PSA reports"
            Case Else
                getContactPhone = ""
        End Select
    End Function

    ''' <summary>
    ''' The field is split on "|" and ndx picks one part. The callers use 0 for the salutation, 1
    ''' for the first name, 2 for the last name and 3 for the phone. For "Mr|ChairF|ChairL", index 2
    ''' gives "ChairL". ndx is a String and is converted to an index at run time. A null field, or
    ''' one with too few parts, throws instead of returning an empty string.
    ''' </summary>
    Private Function getContactElem(fld As String, ndx As String) As String
        getContactElem = fld.Split("|")(ndx)
    End Function

    Private Function getExpirationWarningSent(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getExpirationWarningSent = "ExpirationWarningSent"
            Case "V"
                getExpirationWarningSent = getFieldValue(currComp.ExpirationWarningSent, "BO")
            Case "F"
                getExpirationWarningSent = "BO"
            Case "P"
                ' The sample for this flag field reads _trueValue at the time of the call.
                getExpirationWarningSent = _trueValue
            Case "T"
                getExpirationWarningSent = "W"
            Case "H"
                getExpirationWarningSent = "Expiration Warning Sent"
            Case "E"
                ' The wording depends on compOrEx, so the help text can change with the current
                ' setting.
                getExpirationWarningSent = "If True, an warning has been sent that the " & compOrEx() & " data will be removed from the web"
            Case Else
                getExpirationWarningSent = ""
        End Select
    End Function

    Private Function getEntrantCount(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getEntrantCount = "EntrantCount"
            Case "V"
                ' Unlike the competition fields, this reads source late-bound. The object passed
                ' must have an EntrantCount member, and a null source throws.
                getEntrantCount = getFieldValue(source.EntrantCount, "IN")
            Case "F"
                getEntrantCount = "IN"
            Case "P"
                getEntrantCount = "9999"
            Case "T"
                getEntrantCount = "AP"
            Case "H"
                getEntrantCount = "Entrant Count"
            Case "E"
                getEntrantCount = "The number of entrants in the " & compOrEx()
            Case Else
                getEntrantCount = ""
        End Select
    End Function

    Private Function getToday(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getToday = "Today"
            Case "V"
                ' The value and the sample both come from the clock at call time, so two calls
                ' made across midnight return different days.
                getToday = pcsDateFormat(Now)
            Case "F"
                getToday = "DA"
            Case "P"
                getToday = pcsDateFormat(Now)
            Case "T"
                getToday = "AP"
            Case "H"
                getToday = "Today (date)"
            Case "E"
                getToday = "Today's date - " & pcsDateFormat(Now)
            Case Else
                getToday = ""
        End Select
    End Function

    Private Function getNow(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getNow = "Now"
            Case "V"
                ' The pattern gives the day without a leading zero, the abbreviated month name of
                ' the current culture, a four-digit year and 24-hour time.
                getNow = Format(Now, "d-MMM-yyyy HH:mm")
            Case "F"
                getNow = "DA"
            Case "P"
                getNow = Format(Now, "d-MMM-yyyy HH:mm")
            Case "T"
                getNow = "AP"
            Case "E"
                getNow = pcsDateFormat(Now)
            Case "H"
                getNow = "Now (date and time) - " & Format(Now, "d-MMM-yyyy HH:mm")
            Case Else
                getNow = ""
        End Select
    End Function

    Private Function getID(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getID = "ID"
            Case "V"
                'This fixes an error caused by using the Entrants collection
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("ID") Is Nothing Then
                    getID = getFieldValue(source.entrant.ID, "IN")
                Else
                    getID = getFieldValue(source.ID, "IN")
                End If
            Case "F"
                getID = "IN"
            Case "P"
                getID = "9999"
            Case "T"
                getID = "AP"
            Case "H"
                getID = "ID"
            Case "E"
                getID = "A unique numeric identifier for each entrant"
            Case Else
                getID = ""
        End Select
    End Function

    Private Function getLastName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getLastName = "LastName"
            Case "V"
                'This fixes an error caused by using the Entrants collection
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("LastName") Is Nothing Then
                    getLastName = getFieldValue(source.entrant.LastName, "ST")
                ElseIf source.GetType Is GetType(clsClub) Then
                    getLastName = getFieldValue(source.RepLastName, "ST")
                Else
                    getLastName = getFieldValue(source.LastName, "ST")
                End If
            Case "F"
                getLastName = "ST"
            Case "P"
                getLastName = "LastName"
            Case "T"
                getLastName = "AP"
            Case "H"
                getLastName = "Last Name"
            Case "E"
                ' Unlike most help texts, this one inspects source, so "E" needs a non-null source
                ' here.
                If source.GetType Is GetType(clsClub) Then
                    getLastName = "Representative's last name"
                Else
                    getLastName = "Last name"
                End If
            Case Else
                getLastName = ""
        End Select
    End Function

    Private Function getFirstName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getFirstName = "FirstName"
            Case "V"
                'This fixes an error caused by using the Entrants collection
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("FirstName") Is Nothing Then
                    getFirstName = getFieldValue(source.entrant.FirstName, "ST")
                ElseIf source.GetType Is GetType(clsClub) Then
                    getFirstName = getFieldValue(source.RepFirstName, "ST")
                Else
                    getFirstName = getFieldValue(source.FirstName, "ST")
                End If
            Case "F"
                getFirstName = "ST"
            Case "P"
                getFirstName = "FirstName"
            Case "T"
                getFirstName = "AP"
            Case "H"
                getFirstName = "First Name"
            Case "E"
                If source.GetType Is GetType(clsClub) Then
                    getFirstName = "Representative's first name"
                Else
                    getFirstName = "First name"
                End If
            Case Else
                getFirstName = ""
        End Select
    End Function

    Private Function getHonours(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getHonours = "Honours"
            Case "V"
                'This fixes an error caused by using the Entrants collection
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("Honours") Is Nothing Then
                    getHonours = getFieldValue(source.entrant.Honours, "ST")
                Else
                    getHonours = getFieldValue(source.Honours, "ST")
                End If
            Case "F"
                getHonours = "ST"
            Case "P"
                getHonours = "Honours"
            Case "T"
                getHonours = "AP"
            Case "H"
                getHonours = "Honours"
            Case "E"
                getHonours = "Photographic honours"
            Case Else
                getHonours = ""
        End Select
    End Function

    Private Function getName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getName = "Name"
            Case "F"
                getName = "ST"
            Case "T"
                getName = "AP"
            Case "E"
                getName = "First name and last name"
            Case Else
                ' Every type not handled above, including "V", "P" and "H", is passed to both name
                ' getters and the results are joined with one space. So the sample is "FirstName
                ' LastName" and the heading is "First Name Last Name". An unknown type gives a
                ' single space, not an empty string.
                getName = getFirstName(type, source) & " " & getLastName(type, source)
        End Select

    End Function

    Private Function getFullName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getFullName = "FullName"
            Case "F"
                getFullName = "ST"
            Case "T"
                getFullName = "AP"
            Case "E"
                getFullName = "Full name and photographic honours"
            Case Else
                ' This joins the same way with honours added, so the sample is "FirstName LastName
                ' Honours". An unknown type gives two spaces.
                getFullName = getFirstName(type, source) & " " & getLastName(type, source) & " " &
             getHonours(type, source)
        End Select

    End Function

    Private Function getDateOfBirth(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getDateOfBirth = "DateOfBirth"
            Case "V"
                'This fixes an error caused by using the Entrants collection
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("DateOfBirth") Is Nothing Then
                    getDateOfBirth = getFieldValue(source.entrant.DateOfBirth, "DA")
                Else
                    getDateOfBirth = getFieldValue(source.DateOfBirth, "DA")
                End If
            Case "F"
                getDateOfBirth = "DA"
            Case "P"
                getDateOfBirth = "17-Jun-2014"
            Case "T"
                getDateOfBirth = "AP"
            Case "H"
                getDateOfBirth = "Date Of Birth"
            Case Else
                getDateOfBirth = ""
        End Select
    End Function

    Private Function getAddress(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getAddress = "Address"
            Case "V"
                Dim addr1 As String = ""
                Dim addr2 As String = ""
                'This fixes an error caused by using the Entrants collection
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("Address") Is Nothing Then
                    addr1 = getFieldValue(source.entrant.post, "ST")
                    addr2 = getFieldValue(source.entrant.country, "ST")
                Else
                    addr1 = getFieldValue(source.post, "ST")
                    addr2 = getFieldValue(source.country, "ST")
                End If
                getAddress = makeFullAddress(addr1, addr2, 5, "|", True)
            Case "F"
                getAddress = "ST"
            Case "P"
                If _forPrint = True Then
                    getAddress = addressPlaceholder.Replace(", ", vbCr)
                Else
                    ' When not printing, the sample stays on one line with comma separators.
                    getAddress = addressPlaceholder
                End If
            Case "T"
                getAddress = "AP"
            Case "E"
                getAddress = "Lines of address"
            Case "H"
                getAddress = "Address"
            Case Else
                getAddress = ""
        End Select
    End Function

    Private Function getAddress1(type As String, Optional source As Object = Nothing) As String
        getAddress1 = getAddressLine(1, type, source)
    End Function

    Private Function getAddress2(type As String, Optional source As Object = Nothing) As String
        getAddress2 = getAddressLine(2, type, source)
    End Function

    Private Function getAddress3(type As String, Optional source As Object = Nothing) As String
        getAddress3 = getAddressLine(3, type, source)
    End Function

End Module

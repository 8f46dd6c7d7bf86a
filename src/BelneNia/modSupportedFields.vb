' Defines the named fields that records can show or print: competitions, entrants, clubs, entries
' and related records. Eight case-insensitive dictionaries map a field name to a locateField
' delegate. Each get… accessor answers short codes for its own field: N key, V current value, F
' type code, P sample, T selector, H heading and E explanation. Competition-level accessors read
' the shared currComp, and a few read currClass. Record-level accessors read the source argument,
' and for a clsEntry they fall back to its entrant. getFieldValue turns raw values into text by
' type code, and SetFieldDictionary must run first because it sets the print mode that toShow and
' the address sample use.
Option Compare Text
Option Explicit On

Imports System.Windows.Forms
Imports BelneNia.modPCS_Common
Imports GlobalExtensions
Imports BelneNia.modRegEx
Imports BelneNia.clsSpreadsheet
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports ExcelApi.Style
Imports ExcelApi
Imports System.Collections.Concurrent
Imports System.Data.Common

Partial Module modSupportedFields
    ''' <summary>
    ''' Sample text for address prompts: five numbered lines and a country, separated by ", ".
    ''' getCompAddress returns it unchanged for code P. getAddress returns it unchanged or, in print
    ''' mode, replaces each ", " with a carriage return so the sample becomes six lines.
    ''' </summary>
    Private Const addressPlaceholder As String = "Line 1, Line 2, Line 3, Line 4, Line 5, Country"
    ''' <summary>
    ''' Each catalogue is keyed by field name with StringComparer.OrdinalIgnoreCase, so "compname"
    ''' and "CompName" find the same entry. Two keys that differ only in case count as the same key
    ''' in one dictionary. getElemDictionary selects one of these by element type, and
    ''' SetFieldDictionary empties all eight before calling setFields.
    ''' </summary>
    Friend competitionFields As Dictionary(Of String, locateField) = New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend clubFields As Dictionary(Of String, locateField) = New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend packageFields As Dictionary(Of String, locateField) = New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend groupFields As Dictionary(Of String, locateField) = New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend entrantFields As Dictionary(Of String, locateField) = New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend mediumFields As Dictionary(Of String, locateField) = New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend classFields As Dictionary(Of String, locateField) = New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)
    Friend entryFields As Dictionary(Of String, locateField) = New Dictionary(Of String, locateField)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' Print-mode flag, written only by SetFieldDictionary. When True, toShow rejects fields whose
    ''' T code has no second character "P". getAddress also switches its sample from commas to
    ''' carriage returns.
    ''' </summary>
    Private _forPrint As Boolean = False
    ''' <summary>
    ''' Address separator set by SetFieldDictionary: vbCr in print mode, "," otherwise. It starts as
    ''' "," so it has a value before SetFieldDictionary is first called.
    ''' </summary>
    Private _addressSep As String = ","
    ''' <summary>
    ''' Text that getFieldValue's BO branch returns for True. Boolean accessors whose sample is true
    ''' also return it for code P. It is "True" until trueValue is assigned.
    ''' </summary>
    Private _trueValue As String = "True"
    ''' <summary>
    ''' Counterpart of _trueValue: returned for False by the BO branch and as the sample for boolean
    ''' fields whose sample is false. It is "False" until falseValue is assigned.
    ''' </summary>
    Private _falseValue As String = "False"

    ''' <summary>
    ''' Write-only setter for the True text. getFieldValue and the samples read _trueValue each time
    ''' they run, so after assigning "Yes" every later true BO value and true sample reads "Yes".
    ''' Strings produced before the assignment keep the old text.
    ''' </summary>
    Public WriteOnly Property trueValue() As String
        Set(ByVal value As String)
            _trueValue = value
        End Set
    End Property

    ''' <summary>
    ''' Write-only setter for the False text, read by the BO branch of getFieldValue and by samples
    ''' that return _falseValue. Like trueValue, it affects only calls made after the assignment.
    ''' </summary>
    Public WriteOnly Property falseValue() As String
        Set(ByVal value As String)
            _falseValue = value
        End Set
    End Property

    ''' <summary>
    ''' Maps an element type to its dictionary. Option Compare Text makes Select Case compare
    ''' strings case-insensitively, so "Entrant", "entrant", "E" and "e" all return entrantFields.
    ''' Seven types also accept a single letter; Competition is the exception and needs its full
    ''' word. An unrecognised type returns Nothing, so check the result before passing it to
    ''' fieldExists, whose ContainsKey call would throw NullReferenceException on Nothing.
    ''' </summary>
    Friend Function getElemDictionary(ByVal type As String) As Dictionary(Of String, locateField)

        Select Case type
            Case "Competition"
                Return competitionFields
            ' "Club/School" is the long form for clubs and "S" is its letter, so "Club" alone
            ' matches no Case and falls through to Nothing.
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
        End Select
        Return Nothing
	End Function

    ''' <summary>
    ''' A plain key lookup whose case-insensitivity comes from the dictionary's comparer. For
    ''' example, fieldExists("lastname", d) finds a "LastName" key. dict must not be Nothing.
    ''' </summary>
    Friend Function fieldExists(ByVal fld As String, dict As Dictionary(Of String, locateField)) As Boolean
        Return dict.ContainsKey(fld)
    End Function
    ''' <summary>
    ''' Decides whether a field belongs in a list filtered by selector flag. It compares the field's
    ''' T code with the flag and, in print mode, also requires the T code to mark the field
    ''' printable. The default flag "A" admits every field that passes the print check.
    ''' </summary>
    Friend Function toShow(ByVal lf As locateField, Optional ByVal flag As String = "A") As Boolean
        ' Only the first character of flag matters, so "Web" acts like "W". An empty flag makes
        ' Substring throw ArgumentOutOfRangeException.
        Dim type As String = flag.Substring(0, 1)
        ' The field is asked for its T code with no source object. Each T branch here returns a
        ' literal, so none needs source. A new accessor must keep T independent of source, or this
        ' call will fail on Nothing.
        Dim frm As String = lf.Invoke("T"c, Nothing)
        ' In print mode only printable fields are shown.
        If _forPrint Then
            ' Print mode needs a second character "P". "AP" passes, while the one-letter codes
            ' "X", "A", "E", "C" and "W" fail here. An empty T code would make Substring(0, 1)
            ' below throw.
            If frm.Length = 1 OrElse frm.Substring(1, 1) <> "P" Then
                Return False
            End If
        End If
        ' Any other flag must match the T code's first letter, compared case-insensitively under
        ' Option Compare Text. Flag "X" with T "AP" compares "A" with "X" and gives False; with T
        ' "X" it gives True. A T of "A" therefore appears only when the flag itself is "A".
        Return type = "A" OrElse frm.Substring(0, 1) = type
    End Function

    ''' <summary>
    ''' Resets the catalogue for screen or print use. The order matters: the mode and separator are
    ''' set first, then the eight dictionaries are cleared, and setFields is called last. That way
    ''' setFields sees the new mode and finds no keys left over from an earlier call.
    ''' </summary>
    Friend Sub SetFieldDictionary(ByVal forPrint As Boolean)
        _forPrint = forPrint
        If _forPrint Then
            ' A bare carriage return is used as the separator when printing, and a comma
            ' otherwise.
            _addressSep = vbCr
        Else
            _addressSep = ","
        End If
        competitionFields.Clear()
        clubFields.Clear()
        packageFields.Clear()
        groupFields.Clear()
        entrantFields.Clear()
        mediumFields.Clear()
        classFields.Clear()
        entryFields.Clear()
        ' setFields is called after the clears so the dictionaries start empty for it.
        setFields()
    End Sub

    ''' <summary>
    ''' Converts a raw value to text using a two-letter type code. v is Object, so the comparisons
    ''' and conversions below are late-bound and depend on v's runtime type. Codes without their own
    ''' Case, such as ST, EM and CO, go to ToString, which throws NullReferenceException when v is
    ''' Nothing.
    ''' </summary>
    Private Function getFieldValue(ByVal v As Object, ByVal type As String) As String

        Select Case type
            Case "DA"
                ' The 1900 date is the empty-date marker and becomes "". Any other date is
                ' formatted with the current culture's "d" short-date pattern. IIf evaluates both
                ' arguments, so Format runs even when the marker date is passed.
                Return IIf(v = #1/1/1900#, "", Format(v, "d"))
            Case "IN"
                ' Zero counts as blank: 12 gives "12", while 0 skips this Return and falls out of
                ' the Select to the final Return "".
                If v <> CInt(0) Then Return v.ToString
            Case "SI"
                ' Non-zero numbers get exactly two decimals, e.g. 12.5 becomes "12.50" and 7
                ' becomes "7.00". Zero falls through to "" as in the IN branch.
                If v <> CInt(0) Then Return Format(v, "0.00")
            Case "BO"
                ' CBool accepts booleans, numbers (non-zero is True) and the strings
                ' "True"/"False"; any other string throws InvalidCastException. The configured
                ' texts are returned, so the output follows the latest trueValue and falseValue
                ' assignments.
                Return IIf(CBool(v), _trueValue, _falseValue)
            Case Else
                Return v.ToString
        End Select
        ' Reached only when the IN or SI branch sees a zero value.
        Return ""

    End Function

    '============================================================
    ' Separate Private sub for each field
    '============================================================

    Private Function getCompName(type As String, Optional source As Object = Nothing) As String
        ' Most accessors follow this pattern: the result is preset to "" and one Case assigns per
        ' code, so an unknown code such as "Z" returns "". V returns currComp.Name directly,
        ' without going through getFieldValue. T "AP" makes the field printable, and toShow lists
        ' it only under flag "A".
        getCompName = ""
        Select Case type
            Case "N"
                getCompName = "CompName"
            Case "V"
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
                ' The explanation text is passed through setCompOrEx before it is returned, as
                ' several other competition fields do, rather than returned as a fixed literal.
                getCompName = setCompOrEx("This competition name")
        End Select
    End Function
    Private Function getCompTitle(type As String, Optional source As Object = Nothing) As String
        ' Works like getCompName, but V goes through getFieldValue with "ST", which is ToString,
        ' and a Nothing Title would make that ToString throw. getCompDisplayName relies on V
        ' returning "" for a competition without a title.
        getCompTitle = ""
        Select Case type
            Case "N"
                getCompTitle = "CompTitle"
            Case "V"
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
    ''' Asks getCompTitle for the same code and uses getCompName only when that answer is empty. For
    ''' V: a blank title with name "Spring Open" gives "Spring Open", and a set title wins. For N,
    ''' F, P, T, H and E the title accessor never returns "", so its metadata is used. An unknown
    ''' code returns "" from both.
    ''' </summary>
    Private Function getCompDisplayName(type As String, Optional source As Object = Nothing) As String
        Dim cTitle As String = getCompTitle(type, source)

        ' In VB a Nothing string also equals "", so a Nothing result also falls back to the name.
        If cTitle = "" Then
            Return getCompName(type, source)
        Else
            Return cTitle
        End If
    End Function
    Private Function getIsExhibition(type As String, Optional source As Object = Nothing) As String
        ' A boolean flag on currComp: V goes through the BO branch and reads as the configured
        ' true/false text, and the sample is _trueValue. T "X" hides the field in print mode and
        ' lists it only under flags "A" and "X".
        getIsExhibition = ""
        Select Case type
            Case "N"
                getIsExhibition = "IsExhibition"
            Case "V"
                getIsExhibition = getFieldValue(currComp.IsExhibition, "BO")
            Case "F"
                getIsExhibition = "BO"
            Case "P"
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
        ' V is the stored path's ToString. E inserts compOrEx() into the sentence each time it is
        ' asked, so the wording follows that call's current result.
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
                getCompFilePath = "The path to the " & compOrEx() & "'s .pcss file "
        End Select
    End Function
    Private Function getImageFolder(type As String, Optional source As Object = Nothing) As String
        ' A free-text field read from currComp. Its sample P is the field name itself, which is
        ' how the string fields here fill the sample when no better one exists. T "X" keeps it out
        ' of print lists.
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
        ' Code E returns the stored organiser value rather than a description, so E and V give the
        ' same text whenever Organiser is a plain string. T "E" means toShow lists the field only
        ' for flags "A" and "E".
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
                getOrganiser = currComp.Organiser
            Case "H"
                getOrganiser = "Organiser"
        End Select
    End Function
    Private Function getCompAddress(type As String, Optional source As Object = Nothing) As String
        ' N uses the same key, "Address", as getAddress, so the two can sit only in different
        ' dictionaries, since keys must be unique within one.
        getCompAddress = ""
        Select Case type
            Case "N"
                getCompAddress = "Address"
            Case "V"
                ' The stored address and home country go through ST and are then combined by
                ' makeFullAddress with 5, vbCrLf and True. getAddress passes "|" instead of
                ' vbCrLf, so the two address fields separate their lines differently.
                getCompAddress = makeFullAddress(getFieldValue(currComp.Address, "ST"), getFieldValue(currComp.HomeCountry, "ST"), 5, vbCrLf, True)
            Case "F"
                getCompAddress = "ST"
            Case "P"
                ' The sample stays comma-separated here, even in print mode; only getAddress
                ' converts it to line breaks.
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
        ' H and E share one Case, so the heading and the explanation are the same text. T "E"
        ' limits the field to flags "A" and "E".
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
            Case "H", "E"
                getHomeCountry = "Your Country"
        End Select
    End Function
    Private Function getQueryEmail(type As String, Optional source As Object = Nothing) As String
        ' Typed "EM". getFieldValue has no EM branch, so the value is rendered by ToString exactly
        ' as ST would render it. T "A" lists the field only under flag "A" and keeps it out of
        ' print lists.
        getQueryEmail = ""
        Select Case type
            Case "N"
                getQueryEmail = "QueryEmail"
            Case "V"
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
        ' V reads currComp.JudgeName although the key is "Judge", so the key and the property name
        ' differ. T "C" puts the field in the flag-"C" list together with the interclub fields.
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
        ' Date field: V goes through DA, so the empty-date marker shows as "" and any other date
        ' in short-date form. T "AP" makes it printable, and toShow lists it only under flag "A".
        getCompDate = ""
        Select Case type
            Case "N"
                getCompDate = "CompDate"
            Case "V"
                getCompDate = getFieldValue(currComp.CompDate, "DA")
            Case "F"
                getCompDate = "DA"
            Case "P"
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
        ' Same shape as getCompDate: DA value, printable "AP" selector, and a fixed explanation
        ' literal.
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
        ' Mirrors getEntriesOpen, except that the explanation is passed through setCompOrEx.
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
        ' V returns currComp.Year directly, so getFieldValue's zero-to-blank rule does not apply
        ' to it. P converts Now.Year to a string, giving the current four-digit year, so the
        ' sample changes with the clock.
        getYear = ""
        Select Case type
            Case "N"
                getYear = "Year"
            Case "V"
                getYear = currComp.Year
            Case "F"
                getYear = "ST"
            Case "P"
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
        ' The sample is the local machine's time zone id from TimeZoneInfo.Local, so it differs
        ' between machines. T "A" lists the field only under flag "A" and keeps it out of print
        ' lists.
        getTimeZone = ""
        Select Case type
            Case "N"
                getTimeZone = "TimeZone"
            Case "V"
                getTimeZone = getFieldValue(currComp.TimeZone, "ST")
            Case "F"
                getTimeZone = "ST"
            Case "P"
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
        ' The explanation has two parts joined by "|", the same separator that the contact and
        ' address values are split on below.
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
                getClubWebLogo = "The logo used on entry web pages|Maximum dimensions: 500 pixels wide by 100 pixels high"
        End Select
    End Function
    Private Function getShowLogo(type As String, Optional source As Object = Nothing) As String
        ' A string field from currComp with a fixed explanation; T "X" keeps it out of print
        ' lists.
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
        ' The English description has T "A", while the language variants below have T "X". With
        ' flag "X", toShow compares "A" with "X" for this field and drops it, but keeps the
        ' translations.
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
                getDescription = "The description or html file name in English"
        End Select
    End Function
    Private Function getDescription_de(type As String, Optional source As Object = Nothing) As String
        ' The language variants share the heading "Description", so H alone cannot tell them
        ' apart; only N and E name the language. Each reads its own currComp property through ST.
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
                getDescription_de = "Description"
            Case "E"
                getDescription_de = "The description or html file name in German"
        End Select
    End Function
    Private Function getDescription_es(type As String, Optional source As Object = Nothing) As String
        ' Spanish variant: same contract as the German one, with its own key and currComp
        ' property.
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
        ' French variant: same contract as the German one, with its own key and currComp property.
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
        ' Italian variant: same contract as the German one, with its own key and currComp
        ' property.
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
        ' Turkish variant: same contract as the German one, with its own key and currComp
        ' property.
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
        ' The sample is _falseValue, unlike getIsExhibition's _trueValue, so the two samples
        ' differ even with the same true/false texts. T "A" shows the field only under flag "A"
        ' and never in print mode.
        getIsMembersOnly = ""
        Select Case type
            Case "N"
                getIsMembersOnly = "IsMembersOnly"
            Case "V"
                getIsMembersOnly = getFieldValue(currComp.IsMembersOnly, "BO")
            Case "F"
                getIsMembersOnly = "BO"
            Case "P"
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
        ' Shares T "C" with getJudge and the interclub count fields, so a flag-"C" list gathers
        ' these together.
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
        ' IN field: a stored 0 renders as "" and 5 as "5". The sample is the text "9999" rather
        ' than a number, matching the other count fields.
        getInterclubMinPgrs = ""
        Select Case type
            Case "N"
                getInterclubMinPgrs = "InterclubMinPgrs"
            Case "V"
                getInterclubMinPgrs = getFieldValue(currComp.InterclubMinPgrs, "IN")
            Case "F"
                getInterclubMinPgrs = "IN"
            Case "P"
                getInterclubMinPgrs = "9999"
            Case "T"
                getInterclubMinPgrs = "C"
            Case "H"
                getInterclubMinPgrs = "Interclub Min Pgrs"
            Case "E"
                getInterclubMinPgrs = "The minimum number of photographers in an interclub competition"
        End Select
    End Function




    ''' <summary>
    ''' Uses early Returns and a Case Else instead of assigning the function name, with the same
    ''' result: unknown codes give "". A maximum of 0 renders blank through the IN rule.
    ''' </summary>
    Private Function getInterclubMaxPgrs(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "InterclubMaxPgrs"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.InterclubMaxPgrs, "IN")
            Case "F" ' Field type
                Return "IN"
            Case "P" ' Type of prompt
                Return "9999"
            Case "T" ' Selector on prompt type flag(s)
                Return "C" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Interclub Max Pgrs"
            Case "E" ' Longer explanation
                Return "The maximum number of photographers in an interclub competition"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' V reports the count stored on currComp; nothing here counts entries. A stored 0 renders
    ''' blank.
    ''' </summary>
    Private Function getInterclubEntries(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "InterclubEntries"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.InterclubEntries, "IN")
            Case "F" ' Field type
                Return "IN"
            Case "P" ' Type of prompt
                Return "9999"
            Case "T" ' Selector on prompt type flag(s)
                Return "C" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Interclub Entries"
            Case "E" ' Longer explanation
                Return "The number of entries in this interclub competition"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' A boolean read through BO whose sample is _falseValue. Unlike the other interclub fields its
    ''' T is "X", so a flag-"C" list leaves it out.
    ''' </summary>
    Private Function getInterclubCanSetSeq(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "InterclubCanSetSeq"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.InterclubCanSetSeq, "BO")
            Case "F" ' Field type
                Return "BO"
            Case "P" ' Type of prompt
                Return _falseValue
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Interclub Can Set Seq"
            Case "E" ' Longer explanation
                Return "True if the club representative can set the sequence of entries when entering an interclub competition on-line"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' The explanation has two "|" parts, one describing the False case and one the True case. V
    ''' goes through BO, so it uses the configured true/false texts.
    ''' </summary>
    Private Function getIgnoreClub(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "IgnoreClub"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.IgnoreClub, "BO")
            Case "F" ' Field type
                Return "BO"
            Case "P" ' Type of prompt
                Return _trueValue
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Ignore Club"
            Case "E" ' Longer explanation
                Return "If False, where web entrants can optionally specify a club name, the club name is retained|If True, it is ignored"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' A width limit stored on currComp and read through IN, so an unset value of 0 appears blank.
    ''' T "X" keeps it out of print lists.
    ''' </summary>
    Private Function getProjectorResolutionX(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "ProjectorResolutionX"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.ProjectorResolutionX, "IN")
            Case "F" ' Field type
                Return "IN"
            Case "P" ' Type of prompt
                Return "9999"
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Projector Resolution X"
            Case "E" ' Longer explanation
                Return "The maximum horizontal size for images, based on the maximum resolution of the projector"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' The height counterpart of getProjectorResolutionX, with the same IN rendering and selector.
    ''' </summary>
    Private Function getProjectorResolutionY(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "ProjectorResolutionY"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.ProjectorResolutionY, "IN")
            Case "F" ' Field type
                Return "IN"
            Case "P" ' Type of prompt
                Return "9999"
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Projector Resolution Y"
            Case "E" ' Longer explanation
                Return "The maximum vertical size for images, based on the maximum resolution of the projector"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Stored and rendered as a plain string. The explanation lists the codes I, A and R, but this
    ''' accessor passes on whatever text is stored without checking it against them.
    ''' </summary>
    Private Function getDefaultOversizeAction(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "DefaultOversizeAction"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.DefaultOversizeAction, "ST")
            Case "F" ' Field type
                Return "ST"
            Case "P" ' Type of prompt
                Return "DefaultOversizeAction"
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Default Oversize Action"
            Case "E" ' Longer explanation
                Return "Default action if web image is too large|I = ignore|A = ask|R = resize automatically"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' IN field read from currComp; 0 renders blank and other numbers as digits.
    ''' </summary>
    Private Function getIDSequence(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "IDSequence"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.IDSequence, "IN")
            Case "F" ' Field type
                Return "IN"
            Case "P" ' Type of prompt
                Return "9999"
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "ID Sequence"
            Case "E" ' Longer explanation
                Return "The sequence of images in this competition"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' IN limit read from currComp; a stored 0 renders as "" rather than "0".
    ''' </summary>
    Private Function getMaxClasses(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "MaxClasses"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.MaxClasses, "IN")
            Case "F" ' Field type
                Return "IN"
            Case "P" ' Type of prompt
                Return "9999"
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Max Classes"
            Case "E" ' Longer explanation
                Return "The maximum number of classes an entrant may enter"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' IN limit read from currComp, rendered like MaxClasses.
    ''' </summary>
    Private Function getMaxEntries(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "MaxEntries"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.MaxEntries, "IN")
            Case "F" ' Field type
                Return "IN"
            Case "P" ' Type of prompt
                Return "9999"
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Max Entries"
            Case "E" ' Longer explanation
                Return "The maximum number of images an entrant may enter"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' V is built rather than stored: optPCSServer, then "?org=", then optOrgID. For example,
    ''' server text S and id 42 give "S?org=42". It does not go through getFieldValue, so an id of 0
    ''' stays "0" instead of becoming blank.
    ''' </summary>
    Private Function getPCSEntryURL(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "PCSEntryURL"
            Case "V" ' Test value of field
                Return optPCSServer & "?org=" & optOrgID
            Case "F" ' Field type
                Return "ST"
            Case "P" ' Type of prompt
                Return "PCSEntryURL"
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "PCSEntry URL"
            Case "E" ' Longer explanation
                Return "The URL for entries to this " & compOrEx()

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Boolean from currComp through BO; the sample is _falseValue and T "X" keeps it out of print
    ''' lists.
    ''' </summary>
    Private Function getAskAddress(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "AskAddress"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.AskAddress, "BO")
            Case "F" ' Field type
                Return "BO"
            Case "P" ' Type of prompt
                Return _falseValue
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Ask Address"
            Case "E" ' Longer explanation
                Return "True if the entrant will be asked for their address"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Boolean from currComp through BO; the sample is _trueValue.
    ''' </summary>
    Private Function getAskMembership(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "AskMembership"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.AskMembership, "BO")
            Case "F" ' Field type
                Return "BO"
            Case "P" ' Type of prompt
                Return _trueValue
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Ask Membership"
            Case "E" ' Longer explanation
                Return "True if the entrant will be asked if they are a member of your organisation"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Boolean from currComp through BO; the sample is _falseValue.
    ''' </summary>
    Private Function getAutoDetectMember(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "AutoDetectMember"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.AutoDetectMember, "BO")
            Case "F" ' Field type
                Return "BO"
            Case "P" ' Type of prompt
                Return _falseValue
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Auto Detect Member"
            Case "E" ' Longer explanation
                Return "If True the entrant will be checked against your members list"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Boolean from currComp through BO; the sample is _trueValue.
    ''' </summary>
    Private Function getAskMembershipNumber(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "AskMembershipNumber"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.AskMembershipNumber, "BO")
            Case "F" ' Field type
                Return "BO"
            Case "P" ' Type of prompt
                Return _trueValue
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Ask Membership Number"
            Case "E" ' Longer explanation
                Return "True if the entrant will be asked for their membership number"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Boolean from currComp through BO; the sample is _falseValue.
    ''' </summary>
    Private Function getMemberNoNumeric(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "MemberNoNumeric"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.MemberNoNumeric, "BO")
            Case "F" ' Field type
                Return "BO"
            Case "P" ' Type of prompt
                Return _falseValue
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Member No Numeric"
            Case "E" ' Longer explanation
                Return "True membership numbers are numeric"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Typed "IN", so V renders 0 as "" and other numbers as digits, and the sample is "9999".
    ''' </summary>
    Private Function getAskAge(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "AskAge"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.AskAge, "IN")
            Case "F" ' Field type
                Return "IN"
            Case "P" ' Type of prompt
                Return "9999"
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Ask Age"
            Case "E" ' Longer explanation
                Return "True if the entrant will be asked for their age"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Boolean from currComp through BO; the sample is _trueValue.
    ''' </summary>
    Private Function getAskClub(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "AskClub"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.AskClub, "BO")
            Case "F" ' Field type
                Return "BO"
            Case "P" ' Type of prompt
                Return _trueValue
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Ask Club"
            Case "E" ' Longer explanation
                Return "True if the entrant will be asked for their club, school or group name"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Boolean from currComp through BO; the sample is _falseValue.
    ''' </summary>
    Private Function getClubListOnly(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "ClubListOnly"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.ClubListOnly, "BO")
            Case "F" ' Field type
                Return "BO"
            Case "P" ' Type of prompt
                Return _falseValue
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Club List Only"
            Case "E" ' Longer explanation
                Return "If True only club names in the clubs list will be accepted"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Boolean from currComp through BO; the sample is _trueValue.
    ''' </summary>
    Private Function getMemberThroughClub(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "MemberThroughClub"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.MemberThroughClub, "BO")
            Case "F" ' Field type
                Return "BO"
            Case "P" ' Type of prompt
                Return _trueValue
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Member Through Club"
            Case "E" ' Longer explanation
                Return "If True members will be identified if they select your club name"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Boolean from currComp through BO. The explanation states the default handling of prints in
    ''' words only; nothing here applies it.
    ''' </summary>
    Private Function getHoldPrints(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "HoldPrints"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.HoldPrints, "BO")
            Case "F" ' Field type
                Return "BO"
            Case "P" ' Type of prompt
                Return _trueValue
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Hold Prints"
            Case "E" ' Longer explanation
                Return "If True, entrants may ask for their prints to be held for collection (the default is to destroy or return them)"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Boolean from currComp through BO; the sample is _falseValue, the opposite of HoldPrints'
    ''' sample.
    ''' </summary>
    Private Function getDestroyPrints(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "DestroyPrints"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.DestroyPrints, "BO")
            Case "F" ' Field type
                Return "BO"
            Case "P" ' Type of prompt
                Return _falseValue
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Destroy Prints"
            Case "E" ' Longer explanation
                Return "If True, entrants may ask for their prints to be destroyed after judging (the default is to hold or return them)"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' English text for the optional question, read through ST. The language variants below use
    ''' keys with a language suffix and headings with a " _xx" tail.
    ''' </summary>
    Private Function getInterestText(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "InterestText"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.InterestText, "ST")
            Case "F" ' Field type
                Return "ST"
            Case "P" ' Type of prompt
                Return "InterestText"
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Interest Text"
            Case "E" ' Longer explanation
                Return "Text for the optional question on the last page of web entry - in English"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' German variant: the heading ends in " _de", so unlike the Description variants, H tells the
    ''' languages apart.
    ''' </summary>
    Private Function getInterestText_de(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "InterestText_de"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.InterestText_de, "ST")
            Case "F" ' Field type
                Return "ST"
            Case "P" ' Type of prompt
                Return "InterestText_de"
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Interest Text _de"
            Case "E" ' Longer explanation
                Return "Text for the optional question on the last page of web entry - in German"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' French variant, with the same contract and selector as the German one.
    ''' </summary>
    Private Function getInterestText_fr(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "InterestText_fr"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.InterestText_fr, "ST")
            Case "F" ' Field type
                Return "ST"
            Case "P" ' Type of prompt
                Return "InterestText_fr"
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Interest Text _fr"
            Case "E" ' Longer explanation
                Return "Text for the optional question on the last page of web entry - in French"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Italian variant, with the same contract and selector as the German one.
    ''' </summary>
    Private Function getInterestText_it(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "InterestText_it"
            Case "V" ' Test value of field
                Return getFieldValue(currComp.InterestText_it, "ST")
            Case "F" ' Field type
                Return "ST"
            Case "P" ' Type of prompt
                Return "InterestText_it"
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Interest Text _it"
            Case "E" ' Longer explanation
                Return "Text for the optional question on the last page of web entry - in Italian"

            Case Else
                Return ""
        End Select
    End Function




    ''' <summary>
    ''' Spanish variant, written by assigning the function name per Case, with an explicit Case Else
    ''' for unknown codes.
    ''' </summary>
    Private Function getInterestText_es(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getInterestText_es = "InterestText_es"

            Case "V" 'value
                getInterestText_es = getFieldValue(currComp.InterestText_es, "ST")

            Case "F" 'type
                getInterestText_es = "ST"

            Case "P" 'sample
                getInterestText_es = "InterestText_es"

            Case "T" 'table
                getInterestText_es = "X"

            Case "H" 'heading
                getInterestText_es = "Interest Text _es"

            Case "E" 'description
                getInterestText_es = "Text for the optional question on the last page of web entry - in Spanish"

            Case Else
                getInterestText_es = ""
        End Select
    End Function

    ''' <summary>
    ''' Turkish variant, the last of the six question texts.
    ''' </summary>
    Private Function getInterestText_tr(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getInterestText_tr = "InterestText_tr"

            Case "V" 'value
                getInterestText_tr = getFieldValue(currComp.InterestText_tr, "ST")

            Case "F" 'type
                getInterestText_tr = "ST"

            Case "P" 'sample
                getInterestText_tr = "InterestText_tr"

            Case "T" 'table
                getInterestText_tr = "X"

            Case "H" 'heading
                getInterestText_tr = "Interest Text _tr"

            Case "E" 'description
                getInterestText_tr = "Text for the optional question on the last page of web entry - in Turkish"

            Case Else
                getInterestText_tr = ""
        End Select
    End Function

    ''' <summary>
    ''' The English first-offer text has T "E", while its translations have T "X". A flag-"E" list
    ''' therefore shows only the English text, and a flag-"X" list only the translations.
    ''' </summary>
    Private Function getOffer1Text(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer1Text = "Offer1Text"

            Case "V" 'value
                getOffer1Text = getFieldValue(currComp.Offer1Text, "ST")

            Case "F" 'type
                getOffer1Text = "ST"

            Case "P" 'sample
                getOffer1Text = "Offer1Text"

            Case "T" 'table
                getOffer1Text = "E"

            Case "H" 'heading
                getOffer1Text = "Offer 1 Text"

            Case "E" 'description
                getOffer1Text = "Text for the optional first offer for purchase during web entry - in English"

            Case Else
                getOffer1Text = ""
        End Select
    End Function

    ''' <summary>
    ''' German variant: H repeats the English heading "Offer 1 Text", so only N and E identify the
    ''' language.
    ''' </summary>
    Private Function getOffer1Text_de(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer1Text_de = "Offer1Text_de"

            Case "V" 'value
                getOffer1Text_de = getFieldValue(currComp.Offer1Text_de, "ST")

            Case "F" 'type
                getOffer1Text_de = "ST"

            Case "P" 'sample
                getOffer1Text_de = "Offer1Text_de"

            Case "T" 'table
                getOffer1Text_de = "X"

            Case "H" 'heading
                getOffer1Text_de = "Offer 1 Text"

            Case "E" 'description
                getOffer1Text_de = "Text for the optional first offer for purchase during web entry - in German"

            Case Else
                getOffer1Text_de = ""
        End Select
    End Function

    ''' <summary>
    ''' French variant of offer 1, with T "X" and the shared heading.
    ''' </summary>
    Private Function getOffer1Text_fr(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer1Text_fr = "Offer1Text_fr"

            Case "V" 'value
                getOffer1Text_fr = getFieldValue(currComp.Offer1Text_fr, "ST")

            Case "F" 'type
                getOffer1Text_fr = "ST"

            Case "P" 'sample
                getOffer1Text_fr = "Offer1Text_fr"

            Case "T" 'table
                getOffer1Text_fr = "X"

            Case "H" 'heading
                getOffer1Text_fr = "Offer 1 Text"

            Case "E" 'description
                getOffer1Text_fr = "Text for the optional first offer for purchase during web entry - in French"

            Case Else
                getOffer1Text_fr = ""
        End Select
    End Function

    ''' <summary>
    ''' Italian variant of offer 1, with T "X" and the shared heading.
    ''' </summary>
    Private Function getOffer1Text_it(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer1Text_it = "Offer1Text_it"

            Case "V" 'value
                getOffer1Text_it = getFieldValue(currComp.Offer1Text_it, "ST")

            Case "F" 'type
                getOffer1Text_it = "ST"

            Case "P" 'sample
                getOffer1Text_it = "Offer1Text_it"

            Case "T" 'table
                getOffer1Text_it = "X"

            Case "H" 'heading
                getOffer1Text_it = "Offer 1 Text"

            Case "E" 'description
                getOffer1Text_it = "Text for the optional first offer for purchase during web entry - in Italian"

            Case Else
                getOffer1Text_it = ""
        End Select
    End Function

    ''' <summary>
    ''' Spanish variant of offer 1, with T "X" and the shared heading.
    ''' </summary>
    Private Function getOffer1Text_es(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer1Text_es = "Offer1Text_es"

            Case "V" 'value
                getOffer1Text_es = getFieldValue(currComp.Offer1Text_es, "ST")

            Case "F" 'type
                getOffer1Text_es = "ST"

            Case "P" 'sample
                getOffer1Text_es = "Offer1Text_es"

            Case "T" 'table
                getOffer1Text_es = "X"

            Case "H" 'heading
                getOffer1Text_es = "Offer 1 Text"

            Case "E" 'description
                getOffer1Text_es = "Text for the optional first offer for purchase during web entry - in Spanish"

            Case Else
                getOffer1Text_es = ""
        End Select
    End Function

    ''' <summary>
    ''' Turkish variant of offer 1, with T "X" and the shared heading.
    ''' </summary>
    Private Function getOffer1Text_tr(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer1Text_tr = "Offer1Text_tr"

            Case "V" 'value
                getOffer1Text_tr = getFieldValue(currComp.Offer1Text_tr, "ST")

            Case "F" 'type
                getOffer1Text_tr = "ST"

            Case "P" 'sample
                getOffer1Text_tr = "Offer1Text_tr"

            Case "T" 'table
                getOffer1Text_tr = "X"

            Case "H" 'heading
                getOffer1Text_tr = "Offer 1 Text"

            Case "E" 'description
                getOffer1Text_tr = "Text for the optional first offer for purchase during web entry - in Turkish"

            Case Else
                getOffer1Text_tr = ""
        End Select
    End Function

    ''' <summary>
    ''' Second offer, English: T "E", following the offer-1 pattern.
    ''' </summary>
    Private Function getOffer2Text(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer2Text = "Offer2Text"

            Case "V" 'value
                getOffer2Text = getFieldValue(currComp.Offer2Text, "ST")

            Case "F" 'type
                getOffer2Text = "ST"

            Case "P" 'sample
                getOffer2Text = "Offer2Text"

            Case "T" 'table
                getOffer2Text = "E"

            Case "H" 'heading
                getOffer2Text = "Offer 2 Text"

            Case "E" 'description
                getOffer2Text = "Text for the optional second offer for purchase during web entry - in English"

            Case Else
                getOffer2Text = ""
        End Select
    End Function

    ''' <summary>
    ''' German variant of offer 2; the heading is shared with the English text.
    ''' </summary>
    Private Function getOffer2Text_de(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer2Text_de = "Offer2Text_de"

            Case "V" 'value
                getOffer2Text_de = getFieldValue(currComp.Offer2Text_de, "ST")

            Case "F" 'type
                getOffer2Text_de = "ST"

            Case "P" 'sample
                getOffer2Text_de = "Offer2Text_de"

            Case "T" 'table
                getOffer2Text_de = "X"

            Case "H" 'heading
                getOffer2Text_de = "Offer 2 Text"

            Case "E" 'description
                getOffer2Text_de = "Text for the optional second offer for purchase during web entry - in German"

            Case Else
                getOffer2Text_de = ""
        End Select
    End Function

    ''' <summary>
    ''' French variant of offer 2, T "X".
    ''' </summary>
    Private Function getOffer2Text_fr(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer2Text_fr = "Offer2Text_fr"

            Case "V" 'value
                getOffer2Text_fr = getFieldValue(currComp.Offer2Text_fr, "ST")

            Case "F" 'type
                getOffer2Text_fr = "ST"

            Case "P" 'sample
                getOffer2Text_fr = "Offer2Text_fr"

            Case "T" 'table
                getOffer2Text_fr = "X"

            Case "H" 'heading
                getOffer2Text_fr = "Offer 2 Text"

            Case "E" 'description
                getOffer2Text_fr = "Text for the optional second offer for purchase during web entry - in French"

            Case Else
                getOffer2Text_fr = ""
        End Select
    End Function

    ''' <summary>
    ''' Italian variant of offer 2, T "X".
    ''' </summary>
    Private Function getOffer2Text_it(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer2Text_it = "Offer2Text_it"

            Case "V" 'value
                getOffer2Text_it = getFieldValue(currComp.Offer2Text_it, "ST")

            Case "F" 'type
                getOffer2Text_it = "ST"

            Case "P" 'sample
                getOffer2Text_it = "Offer2Text_it"

            Case "T" 'table
                getOffer2Text_it = "X"

            Case "H" 'heading
                getOffer2Text_it = "Offer 2 Text"

            Case "E" 'description
                getOffer2Text_it = "Text for the optional second offer for purchase during web entry - in Italian"

            Case Else
                getOffer2Text_it = ""
        End Select
    End Function

    ''' <summary>
    ''' Spanish variant of offer 2, T "X".
    ''' </summary>
    Private Function getOffer2Text_es(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer2Text_es = "Offer2Text_es"

            Case "V" 'value
                getOffer2Text_es = getFieldValue(currComp.Offer2Text_es, "ST")

            Case "F" 'type
                getOffer2Text_es = "ST"

            Case "P" 'sample
                getOffer2Text_es = "Offer2Text_es"

            Case "T" 'table
                getOffer2Text_es = "X"

            Case "H" 'heading
                getOffer2Text_es = "Offer 2 Text"

            Case "E" 'description
                getOffer2Text_es = "Text for the optional second offer for purchase during web entry - in Spanish"

            Case Else
                getOffer2Text_es = ""
        End Select
    End Function

    ''' <summary>
    ''' Turkish variant of offer 2, T "X".
    ''' </summary>
    Private Function getOffer2Text_tr(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer2Text_tr = "Offer2Text_tr"

            Case "V" 'value
                getOffer2Text_tr = getFieldValue(currComp.Offer2Text_tr, "ST")

            Case "F" 'type
                getOffer2Text_tr = "ST"

            Case "P" 'sample
                getOffer2Text_tr = "Offer2Text_tr"

            Case "T" 'table
                getOffer2Text_tr = "X"

            Case "H" 'heading
                getOffer2Text_tr = "Offer 2 Text"

            Case "E" 'description
                getOffer2Text_tr = "Text for the optional second offer for purchase during web entry - in Turkish"

            Case Else
                getOffer2Text_tr = ""
        End Select
    End Function

    ''' <summary>
    ''' Third offer, English: unlike offers 1 and 2 its T is "X", so a flag-"E" list leaves it out.
    ''' </summary>
    Private Function getOffer3Text(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer3Text = "Offer3Text"

            Case "V" 'value
                getOffer3Text = getFieldValue(currComp.Offer3Text, "ST")

            Case "F" 'type
                getOffer3Text = "ST"

            Case "P" 'sample
                getOffer3Text = "Offer3Text"

            Case "T" 'table
                getOffer3Text = "X"

            Case "H" 'heading
                getOffer3Text = "Offer 3 Text"

            Case "E" 'description
                getOffer3Text = "Text for the optional third offer for purchase during web entry - in English"

            Case Else
                getOffer3Text = ""
        End Select
    End Function

    ''' <summary>
    ''' In offer 3 the German variant has T "E" while the English text has "X". A flag-"E" list
    ''' shows this German text, and a flag-"X" list shows the English one.
    ''' </summary>
    Private Function getOffer3Text_de(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer3Text_de = "Offer3Text_de"

            Case "V" 'value
                getOffer3Text_de = getFieldValue(currComp.Offer3Text_de, "ST")

            Case "F" 'type
                getOffer3Text_de = "ST"

            Case "P" 'sample
                getOffer3Text_de = "Offer3Text_de"

            Case "T" 'table
                getOffer3Text_de = "E"

            Case "H" 'heading
                getOffer3Text_de = "Offer 3 Text"

            Case "E" 'description
                getOffer3Text_de = "Text for the optional third offer for purchase during web entry - in German"

            Case Else
                getOffer3Text_de = ""
        End Select
    End Function

    ''' <summary>
    ''' French variant of offer 3, T "X".
    ''' </summary>
    Private Function getOffer3Text_fr(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer3Text_fr = "Offer3Text_fr"

            Case "V" 'value
                getOffer3Text_fr = getFieldValue(currComp.Offer3Text_fr, "ST")

            Case "F" 'type
                getOffer3Text_fr = "ST"

            Case "P" 'sample
                getOffer3Text_fr = "Offer3Text_fr"

            Case "T" 'table
                getOffer3Text_fr = "X"

            Case "H" 'heading
                getOffer3Text_fr = "Offer 3 Text"

            Case "E" 'description
                getOffer3Text_fr = "Text for the optional third offer for purchase during web entry - in French"

            Case Else
                getOffer3Text_fr = ""
        End Select
    End Function

    ''' <summary>
    ''' Italian variant of offer 3, T "X".
    ''' </summary>
    Private Function getOffer3Text_it(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer3Text_it = "Offer3Text_it"

            Case "V" 'value
                getOffer3Text_it = getFieldValue(currComp.Offer3Text_it, "ST")

            Case "F" 'type
                getOffer3Text_it = "ST"

            Case "P" 'sample
                getOffer3Text_it = "Offer3Text_it"

            Case "T" 'table
                getOffer3Text_it = "X"

            Case "H" 'heading
                getOffer3Text_it = "Offer 3 Text"

            Case "E" 'description
                getOffer3Text_it = "Text for the optional third offer for purchase during web entry - in Italian"

            Case Else
                getOffer3Text_it = ""
        End Select
    End Function

    ''' <summary>
    ''' Spanish variant of offer 3, T "X".
    ''' </summary>
    Private Function getOffer3Text_es(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer3Text_es = "Offer3Text_es"

            Case "V" 'value
                getOffer3Text_es = getFieldValue(currComp.Offer3Text_es, "ST")

            Case "F" 'type
                getOffer3Text_es = "ST"

            Case "P" 'sample
                getOffer3Text_es = "Offer3Text_es"

            Case "T" 'table
                getOffer3Text_es = "X"

            Case "H" 'heading
                getOffer3Text_es = "Offer 3 Text"

            Case "E" 'description
                getOffer3Text_es = "Text for the optional third offer for purchase during web entry - in Spanish"

            Case Else
                getOffer3Text_es = ""
        End Select
    End Function

    ''' <summary>
    ''' Turkish variant of offer 3, T "X".
    ''' </summary>
    Private Function getOffer3Text_tr(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer3Text_tr = "Offer3Text_tr"

            Case "V" 'value
                getOffer3Text_tr = getFieldValue(currComp.Offer3Text_tr, "ST")

            Case "F" 'type
                getOffer3Text_tr = "ST"

            Case "P" 'sample
                getOffer3Text_tr = "Offer3Text_tr"

            Case "T" 'table
                getOffer3Text_tr = "X"

            Case "H" 'heading
                getOffer3Text_tr = "Offer 3 Text"

            Case "E" 'description
                getOffer3Text_tr = "Text for the optional third offer for purchase during web entry - in Turkish"

            Case Else
                getOffer3Text_tr = ""
        End Select
    End Function

    ''' <summary>
    ''' IN threshold with T "E". A threshold of 0 renders as "", the same as an unset value.
    ''' </summary>
    Private Function getGroupFeeThreshold(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getGroupFeeThreshold = "GroupFeeThreshold"

            Case "V" 'value
                getGroupFeeThreshold = getFieldValue(currComp.GroupFeeThreshold, "IN")

            Case "F" 'type
                getGroupFeeThreshold = "IN"

            Case "P" 'sample
                getGroupFeeThreshold = "9999"

            Case "T" 'table
                getGroupFeeThreshold = "E"

            Case "H" 'heading
                getGroupFeeThreshold = "Group Fee Threshold"

            Case "E" 'description
                getGroupFeeThreshold = "The minimum number of entrants in a group to qualify for a fee discount "

            Case Else
                getGroupFeeThreshold = ""
        End Select
    End Function

    ''' <summary>
    ''' The one accessor here typed "SI". V formats with two decimals, so 15 becomes "15.00" and 0
    ''' becomes "". The "99.99" sample has the same two-decimal shape.
    ''' </summary>
    Private Function getGroupFeeDiscount(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getGroupFeeDiscount = "GroupFeeDiscount"

            Case "V" 'value
                getGroupFeeDiscount = getFieldValue(currComp.GroupFeeDiscount, "SI")

            Case "F" 'type
                getGroupFeeDiscount = "SI"

            Case "P" 'sample
                getGroupFeeDiscount = "99.99"

            Case "T" 'table
                getGroupFeeDiscount = "E"

            Case "H" 'heading
                getGroupFeeDiscount = "Group Fee Discount"

            Case "E" 'description
                getGroupFeeDiscount = "The fee discount percentage for quaifying groups"

            Case Else
                getGroupFeeDiscount = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean from currComp through BO; the sample is _trueValue.
    ''' </summary>
    Private Function getGroupExcludeMember(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getGroupExcludeMember = "GroupExcludeMember"

            Case "V" 'value
                getGroupExcludeMember = getFieldValue(currComp.GroupExcludeMember, "BO")

            Case "F" 'type
                getGroupExcludeMember = "BO"

            Case "P" 'sample
                getGroupExcludeMember = _trueValue

            Case "T" 'table
                getGroupExcludeMember = "X"

            Case "H" 'heading
                getGroupExcludeMember = "Group Exclude Member"

            Case "E" 'description
                getGroupExcludeMember = "If True exclude members of your organisation from qualifying for a group discount"

            Case Else
                getGroupExcludeMember = ""
        End Select
    End Function

    ''' <summary>
    ''' A free-text string read from currComp; nothing here checks the value.
    ''' </summary>
    Private Function getTheme(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getTheme = "Theme"

            Case "V" 'value
                getTheme = getFieldValue(currComp.Theme, "ST")

            Case "F" 'type
                getTheme = "ST"

            Case "P" 'sample
                getTheme = "Theme"

            Case "T" 'table
                getTheme = "X"

            Case "H" 'heading
                getTheme = "Theme"

            Case "E" 'description
                getTheme = "The web colour scheme etc"

            Case Else
                getTheme = ""
        End Select
    End Function

    ''' <summary>
    ''' The sample is "9" rather than "9999". The range in the explanation is text only: V renders
    ''' whatever number is stored, and 0 appears blank.
    ''' </summary>
    Private Function getMaxHonours(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getMaxHonours = "MaxHonours"

            Case "V" 'value
                getMaxHonours = getFieldValue(currComp.MaxHonours, "IN")

            Case "F" 'type
                getMaxHonours = "IN"

            Case "P" 'sample
                getMaxHonours = "9"

            Case "T" 'table
                getMaxHonours = "X"

            Case "H" 'heading
                getMaxHonours = "Max Honours"

            Case "E" 'description
                getMaxHonours = "The maximum number of photographic honours that an entrant can enter on the web|zero to four"

            Case Else
                getMaxHonours = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean payment option with T "E", like the other pay-by flags below.
    ''' </summary>
    Private Function getPayByPayPal(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getPayByPayPal = "PayByPayPal"

            Case "V" 'value
                getPayByPayPal = getFieldValue(currComp.PayByPayPal, "BO")

            Case "F" 'type
                getPayByPayPal = "BO"

            Case "P" 'sample
                getPayByPayPal = _falseValue

            Case "T" 'table
                getPayByPayPal = "E"

            Case "H" 'heading
                getPayByPayPal = "Pay by PayPal"

            Case "E" 'description
                getPayByPayPal = "True if entrants can pay using PayPal"

            Case Else
                getPayByPayPal = ""
        End Select
    End Function



#Region "Competition Fields"
    ''' <summary>
    ''' Boolean payment option; unlike PayByCC and PayByOther, its sample is _trueValue.
    ''' </summary>
    Private Function getPayByCash(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getPayByCash = "PayByCash"
            Case "V"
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
                getPayByCash = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean payment option with a _falseValue sample and T "E".
    ''' </summary>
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

    ''' <summary>
    ''' Boolean payment option with a _falseValue sample and T "E".
    ''' </summary>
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

    ''' <summary>
    ''' The sample is an example account string returned as it is written; V is the stored account
    ''' name through ST.
    ''' </summary>
    Private Function getPPAccount(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getPPAccount = "PPAccount"
            Case "V"
                getPPAccount = getFieldValue(currComp.PPAccount, "ST")
            Case "F"
                getPPAccount = "ST"
            Case "P"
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

    ''' <summary>
    ''' An optional receiving account. V goes through ST, so a Nothing value would make ToString
    ''' throw.
    ''' </summary>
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

    ''' <summary>
    ''' V reads currComp.CCLink as text; T "E" groups it with the payment flags.
    ''' </summary>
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

    ''' <summary>
    ''' DA field: the empty-date marker shows blank, other dates in short-date form. T "X" keeps it
    ''' out of print lists.
    ''' </summary>
    Private Function getLastWritten(type As String, Optional source As Object = Nothing) As String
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
            Case "E"
                getLastWritten = "The date on which the .pcss file was last updated"
            Case Else
                getLastWritten = ""
        End Select
    End Function

    ''' <summary>
    ''' Typed "BO", so V is the configured true/false text and the sample is _trueValue.
    ''' </summary>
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

    ''' <summary>
    ''' Typed "BO" with a _falseValue sample; otherwise the same as getEntriesFinalised.
    ''' </summary>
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

    ''' <summary>
    ''' The "CO" code has no branch of its own in getFieldValue, so V is
    ''' currComp.CCYSymbols.ToString().
    ''' </summary>
    Private Function getCCYSymbols(type As String, Optional source As Object = Nothing) As String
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
                getCCYSymbols = "CCY Symbols"
            Case "E"
                getCCYSymbols = "Symbols for the currency/currencies that entrants can select"
            Case Else
                getCCYSymbols = ""
        End Select
    End Function

    ''' <summary>
    ''' Typed "CO" like CCYSymbols, so V is the stored value's ToString.
    ''' </summary>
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

    ''' <summary>
    ''' Instruction text stored on currComp, read through ST.
    ''' </summary>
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

    ''' <summary>
    ''' Reads currClass rather than currComp, so V follows whichever class is current when it is
    ''' asked. The explanation lists the one-letter intent codes.
    ''' </summary>
    Private Function getReviewIntent(type As String, Optional source As Object = Nothing) As String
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
            Case "E"
                getReviewIntent = "A code showing what reviewers/judges should do when using Independent Judging on-line|H=hold back|P=Score some|S=Score all|A=Give awards"
            Case Else
                getReviewIntent = ""
        End Select
    End Function

    ''' <summary>
    ''' V reads currClass.hasReviewComments, a boolean rendered through BO, under the key
    ''' "ReviewComments".
    ''' </summary>
    Private Function getReviewComments(type As String, Optional source As Object = Nothing) As String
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
            Case "E"
                getReviewComments = "Comments entered by reviewers/judges when using Independent Judging on-line"
            Case Else
                getReviewComments = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean from currComp through BO. The explanation has two "|" parts for the True and other
    ''' cases.
    ''' </summary>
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
                getReviewDynamic = "If True images are left on the web when you download so that they are available to reviewers/judges when using Independent Judging on-line|Otherwise they are uploaded again when you create the review"
            Case Else
                getReviewDynamic = ""
        End Select
    End Function

    ''' <summary>
    ''' IN value from currClass, so it changes with the current class; a maximum of 0 renders blank.
    ''' </summary>
    Private Function getReviewMaxScore(type As String, Optional source As Object = Nothing) As String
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
            Case "E"
                getReviewMaxScore = "Maximum sccore that can be entered by reviewers/judges when using Independent Judging on-line "
            Case Else
                getReviewMaxScore = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean from currComp through BO. The embedded quotes in the explanation are VB's
    ''' doubled-quote escape.
    ''' </summary>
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
                getUKasRegions = "If True, country lists show England, Scotland, Wales, Northern Ireland, Channel Islands, Isle of Man instead of ""United Kingdom"""
            Case Else
                getUKasRegions = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean from currComp through BO; the sample is _falseValue.
    ''' </summary>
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

    ''' <summary>
    ''' DA field with T "E"; the empty-date marker renders as "".
    ''' </summary>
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

    ''' <summary>
    ''' DA field with T "E", the companion of LastCashReport.
    ''' </summary>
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

    ''' <summary>
    ''' A URL stored as a plain ST string; nothing here checks its format.
    ''' </summary>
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

    ''' <summary>
    ''' IN limit; the explanation inserts compOrEx() when it is asked.
    ''' </summary>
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
                getMaxFileNameLength = "The maximum length of a file name for this " & compOrEx()
            Case Else
                getMaxFileNameLength = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean from currComp through BO. The explanation also uses compOrEx().
    ''' </summary>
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
    ''' Unlike most competition dates here, T is "AP", so the field is printable and appears under
    ''' flag "A".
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

    ''' <summary>
    ''' T "W" lists the field only under flags "A" and "W". Its one-letter code keeps it out of
    ''' print lists.
    ''' </summary>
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

    ''' <summary>
    ''' DA field with T "W", like ThisDownload.
    ''' </summary>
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



    ''' <summary>
    ''' Boolean from currComp through BO with T "W". The descriptive sentence is returned for H.
    ''' </summary>
    Private Function getListSinceLast(type As String, Optional source As Object = Nothing) As String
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
                getListSinceLast = "W"
            Case "H"
                getListSinceLast = "If True, the entrant summary only includes entries made since the last summary"
            Case Else
                getListSinceLast = ""
        End Select
    End Function

    ''' <summary>
    ''' V takes part 0 of currComp.Chairman split on "|"; the first and last names use parts 1 and
    ''' 2. "Mr|First|Last" gives "Mr". A value without "|" returns the whole string here but throws
    ''' IndexOutOfRangeException for parts 1 and 2.
    ''' </summary>
    Private Function getChairmanSalut(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getChairmanSalut = "ChairmanSalut"
            Case "V"
                getChairmanSalut = getContactElem(currComp.Chairman, 0)
            Case "F"
                getChairmanSalut = "ST"
            Case "P"
                getChairmanSalut = "Mr"
            Case "T"
                getChairmanSalut = "X"
            Case "H"
                ' The heading "Chairman" sits on the salutation field, while the first- and
                ' last-name fields return "" for H.
                getChairmanSalut = "Chairman"
            Case "E"
                getChairmanSalut = "Saluation for the Chairman on FIAP/PSA reports|For example, Mr. Mrs. Sir"
            Case Else
                getChairmanSalut = ""
        End Select
    End Function

    ''' <summary>
    ''' Part 1 of the Chairman value; H is empty so the group heading appears only on the salutation
    ''' field.
    ''' </summary>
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

    ''' <summary>
    ''' Part 2 of the Chairman value; a value with fewer than three parts throws.
    ''' </summary>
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

    ''' <summary>
    ''' The Contact value is read as four "|" parts by index: salutation 0, first name 1, last name
    ''' 2, phone 3. This accessor takes part 0.
    ''' </summary>
    Private Function getContactSalut(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getContactSalut = "ContactSalut"
            Case "V"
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

    ''' <summary>
    ''' Part 1 of currComp.Contact; H is empty, like the Chairman name parts.
    ''' </summary>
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

    ''' <summary>
    ''' Part 2 of currComp.Contact.
    ''' </summary>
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

    ''' <summary>
    ''' Part 3 of currComp.Contact, the highest index used. A contact with only three parts makes V
    ''' throw IndexOutOfRangeException.
    ''' </summary>
    Private Function getContactPhone(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getContactPhone = "ContactPhone"
            Case "V"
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
    ''' Splits on "|" and returns the part at ndx. ndx is a String, so the callers' integer indexes
    ''' are converted to text and back to an integer for the array index. A Nothing fld throws
    ''' NullReferenceException, and a missing part throws IndexOutOfRangeException.
    ''' </summary>
    Private Function getContactElem(fld As String, ndx As String) As String
        getContactElem = fld.Split("|")(ndx)
    End Function

    ''' <summary>
    ''' Boolean from currComp through BO, with T "W". The explanation inserts compOrEx().
    ''' </summary>
    Private Function getExpirationWarningSent(type As String, Optional source As Object = Nothing) As String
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
                getExpirationWarningSent = "W"
            Case "H"
                getExpirationWarningSent = "Expiration Warning Sent"
            Case "E"
                getExpirationWarningSent = "If True, an warning has been sent that the " & compOrEx() & " data will be removed from the web"
            Case Else
                getExpirationWarningSent = ""
        End Select
    End Function

    ''' <summary>
    ''' V reads EntrantCount late-bound from the source argument rather than from currComp. It
    ''' therefore needs a non-Nothing source that has that member, or it throws. A count of 0
    ''' renders blank.
    ''' </summary>
    Private Function getEntrantCount(type As String, Optional source As Object = Nothing) As String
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
            Case "E"
                getEntrantCount = "The number of entrants in the " & compOrEx()
            Case Else
                getEntrantCount = ""
        End Select
    End Function

    ''' <summary>
    ''' V, P and E each call Now separately and format it with pcsDateFormat, so the field always
    ''' reflects the moment it is asked.
    ''' </summary>
    Private Function getToday(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getToday = "Today"
            Case "V"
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

    ''' <summary>
    ''' V and P format Now as the day without a leading zero, the abbreviated month, a four-digit
    ''' year and 24-hour hours:minutes. Month names follow the current culture.
    ''' </summary>
    Private Function getNow(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getNow = "Now"
            Case "V"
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
            ' For an object whose exact type is clsEntry that has no public method named ID, the
            ' ID comes from its entrant; otherwise source.ID is read late-bound. GetType Is
            ' matches the exact type, so subclasses do not qualify. GetMethod matches methods
            ' only, not property accessors, which are named get_ID. A Nothing source throws at
            ' GetType.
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

    ''' <summary>
    ''' Record-level accessor: V and E depend on the source argument, while N, F, P, T and H do not.
    ''' </summary>
    Private Function getLastName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getLastName = "LastName"
            ' V makes a three-way choice. A clsEntry without a LastName method uses its entrant's
            ' LastName, and a clsClub uses the representative's RepLastName. Any other source is
            ' read through its own LastName.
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
            ' E also inspects source, so unlike most E branches here it throws on a Nothing
            ' source. For a clsClub it names the representative.
            Case "E"
                If source.GetType Is GetType(clsClub) Then
                    getLastName = "Representative's last name"
                Else
                    getLastName = "Last name"
                End If
            Case Else
                getLastName = ""
        End Select
    End Function

    ''' <summary>
    ''' Mirrors getLastName: the entrant's value for a clsEntry, RepFirstName for a clsClub, and the
    ''' source's own FirstName otherwise. E also needs a non-Nothing source.
    ''' </summary>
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

    ''' <summary>
    ''' Honours are read from the entrant for a clsEntry without an Honours method, and from the
    ''' source itself otherwise. A clsClub gets no special case here.
    ''' </summary>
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

    ''' <summary>
    ''' Only N, F, T and E have fixed answers; any other code, including V, P, H and unknown codes,
    ''' joins first and last name with one space. P gives "FirstName LastName" and H "First Name
    ''' Last Name". An unknown code gives " ", because both parts return "".
    ''' </summary>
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
                getName = getFirstName(type, source) & " " & getLastName(type, source)
        End Select

    End Function

    ''' <summary>
    ''' Same scheme as getName, with honours added after another space. For V, a first name "A",
    ''' last name "B" and blank honours give "A B ", with a trailing space. An unknown code gives
    ''' two spaces.
    ''' </summary>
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
                getFullName = getFirstName(type, source) & " " & getLastName(type, source) & " " &
             getHonours(type, source)
        End Select

    End Function

    ''' <summary>
    ''' DA value taken from the entrant or from the source, with the same clsEntry test as the other
    ''' record fields; the empty-date marker renders blank.
    ''' </summary>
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
            ' Reads post and country from the entrant for a clsEntry without an Address method,
            ' otherwise from source. Both go through ST before makeFullAddress joins them with "|"
            ' as separator, passing 5 and True.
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
                ' In print mode each ", " in the sample becomes a carriage return, so the sample
                ' prints as six lines. Otherwise the comma-separated placeholder is returned
                ' unchanged.
                If _forPrint = True Then
                    getAddress = addressPlaceholder.Replace(", ", vbCr)
                Else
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

    ''' <summary>
    ''' Thin wrappers that fix the line number for getAddressLine. getAddressLine returns Object,
    ''' which is converted to String when assigned here.
    ''' </summary>
    Private Function getAddress1(type As String, Optional source As Object = Nothing) As String
        getAddress1 = getAddressLine(1, type, source)
    End Function

    Private Function getAddress2(type As String, Optional source As Object = Nothing) As String
        getAddress2 = getAddressLine(2, type, source)
    End Function

    Private Function getAddress3(type As String, Optional source As Object = Nothing) As String
        getAddress3 = getAddressLine(3, type, source)
    End Function



    ''' <summary>
    ''' Written with Return instead of assigning the function name, with the same result.
    ''' </summary>
    Private Function getAddress4(type As String, Optional source As Object = Nothing) As String
        Return getAddressLine(4, type, source)
    End Function

    Private Function getAddress5(type As String, Optional source As Object = Nothing) As String
        Return getAddressLine(5, type, source)
    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns Object. Only V reads source; the other codes
    ''' return text built around ln.
    ''' </summary>
    Private Function getAddressLine(ln As Integer, type As String, source As Object)
        Select Case type
            Case "N"
                Return "Address" & ln
            Case "V"
                Dim value As String = ""
                ' Uses the same clsEntry test as getAddress, checking for an Address method,
                ' before reading post from the entrant or from source.
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("Address") Is Nothing Then
                    value = getFieldValue(source.entrant.post, "ST")
                Else
                    value = getFieldValue(source.post, "ST")
                End If
                ' The post value is split on "|" and line ln is 1-based. With post "1 High
                ' St|Town", ln 2 gives "Town" and ln 3 gives "". ln 0 would index parts(-1) and
                ' throw, but the wrappers pass 1 to 5.
                Dim parts() As String = value.Split("|"c)
                If ln <= parts.Length Then
                    Return parts(ln - 1)
                Else
                    Return ""
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Line " & ln
            Case "T"
                Return "AP"
            Case "E"
                Return "Address line " & ln
            Case "H"
                Return IIf(ln = 1, "Address ", "") & "Line " & ln
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' A record-level string; for a clsEntry without a Language method it reads the entrant's
    ''' value. T "X" keeps it out of print lists.
    ''' </summary>
    Private Function getLanguage(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Language"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("Language") Is Nothing Then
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
            Case "E"
                Return "The entrant's language|Chosen by the entrant in the web entry process|Default:  their web browser setting"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' clsClub sources give the representative's RepEmail; otherwise the same entrant fallback
    ''' applies. Typed "EM", which getFieldValue renders with ToString.
    ''' </summary>
    Private Function getEmail(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Email"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("Email") Is Nothing Then
                    Return getFieldValue(source.entrant.Email, "EM")
                ElseIf source.GetType() Is GetType(clsClub) Then
                    Return getFieldValue(source.RepEmail, "EM")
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
            Case "E"
                Return "Email address"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' A record-level string with the usual entrant fallback; T "X".
    ''' </summary>
    Private Function getSuffix(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Suffix"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("Suffix") Is Nothing Then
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
            Case "E"
                Return "A suffix to identify entrants who use the same email address (for example, group entrants)"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns the post value with its "|" separators intact; getAddressLine splits this same value
    ''' into lines.
    ''' </summary>
    Private Function getPost(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Post"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("Post") Is Nothing Then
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
            Case "E"
                Return "Address lines eparated by |"
            Case "H"
                Return "Post"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' A record-level string with the usual entrant fallback; T "AP" makes it printable.
    ''' </summary>
    Private Function getCountry(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Country"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("Country") Is Nothing Then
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
            Case "H"
                Return "Country"
            Case "E"
                Return "The United Nations country name"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' clsClub sources give RepPhone; otherwise the value comes from the entrant for a clsEntry or
    ''' from source itself.
    ''' </summary>
    Private Function getPhone(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Phone"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("Phone") Is Nothing Then
                    Return getFieldValue(source.entrant.Phone, "ST")
                ElseIf source.GetType() Is GetType(clsClub) Then
                    Return getFieldValue(source.RepPhone, "ST")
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
            Case "E"
                Return "Phone number"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Typed "ST" rather than "EM", but both render through ToString, so the output is the same. T
    ''' "A" lists it only under flag "A".
    ''' </summary>
    Private Function getResultsEmail(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "ResultsEmail"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("ResultsEmail") Is Nothing Then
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
            Case "E"
                Return "Optional email address for results (if different from the group owner's email address)"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' A record-level string with the usual entrant fallback; T "X".
    ''' </summary>
    Private Function getResultsEmailSfx(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "ResultsEmailSfx"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("ResultsEmailSfx") Is Nothing Then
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
            Case "E"
                Return "The email suffix relating to the results email address"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' A record-level string with the usual entrant fallback; T "X".
    ''' </summary>
    Private Function getMemberAlias(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "MemberAlias"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("MemberAlias") Is Nothing Then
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
            Case "E"
                Return "An alternative name for a member"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' N, P, H and E pass their text through setGroupType, so the key this field answers for N
    ''' depends on that call's result.
    ''' </summary>
    Private Function getGroupName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return setGroupType("GroupName")
            Case "V"
                Dim value As String = ""
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("ClubName") Is Nothing Then
                    value = getFieldValue(source.entrant.ClubName, "ST")
                Else
                    value = getFieldValue(source.ClubName, "ST")
                End If
                ' A stored "None" becomes "". Under Option Compare Text the test ignores case, so
                ' "none" and "NONE" are blanked too.
                Return IIf(value = "None", "", value)
            Case "F"
                Return "ST"
            Case "P"
                Return setGroupType("Group Name")
            Case "T"
                Return "AP"
            Case "H"
                Return setGroupType("Group Name")
            Case "E"
                Return "The name of the " & setGroupType("Group")
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean through BO with the usual entrant fallback. The sample is _falseValue, and T "A"
    ''' lists it only under flag "A".
    ''' </summary>
    Private Function getIsLocalMember(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "IsLocalMember"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("IsLocalMember") Is Nothing Then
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
            Case "E"
                Return "True if the entrant has been identified as a club member"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' H and E share one Case and return the same text. V goes through ST, so the value is the
    ''' stored member's ToString.
    ''' </summary>
    Private Function getMembershipNumber(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "MembershipNumber"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("MembershipNumber") Is Nothing Then
                    Return getFieldValue(source.entrant.MembershipNumber, "ST")
                Else
                    Return getFieldValue(source.MembershipNumber, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "123"
            Case "T"
                Return "A"
            Case "H", "E"
                Return "Membership Number"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean through BO with the usual entrant fallback; the sample is _trueValue.
    ''' </summary>
    Private Function getIsPaidUp(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "IsPaidUp"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("IsPaidUp") Is Nothing Then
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
            Case "E"
                Return "True if the member is marked as ""paid up"" in the membership list"
            Case Else
                Return ""
        End Select
    End Function



    ''' <summary>
    ''' The type held in the field dictionaries: a one-character code and an optional source object,
    ''' returning Object. toShow invokes it with "T"c and Nothing and uses the result as a String,
    ''' so a function stored here must answer T without touching source.
    ''' </summary>
    Public Delegate Function locateField(type As Char, source As Object) As Object

End Module

Option Compare Text

Partial Module modSupportedFields
    '*************************************************************************************************************
    '   Add Interclub Can Set Seq
    '*************************************************************************************************************
    Private Function getInterclubCanSetSeq(type As String, Optional source As Object = Nothing) As String

        ' Option Compare Text makes these string Case matches case-insensitive, so "n" selects the
        ' same branch as "N". Every getter in this module answers the same codes: N, V, F, P, T
        ' and H. Only getDefaultOversizeAction adds X. The source parameter is never read by any
        ' of them.
        Select Case type
            ' The name returned here is spelled the same as the currComp member read under "V".
            ' Rename both together, or the stored name and the value it carries stop matching.
            Case "N"   'To return the field name
                Return "InterclubCanSetSeq"

            Case "V"   'To return the field value on the inpu file for conversion
                ' The format code passed to getFieldValue must stay the same as the one returned
                ' under "F". If they differ, a value is converted with one format and saved with
                ' another.
                Return getFieldValue(currComp.InterclubCanSetSeq, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                ' A new record starts with InterclubCanSetSeq false, through _falseValue.
                Return _falseValue       'Note: This needs to be quoted in the createRecord function

            ' Every getter in this module returns "X" for "T", so this code never tells one field
            ' from another.
            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Interclub Can Set Seq"

            ' Any code not listed, including "X" in every getter except getDefaultOversizeAction,
            ' returns an empty string rather than raising an error. A caller cannot tell an
            ' unknown code from a field whose answer is empty.
            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add Ignore Club
    '*************************************************************************************************************
    Private Function getIgnoreClub(type As String, Optional source As Object = Nothing) As String

        Select Case type
            Case "N"   'To return the field name
                Return "IgnoreClub"

            Case "V"   'To return the field value on the inpu file for conversion
                ' The value is read from currComp at the moment of the call, so it reflects
                ' whichever record currComp holds then.
                Return getFieldValue(currComp.IgnoreClub, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                ' Unlike InterclubCanSetSeq, IgnoreClub starts as true on a new record, through
                ' _trueValue.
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

        Select Case type
            Case "N"   'To return the field name
                Return "ProjectorResolutionX"

            Case "V"   'To return the field value on the inpu file for conversion
                ' "IN" fields pass "IN" both here and under "F". The two must change together.
                Return getFieldValue(currComp.ProjectorResolutionX, "IN")

            Case "F"   'To return the field format when saving a record
                Return "IN"

            Case "P"   'To return what to initialise a field to when you add a record
                ' The default is the four-character string "9999", not an Integer. Every "IN"
                ' field in this module returns this same text for "P".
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

        Select Case type
            Case "N"   'To return the field name
                Return "ProjectorResolutionY"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.ProjectorResolutionY, "IN")

            Case "F"   'To return the field format when saving a record
                Return "IN"

            Case "P"   'To return what to initialise a field to when you add a record
                ' ProjectorResolutionY defaults to the same "9999" text as ProjectorResolutionX,
                ' so a new record starts with equal X and Y values.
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

        Select Case type
            Case "N"   'To return the field name
                Return "DefaultOversizeAction"

            Case "V"   'To return the field value on the inpu file for conversion
                ' A "ST" value goes through getFieldValue with "ST", matching the format returned
                ' under "F".
                Return getFieldValue(currComp.DefaultOversizeAction, "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                ' For "ST" fields the "P" default is the same text as the "N" name. A new record's
                ' DefaultOversizeAction starts as "DefaultOversizeAction", not as an empty string.
                Return "DefaultOversizeAction"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            ' This is the only getter here with an "X" branch. For every other field an "X" lookup
            ' falls to Case Else and yields an empty Excel label.
            Case "X"   'Excel name
                Return "Default action if web image is too large"

            Case "H"   'To return the field name as it will appear on the header record
                ' The header label is separate from the "X" Excel label. Changing one does not
                ' change the other.
                Return "Default Oversize Action"

            Case Else
                Return ""
        End Select
    End Function

    '*************************************************************************************************************
    '   Add ID Sequence
    '*************************************************************************************************************
    Private Function getIDSequence(type As String, Optional source As Object = Nothing) As String

        Select Case type
            Case "N"   'To return the field name
                Return "IDSequence"

            Case "V"   'To return the field value on the inpu file for conversion
                ' IDSequence is read as an integer through the "IN" format, the same as the limit
                ' fields below.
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

        Select Case type
            Case "N"   'To return the field name
                Return "MaxClasses"

            Case "V"   'To return the field value on the inpu file for conversion
                ' MaxClasses is read from currComp at call time with the "IN" format.
                Return getFieldValue(currComp.MaxClasses, "IN")

            Case "F"   'To return the field format when saving a record
                Return "IN"

            Case "P"   'To return what to initialise a field to when you add a record
                ' A new record's class limit starts as the text "9999", like every other "IN"
                ' field here.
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

        Select Case type
            Case "N"   'To return the field name
                Return "MaxEntries"

            Case "V"   'To return the field value on the inpu file for conversion
                ' MaxEntries uses the same "IN" read and the same "9999" default as MaxClasses.
                ' The two limits are not tied to each other here.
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
    Private Function getIXRORIOEntryFTPUserID(type As String, Optional source As Object = Nothing) As String

        Select Case type
            Case "N"   'To return the field name
                Return "IXRORIOEntryFTPUserID"

            Case "V"   'To return the field value on the inpu file for conversion
                ' The user ID is passed to getFieldValue as a plain "ST" value, with no other
                ' handling in this function.
                Return getFieldValue(currComp.IXRORIOEntryFTPUserID, "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                ' A new record's user ID starts as the text "IXRORIOEntryFTPUserID", the same as
                ' its "N" name.
                Return "IXRORIOEntryFTPUserID"       'Note: This needs to be quoted in the createRecord function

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
    Private Function getIXRORIOEntryFTPPassword(type As String, Optional source As Object = Nothing) As String

        Select Case type
            Case "N"   'To return the field name
                Return "IXRORIOEntryFTPPassword"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.IXRORIOEntryFTPPassword, "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                ' As with the other "ST" fields, the default is the field's own "N" name text.
                Return "IXRORIOEntryFTPPassword"       'Note: This needs to be quoted in the createRecord function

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
    Private Function getIXRORIOEntryURL(type As String, Optional source As Object = Nothing) As String

        Select Case type
            Case "N"   'To return the field name
                Return "IXRORIOEntryURL"

            Case "V"   'To return the field value on the inpu file for conversion
                ' This is the only "V" branch that does not read a currComp member. It calls
                ' ixrorioEntryUrl() on every "V" lookup and passes the result straight to
                ' getFieldValue without storing it.
                Return getFieldValue(ixrorioEntryUrl(), "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                ' The default still equals the "N" name, even though "V" takes its value from
                ' ixrorioEntryUrl() rather than from a stored currComp member.
                Return "IXRORIOEntryURL"       'Note: This needs to be quoted in the createRecord function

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
    Private Function getIXRORIOEntryDirectory(type As String, Optional source As Object = Nothing) As String

        Select Case type
            Case "N"   'To return the field name
                Return "IXRORIOEntryDirectory"

            Case "V"   'To return the field value on the inpu file for conversion
                ' The directory is read from currComp as a plain "ST" value.
                Return getFieldValue(currComp.IXRORIOEntryDirectory, "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                Return "IXRORIOEntryDirectory"       'Note: This needs to be quoted in the createRecord function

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
    Private Function getIXRORIOEntryResizePage(type As String, Optional source As Object = Nothing) As String

        Select Case type
            Case "N"   'To return the field name
                Return "IXRORIOEntryResizePage"

            Case "V"   'To return the field value on the inpu file for conversion
                ' IXRORIOEntryResizePage is a "BO" field, so its value goes through getFieldValue
                ' with "BO".
                Return getFieldValue(currComp.IXRORIOEntryResizePage, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                ' A new record starts with the resize page flag false.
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

        Select Case type
            Case "N"   'To return the field name
                Return "WebTestMode"

            Case "V"   'To return the field value on the inpu file for conversion
                ' WebTestMode is read from currComp at call time as a "BO" value.
                Return getFieldValue(currComp.WebTestMode, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                ' A new record starts with WebTestMode true, through _trueValue.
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

        Select Case type
            Case "N"   'To return the field name
                Return "ClubFTPAddress"

            Case "V"   'To return the field value on the inpu file for conversion
                ' The club FTP address is read as "ST" from currComp when "V" is asked.
                Return getFieldValue(currComp.ClubFTPAddress, "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                ' A new record's club FTP address starts as the text "ClubFTPAddress".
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

        Select Case type
            Case "N"   'To return the field name
                Return "ClubFTPUserID"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.ClubFTPUserID, "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                ' The default equals the "N" name text, as with every "ST" field in this module.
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

        Select Case type
            Case "N"   'To return the field name
                Return "ClubFTPPassword"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.ClubFTPPassword, "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                ' The same rule applies here: the "P" text is the "N" name "ClubFTPPassword".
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

        Select Case type
            Case "N"   'To return the field name
                Return "AskAddress"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.AskAddress, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                ' A new record starts with AskAddress false.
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

        Select Case type
            Case "N"   'To return the field name
                Return "AskMembership"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.AskMembership, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                ' A new record starts with AskMembership true.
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

        Select Case type
            Case "N"   'To return the field name
                Return "AutoDetectMember"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.AutoDetectMember, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                ' AutoDetectMember starts as false even though AskMembership starts as true. The
                ' two defaults are set independently.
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

        Select Case type
            Case "N"   'To return the field name
                Return "AskMembershipNumber"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.AskMembershipNumber, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                ' A new record starts with AskMembershipNumber true, through _trueValue.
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

        Select Case type
            Case "N"   'To return the field name
                Return "MemberNoNumeric"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.MemberNoNumeric, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                ' MemberNoNumeric starts as false, so the default does not require a numeric
                ' member number.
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

        Select Case type
            Case "N"   'To return the field name
                Return "AskAge"

            Case "V"   'To return the field value on the inpu file for conversion
                ' Unlike the other "Ask" fields, AskAge uses "IN". Its value goes through the
                ' integer format, and its default is "9999" rather than _trueValue or _falseValue.
                Return getFieldValue(currComp.AskAge, "IN")

            Case "F"   'To return the field format when saving a record
                Return "IN"

            Case "P"   'To return what to initialise a field to when you add a record
                ' Because this is "IN", the default is the "9999" text shared by the other integer
                ' fields, not a boolean.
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

        Select Case type
            Case "N"   'To return the field name
                Return "AskClub"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.AskClub, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                ' A new record starts with AskClub true.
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

        Select Case type
            Case "N"   'To return the field name
                Return "ClubListOnly"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.ClubListOnly, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                ' A new record starts with ClubListOnly false, even though AskClub defaults to
                ' true.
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

        Select Case type
            Case "N"   'To return the field name
                Return "MemberThroughClub"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.MemberThroughClub, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                ' A new record starts with MemberThroughClub true.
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

        Select Case type
            Case "N"   'To return the field name
                Return "AllowOnCD"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.AllowOnCD, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                ' A new record starts with AllowOnCD false.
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

        Select Case type
            Case "N"   'To return the field name
                Return "HoldPrints"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.HoldPrints, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                ' A new record starts with HoldPrints true.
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

        Select Case type
            Case "N"   'To return the field name
                Return "DestroyPrints"

            Case "V"   'To return the field value on the inpu file for conversion
                Return getFieldValue(currComp.DestroyPrints, "BO")

            Case "F"   'To return the field format when saving a record
                Return "BO"

            Case "P"   'To return what to initialise a field to when you add a record
                ' DestroyPrints starts as false, while HoldPrints starts as true. Nothing in this
                ' module ties the two flags together, so both can hold the same value.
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

        Select Case type
            Case "N"   'To return the field name
                Return "InterestText"

            Case "V"   'To return the field value on the inpu file for conversion
                ' InterestText is read from currComp as a plain "ST" value.
                Return getFieldValue(currComp.InterestText, "ST")

            Case "F"   'To return the field format when saving a record
                Return "ST"

            Case "P"   'To return what to initialise a field to when you add a record
                ' A new record's interest text starts as the text "InterestText", the same as its
                ' "N" name.
                Return "InterestText"       'Note: This needs to be quoted in the createRecord function

            Case "T"
                Return "X"

            Case "H"   'To return the field name as it will appear on the header record
                Return "Interest Text"

            Case Else
                Return ""
        End Select
    End Function

End Module

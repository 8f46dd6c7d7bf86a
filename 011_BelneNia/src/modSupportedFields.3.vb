Option Compare Text

Imports BelneNia.modPCS_Common

Partial Module modSupportedFields


    ''' <summary>
    ''' Answers one metadata question per call, chosen by a single-letter code. "N" gives the name,
    ''' "V" the current value, "F" the type, "P" the prompt, "T" the selector flag, "H" the short
    ''' prompt and "E" the explanation. Every getter in this module follows this same pattern.
    ''' </summary>
    Private Function getInterclubMaxPgrs(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            ' The module uses Option Compare Text, so these single-letter codes match without
            ' regard to case: "n" selects the same branch as "N".
            Case "N" ' Name of field (either table alias or field name)
                ' The returned name matches the currComp member read for "V". Renaming one without
                ' the other makes the name and the value refer to different things.
                Return "InterclubMaxPgrs"
            Case "V" ' Test value of field
                ' "V" is the only code that reads currComp. Every other code returns a constant,
                ' so names, types and help text can be listed before a competition is loaded. The
                ' "IN" passed to getFieldValue must stay the same as the "F" answer below, or the
                ' value is formatted as a different type from the one the field declares.
                Return getFieldValue(currComp.InterclubMaxPgrs, "IN")
            Case "F" ' Field type
                Return "IN"
            Case "P" ' Type of prompt
                Return "9999"
            Case "T" ' Selector on prompt type flag(s)
                ' This field is tagged "C" rather than the "X" used by most fields in this module.
                ' A selector on this flag groups it with the other "C" field, not with the "X"
                ' fields.
                Return "C" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Interclub Max Pgrs"
            Case "E" ' Longer explanation
                Return "The maximum number of photographers in an interclub competition"

            ' Any other code returns an empty string rather than raising an error, so a misspelt
            ' code gives no warning. Callers cannot tell an unknown code from a field whose answer
            ' is empty.
            Case Else
                Return ""
        End Select
    End Function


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
                ' Tagged "C" like InterclubMaxPgrs, so these two interclub fields are selected
                ' together and apart from the "X" fields.
                Return "C" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Interclub Entries"
            Case "E" ' Longer explanation
                Return "The number of entries in this interclub competition"

            Case Else
                Return ""
        End Select
    End Function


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
                ' Boolean fields return one of the shared true or false values as their prompt
                ' instead of a pattern. This field uses the false one.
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
                ' This boolean field uses the shared true value as its prompt.
                Return _trueValue
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Ignore Club"
            Case "E" ' Longer explanation
                ' The pipe divides this help text into one line for False and one for True.
                Return "If False, where web entrants can optionally specify a club name, the club name is retained|If True, it is ignored"

            Case Else
                Return ""
        End Select
    End Function


    Private Function getProjectorResolutionX(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "ProjectorResolutionX"
            Case "V" ' Test value of field
                ' X and Y are separate integer fields. Each is read, typed and prompted on its
                ' own, and nothing here relates one to the other.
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


    Private Function getDefaultOversizeAction(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "DefaultOversizeAction"
            Case "V" ' Test value of field
                ' Stored as a string code, so its value is formatted with "ST" to match the type
                ' returned for "F".
                Return getFieldValue(currComp.DefaultOversizeAction, "ST")
            Case "F" ' Field type
                Return "ST"
            Case "P" ' Type of prompt
                ' For "ST" fields the prompt is the field's own name rather than an input pattern
                ' like the "9999" used by "IN" fields.
                Return "DefaultOversizeAction"
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "Default Oversize Action"
            Case "E" ' Longer explanation
                ' The pipe separates lines of the help text. The letters I, A and R appear only in
                ' this text; nothing in this function checks that the stored value is one of them.
                Return "Default action if web image is too large|I = ignore|A = ask|R = resize automatically"

            Case Else
                Return ""
        End Select
    End Function


    Private Function getIDSequence(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "IDSequence"
            Case "V" ' Test value of field
                ' Integer field: the "IN" type here and the "9999" prompt below go together, as in
                ' the other "IN" fields.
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


    Private Function getMaxClasses(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "MaxClasses"
            Case "V" ' Test value of field
                ' MaxClasses and MaxEntries are separate limits, one on classes and one on images.
                ' Nothing here checks one against the other.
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


    Private Function getPCSEntryURL(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "PCSEntryURL"
            Case "V" ' Test value of field
                ' This value is built from the options, not read from currComp. For example, a
                ' server option of S and an organisation ID of 42 gives "S?org=42". optOrgID is
                ' appended as it stands, so changing its format changes the address entrants are
                ' given.
                Return optPCSServer & "?org=" & optOrgID
            Case "F" ' Field type
                ' Declared as "ST" even though "V" does not go through getFieldValue. Callers
                ' therefore get a string type for a value assembled here.
                Return "ST"
            Case "P" ' Type of prompt
                ' Like the other "ST" fields, the prompt is the field name.
                Return "PCSEntryURL"
            Case "T" ' Selector on prompt type flag(s)
                Return "X" ' 'X'-general, 'W'-web
            Case "H" ' Short prompt
                Return "PCSEntry URL"
            Case "E" ' Longer explanation
                ' The help text here is not constant. Its last word comes from compOrEx() at call
                ' time, so two calls can return different text.
                Return "The URL for entries to this " & compOrEx()

            Case Else
                Return ""
        End Select
    End Function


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


    Private Function getAutoDetectMember(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "AutoDetectMember"
            Case "V" ' Test value of field
                ' Only the stored flag is reported here. The members list it refers to is not read
                ' by this function.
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


    Private Function getClubListOnly(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "ClubListOnly"
            Case "V" ' Test value of field
                ' The meaning of this flag depends on AskClub asking for a club. This function
                ' only reports the flag and does not read AskClub.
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


    Private Function getMemberThroughClub(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "MemberThroughClub"
            Case "V" ' Test value of field
                ' Reported on its own. Any link to AskClub or AutoDetectMember is not checked
                ' here.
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
                ' HoldPrints and DestroyPrints are separate flags. Nothing here stops both being
                ' True, and each help text describes the default as covering the other two
                ' outcomes.
                Return "If True, entrants may ask for their prints to be held for collection (the default is to destroy or return them)"

            Case Else
                Return ""
        End Select
    End Function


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
                ' Counterpart to HoldPrints. The two are read and reported independently.
                Return "If True, entrants may ask for their prints to be destroyed after judging (the default is to hold or return them)"

            Case Else
                Return ""
        End Select
    End Function


    Private Function getInterestText(ByVal type As String, Optional source As Object = Nothing) As String
        ' Provides metadata for the supported field
        Select Case type
            Case "N" ' Name of field (either table alias or field name)
                Return "InterestText"
            Case "V" ' Test value of field
                ' The English text has no language suffix. The suffixed fields below hold the same
                ' question in other languages, one field per language.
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
                ' The short prompt keeps the language suffix, so the four Interest Text prompts
                ' stay distinct from one another.
                Return "Interest Text _de"
            Case "E" ' Longer explanation
                ' Each translated field is independent. An empty translation is returned as
                ' stored, with no fallback to the English text in this function.
                Return "Text for the optional question on the last page of web entry - in German"

            Case Else
                Return ""
        End Select
    End Function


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


End Module

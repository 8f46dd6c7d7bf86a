Option Compare Text
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Module modSupportedFields

    ''' <summary>
    ''' Each field function answers by type code: N field name, V stored value, F format code, P
    ''' sample, T access level, H column heading and E help text; any other code returns "". Only V
    ''' reads source. getAddress4 and getAddress5 fix the line number so they keep the same (type,
    ''' source) shape as the other field functions.
    ''' </summary>
    Private Function getAddress4(type As String, Optional source As Object = Nothing) As String
        Return getAddressLine(4, type, source)
    End Function

    Private Function getAddress5(type As String, Optional source As Object = Nothing) As String
        Return getAddressLine(5, type, source)
    End Function

    ''' <summary>
    ''' Returns one numbered address line taken from the Post text. ln is 1-based, and a value of 0
    ''' or less would index outside the array. No return type is declared, so the result is Object
    ''' and is converted to String by the wrappers.
    ''' </summary>
    Private Function getAddressLine(ln As Integer, type As String, source As Object)
        Select Case type
            Case "N"
                Return "Address" & ln
            Case "V"
                Dim value As String = ""
                ' A clsEntry with no public method of this name is read through its entrant; every
                ' other source is read directly through late binding. For V, source must not be
                ' Nothing, because GetType is called on it.
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("Address") Is Nothing Then
                    value = getFieldValue(source.entrant.post, "ST")
                Else
                    value = getFieldValue(source.post, "ST")
                End If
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

    Private Function getLanguage(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Language"
            Case "V"
                ' Same rule as the address lines: an entry without its own member of this name
                ' reads through its entrant.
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
                ' "None" is stored for no group and is exported as blank. Option Compare Text
                ' makes this comparison case-insensitive, so "none" and "NONE" are blanked too.
                ' IIf is safe here because both branches are plain values.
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
                ' The sample is whatever _falseValue holds, so it depends on the module-level
                ' setting.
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
            ' The heading and the help text share the same string.
            Case "H", "E"
                Return "Membership Number"
            Case Else
                Return ""
        End Select
    End Function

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
                ' The sample is whatever _trueValue holds, which matches the wording used for
                ' IsLocalMember's sample.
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

End Module

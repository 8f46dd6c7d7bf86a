Option Compare Text

Partial Module modSupportedFields

#Region "Variables"

#End Region

#Region "Email"

    ''' <summary>
    ''' Returns 'ResultsEmail' if the parameter is found or otherwise. </summary> 
    Private Function getResultsEmail(type As String, Optional source As Object = Nothing) As String
        ' Each getter answers one selector: N name, V value read from source, F format code, P
        ' sample, T category, H column heading. Option Compare Text makes these matches
        ' case-insensitive, so "v" works like "V". Any other selector, including an empty one,
        ' gives "".
        Select Case type
            Case "N"
                Return "ResultsEmail"

            ' "V" needs a source, because with Nothing the call to source.GetType() throws. Only
            ' an object whose type is exactly clsEntry is sent to its entrant. A subclass of
            ' clsEntry takes the Else branch and is read directly.
            Case "V"
                ' is source.gettype Is type or does source have property ResultsEmail?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("ResultsEmail") Is Nothing Then
                    ' GetMethod looks only for a public method of this exact name, and a property
                    ' of that name does not count. So a clsEntry is read through entrant unless it
                    ' declares such a method. entrant must be set, or the late-bound call fails at
                    ' run time.
                    Return getFieldValue(source.entrant.ResultsEmail, "ST")
                Else
                    ' The member is found by late binding at run time. A source without
                    ' ResultsEmail raises an error here, not at compile time.
                    Return getFieldValue(source.ResultsEmail, "ST")
                End If

            ' This must stay the same as the code passed to getFieldValue in "V", so the declared
            ' format matches how the value is produced.
            Case "F"
                Return "ST"

            Case "P"
                Return "ResultsEmail"

            Case "T"
                Return "A"

            Case "H"
                Return "Results Email"

            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Returns 'ResultsEmailSfx' if the parameter is found or otherwise. </summary> 
    Private Function getResultsEmailSfx(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "ResultsEmailSfx"

            Case "V"
                ' is source.gettype Is type or does source have property ResultsEmailSfx?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("ResultsEmailSfx") Is Nothing Then
                    ' Same entrant redirect and late-binding rules as ResultsEmail.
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

            Case Else
                Return ""
        End Select

    End Function

#End Region

#Region "MemberAlias"

    ''' <summary>
    ''' Returns 'MemberAlias' if the parameter is found or otherwise. </summary> 
    Private Function getMemberAlias(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "MemberAlias"

            Case "V"
                ' is source.gettype Is type or does source have property MemberAlias?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("MemberAlias") Is Nothing Then
                    ' Same entrant redirect and late-binding rules as ResultsEmail.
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

            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Returns 'ClubName' if the parameter is found or otherwise. </summary> 
    Private Function getClubName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "ClubName"

            Case "V"
                ' Both branches below assign value, so the empty start is never returned
                ' unchanged.
                Dim value As String = ""
                ' is source.gettype Is type or does source have property ClubName?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("ClubName") Is Nothing Then
                    value = getFieldValue(source.entrant.ClubName, "ST")
                Else
                    value = getFieldValue(source.ClubName, "ST")
                End If

                ' Option Compare Text makes this check case-insensitive, so "None", "none" and
                ' "NONE" all export as empty. Any other value, including an empty one, passes
                ' through as is.
                Return IIf(value = "None", "", value)

            Case "F"
                Return "ST"

            Case "P"
                Return "ClubName"

            Case "T"
                Return "AP"

            Case "H"
                Return "Club Name"

            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Returns 'IsLocalMember' if the parameter is found or otherwise. </summary> 
    Private Function getIsLocalMember(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "IsLocalMember"

            Case "V"
                ' is source.gettype Is type or does source have property IsLocalMember?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("IsLocalMember") Is Nothing Then
                    ' IsLocalMember is formatted as "BO" here and declared "BO" in "F". Change
                    ' both together.
                    Return getFieldValue(source.entrant.IsLocalMember, "BO")
                Else
                    Return getFieldValue(source.IsLocalMember, "BO")
                End If

            Case "F"
                Return "BO"

            Case "P"
                ' The sample is whatever _falseValue holds at call time, not a fixed literal.
                Return _falseValue

            Case "T"
                Return "A"

            Case "H"
                Return "Is Local Member"

            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns 'MembershipNumber' if the parameter is found or otherwise. </summary> 
    Private Function getMembershipNumber(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "MembershipNumber"

            Case "V"
                ' is source.gettype Is type or does source have property MembershipNumber?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("MembershipNumber") Is Nothing Then
                    Return getFieldValue(source.entrant.MembershipNumber, "ST")
                Else
                    Return getFieldValue(source.MembershipNumber, "ST")
                End If

            Case "F"
                Return "ST"

            Case "P"
                Return "MembershipNumber"

            Case "T"
                Return "A"

            Case "H"
                Return "Membership Number"

            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Returns 'IsPaidUp' if the parameter is found or otherwise. </summary> 
    Private Function getIsPaidUp(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "IsPaidUp"

            Case "V"
                ' is source.gettype Is type or does source have property IsPaidUp?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("IsPaidUp") Is Nothing Then
                    ' The "BO" here and in "F" must change together.
                    Return getFieldValue(source.entrant.IsPaidUp, "BO")
                Else
                    Return getFieldValue(source.IsPaidUp, "BO")
                End If

            Case "F"
                Return "BO"

            Case "P"
                ' The sample is whatever _trueValue holds at call time, not a fixed literal.
                Return _trueValue

            Case "T"
                Return "A"

            Case "H"
                Return "Is Paid Up"

            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Returns 'DefaultClasses' if the parameter is found or otherwise. </summary> 
    Private Function getDefaultClasses(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "DefaultClasses"

            Case "V"
                ' is source.gettype Is type or does source have property DefaultClasses?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("DefaultClasses") Is Nothing Then
                    ' DefaultClasses uses "LI" in both branches and in "F". Changing one alone
                    ' makes the declared format disagree with the value.
                    Return getFieldValue(source.entrant.DefaultClasses, "LI")
                Else
                    Return getFieldValue(source.DefaultClasses, "LI")
                End If

            Case "F"
                Return "LI"

            Case "P"
                Return "DefaultClasses"

            Case "T"
                Return "X"

            Case "H"
                Return "Default Classes"

            Case Else
                Return ""
        End Select

    End Function

#End Region

#Region "CompGroup"

    ''' <summary>
    ''' Returns 'IsGroupOwner' if the parameter is found or otherwise. </summary> 
    Private Function getIsGroupOwner(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "IsGroupOwner"

            Case "V"
                ' is source.gettype Is type or does source have property IsGroupOwner?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("IsGroupOwner") Is Nothing Then
                    Return getFieldValue(source.entrant.IsGroupOwner, "BO")
                Else
                    Return getFieldValue(source.IsGroupOwner, "BO")
                End If

            Case "F"
                Return "BO"

            Case "P"
                ' The sample follows the shared _falseValue, like the other false-sample boolean
                ' fields.
                Return _falseValue

            Case "T"
                Return "E"

            Case "H"
                Return "Is Group Owner"

            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns 'IsGroupMember' if the parameter is found or otherwise. </summary> 
    Private Function getIsGroupMember(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "IsGroupMember"

            Case "V"
                ' is source.gettype Is type or does source have property IsGroupMember?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("IsGroupMember") Is Nothing Then
                    Return getFieldValue(source.entrant.IsGroupMember, "BO")
                Else
                    Return getFieldValue(source.IsGroupMember, "BO")
                End If

            Case "F"
                Return "BO"

            Case "P"
                ' The sample follows the shared _trueValue, like IsPaidUp.
                Return _trueValue

            Case "T"
                Return "E"

            Case "H"
                Return "Is Group Member"

            Case Else
                Return ""
        End Select
    End Function

#End Region

#Region "CompFee"

    ''' <summary>
    ''' Returns 'FeeCcy' if the parameter is found or otherwise. </summary> 
    Private Function getFeeCcy(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "FeeCcy"

            Case "V"
                ' is source.gettype Is type or does source have property FeeCcy?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("FeeCcy") Is Nothing Then
                    Return getFieldValue(source.entrant.FeeCcy, "ST")
                Else
                    Return getFieldValue(source.FeeCcy, "ST")
                End If

            Case "F"
                Return "ST"

            Case "P"
                Return "FeeCcy"

            Case "T"
                Return "E"

            Case "H"
                Return "Fee Ccy"

            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns 'Fee' if the parameter is found or otherwise. </summary> 
    Private Function getFee(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Fee"

            Case "V"
                ' is source.gettype Is type or does source have property Fee?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("Fee") Is Nothing Then
                    ' Fee is formatted with "SI" in both branches. Keep this in step with "F".
                    Return getFieldValue(source.entrant.Fee, "SI")
                Else
                    Return getFieldValue(source.Fee, "SI")
                End If

            Case "F"
                Return "SI"

            Case "P"
                ' This sample is the fixed text "99.99". It is returned as is and not formatted
                ' through getFieldValue with "SI".
                Return "99.99"

            Case "T"
                Return "E"

            Case "H"
                Return "Fee"

            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns 'FeePaid' if the parameter is found or otherwise. </summary> 
    Private Function getFeePaid(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "FeePaid"

            Case "V"
                ' is source.gettype Is type or does source have property FeePaid?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("FeePaid") Is Nothing Then
                    Return getFieldValue(source.entrant.FeePaid, "SI")
                Else
                    Return getFieldValue(source.FeePaid, "SI")
                End If

            Case "F"
                Return "SI"

            Case "P"
                ' Same fixed "99.99" sample as Fee, also returned without formatting.
                Return "99.99"

            Case "T"
                Return "E"

            Case "H"
                Return "Fee Paid"

            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Returns 'FeeFixed' if the parameter is found or otherwise. </summary> 
    Private Function getFeeFixed(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "FeeFixed"

            Case "V"
                ' is source.gettype Is type or does source have property FeeFixed?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("FeeFixed") Is Nothing Then
                    Return getFieldValue(source.entrant.FeeFixed, "BO")
                Else
                    Return getFieldValue(source.FeeFixed, "BO")
                End If

            Case "F"
                Return "BO"

            Case "P"
                ' FeeFixed shares _falseValue with the other false-sample boolean fields.
                Return _falseValue

            Case "T"
                Return "E"

            Case "H"
                Return "Fee Fixed"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Returns 'PaymentMethod' if the parameter is found or otherwise. </summary> 
    Private Function getPaymentMethod(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PaymentMethod"

            Case "V"
                ' is source.gettype Is type or does source have property PaymentMethod?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("PaymentMethod") Is Nothing Then
                    Return getFieldValue(source.entrant.PaymentMethod, "ST")
                Else
                    Return getFieldValue(source.PaymentMethod, "ST")
                End If

            Case "F"
                Return "ST"

            Case "P"
                Return "PaymentMethod"

            Case "T"
                Return "E"

            Case "H"
                Return "Payment Method"

            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns 'PPPayment' if the parameter is found or otherwise. </summary> 
    Private Function getPPPayment(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PPPayment"

            Case "V"
                ' is source.gettype Is type or does source have property PPPayment?
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType.GetMethod("PPPayment") Is Nothing Then
                    Return getFieldValue(source.entrant.PPPayment, "SI")
                Else
                    ' Late-bound like the other fields. A source without PPPayment raises an error
                    ' at run time.
                    Return getFieldValue(source.PPPayment, "SI")
                End If

            Case "F"
                Return "SI"

            Case "P"
                ' Same fixed "99.99" sample as Fee, returned without formatting.
                Return "99.99"

            Case "T"
                Return "X"

            Case "H"
                ' The heading is exported exactly as written here.
                Return "P P Payment"

            Case Else
                Return ""
        End Select
    End Function

#End Region

End Module

Option Compare Text


Partial Module modSupportedFields

    Public Delegate Function locateField(ByVal type As Char, ByVal source As Object) As Object

    ''' <summary>
    ''' Each getter answers one question about its column, picked by the one-letter type: N column
    ''' name, V formatted value of source, F format code, P sample value, T export flag, H header
    ''' text. Any other type gives an empty string.
    ''' </summary>
    Private Function getClubCode(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Option Compare Text makes these Select Case matches ignore case, so "v" picks the same
        ' branch as "V".
        Select Case type
            Case "N"
                ' Must stay the name of the property the "V" branch reads from source.
                Return "Code"
            Case "V"
                ' Only "V" reads source. It is late bound, so the object must expose Code, and the
                ' default Nothing throws here.
                Return getFieldValue(source.Code, "ST")
            Case "F"
                ' Must match the format passed to getFieldValue in the "V" branch, or the declared
                ' format and the produced value will disagree.
                Return "ST"
            Case "P"
                Return "Code"
            Case "T"
                ' This is the only getter whose "T" flag is "X"; every other one returns "EP".
                Return "X"
            Case "H"
                Return "Code"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Follows the same pattern as getClubCode, with N, V and F kept in step in the same way.
    ''' </summary>
    Private Function getPackets(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Packets"
            Case "V"
                Return getFieldValue(source.Packets, "IN")
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "EP"
            Case "H"
                Return "Packets"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getIsGroup(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "IsGroup"
            Case "V"
                Return getFieldValue(source.IsGroup, "BO")
            Case "F"
                Return "BO"
            Case "P"
                ' The sample is read from _falseValue at call time, so it is Nothing until that
                ' field is assigned.
                Return _falseValue
            Case "T"
                Return "EP"
            Case "H"
                Return "Is Group"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getDateReceived(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "DateReceived"
            Case "V"
                Return getFieldValue(source.DateReceived, "DA")
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "EP"
            Case "H"
                Return "Date Received"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getDateReturned(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "DateReturned"
            Case "V"
                Return getFieldValue(source.DateReturned, "DA")
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "EP"
            Case "H"
                Return "Date Returned"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getDateLastUpdated(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "DateLastUpdated"
            Case "V"
                Return getFieldValue(source.DateLastUpdated, "DA")
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "EP"
            Case "H"
                Return "Date Last Updated"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getMailBackCount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "MailBackCount"
            Case "V"
                Return getFieldValue(source.MailBackCount, "IN")
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "EP"
            Case "H"
                Return "Mail Back Count"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getDestroyCount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "DestroyCount"
            Case "V"
                Return getFieldValue(source.DestroyCount, "IN")
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "EP"
            Case "H"
                Return "Destroy Count"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getHoldCount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "HoldCount"
            Case "V"
                Return getFieldValue(source.HoldCount, "IN")
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "EP"
            Case "H"
                Return "Hold Count"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getForwardCount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "ForwardCount"
            Case "V"
                Return getFieldValue(source.ForwardCount, "IN")
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "EP"
            Case "H"
                Return "Forward Count"
            Case Else
                Return ""
        End Select
    End Function

End Module

Option Compare Text

Partial Module modSupportedFields

    Private Function getToday(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Today"
            Case "V"
                Return Today.ToString("d")
            Case "F"
                Return "DA"
            Case "P"
                Return Today.ToString("d")
            Case "T"
                Return "AP"
            Case "X"
                ' The general format includes the midnight time, while V and P give only the short
                ' date of the current culture.
                Return Today.ToString
            Case "H"
                Return "Today (date)"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getNow(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Now"
            Case "V"
                ' Each call reads the clock again, so V, P and X can differ by the time between
                ' calls.
                Return Now.ToString
            Case "F"
                Return "DA"
            Case "P"
                Return Now.ToString
            Case "T"
                Return "AP"
            Case "X"
                Return Now.ToString
            Case "H"
                Return "Now (date and time)"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getID(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "ID"
            Case "V"
                ' Only a source of exactly type clsEntry with no public method of this field's
                ' name is read through its entrant. A subclass or any other object is read
                ' directly by late binding. A Nothing source throws here, so V needs a source
                ' while the other codes ignore it.
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("ID") Is Nothing Then
                    Return getFieldValue(source.entrant.ID, "IN")
                Else
                    Return getFieldValue(source.ID, "IN")
                End If
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "AP"
            Case "H"
                Return "ID"
            ' With no X case, the example for ID is "". DateOfBirth, Language, Email, Suffix and
            ' Phone behave the same.
            Case Else
                Return ""
        End Select
    End Function

    Private Function getLastName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "LastName"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("LastName") Is Nothing Then
                    Return getFieldValue(source.entrant.LastName, "ST")
                Else
                    Return getFieldValue(source.LastName, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "LastName"
            Case "T"
                Return "AP"
            Case "X"
                Return "Doe"
            Case "H"
                Return "Last Name"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getFirstName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "FirstName"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("FirstName") Is Nothing Then
                    Return getFieldValue(source.entrant.FirstName, "ST")
                Else
                    Return getFieldValue(source.FirstName, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "FirstName"
            Case "T"
                Return "AP"
            Case "X"
                Return "Jane"
            Case "H"
                Return "First Name"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getHonours(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Honours"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Honours") Is Nothing Then
                    Return getFieldValue(source.entrant.Honours, "ST")
                Else
                    Return getFieldValue(source.Honours, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Honours"
            Case "T"
                Return "AP"
            Case "X"
                Return "LRPS"
            Case "H"
                Return "Honours"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getDateOfBirth(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "DateOfBirth"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("DateOfBirth") Is Nothing Then
                    Return getFieldValue(source.entrant.DateOfBirth, "DA")
                Else
                    Return getFieldValue(source.DateOfBirth, "DA")
                End If
            Case "F"
                Return "DA"
            Case "P"
                ' Fixed text, not formatted by culture like the V value.
                Return "17-Jun-2014"
            Case "T"
                Return "AP"
            Case "H"
                Return "Date Of Birth"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getAddress(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Address"
            Case "V"
                Dim post As String = ""
                Dim country As String = ""
                ' Only the Post and Country values feed the full address. Five lines split on "|"
                ' match the split used by the line getters.
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Address") Is Nothing Then
                    post = getFieldValue(source.entrant.post, "ST")
                    country = getFieldValue(source.entrant.country, "ST")
                Else
                    post = getFieldValue(source.post, "ST")
                    country = getFieldValue(source.country, "ST")
                End If
                Return makeFullAddress(post, country, 5, "|", True)
            Case "F"
                Return "ST"
            Case "P"
                If _forPrint Then
                    Return addressPlaceholder.Replace(", ", vbCr)
                Else
                    Return addressPlaceholder
                End If
            Case "T"
                Return "AP"
            Case "X"
                Return "Columns with address lines"
            Case "H"
                Return "Address"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getAddress1(type As String, Optional source As Object = Nothing) As String
        Return getAddressLine(1, type, source)
    End Function

    Private Function getAddress2(type As String, Optional source As Object = Nothing) As String
        Return getAddressLine(2, type, source)
    End Function
    Private Function getAddress3(type As String, Optional source As Object = Nothing) As String
        Return getAddressLine(3, type, source)
    End Function
    Private Function getAddress4(type As String, Optional source As Object = Nothing) As String
        Return getAddressLine(4, type, source)
    End Function
    Private Function getAddress5(type As String, Optional source As Object = Nothing) As String
        Return getAddressLine(5, type, source)
    End Function

    ''' <summary>
    ''' Returns Object, unlike the String wrappers, and source is not optional here. The wrappers
    ''' pass their own Nothing default through.
    ''' </summary>
    Private Function getAddressLine(ln As Integer, type As String, source As Object) As Object
        Select Case type
            Case "N"
                Return "Address" & ln
            Case "V"
                Dim post As String = ""
                ' The check is on Address, not Post, so this picks the same source as the full
                ' Address field.
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Address") Is Nothing Then
                    post = getFieldValue(source.entrant.post, "ST")
                Else
                    post = getFieldValue(source.post, "ST")
                End If
                Dim ln_s() As String = post.Split("|"c)
                ' Asking past the last stored line gives "" rather than an error.
                If ln <= ln_s.Length Then
                    Return ln_s(ln - 1)
                Else
                    Return ""
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Line " & ln
            Case "T"
                Return "AP"
            Case "X"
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
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Language") Is Nothing Then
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
            Case Else
                Return ""
        End Select
    End Function

    Private Function getEmail(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Email"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Email") Is Nothing Then
                    Return getFieldValue(source.entrant.Email, "EM")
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
            Case Else
                Return ""
        End Select
    End Function

    Private Function getSuffix(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Suffix"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Suffix") Is Nothing Then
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
            Case Else
                Return ""
        End Select
    End Function

    Private Function getPost(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Post"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Post") Is Nothing Then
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
            Case "X"
                Return "address liness eparated by | in a single column"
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
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Country") Is Nothing Then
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
            Case "X"
                Return "UN Country name"
            Case "H"
                Return "Country"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getPhone(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Phone"
            Case "V"
                If source.GetType = GetType(clsEntry) AndAlso source.GetType.GetMethod("Phone") Is Nothing Then
                    Return getFieldValue(source.entrant.Phone, "ST")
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
            Case Else
                Return ""
        End Select
    End Function

End Module

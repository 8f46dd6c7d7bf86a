Option Compare Text

Partial Module modSupportedFields

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getResultsSentOn(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        'MM-dd-yyyy
        'MM-dd-yyyy HH:mm
        'H:mm tt
        'yyyy  
        'Dates are set to English for Competition.

        Select Case type
            ' Option Compare Text makes these string cases ignore case, so "n" selects the same
            ' branch as "N". The codes are N for the column name, V for the value, F for the
            ' format code, P for the sample, T for the type code and H for the header.
            Case "N"
                ' The V case reads a member of this same name, so a rename has to change both
                ' places.
                Return "ResultsSentOn"
            Case "V"
                ' With source left at its default of Nothing, a V request fails on the GetType
                ' call, so V always needs a real object. GetMethod finds methods only, not
                ' properties, so the entrant branch runs whenever clsEntry has no public method of
                ' this exact name.
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("ResultsSentOn") Is Nothing Then
                    ' The format code passed here must stay equal to the one the F case returns,
                    ' so the exported value and the declared format agree.
                    Return getFieldValue(source.entrant.ResultsSentOn, "DA")
                Else
                    ' source is typed as Object, so this member is bound at run time. A source
                    ' without a ResultsSentOn member raises an exception here, not at compile
                    ' time.
                    Return getFieldValue(source.ResultsSentOn, "DA")
                End If
            Case "F"
                ' This must match the code passed to getFieldValue in the V case above.
                Return "DA"
            Case "P"
                ' This is the sample for the DA format, written with an English month name as the
                ' comment above describes.
                Return "17-Jun-2014"
            Case "T"
                Return "A"
            Case "H"
                Return "Results Sent On"
            ' An unknown request code returns an empty string rather than raising an error.
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getImageFolderIndex(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' The request codes and their meanings are the same as in getResultsSentOn.
        Select Case type
            Case "N"
                Return "ImageFolderIndex"
            Case "V"
                ' The rule is the same as for ResultsSentOn: the entrant is read only for a
                ' clsEntry without a public method named ImageFolderIndex.
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("ImageFolderIndex") Is Nothing Then
                    Return getFieldValue(source.entrant.ImageFolderIndex, "IN")
                Else
                    Return getFieldValue(source.ImageFolderIndex, "IN")
                End If
            Case "F"
                ' IN is the integer format. It must equal the code passed to getFieldValue in the
                ' V case.
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "X"
            Case "H"
                Return "Image Folder Index"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getBuysOffer1(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        'Boolean Columns are set to English for competition.
        'F: Boolean Values must be supplied as True or False.
        'P: The preferred, normalized value for YES/NO is "True" and "False".
        'T: The Type of data is Boolean.

        Select Case type
            Case "N"
                Return "BuysOffer1"
            Case "V"
                ' Boolean columns pass BO both here and in the F case, so keep the two in step.
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("BuysOffer1") Is Nothing Then
                    Return getFieldValue(source.entrant.BuysOffer1, "BO")
                Else
                    Return getFieldValue(source.BuysOffer1, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                ' The sample comes from a module field, not a literal, so it shows whatever
                ' _falseValue holds when asked.
                Return _falseValue
            Case "T"
                Return "E"
            Case "H"
                Return "Buys Offer 1"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getBuysOffer2(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        'Boolean Columns are set to English for competition.
        'F: Boolean Values must be supplied as True or False.
        'P: The preferred, normalized value for YES/NO is "True" and "False".
        'T: The Type of data is Boolean.

        Select Case type
            Case "N"
                Return "BuysOffer2"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("BuysOffer2") Is Nothing Then
                    Return getFieldValue(source.entrant.BuysOffer2, "BO")
                Else
                    Return getFieldValue(source.BuysOffer2, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                ' This sample uses _trueValue, unlike BuysOffer1 and BuysOffer3, which use
                ' _falseValue.
                Return _trueValue
            Case "T"
                Return "E"
            Case "H"
                Return "Buys Offer 2"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getBuysOffer3(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        'Boolean Columns are set to English for competition.
        'F: Boolean Values must be supplied as True or False.
        'P: The preferred, normalized value for YES/NO is "True" and "False".
        'T: The Type of data is Boolean.

        Select Case type
            Case "N"
                Return "BuysOffer3"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("BuysOffer3") Is Nothing Then
                    Return getFieldValue(source.entrant.BuysOffer3, "BO")
                Else
                    Return getFieldValue(source.BuysOffer3, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                Return _falseValue
            Case "T"
                Return "E"
            Case "H"
                Return "Buys Offer 3"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getIsInterested(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        'Boolean Columns are set to English for competition.
        'F: Boolean Values must be supplied as True or False.
        'P: The preferred, normalized value for YES/NO is "True" and "False".
        'T: The Type of data is Boolean.

        Select Case type
            Case "N"
                Return "IsInterested"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("IsInterested") Is Nothing Then
                    Return getFieldValue(source.entrant.IsInterested, "BO")
                Else
                    Return getFieldValue(source.IsInterested, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                Return _trueValue
            Case "T"
                Return "E"
            Case "H"
                Return "Is Interested"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getWebsite(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Website"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("Website") Is Nothing Then
                    ' Text columns use the ST format in both the V and F cases.
                    Return getFieldValue(source.entrant.Website, "ST")
                Else
                    Return getFieldValue(source.Website, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Website"
            Case "T"
                Return "X"
            Case "H"
                Return "Website"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getAffiliation(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Affiliation"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("Affiliation") Is Nothing Then
                    Return getFieldValue(source.entrant.Affiliation, "ST")
                Else
                    Return getFieldValue(source.Affiliation, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Affiliation"
            Case "T"
                Return "X"
            Case "H"
                Return "Affiliation"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getProcessPrints(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        'Boolean Columns are set to English for competition.
        'F: Boolean Values must be supplied as True or False.
        'P: The preferred, normalized value for YES/NO is "True" and "False".
        'T: The Type of data is Boolean.

        Select Case type
            Case "N"
                Return "ProcessPrints"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("ProcessPrints") Is Nothing Then
                    ' As with the other yes/no columns, the value goes through getFieldValue with
                    ' BO, the code the F case returns.
                    Return getFieldValue(source.entrant.ProcessPrints, "BO")
                Else
                    Return getFieldValue(source.ProcessPrints, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                Return _falseValue
            Case "T"
                Return "X"
            Case "H"
                Return "Process Prints"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getShortName(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "ShortName"
            Case "V"
                ' The entrant is read only when source is a clsEntry with no public method named
                ' ShortName. Otherwise the member is read from source itself.
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("ShortName") Is Nothing Then
                    Return getFieldValue(source.entrant.ShortName, "ST")
                Else
                    Return getFieldValue(source.ShortName, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "ShortName"
            Case "T"
                Return "AP"
            ' Only the three name columns answer X. Every other column falls through to Case Else
            ' and returns an empty string for it.
            Case "X"
                Return "Chris Example"
            Case "H"
                Return "Short Name"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getSortName(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "SortName"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("SortName") Is Nothing Then
                    Return getFieldValue(source.entrant.SortName, "ST")
                Else
                    Return getFieldValue(source.SortName, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "SortName"
            Case "T"
                Return "AP"
            Case "X"
                Return "Example Chris"
            Case "H"
                Return "Sort Name"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getFullName(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "FullName"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("FullName") Is Nothing Then
                    Return getFieldValue(source.entrant.FullName, "ST")
                Else
                    Return getFieldValue(source.FullName, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Full Name"
            Case "T"
                Return "AP"
            Case "X"
                Return "Christopher Example LRPS"
            Case "H"
                Return "Full Name"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getTotalScore(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "TotalScore"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("TotalScore") Is Nothing Then
                    ' The score is read late-bound and formatted as IN. A source with no
                    ' TotalScore member raises an exception at run time.
                    Return getFieldValue(source.entrant.TotalScore, "IN")
                Else
                    Return getFieldValue(source.TotalScore, "IN")
                End If
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "AP"
            Case "H"
                Return "Total Score"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getTotalPoints(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "TotalPoints"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("TotalPoints") Is Nothing Then
                    ' The same dispatch applies as for TotalScore. Only the member name and the
                    ' header differ.
                    Return getFieldValue(source.entrant.TotalPoints, "IN")
                Else
                    Return getFieldValue(source.TotalPoints, "IN")
                End If
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "AP"
            Case "H"
                Return "Total Points"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getMediaCount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                ' The V case reads the member named MedalCount, matching this returned name.
                Return "MedalCount"
            Case "V"
                If source.GetType Is GetType(clsEntry) AndAlso source.GetType.GetMethod("MedalCount") Is Nothing Then
                    Return getFieldValue(source.entrant.MedalCount, "IN")
                Else
                    Return getFieldValue(source.MedalCount, "IN")
                End If
            Case "F"
                Return "IN"
            Case "P"
                Return "9"
            Case "T"
                Return "AP"
            Case "H"
                Return "Medium Count"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns a UniversalExport specific column defined in modSupportedFields.
    ''' </summary>
    ''' <param name="type">The type of column to request.</param>
    ''' <param name="source">The class calling this [Optional].</param>
    ''' <returns>String</returns>
    Private Function getClassCount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "ClassCount"
            Case "V"
                ' Here the entrant fallback is taken only when source is a clsClass. Every other
                ' column checks for clsEntry.
                If source.GetType Is GetType(clsClass) AndAlso source.GetType.GetMethod("ClassCount") Is Nothing Then
                    ' VB late binding ignores case, so classCount also reaches a member spelled
                    ' ClassCount.
                    Return getFieldValue(source.entrant.classCount, "IN")
                Else
                    Return getFieldValue(source.classCount, "IN")
                End If
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "AP"
            Case "H"
                Return "Class Count"
            Case Else
                Return ""
        End Select
    End Function

End Module

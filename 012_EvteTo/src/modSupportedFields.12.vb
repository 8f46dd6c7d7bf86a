Option Compare Text
Imports EvteTo.modUniversalExport

Partial Module modSupportedFields

#Region "Entrant Data"

    'Returns the table.field (or constant) of CEntries which contains the EntrantID
    Private Function getEntrantID(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Option Compare Text makes these Case tests ignore case, so "n" matches "N" as well. The
        ' codes are N column name, V record value, F data type, P sample, T category and H
        ' heading. Every field function follows this same pattern.
        Select Case type
            Case "N" : Return "EntrantID"
            ' "V" is the only code that reads source. Source is an Object and the member is
            ' resolved late by name at run time. Passing Nothing, or an object without that
            ' member, fails at run time. The other codes are safe to call with no source.
            Case "V" : Return getFieldValue(source.EntrantID, "IN")
            ' This type code must match the one passed to getFieldValue in the "V" branch above.
            ' If the two differ, the declared type and the formatted value no longer agree. The
            ' same pairing holds in every function here.
            Case "F" : Return "IN"
            ' Numeric fields all use "9999" as their sample. It is a fixed placeholder and is not
            ' derived from any record.
            Case "P" : Return "9999"
            Case "T" : Return "AP"
            Case "H" : Return "Entrant ID"
            ' An unknown type code gives an empty string rather than an error, so a mistyped code
            ' silently produces blank output.
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CEntries which contains the Round
    Private Function getRound(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "Round"
            Case "V" : Return getFieldValue(source.Round, "IN")
            Case "F" : Return "IN"
            Case "P" : Return "9999"
            Case "T" : Return "EP"
            Case "H" : Return "Round"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CEntries which contains the Title of a Talk or Image
    Private Function getImageTitle(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "ImageTitle"
            ' The value comes from the Text member, the same member getText reads. Image Title and
            ' Text therefore export the same content for a record.
            Case "V" : Return getFieldValue(source.Text, "ST")
            Case "F" : Return "ST"
            ' For text fields the sample is the column name itself, so a sample row repeats the
            ' column names.
            Case "P" : Return "ImageTitle"
            Case "T" : Return "AP"
            Case "H" : Return "Image Title"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CEntries which contains the Text of a projected image
    Private Function getText(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "Text"
            Case "V" : Return getFieldValue(source.Text, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "Text"
            Case "T" : Return "AP"
            Case "H" : Return "Text"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CEntries which contains the Text Is Title flag
    Private Function getTextIsTitle(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "TextIsTitle"
            Case "V" : Return getFieldValue(source.TextIsTitle, "BO")
            Case "F" : Return "BO"
            Case "P" : Return _falseValue
            Case "T" : Return "AP"
            Case "H" : Return "Text Is Title"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CEntries which contains the Sequence Number of an Image
    Private Function getSeqNo(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "SeqNo"
            Case "V" : Return getFieldValue(source.SeqNo, "IN")
            Case "F" : Return "IN"
            Case "P" : Return "9999"
            Case "T" : Return "AP"
            Case "H" : Return "Seq No"
            Case Else : Return ""
        End Select
    End Function

#End Region

#Region "Image data"

    'Returns the table.field (or constant) of CImages which contains the HasQualifier flag
    Private Function getHasQualifier(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "HasQualifier"
            Case "V" : Return getFieldValue(source.HasQualifier, "BO")
            Case "F" : Return "BO"
            Case "P" : Return _trueValue
            Case "T" : Return "AP"
            Case "H" : Return "Has Qualifier"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the ImageFileName
    Private Function getImageFileName(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "ImageFileName"
            Case "V" : Return getFieldValue(source.ImageFileName, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "ImageFileName"
            Case "T" : Return "AP"
            Case "H" : Return "Image File Name"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the ImageHomePath
    Private Function getImageHomePath(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "ImageHomePath"
            Case "V" : Return getFieldValue(source.ImageHomePath, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "ImageHomePath"
            Case "T" : Return "AP"
            Case "H" : Return "Image Home Path"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the Fingerprint
    Private Function getFingerprint(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "Fingerprint"
            Case "V" : Return getFieldValue(source.Fingerprint, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "Fingerprint"
            ' Fingerprint, Technique, Narrative, Genre, NewImage and UpdatedOn share category "X",
            ' unlike the "AP" used by most fields. Keep the code exact, because grouping depends
            ' on the string.
            Case "T" : Return "X"
            Case "H" : Return "Fingerprint"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the ImageReceivedDate
    Private Function getImageReceivedDate(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "ImageReceivedDate"
            Case "V" : Return getFieldValue(source.ImageReceivedDate, "DA")
            Case "F" : Return "DA"
            ' The sample is a fixed date literal, not the current date, so sample output stays the
            ' same from run to run.
            Case "P" : Return "17-Jun-2014"
            Case "T" : Return "AP"
            Case "H" : Return "Image Received Date"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the flag Is Accepted
    Private Function getIsAccepted(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "IsAccepted"
            Case "V" : Return getFieldValue(source.IsAccepted, "BO")
            Case "F" : Return "BO"
            Case "P" : Return _falseValue
            Case "T" : Return "AP"
            Case "H" : Return "Is Accepted"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the flag Pre Selected
    Private Function getPreSelected(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "PreSelected"
            Case "V" : Return getFieldValue(source.PreSelected, "BO")
            Case "F" : Return "BO"
            Case "P" : Return _trueValue
            ' PreSelected shares category "EP" with Round; the other image flags use "AP".
            Case "T" : Return "EP"
            Case "H" : Return "Pre Selected"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the Primary entrant ID of an Interclub image entry
    Private Function getInterclubEntrant(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "InterclubEntrant"
            Case "V" : Return getFieldValue(source.InterclubEntrant, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "InterclubEntrant"
            Case "T" : Return "AP"
            Case "H" : Return "Interclub Entrant"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the Technique code
    Private Function getTechnique(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "Technique"
            Case "V" : Return getFieldValue(source.Technique, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "Technique"
            Case "T" : Return "X"
            Case "H" : Return "Technique"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains narrative information
    Private Function getNarrative(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "Narrative"
            Case "V" : Return getFieldValue(source.Narrative, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "Narrative"
            Case "T" : Return "X"
            Case "H" : Return "Narrative"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains Genre code (Colour or Mono)
    Private Function getGenre(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "Genre"
            Case "V" : Return getFieldValue(source.Genre, "ST")
            Case "F" : Return "ST"
            Case "P" : Return "Genre"
            Case "T" : Return "X"
            Case "H" : Return "Genre"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the flag New Image
    Private Function getNewImage(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "NewImage"
            Case "V" : Return getFieldValue(source.NewImage, "BO")
            Case "F" : Return "BO"
            Case "P" : Return _falseValue
            Case "T" : Return "X"
            Case "H" : Return "New Image"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CImages which contains the ImageUpdatedOn date
    Private Function getUpdatedOn(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "UpdatedOn"
            Case "V" : Return getFieldValue(source.UpdatedOn, "DA")
            Case "F" : Return "DA"
            Case "P" : Return "17-Jun-2014"
            Case "T" : Return "X"
            Case "H" : Return "Updated On"
            Case Else : Return ""
        End Select
    End Function

#End Region

#Region "Scores"


    'Returns the table.field (or constant) of CScores which contains the score
    Private Function getScore(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "Score"
            ' The score uses the "SI" type code where the other numeric fields use "IN". The "F"
            ' branch below repeats it so the declared type matches the value.
            Case "V" : Return getFieldValue(source.Score, "SI")
            Case "F" : Return "SI"
            Case "P" : Return "Score"
            Case "T" : Return "AP"
            Case "H" : Return "Score"
            Case Else : Return ""
        End Select
    End Function


    'Returns a string value of awards placed on all scores
    Private Function getAwards(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "Awards"
            ' The value is returned as is instead of going through getFieldValue. Any formatting
            ' getFieldValue applies to "ST" values is therefore not applied to awards, and a
            ' Nothing awardstring is returned as Nothing.
            Case "V" : Return source.awardstring
            Case "F" : Return "ST"
            Case "P" : Return "Awards"
            Case "T" : Return "AP"
            Case "H" : Return "Awards"
            Case Else : Return ""
        End Select
    End Function

    'Returns a Boolean (TRUE, FALSE?) value as to whether or not thie Score has Awards 
    Private Function getHasAwards(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            ' The column name and heading are singular ("HasAward") while the function name is
            ' plural. Anything matching on the column name must use the singular form.
            Case "N" : Return "HasAward"
            Case "V" : Return getFieldValue(source.hasAward, "BO")
            Case "F" : Return "BO"
            Case "P" : Return _falseValue
            Case "T" : Return "AP"
            Case "H" : Return "Has Award"
            Case Else : Return ""
        End Select
    End Function

    'Returns a Points value for the Score 
    Private Function getPoints(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "Points"
            Case "V" : Return getFieldValue(source.Points, "IN")
            Case "F" : Return "IN"
            Case "P" : Return "9999"
            Case "T" : Return "AP"
            Case "H" : Return "Points"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CScores which contains thie rank of the image
    Private Function getRank(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "Rank"
            Case "V" : Return getFieldValue(source.Rank, "IN")
            Case "F" : Return "IN"
            Case "P" : Return "9999"
            ' Rank is the only field in this module with category "CP". Changing it moves Rank out
            ' of the category it currently stands alone in.
            Case "T" : Return "CP"
            Case "H" : Return "Rank"
            Case Else : Return ""
        End Select
    End Function

    'Returns the table.field (or constant) of CScores which contains the Was Held Back flag of the image
    Private Function getWasHeldBack(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "WasHeldBack"
            Case "V" : Return getFieldValue(source.WasHeldBack, "BO")
            Case "F" : Return "BO"
            Case "P" : Return _trueValue
            Case "T" : Return "AP"
            Case "H" : Return "Was Held Back"
            Case Else : Return ""
        End Select
    End Function

    'Returns the string value of all judges mark given to the Score
    Private Function getJScoreStr(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N" : Return "JudgesScores"
            Case "V" : Return getFieldValue(source.jscorestr, "ST")
            Case "F" : Return "ST"
            ' The sample shows the expected shape of this value: the judges' marks as one
            ' comma-separated string.
            Case "P" : Return "4,5,3"
            Case "T" : Return "AP"
            Case "H" : Return "Judges scores"
            Case Else : Return ""
        End Select
    End Function

#End Region

End Module

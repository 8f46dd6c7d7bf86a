Option Compare Text

Imports EvteTo.modMain

Partial Module modSupportedFields

    ''' <summary>
    ''' Each field function answers one code. "N" gives the column name, "V" the value for source,
    ''' "F" the format code passed to getFieldValue, "P" a sample value, "T" the scope code and "H"
    ''' the heading. Any other code gives "". Only "V" reads source, and source defaults to Nothing,
    ''' so "V" must be given a non-null source.
    ''' </summary>
    Private Function getEntryCount(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getEntryCount = "EntryCount"
            Case "V"
                ' The value is read from the entry's entrant only when the source's exact type is
                ' clsEntry and that type has no public method named EntryCount. Any other source,
                ' including a type derived from clsEntry, is read directly through late binding.
                ' The same test is used for the other count and flag fields.
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("EntryCount") Is Nothing Then
                    getEntryCount = getFieldValue(source.entrant.EntryCount, "IN")
                Else
                    getEntryCount = getFieldValue(source.EntryCount, "IN")
                End If

            Case "F"
                getEntryCount = "IN"
            Case "P"
                getEntryCount = "9999"
            Case "T"
                getEntryCount = "AP"
            Case "H"
                getEntryCount = "Entry Count"
            Case Else : getEntryCount = ""
        End Select
    End Function
    Private Function getAcceptanceCount(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getAcceptanceCount = "AcceptanceCount"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("AcceptanceCount") Is Nothing Then
                    getAcceptanceCount = getFieldValue(source.entrant.AcceptanceCount, "IN")
                Else
                    getAcceptanceCount = getFieldValue(source.AcceptanceCount, "IN")
                End If

            Case "F"
                getAcceptanceCount = "IN"
            Case "P"
                getAcceptanceCount = "9999"
            Case "T"
                getAcceptanceCount = "EP"
            Case "H"
                getAcceptanceCount = "Acceptance Count"
            Case Else : getAcceptanceCount = ""
        End Select
    End Function

    ''' <summary>
    ''' The club comes from the source's owner rather than from an entrant. It has no clsEntry
    ''' branch.
    ''' </summary>
    Private Function getPackageClub(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getPackageClub = "Club"
            Case "V"
                ' A source with no owner gives an empty club name instead of failing. The source
                ' itself must still be non-null.
                If source.owner Is Nothing Then
                    getPackageClub = ""
                Else
                    getPackageClub = getFieldValue(source.owner.clubname, "ST")
                End If
            Case "F"
                getPackageClub = "ST"
            Case "P"
                getPackageClub = "Clubname"
            Case "T"
                getPackageClub = "EP"
            Case "H"
                getPackageClub = "Club name"
            Case Else : getPackageClub = ""
        End Select
    End Function

    Private Function getMedalCount(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getMedalCount = "MedalCount"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("MedalCount") Is Nothing Then
                    getMedalCount = getFieldValue(source.entrant.MedalCount, "IN")
                Else
                    getMedalCount = getFieldValue(source.MedalCount, "IN")
                End If

            Case "F"
                getMedalCount = "IN"
            Case "P"
                getMedalCount = "9999"
            Case "T"
                getMedalCount = "EP"
            Case "H"
                getMedalCount = "Medal Count"
            Case Else : getMedalCount = ""
        End Select
    End Function

    Private Function getCommendedCount(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getCommendedCount = "CommendedCount"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("CommendedCount") Is Nothing Then
                    getCommendedCount = getFieldValue(source.entrant.CommendedCount, "IN")
                Else
                    getCommendedCount = getFieldValue(source.CommendedCount, "IN")
                End If

            Case "F"
                getCommendedCount = "IN"
            Case "P"
                getCommendedCount = "9999"
            Case "T"
                getCommendedCount = "EP"
            Case "H"
                getCommendedCount = "Commended Count"
            Case Else : getCommendedCount = ""
        End Select
    End Function

    Private Function getEntrantAwards(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getEntrantAwards = "AwardCount"
            Case "V"
                ' Unlike the other entrant fields, this test checks only the exact type, not
                ' GetMethod. The awardstring is also returned as it is, without passing through
                ' getFieldValue.
                If source.GetType() Is GetType(clsEntry) Then
                    getEntrantAwards = source.entrant.awardstring
                Else
                    getEntrantAwards = source.awardstring
                End If
            Case "F"
                getEntrantAwards = "ST"
            Case "P"
                getEntrantAwards = "Entrant awards"
            Case "T"
                getEntrantAwards = "EP"
            Case "H"
                getEntrantAwards = "Entrant awards"
            Case Else : getEntrantAwards = ""
        End Select
    End Function

    Private Function getAwardCount(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getAwardCount = "AwardCount"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("AwardCount") Is Nothing Then
                    getAwardCount = getFieldValue(source.entrant.AwardCount, "IN")
                Else
                    getAwardCount = getFieldValue(source.AwardCount, "IN")
                End If

            Case "F"
                getAwardCount = "IN"
            Case "P"
                getAwardCount = "9999"
            Case "T"
                getAwardCount = "EP"
            Case "H"
                getAwardCount = "Award Count"
            Case Else : getAwardCount = ""
        End Select
    End Function

    Private Function getHasPrints(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getHasPrints = "HasPrints"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("HasPrints") Is Nothing Then
                    getHasPrints = getFieldValue(source.entrant.HasPrints, "BO")
                Else
                    getHasPrints = getFieldValue(source.HasPrints, "BO")
                End If

            Case "F"
                getHasPrints = "BO"
            Case "P"
                ' The sample follows the module-level true text rather than a fixed literal, so it
                ' stays consistent with the other boolean samples.
                getHasPrints = _trueValue
            Case "T"
                getHasPrints = "AP"
            Case "H"
                getHasPrints = "Has Prints"
            Case Else : getHasPrints = ""
        End Select
    End Function

    Private Function getHasPDI(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getHasPDI = "HasPDI"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("HasPDI") Is Nothing Then
                    getHasPDI = getFieldValue(source.entrant.HasPDIs, "BO")
                Else
                    getHasPDI = getFieldValue(source.HasPDIs, "BO")
                End If

            Case "F"
                getHasPDI = "BO"
            Case "P"
                ' The sample uses the module-level false text. The boolean samples alternate
                ' between true and false from field to field.
                getHasPDI = _falseValue
            Case "T"
                getHasPDI = "AP"
            Case "H"
                getHasPDI = "Has P D I"
            Case Else : getHasPDI = ""
        End Select
    End Function

    Private Function getHasAcceptance(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getHasAcceptance = "HasAcceptance"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("HasAcceptance") Is Nothing Then
                    getHasAcceptance = getFieldValue(source.entrant.HasAcceptance, "BO")
                Else
                    getHasAcceptance = getFieldValue(source.HasAcceptance, "BO")
                End If

            Case "F"
                getHasAcceptance = "BO"
            Case "P"
                getHasAcceptance = _trueValue
            Case "T"
                getHasAcceptance = "EP"
            Case "H"
                getHasAcceptance = "Has Acceptance"
            Case Else : getHasAcceptance = ""
        End Select
    End Function

    Private Function getHasAward(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getHasAward = "HasAward"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("HasAward") Is Nothing Then
                    ' HasAward is called with True as its argument on both paths, unlike the other
                    ' flags, which are read without arguments.
                    getHasAward = getFieldValue(source.entrant.HasAward(True), "BO")
                Else
                    getHasAward = getFieldValue(source.HasAward(True), "BO")
                End If

            Case "F"
                getHasAward = "BO"
            Case "P"
                getHasAward = _falseValue
            Case "T"
                getHasAward = "AP"
            Case "H"
                getHasAward = "Has Award"
            Case Else : getHasAward = ""
        End Select
    End Function

    Private Function getHasMedal(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getHasMedal = "HasMedal"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("HasMedal") Is Nothing Then
                    getHasMedal = getFieldValue(source.entrant.HasMedal, "BO")
                Else
                    getHasMedal = getFieldValue(source.HasMedal, "BO")
                End If

            Case "F"
                getHasMedal = "BO"
            Case "P"
                getHasMedal = _trueValue
            Case "T"
                getHasMedal = "AP"
            Case "H"
                getHasMedal = "Has Medal"
            Case Else : getHasMedal = ""
        End Select
    End Function

    Private Function getHasRibbon(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getHasRibbon = "HasRibbon"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("HasRibbon") Is Nothing Then
                    getHasRibbon = getFieldValue(source.entrant.HasRibbon, "BO")
                Else
                    getHasRibbon = getFieldValue(source.HasRibbon, "BO")
                End If

            Case "F"
                getHasRibbon = "BO"
            Case "P"
                getHasRibbon = _falseValue
            Case "T"
                getHasRibbon = "AP"
            Case "H"
                getHasRibbon = "Has Ribbon"
            Case Else : getHasRibbon = ""
        End Select
    End Function

    Private Function getHasCommended(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getHasCommended = "HasCommended"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("HasCommended") Is Nothing Then
                    getHasCommended = getFieldValue(source.entrant.HasCommended, "BO")
                Else
                    getHasCommended = getFieldValue(source.HasCommended, "BO")
                End If

            Case "F"
                getHasCommended = "BO"
            Case "P"
                getHasCommended = _trueValue
            Case "T"
                getHasCommended = "AP"
            Case "H"
                getHasCommended = "Has Commended"
            Case Else : getHasCommended = ""
        End Select
    End Function

    Private Function getEntrantAwardsList(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getEntrantAwardsList = "EntrantAwardsList"
            Case "V"
                ' The awardstring is read from the entrant for a plain clsEntry source. For any
                ' other source it is read from the source itself, then passed through
                ' getFieldValue as "ST".
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("EntrantAwardsList") Is Nothing Then
                    getEntrantAwardsList = getFieldValue(source.entrant.awardstring, "ST")
                Else
                    getEntrantAwardsList = getFieldValue(source.awardstring, "ST")
                End If

            Case "F"
                getEntrantAwardsList = "ST"
            Case "P"
                getEntrantAwardsList = "Blue Badge"
            Case "T"
                getEntrantAwardsList = "AP"
            Case "H"
                getEntrantAwardsList = "Entrant Awards"
            Case Else : getEntrantAwardsList = ""
        End Select
    End Function

    Private Function getMediumName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getMediumName = "MediumName"
            Case "V"
                ' The medium name is read straight from the source with no entry-to-entrant
                ' redirection.
                getMediumName = getFieldValue(source.mediumName, "ST")
            Case "F"
                getMediumName = "ST"
            Case "P"
                getMediumName = "Medium"
            Case "T"
                getMediumName = "AP"
            Case "H"
                getMediumName = "Medium Name"
            Case Else : getMediumName = ""
        End Select
    End Function

    Private Function getClassName(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getClassName = "ClassName"
            Case "V"
                ' The class name is read straight from the source with no entry-to-entrant
                ' redirection.
                getClassName = getFieldValue(source.className, "ST")
            Case "F"
                getClassName = "ST"
            Case "P"
                getClassName = "Class"
            Case "T"
                getClassName = "AP"
            Case "H"
                getClassName = "Class Name"
            Case Else : getClassName = ""
        End Select
    End Function
    Private Function getEntryID(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                getEntryID = "EntryID"
            Case "V"
                ' The value is the source's own ID, formatted through getFieldValue as "IN".
                getEntryID = getFieldValue(source.ID, "IN")
            Case "F"
                getEntryID = "IN"
            Case "P"
                getEntryID = "9999"
            Case "T"
                getEntryID = "AP"
            Case "H"
                getEntryID = "Entry ID"
            Case Else : getEntryID = ""
        End Select
    End Function
End Module

Option Compare Text
''' <summary>
''' Making a new competition from the current one, a template or last year's competition. It needs
''' only the shared core, so other programs (next year's competitions) compile this file too.
''' </summary>
Module modMakeNewComp

    ''' <summary>
    ''' Copies the current competition into a new one, asks for its name and for a folder (unless
    ''' parentFolder gives the folder to hold it), and saves it there as the current competition.
    ''' The copy keeps the media, classes, fees and settings; it starts with no dates, no entrants
    ''' and its own web folder. Returns False, with the current competition unchanged, when the user
    ''' cancels.
    ''' </summary>
    Friend Function makeNewComp(parentFolder As String) As Boolean
        Dim oldComp As clsCompetition = currComp
        Dim newComp As clsCompetition = If(oldComp Is Nothing, New clsCompetition(Nothing), oldComp.clone(Nothing, True))
        newComp.IsExhibition = appIsExhibition
        If Not getCompName(newComp) Then Return False

        ' GetCompetitionFolder places the current competition. A template's folder is no guide to
        ' where competitions are kept.
        currComp = newComp
        newComp.ImageFolder = ""
        If Not GetCompetitionFolder(If(oldComp IsNot Nothing AndAlso Not oldComp.isTemplate, oldComp, Nothing), parentFolder) Then
            currComp = oldComp
            Return False
        End If

        With newComp
            ' 1/1/1900 marks a competition whose dates are still to be set.
            .CompDate = #1/1/1900#
            .EntriesOpen = #1/1/1900#
            .EntriesClose = #1/1/1900#
            .EBDate = #1/1/1900#
            .LastDownload = #1/1/1900#
            .ThisDownload = #1/1/1900#
            .LastEntrantSummary = #1/1/1900#
            .LastCashReport = #1/1/1900#
            .PrevCashReport = #1/1/1900#
            .LastPresenterSave = #1/1/1900#
            .EntriesFinalised = False
            .ScoresFinalised = False
            .ReviewUploaded = False
            .ExpirationWarningSent = False
            ' An empty web folder gets a new name on the first upload, so last year's stays.
            .PCSEntryDirectory = ""
            .save()
        End With
        currEntrantList = New List(Of clsEntrant)
        currPackageList = Nothing
        Return True
    End Function

End Module

' Builds the program's object tree from XML by giving a reader two callbacks, one for start tags
' and one for end tags, and writes objects back out as XML. On a start tag that names a known
' section, setPropertyTags creates that object with the current top of xmlParent as its parent and
' lets it run newXMLsection. It then pushes the section's name on xmlSection and the object on
' xmlParent; any other tag is passed to the object whose section name is on top.
' setPropertyEndTags pops both stacks and calls endXMLsection with the parent that is now on top,
' so the start and end calls both see the same parent. The stacks and the module-level
' current-object fields carry state from one callback to the next, so the callbacks must be called
' in document order. exportProperties works the other way, asking one object, or each item of a
' collection, to write itself to a clsXMLwriter.
Option Compare Text

Module modReadWriteProperties
''' <summary>
''' Both import entry points set this before reading starts, and only setPropertyTags reads it. When
''' True, tags found outside any recognized section are dropped instead of producing the
''' misplaced-tag message. It keeps its value after an import returns, until the next import sets
''' it.
''' </summary>
Private _ignoreMissingSections As Boolean = False
''' <summary>
''' These lists are visible to the whole project; no code in this module adds to them or reads them.
''' </summary>
Friend CompetitionList As New List(Of clsCompetition)
Friend EntrantList As New List(Of clsEntrant)
Friend CommunityList As New List(Of clsCommunity)
Friend PackageList As New List(Of clsPackage)
Friend RecentCompList As New List(Of clsRecentComp)
Friend PTXTSingleEntryList As New List(Of clsPTXTSingleEntry)
Friend AwardsList As New List(Of clsAwards)
Friend LeaguesList As New List(Of clsLeagues)
''' <summary>
''' Each of these fields holds the most recently opened section of its kind. A start tag overwrites
''' the field, and child tags inside that section are forwarded to it through setXMLTag. Its end tag
''' calls endXMLsection on the same field, so the field must still refer to that object when the end
''' tag arrives.
''' </summary>
Private newCompetition As clsCompetition = Nothing
Private newEntrant As clsEntrant = Nothing
Private newMedium As clsMedium = Nothing
Private newClass As clsClass = Nothing
Private newAward As clsAward = Nothing
Private newEntry As clsEntry = Nothing
Private newScorePass As clsScorePass = Nothing
Private newCommunity As clsCommunity = Nothing
Private newClub As clsClub = Nothing
Private newPackage As clsPackage = Nothing
Private newRecentComp As clsRecentComp = Nothing
Private newPTXTSingleEntry As clsPTXTSingleEntry = Nothing
Private newFeeGroup As clsFeeGroup = Nothing
Private newAwards As clsAwards = Nothing
Private newLeague As clsLeague = Nothing
Private newLeagues As clsLeagues = Nothing
Private newLeagueClassSpec As clsLeagueClassSpec = Nothing
Private newLeagueAward As clsLeagueAward = Nothing
Private newLeagueEntrant As clsLeagueEntrant = Nothing
Private newLeagueEntry As clsLeagueEntry = Nothing
Private newLeagueClass As clsLeagueClass = Nothing
Private newLeagueComp As clsLeagueComp = Nothing
Private newLeagueCompEntrant As clsLeagueCompEntrant = Nothing
Private newLeagueEntrantMoveClass As clsLeagueEntrantMoveClass = Nothing
Private newPayPalRequest As clsPayPalRequest = Nothing
Private newReviewer As clsReviewer = Nothing
Private newReview As clsReview = Nothing
Private newJudge As clsJudge = Nothing
Private newCCY As clsCCY = Nothing
Private newOffer As clsOffer = Nothing
Private newGroupFee As clsGroupFee = Nothing

''' <summary>
''' Reads an XML file through readXMLFile and returns readXMLFile's result. The reader calls
''' setPropertyTags for each start tag and setPropertyEndTags for each end tag. The flag is stored
''' first because setPropertyTags reads it during parsing.
''' </summary>
Friend Function importProperties(fPath As String, Optional ignoreMissingSections As Boolean = False) As Boolean
    _ignoreMissingSections = ignoreMissingSections
    Return (readXMLFile(fPath, AddressOf setPropertyTags, AddressOf setPropertyEndTags, optDebug, False))

End Function
''' <summary>
''' Does the same as importProperties, but parses XML that is already held in a string, through
''' importPropertiesFromString, with the same two callbacks and the same debug setting.
''' </summary>
Friend Function importFromXMLstring(str As String, Optional ignoreMissingSections As Boolean = False) As Boolean
    _ignoreMissingSections = ignoreMissingSections
    Return (importPropertiesFromString(str, AddressOf setPropertyTags, AddressOf setPropertyEndTags, optDebug, False))

End Function


''' <summary>
''' Start-tag callback. It returns True when the tag is accepted; otherwise it returns the result of
''' misplacedXMLTagMessage or badXMLTagMessage for the tag. Section tags open a new object, and any
''' other tag is treated as belonging to the section on top of xmlSection. Parent links come from
''' xmlParent.Peek, so a section tag must appear inside the element whose object should own it.
''' </summary>
Friend Function setPropertyTags(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean) As Boolean
    ' Outside debug mode, any runtime error in this function, including one raised by a parse
    ' helper or by a section's setXMLTag, jumps to BadXMLTag and becomes a bad-tag result. In
    ' debug mode no handler is set, so the error propagates to the caller.
    If Not debug Then On Error GoTo BadXMLTag

    ' Option Compare Text makes these string matches case-insensitive, so a lower-case competition
    ' tag opens the same section as Competition.
    Select Case tag
        ' The pcs_root wrapper, which exportProperties can add, is accepted but opens nothing.
        ' Nothing is pushed, so the sections inside it behave as top-level sections, and
        ' setPropertyEndTags has no matching pop for it.
        Case "pcs_root"
        Case "Competition"
            ' Every section case follows the same order: construct the object with the current
            ' parent, copy its attributes, call newXMLsection with that same parent, then push the
            ' name and the object. Pushing last means xmlParent.Peek inside newXMLsection is still
            ' the enclosing object, not the new one. The name and the object are pushed together
            ' so the two stacks always stay at the same depth.
            newCompetition = New clsCompetition(xmlParent.Peek)
            newCompetition.Name = getXMLparm(parms, "Name")
            newCompetition.newXMLsection(newCompetition, xmlParent.Peek)
            xmlSection.Push("Competition")
            xmlParent.Push(newCompetition)

        Case "Entrant"
            newEntrant = New clsEntrant(xmlParent.Peek)
            ' The Entrant ID goes through parseInt, while the name fields are stored as the raw
            ' attribute text.
            newEntrant.ID = parseInt(getXMLparm(parms, "ID"))
            newEntrant.LastName = getXMLparm(parms, "LastName")
            newEntrant.FirstName = getXMLparm(parms, "FirstName")
            newEntrant.newXMLsection(newEntrant, xmlParent.Peek)
            xmlSection.Push("Entrant")
            xmlParent.Push(newEntrant)

        Case "Medium"
            newMedium = New clsMedium(xmlParent.Peek)
            newMedium.Name = getXMLparm(parms, "Name")
            newMedium.IsPrint = parseTF(getXMLparm(parms, "IsPrint"))
            newMedium.IsBoth = parseTF(getXMLparm(parms, "IsBoth"))
            newMedium.PDIreqd = parseTF(getXMLparm(parms, "PDIreqd"))
            newMedium.ViewAsPDI = parseTF(getXMLparm(parms, "ViewAsPDI"))
            newMedium.IsPortfolio = parseTF(getXMLparm(parms, "IsPortfolio"))
            newMedium.IsSlide = parseTF(getXMLparm(parms, "IsSlide"))
            newMedium.IsAV = parseTF(getXMLparm(parms, "IsAV"))
            newMedium.newXMLsection(newMedium, xmlParent.Peek)
            xmlSection.Push("Medium")
            xmlParent.Push(newMedium)

        Case "Class"
            newClass = New clsClass(xmlParent.Peek)
            newClass.Name = getXMLparm(parms, "Name")
            newClass.isPortfolio = parseTF(getXMLparm(parms, "isPortfolio"))
            newClass.newXMLsection(newClass, xmlParent.Peek)
            xmlSection.Push("Class")
            xmlParent.Push(newClass)

        Case "Award"
            newAward = New clsAward(xmlParent.Peek)
            newAward.Name = getXMLparm(parms, "Name")
            newAward.ReportSeq = parseInt(getXMLparm(parms, "ReportSeq"))
            newAward.newXMLsection(newAward, xmlParent.Peek)
            xmlSection.Push("Award")
            xmlParent.Push(newAward)

        Case "Entry"
            newEntry = New clsEntry(xmlParent.Peek)
            newEntry.ID = parseInt(getXMLparm(parms, "ID"))
            newEntry.EntrantID = parseInt(getXMLparm(parms, "EntrantID"))
            newEntry.newXMLsection(newEntry, xmlParent.Peek)
            xmlSection.Push("Entry")
            xmlParent.Push(newEntry)

        ' ScorePass, like Awards, Leagues, Review and Offer below, copies no attributes at its
        ' start tag. Anything it holds must come from child tags routed to its setXMLTag.
        Case "ScorePass"
            newScorePass = New clsScorePass(xmlParent.Peek, 0)
            newScorePass.newXMLsection(newScorePass, xmlParent.Peek)
            xmlSection.Push("ScorePass")
            xmlParent.Push(newScorePass)

        Case "Community"
            newCommunity = New clsCommunity(xmlParent.Peek)
            newCommunity.Name = getXMLparm(parms, "Name")
            newCommunity.Version = parseInt(getXMLparm(parms, "Version"))
            newCommunity.newXMLsection(newCommunity, xmlParent.Peek)
            xmlSection.Push("Community")
            xmlParent.Push(newCommunity)

        Case "Club"
            newClub = New clsClub(xmlParent.Peek)
            newClub.Name = getXMLparm(parms, "Name")
            newClub.Code = getXMLparm(parms, "Code")
            newClub.Country = getXMLparm(parms, "Country")
            newClub.newXMLsection(newClub, xmlParent.Peek)
            xmlSection.Push("Club")
            xmlParent.Push(newClub)

        Case "Package"
            newPackage = New clsPackage(xmlParent.Peek)
            newPackage.ID = parseInt(getXMLparm(parms, "ID"))
            newPackage.newXMLsection(newPackage, xmlParent.Peek)
            xmlSection.Push("Package")
            xmlParent.Push(newPackage)

        Case "RecentComp"
            newRecentComp = New clsRecentComp(xmlParent.Peek)
            newRecentComp.Name = getXMLparm(parms, "Name")
            newRecentComp.newXMLsection(newRecentComp, xmlParent.Peek)
            xmlSection.Push("RecentComp")
            xmlParent.Push(newRecentComp)

        Case "PTXTSingleEntry"
            newPTXTSingleEntry = New clsPTXTSingleEntry(xmlParent.Peek)
            newPTXTSingleEntry.eEntrant = parseInt(getXMLparm(parms, "eEntrant"))
            newPTXTSingleEntry.eMedium = getXMLparm(parms, "eMedium")
            newPTXTSingleEntry.eClass = getXMLparm(parms, "eClass")
            newPTXTSingleEntry.eEntry = parseInt(getXMLparm(parms, "eEntry"))
            newPTXTSingleEntry.newXMLsection(newPTXTSingleEntry, xmlParent.Peek)
            xmlSection.Push("PTXTSingleEntry")
            xmlParent.Push(newPTXTSingleEntry)

        Case "FeeGroup"
            newFeeGroup = New clsFeeGroup(xmlParent.Peek)
            newFeeGroup.Name = getXMLparm(parms, "Name")
            newFeeGroup.newXMLsection(newFeeGroup, xmlParent.Peek)
            xmlSection.Push("FeeGroup")
            xmlParent.Push(newFeeGroup)

        Case "Awards"
            newAwards = New clsAwards(xmlParent.Peek)
            newAwards.newXMLsection(newAwards, xmlParent.Peek)
            xmlSection.Push("Awards")
            xmlParent.Push(newAwards)

        Case "League"
            newLeague = New clsLeague(xmlParent.Peek)
            newLeague.Name = getXMLparm(parms, "Name")
            newLeague.newXMLsection(newLeague, xmlParent.Peek)
            xmlSection.Push("League")
            xmlParent.Push(newLeague)

        Case "Leagues"
            newLeagues = New clsLeagues(xmlParent.Peek)
            newLeagues.newXMLsection(newLeagues, xmlParent.Peek)
            xmlSection.Push("Leagues")
            xmlParent.Push(newLeagues)

        Case "LeagueClassSpec"
            newLeagueClassSpec = New clsLeagueClassSpec(xmlParent.Peek)
            newLeagueClassSpec.Name = getXMLparm(parms, "Name")
            newLeagueClassSpec.newXMLsection(newLeagueClassSpec, xmlParent.Peek)
            xmlSection.Push("LeagueClassSpec")
            xmlParent.Push(newLeagueClassSpec)

        Case "LeagueAward"
            newLeagueAward = New clsLeagueAward(xmlParent.Peek)
            newLeagueAward.Name = getXMLparm(parms, "Name")
            newLeagueAward.PointsValue = parseSng(getXMLparm(parms, "PointsValue"))
            newLeagueAward.newXMLsection(newLeagueAward, xmlParent.Peek)
            xmlSection.Push("LeagueAward")
            xmlParent.Push(newLeagueAward)

        Case "LeagueEntrant"
            newLeagueEntrant = New clsLeagueEntrant(xmlParent.Peek)
            ' This ID is assigned the raw attribute text without parseInt, unlike Entrant.ID; the
            ' LeagueCompEntrant and Judge IDs below are handled the same way.
            newLeagueEntrant.ID = getXMLparm(parms, "ID")
            newLeagueEntrant.LastName = getXMLparm(parms, "LastName")
            newLeagueEntrant.FirstName = getXMLparm(parms, "FirstName")
            newLeagueEntrant.newXMLsection(newLeagueEntrant, xmlParent.Peek)
            xmlSection.Push("LeagueEntrant")
            xmlParent.Push(newLeagueEntrant)

        Case "LeagueEntry"
            newLeagueEntry = New clsLeagueEntry(xmlParent.Peek)
            ' Score and Points go through parseSng, while Rank goes through parseInt and Award is
            ' kept as text.
            newLeagueEntry.Score = parseSng(getXMLparm(parms, "Score"))
            newLeagueEntry.Rank = parseInt(getXMLparm(parms, "Rank"))
            newLeagueEntry.Points = parseSng(getXMLparm(parms, "Points"))
            newLeagueEntry.Award = getXMLparm(parms, "Award")
            newLeagueEntry.newXMLsection(newLeagueEntry, xmlParent.Peek)
            xmlSection.Push("LeagueEntry")
            xmlParent.Push(newLeagueEntry)

        Case "LeagueClass"
            newLeagueClass = New clsLeagueClass(xmlParent.Peek)
            newLeagueClass.Name = getXMLparm(parms, "Name")
            newLeagueClass.newXMLsection(newLeagueClass, xmlParent.Peek)
            xmlSection.Push("LeagueClass")
            xmlParent.Push(newLeagueClass)

        Case "LeagueComp"
            newLeagueComp = New clsLeagueComp(xmlParent.Peek)
            newLeagueComp.Name = getXMLparm(parms, "Name")
            newLeagueComp.Path = getXMLparm(parms, "Path")
            newLeagueComp.CompDate = parseDateEx(getXMLparm(parms, "CompDate"), False)
            newLeagueComp.newXMLsection(newLeagueComp, xmlParent.Peek)
            xmlSection.Push("LeagueComp")
            xmlParent.Push(newLeagueComp)

        Case "LeagueCompEntrant"
            newLeagueCompEntrant = New clsLeagueCompEntrant(xmlParent.Peek)
            newLeagueCompEntrant.ID = getXMLparm(parms, "ID")
            newLeagueCompEntrant.newXMLsection(newLeagueCompEntrant, xmlParent.Peek)
            xmlSection.Push("LeagueCompEntrant")
            xmlParent.Push(newLeagueCompEntrant)

        Case "LeagueEntrantMoveClass"
            newLeagueEntrantMoveClass = New clsLeagueEntrantMoveClass(xmlParent.Peek)
            newLeagueEntrantMoveClass.FromClass = getXMLparm(parms, "FromClass")
            newLeagueEntrantMoveClass.ToClass = getXMLparm(parms, "ToClass")
            newLeagueEntrantMoveClass.newXMLsection(newLeagueEntrantMoveClass, xmlParent.Peek)
            xmlSection.Push("LeagueEntrantMoveClass")
            xmlParent.Push(newLeagueEntrantMoveClass)

        ' The sections below are those that a competition or its entrants write.
        Case "PayPalRequest"
            newPayPalRequest = New clsPayPalRequest(xmlParent.Peek)
            newPayPalRequest.At = parseDateEx(getXMLparm(parms, "At"), False)
            newPayPalRequest.Amount = parseSng(getXMLparm(parms, "Amount"))
            newPayPalRequest.TXID = getXMLparm(parms, "TXID")
            newPayPalRequest.Pending = parseTF(getXMLparm(parms, "Pending"))
            newPayPalRequest.Accepted = parseTF(getXMLparm(parms, "Accepted"))
            newPayPalRequest.newXMLsection(newPayPalRequest, xmlParent.Peek)
            xmlSection.Push("PayPalRequest")
            xmlParent.Push(newPayPalRequest)

        Case "Reviewer"
            newReviewer = New clsReviewer(xmlParent.Peek)
            newReviewer.FirstName = getXMLparm(parms, "FirstName")
            newReviewer.LastName = getXMLparm(parms, "LastName")
            newReviewer.Email = getXMLparm(parms, "Email")
            newReviewer.newXMLsection(newReviewer, xmlParent.Peek)
            xmlSection.Push("Reviewer")
            xmlParent.Push(newReviewer)

        Case "Review"
            newReview = New clsReview(xmlParent.Peek)
            newReview.newXMLsection(newReview, xmlParent.Peek)
            xmlSection.Push("Review")
            xmlParent.Push(newReview)

        Case "Judge"
            newJudge = New clsJudge(xmlParent.Peek)
            newJudge.ID = getXMLparm(parms, "ID")
            newJudge.FirstName = getXMLparm(parms, "FirstName")
            newJudge.LastName = getXMLparm(parms, "LastName")
            newJudge.newXMLsection(newJudge, xmlParent.Peek)
            xmlSection.Push("Judge")
            xmlParent.Push(newJudge)

        Case "CCY"
            newCCY = New clsCCY(xmlParent.Peek)
            newCCY.Symbol = getXMLparm(parms, "Symbol")
            newCCY.Code = getXMLparm(parms, "Code")
            newCCY.newXMLsection(newCCY, xmlParent.Peek)
            xmlSection.Push("CCY")
            xmlParent.Push(newCCY)

        Case "Offer"
            newOffer = New clsOffer(xmlParent.Peek)
            newOffer.newXMLsection(newOffer, xmlParent.Peek)
            xmlSection.Push("Offer")
            xmlParent.Push(newOffer)

        Case "GroupFee"
            newGroupFee = New clsGroupFee(xmlParent.Peek)
            newGroupFee.Level = parseInt(getXMLparm(parms, "Level"))
            newGroupFee.newXMLsection(newGroupFee, xmlParent.Peek)
            xmlSection.Push("GroupFee")
            xmlParent.Push(newGroupFee)

        ' Handles any tag that is not a section name. With no section open, the tag is misplaced.
        ' Otherwise it is routed by the name on top of xmlSection, not by the type of the object
        ' on xmlParent, to the matching current-object field.
        Case Else
            ' The count is zero before the first section opens and again once every section has
            ' closed, which includes the level directly inside pcs_root.
            If xmlSection.Count = 0 Then
                ' When ignoring, execution falls through to Return True, so the stray tag and its
                ' value are dropped without any message.
                If Not _ignoreMissingSections Then Return misplacedXMLTagMessage(tag)
            Else
                ' For example, inside an Entrant section that sits inside a Competition section,
                ' xmlSection holds Entrant above Competition, so a child tag goes to newEntrant.
                ' After the Entrant end tag pops, the next child tag goes to newCompetition again.
                Select Case xmlSection.Peek
                    Case "Competition"
                        ' The Boolean that setXMLTag returns is not checked here. After
                        ' delegating, control reaches Return True, and only an exception raised
                        ' inside setXMLTag turns into a bad-tag result, and only outside debug
                        ' mode.
                        newCompetition.setXMLTag(tag, value, parms, debug)
                    Case "Entrant"
                        newEntrant.setXMLTag(tag, value, parms, debug)
                    Case "Medium"
                        newMedium.setXMLTag(tag, value, parms, debug)
                    Case "Class"
                        newClass.setXMLTag(tag, value, parms, debug)
                    Case "Award"
                        newAward.setXMLTag(tag, value, parms, debug)
                    Case "Entry"
                        newEntry.setXMLTag(tag, value, parms, debug)
                    Case "ScorePass"
                        newScorePass.setXMLTag(tag, value, parms, debug)
                    Case "Community"
                        newCommunity.setXMLTag(tag, value, parms, debug)
                    Case "Club"
                        newClub.setXMLTag(tag, value, parms, debug)
                    Case "Package"
                        newPackage.setXMLTag(tag, value, parms, debug)
                    Case "RecentComp"
                        newRecentComp.setXMLTag(tag, value, parms, debug)
                    Case "PTXTSingleEntry"
                        newPTXTSingleEntry.setXMLTag(tag, value, parms, debug)
                    Case "FeeGroup"
                        newFeeGroup.setXMLTag(tag, value, parms, debug)
                    Case "Awards"
                        newAwards.setXMLTag(tag, value, parms, debug)
                    Case "League"
                        newLeague.setXMLTag(tag, value, parms, debug)
                    Case "Leagues"
                        newLeagues.setXMLTag(tag, value, parms, debug)
                    Case "LeagueClassSpec"
                        newLeagueClassSpec.setXMLTag(tag, value, parms, debug)
                    Case "LeagueAward"
                        newLeagueAward.setXMLTag(tag, value, parms, debug)
                    Case "LeagueEntrant"
                        newLeagueEntrant.setXMLTag(tag, value, parms, debug)
                    Case "LeagueEntry"
                        newLeagueEntry.setXMLTag(tag, value, parms, debug)
                    Case "LeagueClass"
                        newLeagueClass.setXMLTag(tag, value, parms, debug)
                    Case "LeagueComp"
                        newLeagueComp.setXMLTag(tag, value, parms, debug)
                    Case "LeagueCompEntrant"
                        newLeagueCompEntrant.setXMLTag(tag, value, parms, debug)
                    Case "LeagueEntrantMoveClass"
                        newLeagueEntrantMoveClass.setXMLTag(tag, value, parms, debug)
                    Case "PayPalRequest"
                        newPayPalRequest.setXMLTag(tag, value, parms, debug)
                    Case "Reviewer"
                        newReviewer.setXMLTag(tag, value, parms, debug)
                    Case "Review"
                        newReview.setXMLTag(tag, value, parms, debug)
                    Case "Judge"
                        newJudge.setXMLTag(tag, value, parms, debug)
                    Case "CCY"
                        newCCY.setXMLTag(tag, value, parms, debug)
                    Case "Offer"
                        newOffer.setXMLTag(tag, value, parms, debug)
                    Case "GroupFee"
                        newGroupFee.setXMLTag(tag, value, parms, debug)
                    Case Else
                        ' This is reached only when the name on top of xmlSection has no case
                        ' above. The tag is then handled like one with no open section.
                        If Not _ignoreMissingSections Then Return misplacedXMLTagMessage(tag)
                End Select
            End If
    End Select
    ' This explicit return keeps the success path from falling through into the error label below.
    Return True

    ' On Error GoTo jumps here; the function's result becomes whatever badXMLTagMessage reports
    ' for the tag being processed.
    BadXMLTag:
    Return (badXMLTagMessage(tag))

End Function
''' <summary>
''' End-tag callback. For each section name it pops xmlSection and xmlParent, removing the closing
''' object. It then calls that object's endXMLsection with xmlParent.Peek, which is now the
''' enclosing parent, the same object that its newXMLsection received. End tags that are not section
''' names, including pcs_root and property tags, change nothing.
''' </summary>
Friend Sub setPropertyEndTags(tag As String)
    Select Case tag
        Case "Competition"
            ' Popping before endXMLsection is what makes Peek return the enclosing parent; calling
            ' it first would pass the closing object as its own parent.
            xmlSection.Pop()
            xmlParent.Pop()
            ' This relies on newCompetition still holding the object that the matching start tag
            ' created.
            newCompetition.endXMLsection(newCompetition, xmlParent.Peek)
        Case "Entrant"
            xmlSection.Pop()
            xmlParent.Pop()
            newEntrant.endXMLsection(newEntrant, xmlParent.Peek)
        Case "Medium"
            xmlSection.Pop()
            xmlParent.Pop()
            newMedium.endXMLsection(newMedium, xmlParent.Peek)
        Case "Class"
            xmlSection.Pop()
            xmlParent.Pop()
            newClass.endXMLsection(newClass, xmlParent.Peek)
        Case "Award"
            xmlSection.Pop()
            xmlParent.Pop()
            newAward.endXMLsection(newAward, xmlParent.Peek)
        Case "Entry"
            xmlSection.Pop()
            xmlParent.Pop()
            newEntry.endXMLsection(newEntry, xmlParent.Peek)
        Case "ScorePass"
            xmlSection.Pop()
            xmlParent.Pop()
            newScorePass.endXMLsection(newScorePass, xmlParent.Peek)
        Case "Community"
            xmlSection.Pop()
            xmlParent.Pop()
            newCommunity.endXMLsection(newCommunity, xmlParent.Peek)
        Case "Club"
            xmlSection.Pop()
            xmlParent.Pop()
            newClub.endXMLsection(newClub, xmlParent.Peek)
        Case "Package"
            xmlSection.Pop()
            xmlParent.Pop()
            newPackage.endXMLsection(newPackage, xmlParent.Peek)
        Case "RecentComp"
            xmlSection.Pop()
            xmlParent.Pop()
            newRecentComp.endXMLsection(newRecentComp, xmlParent.Peek)
        Case "PTXTSingleEntry"
            xmlSection.Pop()
            xmlParent.Pop()
            newPTXTSingleEntry.endXMLsection(newPTXTSingleEntry, xmlParent.Peek)
        Case "FeeGroup"
            xmlSection.Pop()
            xmlParent.Pop()
            newFeeGroup.endXMLsection(newFeeGroup, xmlParent.Peek)
        Case "Awards"
            xmlSection.Pop()
            xmlParent.Pop()
            newAwards.endXMLsection(newAwards, xmlParent.Peek)
        Case "League"
            xmlSection.Pop()
            xmlParent.Pop()
            newLeague.endXMLsection(newLeague, xmlParent.Peek)
        Case "Leagues"
            xmlSection.Pop()
            xmlParent.Pop()
            newLeagues.endXMLsection(newLeagues, xmlParent.Peek)
        Case "LeagueClassSpec"
            xmlSection.Pop()
            xmlParent.Pop()
            newLeagueClassSpec.endXMLsection(newLeagueClassSpec, xmlParent.Peek)
        Case "LeagueAward"
            xmlSection.Pop()
            xmlParent.Pop()
            newLeagueAward.endXMLsection(newLeagueAward, xmlParent.Peek)
        Case "LeagueEntrant"
            xmlSection.Pop()
            xmlParent.Pop()
            newLeagueEntrant.endXMLsection(newLeagueEntrant, xmlParent.Peek)
        Case "LeagueEntry"
            xmlSection.Pop()
            xmlParent.Pop()
            newLeagueEntry.endXMLsection(newLeagueEntry, xmlParent.Peek)
        Case "LeagueClass"
            xmlSection.Pop()
            xmlParent.Pop()
            newLeagueClass.endXMLsection(newLeagueClass, xmlParent.Peek)
        Case "LeagueComp"
            xmlSection.Pop()
            xmlParent.Pop()
            newLeagueComp.endXMLsection(newLeagueComp, xmlParent.Peek)
        Case "LeagueCompEntrant"
            xmlSection.Pop()
            xmlParent.Pop()
            newLeagueCompEntrant.endXMLsection(newLeagueCompEntrant, xmlParent.Peek)
        Case "LeagueEntrantMoveClass"
            xmlSection.Pop()
            xmlParent.Pop()
            newLeagueEntrantMoveClass.endXMLsection(newLeagueEntrantMoveClass, xmlParent.Peek)
        Case "PayPalRequest"
            xmlSection.Pop()
            xmlParent.Pop()
            newPayPalRequest.endXMLsection(newPayPalRequest, xmlParent.Peek)
        Case "Reviewer"
            xmlSection.Pop()
            xmlParent.Pop()
            newReviewer.endXMLsection(newReviewer, xmlParent.Peek)
        Case "Review"
            xmlSection.Pop()
            xmlParent.Pop()
            newReview.endXMLsection(newReview, xmlParent.Peek)
        Case "Judge"
            xmlSection.Pop()
            xmlParent.Pop()
            newJudge.endXMLsection(newJudge, xmlParent.Peek)
        Case "CCY"
            xmlSection.Pop()
            xmlParent.Pop()
            newCCY.endXMLsection(newCCY, xmlParent.Peek)
        Case "Offer"
            xmlSection.Pop()
            xmlParent.Pop()
            newOffer.endXMLsection(newOffer, xmlParent.Peek)
        Case "GroupFee"
            xmlSection.Pop()
            xmlParent.Pop()
            newGroupFee.endXMLsection(newGroupFee, xmlParent.Peek)
    End Select

End Sub


''' <summary>
''' Serializes root as XML through a clsXMLwriter built from dest and append. In string mode the XML
''' text comes back through the ByRef dest; otherwise the writer is finished with WriteEndDocument.
''' addPcsRoot wraps the output in the pcs_root element, which both importers accept and skip.
''' </summary>
Friend Sub exportProperties(root As Object, Optional ByRef dest As String = "", Optional toString As Boolean = False, Optional append As Boolean = False, Optional addPcsRoot As Boolean = False)
    Dim writer As New clsXMLwriter(dest, append)
    ' The wrapper is opened before any data, so every section written below ends up inside it.
    If addPcsRoot Then writer.WriteStartElement("pcs_root")
    
    ' Type.ToString gives the full type name including its namespace. When that name starts with
    ' the assembly title from My.Application.Info.Title, root is treated as a single object of
    ' this program. Because root is declared As Object, writedata is resolved at run time.
    ' StartsWith is a .NET call that Option Compare Text does not affect, so this match is
    ' case-sensitive.
    If root.GetType.ToString.StartsWith(My.Application.Info.Title) Then
        root.writedata(writer)
    Else
        ' Anything else is enumerated, and each item writes itself in enumeration order; for
        ' example, a List(Of clsCompetition) writes each competition in list order. Each item must
        ' expose writeData, because the call is resolved only at run time.
        For Each struc In root
            struc.writeData(writer)
        Next
    End If
    ' This closes the pcs_root element after all sections are written, so the wrapper stays
    ' balanced.
    If addPcsRoot Then writer.WriteEndElement()
    If toString Then
        ' In string mode without append, dest is replaced by an XML declaration before the
        ' writer's text is added, so the result starts with that declaration. With append, the
        ' writer's text is added after whatever dest already holds, and no declaration is
        ' inserted.
        If Not append Then dest = "<?xml version=""1.0"" encoding=""UTF-8""?>"
        dest = dest & writer.xml
    Else
        ' WriteEndDocument is called only in this branch; in string mode the output is taken from
        ' writer.xml instead.
        writer.WriteEndDocument()
    End If
End Sub


End Module

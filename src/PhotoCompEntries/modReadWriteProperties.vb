' Rebuilds the program's in-memory objects from XML and writes them back out. Both import entry
' points hand the same pair of callbacks to a shared reader, which calls setPropertyTags for each
' opening tag and setPropertyEndTags for each closing tag. Two shared stacks, xmlSection for
' section names and xmlParent for the objects being built, track nesting. Each known section tag
' creates an object and pushes it, and tags inside a section are forwarded to that section's
' object. Export goes the other way, letting each object write itself through one clsXMLwriter.
' Option Compare Text makes the Select Case tag matching below case-insensitive, so "entrant" and
' "Entrant" take the same branch.
Option Compare Text

Module modReadWriteProperties
    ''' <summary>
    ''' Set by each import call and read only in the Case Else of setPropertyTags, so its value
    ''' lasts until the next import resets it. When True, unknown tags at the top level or inside an
    ''' unlisted section are skipped silently instead of ending the import with a message.
    ''' </summary>
    Private _ignoreMissingSections As Boolean = False

    ''' <summary>
    ''' Module-level collections visible across the project; nothing in this module adds to them or
    ''' clears them, so repeated imports cannot rely on this code to empty them first.
    ''' </summary>
    Friend CompetitionList As New List(Of clsCompetition)
    Friend EntrantList As New List(Of clsEntrant)
    Friend CommunityList As New List(Of clsCommunity)
    Friend PackageList As New List(Of clsPackage)
    Friend RecentCompList As New List(Of clsRecentComp)
    Friend PTXTSingleEntryList As New List(Of clsPTXTSingleEntry)
    Friend AwardsList As New List(Of clsAwards)
    Friend LabelPrinterSpecList As New List(Of clsLabelPrinterSpec)

    ''' <summary>
    ''' Each field holds the most recently opened object of its type. Between a start tag and its
    ''' matching end tag, setPropertyTags forwards child tags to it and setPropertyEndTags finishes
    ''' it. A second section of the same type opened before the first closes replaces the field's
    ''' object.
    ''' </summary>
    Dim newCompetition As clsCompetition = Nothing
    Dim newEntrant As clsEntrant = Nothing
    Dim newMedium As clsMedium = Nothing
    Dim newClass As clsClass = Nothing
    Dim newAward As clsAward = Nothing
    Dim newEntry As clsEntry = Nothing
    Dim newScorePass As clsScorePass = Nothing
    Dim newCommunity As clsCommunity = Nothing
    Dim newClub As clsClub = Nothing
    Dim newPackage As clsPackage = Nothing
    Dim newRecentComp As clsRecentComp = Nothing
    Dim newPTXTSingleEntry As clsPTXTSingleEntry = Nothing
    Dim newFeeGroup As clsFeeGroup = Nothing
    Dim newAwards As clsAwards = Nothing
    Dim newLabelPrinterSpec As clsLabelPrinterSpec = Nothing
    Dim newLabelSpec As clsLabelSpec = Nothing
    Dim newLabelElement As clsLabelElement = Nothing
    Dim newPayPalRequest As clsPayPalRequest = Nothing
    Dim newReviewer As clsReviewer = Nothing
    Dim newReview As clsReview = Nothing
    Dim newJudge As clsJudge = Nothing
    Dim newCCY As clsCCY = Nothing
    Dim newOffer As clsOffer = Nothing
    Dim newGroupFee As clsGroupFee = Nothing

    ''' <summary>
    ''' Imports from a file path and returns the reader's Boolean result, with the missing-section
    ''' policy stored first so the callbacks see it during the read.
    ''' </summary>
    Friend Function importProperties(ByVal fPath As String, Optional ByVal ignoreMissingSections As Boolean = False) As Boolean
        _ignoreMissingSections = ignoreMissingSections
        Return readXMLFile(fPath, AddressOf setPropertyTags, AddressOf setPropertyEndTags, optDebug, False)
    End Function
    ''' <summary>
    ''' Same as importProperties but parses XML already held in a string, using the same callbacks
    ''' and the same stored policy.
    ''' </summary>
    Friend Function importFromXMLstring(ByVal str As String, Optional ByVal ignoreMissingSections As Boolean = False) As Boolean
        _ignoreMissingSections = ignoreMissingSections
        Return importPropertiesFromString(str, AddressOf setPropertyTags, AddressOf setPropertyEndTags, "", optDebug)
    End Function
    ''' <summary>
    ''' Handles one opening tag: parms holds the tag's attributes and value its text. Section tags
    ''' build an object, copy named attributes into it, announce it to its parent and push it; any
    ''' other tag goes to the object of the innermost open section. Returns True to continue, or the
    ''' result of a message helper when a tag is misplaced or raises an error.
    ''' </summary>
    Friend Function setPropertyTags(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean) As Boolean
        ' Outside debug mode any runtime error in this method, such as a failed parse or a call on
        ' a section field that is still Nothing, jumps to badtag. In debug mode the error
        ' propagates to the caller instead.
        If Not debug Then On Error GoTo badtag
        Select Case tag
            ' The root wrapper written by exportProperties when addPcsRoot is set; it opens no
            ' section, so tags directly under it meet an empty xmlSection.
            Case "pcs_root"
                'approved - ignore
            Case "Competition"
                ' The constructor and newXMLsection both receive xmlParent.Peek before the push
                ' two lines down, so they get the enclosing object, not the new one. The same
                ' order appears in every section case below.
                newCompetition = New clsCompetition(xmlParent.Peek)
                newCompetition.Name = getXMLparm(parms, "Name")
                newCompetition.newXMLsection(newCompetition, xmlParent.Peek)
                ' Both stacks are pushed together in every case, and setPropertyEndTags pops both
                ' together, which keeps xmlSection's top name paired with xmlParent's top object.
                xmlSection.Push("Competition")
                xmlParent.Push(newCompetition)
            Case "Entrant"
                newEntrant = New clsEntrant(xmlParent.Peek)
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
            Case "ScorePass"
                ' Unlike the other constructors this one takes a second argument, passed as 0
                ' here, and no attributes are read for a ScorePass start tag.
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
            Case "LabelPrinterSpec"
                newLabelPrinterSpec = New clsLabelPrinterSpec(xmlParent.Peek)
                newLabelPrinterSpec.Width = parseSng(getXMLparm(parms, "Width"))
                newLabelPrinterSpec.Height = parseSng(getXMLparm(parms, "Height"))
                newLabelPrinterSpec.Units = getXMLparm(parms, "Units")
                newLabelPrinterSpec.newXMLsection(newLabelPrinterSpec, xmlParent.Peek)
                xmlSection.Push("LabelPrinterSpec")
                xmlParent.Push(newLabelPrinterSpec)
            Case "LabelSpec"
                newLabelSpec = New clsLabelSpec(xmlParent.Peek)
                newLabelSpec.Name = getXMLparm(parms, "Name")
                newLabelSpec.UserIndex = parseInt(getXMLparm(parms, "UserIndex"))
                newLabelSpec.newXMLsection(newLabelSpec, xmlParent.Peek)
                xmlSection.Push("LabelSpec")
                xmlParent.Push(newLabelSpec)
            Case "LabelElement"
                newLabelElement = New clsLabelElement(xmlParent.Peek)
                newLabelElement.newXMLsection(newLabelElement, xmlParent.Peek)
                xmlSection.Push("LabelElement")
                xmlParent.Push(newLabelElement)
            Case "PayPalRequest"
                newPayPalRequest = New clsPayPalRequest(xmlParent.Peek)
                ' The attribute text goes through parseDateEx with False as its second argument,
                ' while Amount uses the single-precision parser and TXID is kept as raw text.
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
                ' Judge ID is stored as the raw attribute string, whereas Entrant, Entry and
                ' Package IDs go through parseInt.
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
            ' Reached for any tag that is not a section name, which is normally a property tag
            ' inside an open section.
            Case Else
                ' With no section open, a property tag sits directly under the root or at the top
                ' level, where no object exists to receive it.
                If xmlSection.Count = 0 Then
                    If Not _ignoreMissingSections Then
                        Return misplacedXMLTagMessage(tag)
                    End If
                Else
                    ' Routing uses the innermost open section's name. Example: after Competition,
                    ' Entrant and Entry have opened, xmlSection's top is "Entry", so a child tag
                    ' goes to newEntry.setXMLTag even though newCompetition and newEntrant are
                    ' still open.
                    Select Case xmlSection.Peek
                        ' The Boolean returned by each setXMLTag call is not used, so this method
                        ' still returns True after the call unless an error reaches badtag.
                        Case "Competition" : newCompetition.setXMLTag(tag, value, parms, debug)
                        Case "Entrant" : newEntrant.setXMLTag(tag, value, parms, debug)
                        Case "Medium" : newMedium.setXMLTag(tag, value, parms, debug)
                        Case "Class" : newClass.setXMLTag(tag, value, parms, debug)
                        Case "Award" : newAward.setXMLTag(tag, value, parms, debug)
                        Case "Entry" : newEntry.setXMLTag(tag, value, parms, debug)
                        Case "ScorePass" : newScorePass.setXMLTag(tag, value, parms, debug)
                        Case "Community" : newCommunity.setXMLTag(tag, value, parms, debug)
                        Case "Club" : newClub.setXMLTag(tag, value, parms, debug)
                        Case "Package" : newPackage.setXMLTag(tag, value, parms, debug)
                        Case "RecentComp" : newRecentComp.setXMLTag(tag, value, parms, debug)
                        Case "PTXTSingleEntry" : newPTXTSingleEntry.setXMLTag(tag, value, parms, debug)
                        Case "FeeGroup" : newFeeGroup.setXMLTag(tag, value, parms, debug)
                        Case "Awards" : newAwards.setXMLTag(tag, value, parms, debug)
                        Case "LabelPrinterSpec" : newLabelPrinterSpec.setXMLTag(tag, value, parms, debug)
                        Case "LabelSpec" : newLabelSpec.setXMLTag(tag, value, parms, debug)
                        Case "LabelElement" : newLabelElement.setXMLTag(tag, value, parms, debug)
                        Case "PayPalRequest" : newPayPalRequest.setXMLTag(tag, value, parms, debug)
                        Case "Reviewer" : newReviewer.setXMLTag(tag, value, parms, debug)
                        Case "Review" : newReview.setXMLTag(tag, value, parms, debug)
                        Case "Judge" : newJudge.setXMLTag(tag, value, parms, debug)
                        Case "CCY" : newCCY.setXMLTag(tag, value, parms, debug)
                        Case "Offer" : newOffer.setXMLTag(tag, value, parms, debug)
                        Case "GroupFee" : newGroupFee.setXMLTag(tag, value, parms, debug)
                        ' Covers a section name pushed on xmlSection that has no forwarding case
                        ' here, reported as misplaced unless the ignore flag is set.
                        Case Else
                            If Not _ignoreMissingSections Then
                                Return misplacedXMLTagMessage(tag)
                            End If
                    End Select

                End If
        End Select
        Return True

' Label target for On Error; only reachable through an error, because every path above returns
' before it.
badtag: Return badXMLTagMessage(tag)

    End Function
    ''' <summary>
    ''' Handles one closing tag. Only section names do anything; closing property tags and pcs_root
    ''' fall through the Select Case without effect, so their stacks are untouched.
    ''' </summary>
    Friend Sub setPropertyEndTags(ByVal tag As String)
        Select Case tag
            Case "Competition"
                ' Both stacks are popped before endXMLsection so that xmlParent.Peek yields the
                ' enclosing object. Example: closing Entry inside Entrant pops Entry, leaving the
                ' Entrant object on top, and that object is passed as the parent. Calling
                ' endXMLsection before the pops would hand the Entry object to itself.
                xmlSection.Pop()
                xmlParent.Pop()
                ' This finishes whichever object the field currently holds, so it depends on the
                ' field still referring to the section being closed.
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
            Case "LabelPrinterSpec"
                xmlSection.Pop()
                xmlParent.Pop()
                newLabelPrinterSpec.endXMLsection(newLabelPrinterSpec, xmlParent.Peek)
            Case "LabelSpec"
                xmlSection.Pop()
                xmlParent.Pop()
                newLabelSpec.endXMLsection(newLabelSpec, xmlParent.Peek)
            Case "LabelElement"
                xmlSection.Pop()
                xmlParent.Pop()
                newLabelElement.endXMLsection(newLabelElement, xmlParent.Peek)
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
    ''' Writes root as XML either to a destination or into dest as a string. root is either one
    ''' object from this project or a collection of them. dest is passed ByRef because string mode
    ''' replaces its contents with the generated XML.
    ''' </summary>
    Friend Sub exportProperties(ByVal root As Object, Optional ByRef dest As String = "",
                        Optional ByVal toString As Boolean = False,
                        Optional ByVal append As Boolean = False,
                        Optional ByVal addPcsRoot As Boolean = False)
        'NOTE: root may be the app object (maybe we are returning all of the many collections) OR a singular object
        Dim xmlDoc As New clsXMLwriter(dest, append)
        ' The optional wrapper matches the pcs_root case in setPropertyTags, which ignores it on
        ' import.
        If addPcsRoot Then xmlDoc.WriteStartElement("pcs_root")

        'does this item have a writeData method?
        If root.GetType.ToString.StartsWith(My.Application.Info.Title) Then
            ' The call is late-bound, so VB resolves writedata by name at run time without regard
            ' to case. It matches the writeData called on collection items below, and it fails at
            ' run time if the object has no such method.
            root.writedata(xmlDoc)
        Else
            ' Each element is written in enumeration order. For an empty collection nothing is
            ' written between the optional root tags.
            For Each rec In root
                rec.writeData(xmlDoc)
            Next
        End If
        ' Closes pcs_root only when it was opened, keeping the start and end elements balanced.
        If addPcsRoot Then xmlDoc.WriteEndElement()
        ' In string mode dest is rebuilt rather than finalised through WriteEndDocument. It starts
        ' with an XML declaration for a new document, or keeps its existing text when appending,
        ' and the writer's xml text is then added after it.
        If toString Then
            ' When append is True the earlier contents of dest stay in front and no second
            ' declaration is added, so successive calls can build one string.
            If Not append Then dest = "<?xml version=""1.0"" encoding=""UTF-8""?>"
            dest = dest & xmlDoc.xml
        Else
            ' File mode finalises through WriteEndDocument instead, and dest keeps the value it
            ' came in with.
            xmlDoc.WriteEndDocument()
        End If
    End Sub

End Module
